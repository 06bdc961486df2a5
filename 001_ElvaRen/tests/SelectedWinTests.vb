Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms

' SelectedWin's toolbar jobs against the stand-in servers that .ci/run starts (AMR_TEST_URL, AMR_TEST_LOG, PYXIS_TEST_SQL).
Public Class SelectedWinTests

    ' Clicks the button and closes the MsgBox it shows; returns its text.
    Private Shared Function ClickAndCloseMsgBox(button As ToolStripButton) As String
        ' Answering returns the text of every MsgBox shown during the click. Only the last one is
        ' kept, and a click that shows no box gives Nothing.
        Return Answering(DialogResult.OK, AddressOf button.PerformClick).LastOrDefault()
    End Function

    ''' <summary>
    ''' Reads a required environment variable. If it is unset, the test fails with a hint instead of
    ''' passing an empty URL or path to the code under test.
    ''' </summary>
    Private Shared Function Env(name As String) As String
        Dim value = Environment.GetEnvironmentVariable(name)
        Assert.False(String.IsNullOrEmpty(value), name & " is not set: run the tests through .ci/run, which starts the stand-ins")
        Return value
    End Function

    <Fact>
    Public Sub Send_request_sends_the_meters_of_the_filtered_rows_to_the_AMR_server_and_tells_of_the_errors_it_returns()
        ' The test searches this log file's tab-separated lines for the request the AMR server
        ' received.
        Dim log = Env("AMR_TEST_LOG")
        ' A new user name for each run tags this run's request, so log lines left by earlier runs
        ' do not match.
        Dim user = "tester-" & Guid.NewGuid().ToString("N")
        Dim settings = ElvaRen.My.MySettings.Default
        settings.AmrUrl = Env("AMR_TEST_URL")
        settings.Company = "Contoso Power" : settings.AppName = "ElvaRen" : settings.User = user : settings.Pwd = "pw"
        settings.AMR_enabled = True
        ElvaRen.MdlGlobals.APPLICATION_DIR = Path.GetTempPath()   ' Outage.xml goes here

        Using win As New ElvaRen.SelectedWin
            win.Show()
            ' The rows as the trace writes them: name, location, meterNum, selected, substation, feeder, linesection, phase.
            Dim tbl = win.Ds_locations_affected1.tbl_locations_affected
            tbl.Rows.Add("Ann Baker", "LOC-1001", "M1001", Nothing, "SUB1", "F1", "LS-104", "A")
            tbl.Rows.Add("Pat O'Brien", "LOC-1002", "M1002", Nothing, "SUB1", "F1", "LS-104", "B")
            ' This row's meter number is "<empty>". The assertion on the meters list below expects
            ' it to be left out, and also M1006 once F2 is unchecked.
            tbl.Rows.Add("No Meter", "LOC-1005", "<empty>", Nothing, "SUB1", "F1", "LS-106", "A")
            tbl.Rows.Add("Mill Works", "LOC-1006", "M1006", Nothing, "SUB2", "F2", "LS-202", "ABC")
            ' fill_lstbxs fills the filter lists from the table, which must happen before Chcklbx2
            ' can be searched for "F2".
            win.fill_lstbxs(tbl)
            ' The user unchecks feeder F2; the list's MouseUp re-applies the filter.
            win.Chcklbx2.SetItemChecked(win.Chcklbx2.Items.IndexOf("F2"), False)
            ' SetItemChecked does not re-filter on its own. OnMouseUp is protected, so reflection
            ' is used to raise the MouseUp event that re-applies the filter.
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(win.Chcklbx2, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})

            ' The button follows AMR_enabled, which was set True before the window was created.
            Assert.True(win.ToolStripButton1.Enabled)
            Assert.Equal("Request Sent to AMR Server", ClickAndCloseMsgBox(win.ToolStripButton1))
        End Using

        ' Exactly one logged request should carry this run's user. Its company and its
        ' comma-joined meters of the filtered rows are then checked.
        Dim sent = File.ReadAllLines(log).Where(Function(l) l.Contains(vbTab & "user=" & user & vbTab)).ToList()
        Assert.Single(sent)
        Assert.Contains(vbTab & "company=Contoso Power" & vbTab, sent(0))
        Assert.Contains(vbTab & "meters=M1001,M1002" & vbTab, sent(0))

        ' A meter the AMR server does not know comes back as an error object, which the user is told of.
        Using win As New ElvaRen.SelectedWin
            win.Show()
            ' A new window starts with an empty table, so M1003 is the only meter sent, and the
            ' one error returned is counted in the message.
            win.Ds_locations_affected1.tbl_locations_affected.Rows.Add("Corner Store", "LOC-1003", "M1003", Nothing, "SUB1", "F1", "LS-105", "A")
            Assert.Equal("AMR Server returned 1 error(s)", ClickAndCloseMsgBox(win.ToolStripButton1))
        End Using
    End Sub

    <Fact>
    Public Sub Send_request_shows_the_error_when_the_AMR_server_is_down()
        ElvaRen.My.MySettings.Default.AmrUrl = "http://127.0.0.1:1/OD_OA.asmx"   ' nothing listens on port 1
        ElvaRen.My.MySettings.Default.AMR_enabled = True
        Using win As New ElvaRen.SelectedWin
            win.Show()
            ' The MsgBox shows the connection error's text, and only the word "refused" is
            ' matched.
            Assert.Contains("refused", ClickAndCloseMsgBox(win.ToolStripButton1))
        End Using
    End Sub

    <Fact>
    Public Sub AMR_buttons_are_disabled_when_AMR_is_off()
        ' ToolStripButton1 sends the AMR request and ToolStripButton3 clears AMR. Both are
        ' expected to be disabled as soon as the window is shown.
        ElvaRen.My.MySettings.Default.AMR_enabled = False
        Using win As New ElvaRen.SelectedWin
            win.Show()
            Assert.False(win.ToolStripButton1.Enabled)
            Assert.False(win.ToolStripButton3.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Clear_AMR_deletes_every_row_of_the_powered_down_table()
        Dim source = Env("PYXIS_TEST_SQL")
        ' With Pooling=False, disposing the connection closes it rather than leaving it open in a
        ' pool after the test.
        Using con As New SqlConnection("data source=" & source & ";initial catalog=PYXIS;user id=tester;password=x;Pooling=False")
            con.Open()
            ' Rows are inserted first, so the zero count below shows that the clear deleted them
            ' and not that the table was already empty.
            For Each meter In {"M1001", "M1002"}
                Using cmd As New SqlCommand("INSERT INTO tbl_pwrd_down_amr_devices (MeterNumber, PoweredDownTime) VALUES (@m, @t)", con)
                    cmd.Parameters.AddWithValue("@m", meter)
                    cmd.Parameters.AddWithValue("@t", Now)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' The window connects with these settings, so it reaches the same server and database
            ' the rows were inserted into.
            ElvaRen.My.MySettings.Default.PYXIS_Sql_Instance = source
            ElvaRen.My.MySettings.Default.PYXIS_Database = "PYXIS"
            ElvaRen.My.MySettings.Default.AMR_enabled = True

            Using win As New ElvaRen.SelectedWin
                win.Show()
                Assert.Equal("AMR Cleared", ClickAndCloseMsgBox(win.ToolStripButton3))
            End Using

            ' The count has no WHERE clause, so it checks that every row is gone, not only the two
            ' inserted here.
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM tbl_pwrd_down_amr_devices", con)
                Assert.Equal(0, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub
End Class
