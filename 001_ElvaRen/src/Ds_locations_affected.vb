''' <summary>
''' Typed DataSet behind SelectedWin's grid and Outage.xml. fill_lstbxs and get_filter read
''' positions 4 to 7 as substation, feeder, linesection and phase; "selected" is the field named in
''' SelectedWin's comment and keeps those positions, nothing fills it.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class Ds_locations_affected
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "Ds_locations_affected"
        Dim _tbl As New DataTable("tbl_locations_affected")
        For Each _col As String In New String() {"name", "location", "meterNum", "selected", "substation", "feeder", "linesection", "phase"}
            _tbl.Columns.Add(_col, GetType(String))
        Next
        Me.Tables.Add(_tbl)
    End Sub

    Public ReadOnly Property tbl_locations_affected() As DataTable
        Get
            Return Me.Tables("tbl_locations_affected")
        End Get
    End Property
End Class
