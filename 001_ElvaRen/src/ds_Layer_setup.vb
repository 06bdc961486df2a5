''' <summary>
''' Typed DataSet for layer.xml: OMS/Layers/Consumers in the namespace wrtdoc and getxmlvalue use.
''' SelectedWin reads the Consumers row by position 0 to 7 (layer, location, name, substation,
''' feeder, line section, phase and meter-number field); the MdlGlobals getters read 7 to 16
''' (get_open_layer's 7 is the meter-number field here).
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class ds_Layer_setup
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "OMS"
        Me.Namespace = "http://www.vendor.example/2005/Maplayers"
        ' Consumers is added first so it is Tables(0).
        Dim _consumers As New DataTable("Consumers")
        For Each _col As String In New String() {"LayerName", "LocationField", "NameField", "SubstationField", "Feederfield", "Linesectionfield", "Phasefield", "MeterNumField", _
                                                  "DispatchedLayer", "RestoredLayer", "PlannedLayer", "OpenLocationField", "DispatchedLocationField", "RestoredLocationField", "PlannedLocationField", "DiscLayer", "DiscLocationField"}
            _consumers.Columns.Add(_col, GetType(String))
        Next
        Me.Tables.Add(_consumers)
        ' Layers only wraps the Consumers element; the hidden key columns come after the named ones.
        Dim _layers As New DataTable("Layers")
        Dim _key As DataColumn = _layers.Columns.Add("Layers_Id", GetType(Integer))
        _key.AutoIncrement = True
        _key.ColumnMapping = MappingType.Hidden
        Me.Tables.Add(_layers)
        _consumers.Columns.Add("Layers_Id", GetType(Integer)).ColumnMapping = MappingType.Hidden
        Dim _rel As New DataRelation("Layers_Consumers", _key, _consumers.Columns("Layers_Id"))
        _rel.Nested = True
        Me.Relations.Add(_rel)
    End Sub

    Public ReadOnly Property Consumers() As DataTable
        Get
            Return Me.Tables("Consumers")
        End Get
    End Property

    Public ReadOnly Property Layers() As DataTable
        Get
            Return Me.Tables("Layers")
        End Get
    End Property
End Class
