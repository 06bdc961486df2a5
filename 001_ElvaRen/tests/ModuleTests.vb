''' <summary>
''' Checks that getxmlvalue reads the Airptcode value from a company file written to a fresh
''' temporary directory. APPLICATION_DIR points at that directory during the test and is restored
''' afterwards.
''' </summary>
Public Class ModuleTests
    <Fact>
    Public Sub Getxmlvalue_reads_the_airport_code_of_the_company_file()
        Dim dir = Path.Combine(Path.GetTempPath(), "elvaren-company-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(dir)
        File.WriteAllText(dir & "company.xml",
            "<PwrTools xmlns=""http://www.vendor.example/2005/Clients""><Cities><City><AirportCode>MSY</AirportCode></City>" &
            "<City><AirportCode>BTR</AirportCode></City></Cities></PwrTools>")
        Dim saved = ElvaRen.MdlGlobals.APPLICATION_DIR
        Try
            ElvaRen.MdlGlobals.APPLICATION_DIR = dir
            ' The file holds two City elements and the first one's code is expected. A file that
            ' was never created should yield an empty string.
            Assert.Equal("MSY", ElvaRen.Mdl_Subs_Functions.getxmlvalue("Airptcode", dir & "company.xml"))
            Assert.Equal("", ElvaRen.Mdl_Subs_Functions.getxmlvalue("Airptcode", dir & "other.xml"))
        Finally
            ElvaRen.MdlGlobals.APPLICATION_DIR = saved
        End Try
    End Sub
End Class
