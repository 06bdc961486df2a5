''' <summary>
''' Typed DataSet behind frm_mtr_check's grid: tbl_matches holds the origin ID (src_fld) and the
''' upstream device's field value (trgt_fld).
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class ds_upstream_matches
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ds_upstream_matches"
        Dim _tbl As New DataTable("tbl_matches")
        _tbl.Columns.Add("src_fld", GetType(String))
        _tbl.Columns.Add("trgt_fld", GetType(String))
        Me.Tables.Add(_tbl)
    End Sub
End Class
