''' <summary>
''' Printable report of the filtered consumers: SelectedWin sets the embedded report and binds
''' tbl_locations_affectedBindingSource to its filtered view before Show.
''' </summary>
Public Class frm_ms_rpt_viewer

    Private Sub frm_ms_rpt_viewer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
