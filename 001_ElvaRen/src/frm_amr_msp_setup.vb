''' <summary>
''' AMR Multispeak setup: the MultiSpeak header values (Company, AppName, User, Pwd), the AMR server
''' URL and whether the AMR buttons are enabled, kept in the user settings.
''' </summary>
Public Class frm_amr_msp_setup

    ''' <summary>
    ''' The window whose AMR buttons follow AMR_enabled; SelectedWin sets it after Show.
    ''' </summary>
    Public Mycaller As SelectedWin

    Private Sub frm_amr_msp_setup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtCompany.Text = My.Settings.Company
        txtAppName.Text = My.Settings.AppName
        txtUser.Text = My.Settings.User
        txtPwd.Text = My.Settings.Pwd
        txtAmrUrl.Text = My.Settings.AmrUrl
        chkAmrEnabled.Checked = My.Settings.AMR_enabled
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        My.Settings.Company = txtCompany.Text
        My.Settings.AppName = txtAppName.Text
        My.Settings.User = txtUser.Text
        My.Settings.Pwd = txtPwd.Text
        My.Settings.AmrUrl = txtAmrUrl.Text
        My.Settings.AMR_enabled = chkAmrEnabled.Checked
        My.Settings.Save()
        If Not Mycaller Is Nothing Then Mycaller.SetButtonsEnabled()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
