''' <summary>
''' Typed DataSet for prefs.xml: one table of key/value rows (get_sql_loc reads column 0 as the key
''' and column 1 as the value).
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class ds_prefs
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ds_prefs"
        Dim _prefs As New DataTable("prefs")
        _prefs.Columns.Add("key", GetType(String))
        _prefs.Columns.Add("value", GetType(String))
        Me.Tables.Add(_prefs)
    End Sub
End Class
