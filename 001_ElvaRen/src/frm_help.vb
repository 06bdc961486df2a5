''' <summary>
''' Help for the meter to upstream device matcher (frm_mtr_check), opened by its Help button.
''' </summary>
Public Class frm_help

    ''' <summary>
    ''' The help text is built here in code when the form loads, so changing the help means editing
    ''' this string.
    ''' </summary>
    Private Sub frm_help_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The sections follow frm_mtr_check's layer setup fields and then its toolbar buttons.
        ' vbCrLf gives the line breaks a multiline Windows TextBox expects.
        TextBox1.Text = "Meter to upstream device matcher" & vbCrLf & vbCrLf & _
            "Layer Setup" & vbCrLf & _
            "  Trace Origination Layer: the layer of the points to trace from (for example the meters), and its Field of Interest (the ID written in the first column)." & vbCrLf & _
            "  Upstream Device Layer: the layer of the devices to find (for example the transformers), and its Field of Interest (the value written in the second column)." & vbCrLf & vbCrLf & _
            "Tool bar" & vbCrLf & _
            "  Run with selected points: traces from each selected point of the origination layer." & vbCrLf & _
            "  Run Using all Points: traces from every point of the origination layer, after you confirm." & vbCrLf & _
            "  Export Data to Csv: writes the list to a CSV file you choose." & vbCrLf & _
            "  Help: shows this text." & vbCrLf & vbCrLf & _
            "For each point, the point is selected and flagged, the next upstream device is found with the Next Upstream Device trace (the device layers must be disabled in the Utility Network Analyst), and the point's ID and the device's field value are listed. Duration shows the start and end time of the run."
        ' Putting the caret at the start makes the box open at the first line of the text.
        TextBox1.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' OK only closes the form, since the help has nothing to save.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
