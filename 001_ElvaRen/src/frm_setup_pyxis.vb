''' <summary>
''' PYXIS OMS setup: the SQL Server instance and database set_conn_str connects to, kept in the user
''' settings.
''' </summary>
Public Class frm_setup_pyxis

    Private Sub frm_setup_pyxis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtSqlInstance.Text = My.Settings.PYXIS_Sql_Instance
        txtDatabase.Text = My.Settings.PYXIS_Database
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        My.Settings.PYXIS_Sql_Instance = txtSqlInstance.Text
        My.Settings.PYXIS_Database = txtDatabase.Text
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
