Imports System.IO
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Geodatabase

''' <summary>
''' Layer Source setup: the consumer layer of the focus map and its location, name, substation,
''' feeder, line-section, phase and meter-number fields, saved as row 0 of layer.xml
''' (ds_Layer_setup, positions 0 to 7) where SelectedWin reads them.
''' </summary>
Public Class frm_setup_consumer_layer

    ''' <summary>
    ''' The application whose focus map lists the layers; SelectedWin sets it before Show.
    ''' </summary>
    Friend m_app As IApplication

    ''' <summary>
    ''' The field boxes in layer.xml column order 1 to 7.
    ''' </summary>
    Private Function field_boxes() As ComboBox()
        Return New ComboBox() {cboLocation, cboName, cboSubstation, cboFeeder, cboLinesection, cboPhase, cboMeterNum}
    End Function

    Private Sub frm_setup_consumer_layer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not m_app Is Nothing Then
            ' The same feature-layer enumeration SelectedWin uses to find the consumer layer.
            Dim _uid As New UID
            _uid.Value = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"
            Dim _enumlyr As IEnumLayer = CType(m_app.Document, IMxDocument).FocusMap.Layers(_uid, True)
            Dim _lyr As ILayer = _enumlyr.Next
            Do Until _lyr Is Nothing
                If TypeOf _lyr Is IFeatureLayer Then cboLayer.Items.Add(_lyr.Name)
                _lyr = _enumlyr.Next
            Loop
        End If

        ' The current setup, if any, is shown for editing.
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            Dim _ds As New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            If _ds.Consumers.Rows.Count > 0 Then
                Dim _rw As DataRow = _ds.Consumers.Rows(0)
                If Not IsDBNull(_rw(0)) Then cboLayer.Text = CStr(_rw(0))
                fill_fields()
                Dim _boxes As ComboBox() = field_boxes()
                For i As Integer = 0 To _boxes.Length - 1
                    If Not IsDBNull(_rw(i + 1)) Then _boxes(i).Text = CStr(_rw(i + 1))
                Next
            End If
        End If
    End Sub

    Private Sub cboLayer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLayer.SelectedIndexChanged
        fill_fields()
    End Sub

    ''' <summary>
    ''' Lists the display-table fields of the chosen layer (the fields SelectedWin looks up) in
    ''' every field box.
    ''' </summary>
    Private Sub fill_fields()
        For Each _box As ComboBox In field_boxes()
            _box.Items.Clear()
        Next
        If m_app Is Nothing Then Exit Sub
        Dim _uid As New UID
        _uid.Value = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"
        Dim _enumlyr As IEnumLayer = CType(m_app.Document, IMxDocument).FocusMap.Layers(_uid, True)
        Dim _lyr As ILayer = _enumlyr.Next
        Do Until _lyr Is Nothing
            If UCase(_lyr.Name) = UCase(cboLayer.Text) And TypeOf _lyr Is IDisplayTable Then
                Dim _fields As IFields = CType(_lyr, IDisplayTable).DisplayTable.Fields
                For i As Integer = 0 To _fields.FieldCount - 1
                    For Each _box As ComboBox In field_boxes()
                        _box.Items.Add(_fields.Field(i).Name)
                    Next
                Next
                Exit Do
            End If
            _lyr = _enumlyr.Next
        Loop
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' SelectedWin reads all eight values, so none may be left empty.
        If cboLayer.Text.Trim = "" Then
            MsgBox("Choose the consumer layer", , "Layer Source")
            Exit Sub
        End If
        For Each _box As ComboBox In field_boxes()
            If _box.Text.Trim = "" Then
                MsgBox("Choose a field for each entry", , "Layer Source")
                Exit Sub
            End If
        Next

        ' Columns past 7 (the module's other layers) are kept as the file has them.
        Dim _ds As New ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
        Dim _rw As DataRow
        If _ds.Consumers.Rows.Count = 0 Then
            Dim _layers_rw As DataRow = _ds.Layers.NewRow
            _ds.Layers.Rows.Add(_layers_rw)
            _rw = _ds.Consumers.NewRow
            _rw.SetParentRow(_layers_rw)
            _ds.Consumers.Rows.Add(_rw)
        Else
            _rw = _ds.Consumers.Rows(0)
        End If
        _rw(0) = cboLayer.Text.Trim
        Dim _boxes As ComboBox() = field_boxes()
        For i As Integer = 0 To _boxes.Length - 1
            _rw(i + 1) = _boxes(i).Text.Trim
        Next
        _ds.WriteXml(APPLICATION_DIR & LAYERS_FILE)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
