' Runs an upstream check for each point in an origination layer from an ArcMap dockable window,
' then shows the results or exports them. A run first checks the layer and field names typed into
' the text boxes and can select every point. It then reads the selected points' IDs into the
' shared two-column array m_arr. For each ID it selects the matching points, places a junction
' flag on them, traces upstream with next_upstream and stores the returned text in the array's
' second column. The array is then copied into the dataset shown in DataGrid1, which write_csv can
' save as comma-separated text; OnCreate must run first, since every map step reads the document
' references it stores.
#Region "Imports"
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.esriSystem
Imports System.Windows.Forms
Imports ESRI.ArcGIS.Geometry
Imports System.Runtime.InteropServices
Imports System.IO

#End Region
<ComClass("d329657a-d477-4b16-bb58-936c1bc210c7", "094a4131-2560-493f-94fe-f1716fd50d88", "a2cb7e37-9d4d-4ea0-8bd4-654f644a9e98")> _
 Partial Public Class frm_mtr_check
    Inherits System.Windows.Forms.Form
    Implements IDockableWindowDef

#Region "Component Category Registration"

    ''' <summary>
    ''' Called during COM registration; adds the class to ArcMap's dockable window component
    ''' category so the application can list and create the window.
    ''' </summary>
    <ComRegisterFunction()> _
    Public Shared Sub Reg(ByVal regKey As String)
        MxDockableWindows.Register(regKey)
    End Sub

    ''' <summary>
    ''' Reverses Reg by removing the class from that category during COM unregistration.
    ''' </summary>
    <ComUnregisterFunction()> _
    Public Shared Sub Unreg(ByVal regKey As String)
        MxDockableWindows.Unregister(regKey)
    End Sub

#End Region

#Region "vars"
    Public m_maingrid As Long

    Public m_ok_to_use As Boolean
#End Region

    Public Sub New()
        InitializeComponent()

    End Sub

#Region "Dockable Window"
    Public ReadOnly Property Caption() As String Implements _
      IDockableWindowDef.Caption
        Get
            Dim s As String = ""
            Return s
        End Get
    End Property

    ''' <summary>
    ''' Gives ArcMap the form's window handle, which it uses to host the form inside the dockable
    ''' window frame.
    ''' </summary>
    Public ReadOnly Property ChildHWND() As Integer Implements _
      IDockableWindowDef.ChildHWND
        Get
            Return Me.Handle.ToInt32
        End Get
    End Property

    Public ReadOnly Property Name1() As String Implements _
      IDockableWindowDef.Name
        Get
            Dim s As String = ""
            Return s
        End Get
    End Property

    ''' <summary>
    ''' Stores the application and its document, both as an interface and as the concrete class; a
    ''' hook that is not an IApplication leaves them unset, and later map calls then have no
    ''' document to work on.
    ''' </summary>
    Public Sub OnCreate(ByVal hook As Object) Implements ESRI.ArcGIS.Framework.IDockableWindowDef.OnCreate
        If hook Is Nothing Then Return
        If TypeOf hook Is IApplication Then
            m_app = CType(hook, IApplication)
            m_mxDoc = CType(m_app.Document, IMxDocument)
            m_mxDocument = CType(m_app.Document, MxDocument)
        End If
    End Sub

    Public Sub OnDestroy() Implements _
     IDockableWindowDef.OnDestroy
    End Sub
    Public ReadOnly Property UserData() As Object Implements _
IDockableWindowDef.UserData
        Get
            Dim o As Object = Nothing
            Return o
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Empties the result dataset, status labels and grid caption so a new run does not show rows
    ''' or times from the previous one.
    ''' </summary>
    Private Sub clear_old()
        Ds_upstream_matches1.Clear()
        Label1.Text = ""
        Label5.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        DataGrid1.CaptionText = ""
    End Sub

#Region "Layer/Field Checking"
    ''' <summary>
    ''' Returns True for the first top-level layer whose name matches exactly, case included; if
    ''' none matches, or enumeration throws and its message is shown, the function ends without a
    ''' Return and yields False.
    ''' </summary>
    Private Function layer_exists(ByVal _lyr_nm As String) As Boolean
        Dim map1 As IMap
        Dim pMxDoc As IMxDocument
        pMxDoc = m_mxDoc
        Dim pactiveview As IActiveView
        map1 = pMxDoc.FocusMap
        pactiveview = map1
        Try
            Dim i As Long = 0
            For i = 0 To map1.LayerCount - 1
                If map1.Layer(i).Name = _lyr_nm Then Return True
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Searches layers of the UID's type, descending into group layers and skipping invalid ones;
    ''' the first valid layer with the given name decides the result through FindField, which gives
    ''' -1 for a missing field. With no matching layer, or after an error message, the result is
    ''' False.
    ''' </summary>
    Private Function field_exists(ByVal _lyr As String, ByVal _fld As String) As Boolean
        Dim pUID As UID = New UID
        Try
            Dim pFLayer As IFeatureLayer
            Dim players As IEnumLayer
            Dim pActiveView As IActiveView
            Dim pmxdoc As IMxDocument
            pmxdoc = m_mxDoc
            Dim map1 As IMap
            map1 = pmxdoc.FocusMap
            pActiveView = map1
            pUID.Value = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"
            players = pActiveView.FocusMap.Layers(pUID, True)
            players.Reset()
            Dim lyr As ILayer
            lyr = players.Next
            Dim FC As IFeatureClass
            While Not lyr Is Nothing
                If lyr.Valid Then
                    pFLayer = lyr
                    If pFLayer.Name = _lyr Then
                        FC = pFLayer.FeatureClass
                        If FC.FindField(_fld) = -1 Then Return False
                        Return True
                    End If
                End If
                lyr = players.Next
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "Run"
    ''' <summary>
    ''' Drives a whole run; _all True selects every origination point after confirmation, while
    ''' False uses whatever the user has already selected in that layer. Order matters: IDs are read
    ''' from the selection before it is cleared, and it is cleared before run_main makes its own
    ''' per-ID selections.
    ''' </summary>
    Private Sub run(ByVal _all As Boolean)
        If layer_exists(TextBox1.Text) = False Then MsgBox("Cannot Find Origination Layer " & TextBox1.Text & " Check spelling", MsgBoxStyle.Information, "Cannot find layer") : Exit Sub
        If layer_exists(TextBox4.Text) = False Then MsgBox("Cannot Find Upstream Device Layer " & TextBox4.Text & " Check spelling", MsgBoxStyle.Information, "Cannot find layer") : Exit Sub
        '...clear out datasets
        clear_old()
        ' Label8 and Label9 hold the start and end times of the run.
        Label8.Text = Now()


        If _all Then
            If MsgBox("This will run the process for all points in the origination layer and could possibly take a considerable amount of time. " & vbCrLf & _
                       "You will not be able to use the map while it is processing, Would you like to continue?", MsgBoxStyle.YesNo, "Confirm process") = MsgBoxResult.Yes Then
                '.....select all points in the loc_layer
                select_points(True)
            Else
                Exit Sub
            End If
        End If

        Label1.Text = "Loading Selection IDs Into dataset"
        ' Each field is checked in its own layer: the ID field in the origination layer, the
        ' returned field in the upstream device layer; the status label is cleared before leaving.
        If field_exists(TextBox1.Text, TextBox2.Text) = False Then MsgBox("Cannot Find Field '" & TextBox2.Text & "' In Layer " & TextBox1.Text & ", Check Spelling", MsgBoxStyle.Information, "Cannot Find Field") : Label1.Text = "" : Exit Sub
        If field_exists(TextBox4.Text, TextBox3.Text) = False Then MsgBox("Cannot Find Field '" & TextBox3.Text & "' In Layer " & TextBox4.Text & ", Check Spelling", MsgBoxStyle.Information, "Cannot Find Field") : Label1.Text = "" : Exit Sub

        '....load selected into array
        Load_ids()
        clear_selection()
        Label1.Text = "Processing...."
        '....Run through selections from array
        run_main()
        '....Fill dataset with results 
        fill_ds()
        Label1.Text = "Done"
        Label5.Text = ""
        Label9.Text = Now()
        Me.Refresh()
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Copies ID and result pairs from m_arr into the dataset's first table, skipping rows with an
    ''' empty ID; the unset last row left by Load_ids also compares equal to "" and is skipped. The
    ''' grid caption updates after each added row, so the count grows on screen.
    ''' </summary>
    Private Sub fill_ds()
        Dim loci As Integer = m_arr.GetUpperBound(0)
        For i = 0 To loci
            If Not IsDBNull(m_arr(i, 0)) And m_arr(i, 0) <> "" Then
                Dim irow As DataRow = Ds_upstream_matches1.Tables(0).NewRow()
                irow(0) = m_arr(i, 0)
                irow(1) = m_arr(i, 1)
                Ds_upstream_matches1.Tables(0).Rows.Add(irow)
                DataGrid1.CaptionText = Ds_upstream_matches1.Tables(0).Rows.Count & " Records"
                Me.Refresh()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Traces each ID in turn: select, flag, trace, then clear the selection and flags so the next
    ''' trace starts from a clean network.
    ''' </summary>
    Private Sub run_main()
        Dim j As Integer
        Dim locid As String
        Dim mcount As Integer 'match count
        Dim processed As Integer = 0
        Dim max As Integer = m_arr.GetUpperBound(0)
        Label5.BackColor = Color.Lime

        For j = 0 To m_arr.GetUpperBound(0)
            '....select all from origination
            locid = m_arr(j, 0)

            ' Empty IDs, including null values stored as "" and the unset last row of m_arr, are
            ' skipped and not counted.
            If locid = "" Then
            Else
                ' All features sharing this ID are selected together, so they all receive flags
                ' for a single trace.
                select_points(False, locid)
                '....place a junction on the selected      
                put_flag_onpoint()
                '....run upstream from junction
                Dim rtn As String = run_upstream()
                m_arr(j, 1) = rtn
                ' max is the array's upper bound, one more than the number of loaded IDs; with 3
                ' IDs the label runs from "0 of 3" to "2 of 3".
                Label5.Text = j & " of " & max & " Points Processed"
                processed = processed + 1
                clear_selection()
                '....delete selected junction from network so as not to impact next upstream trace
                clear_flags()
            End If
        Next
        ' processed counts only non-empty IDs, so it can be lower than the number of loop passes.
        Label5.Text = processed & " Points Processed"
    End Sub
#End Region

#Region "Network Functions"
    ''' <summary>
    ''' Finds an ArcMap command on the command bars by UID and subtype and executes it to remove the
    ''' flags placed for the last trace.
    ''' </summary>
    Private Sub clear_flags()
        Dim cmdItem As ICommandItem
        Dim id As UID = New UID

        id.Value = "{48EE0DEF-BF70-11D2-BABE-00C04FA33C20}"
        id.SubType = 1
        cmdItem = m_mxDocument.CommandBars.Find(id, False, False)
        cmdItem.Execute()

    End Sub

    ''' <summary>
    ''' Creates the junction-placing command, hooks it to the application and clicks it as a user
    ''' would; it acts on the current selection, so select_points must run first.
    ''' </summary>
    Private Sub put_flag_onpoint()
        Dim flagobj = New place_junction_on_selected
        flagobj.OnCreate(m_app)
        flagobj.OnClick()
    End Sub

    ''' <summary>
    ''' Sets the tracer's layer name and field from the upstream text boxes before OnClick, then
    ''' returns the text it leaves in content_out, which becomes the result for the current ID.
    ''' </summary>
    Private Function run_upstream() As String
        Dim trace_up As next_upstream

        Dim rtn As String
        trace_up = New next_upstream
        trace_up.OnCreate(m_app)
        trace_up.layer_nm = TextBox4.Text
        trace_up.up_field = TextBox3.Text
        trace_up.OnClick()
        rtn = trace_up.content_out
        Return rtn

    End Function
#End Region

#Region "Selection"
    ''' <summary>
    ''' Selects features in the origination layer, either all of them or those whose ID field equals
    ''' _locid. The whole map's selection is cleared first so selections in other layers do not
    ''' carry over.
    ''' </summary>
    Private Sub select_points(ByVal _all As Boolean, Optional ByVal _locid As String = "")
        If _all = True Then
            Label1.Text = "Selecting all points"
        Else
            Label1.Text = "Processing...."
        End If
        Me.Refresh()
        Dim i As Long
        Dim pMxDoc As IMxDocument
        pMxDoc = m_mxDoc

        Dim map1 As IMap
        map1 = pMxDoc.FocusMap
        Dim pactiveview As IActiveView
        pactiveview = map1
        Dim lyr As ILayer = Nothing
        Dim uid1 As UID = New UID
        Dim pFLayer As IFeatureLayer
        Dim fselection As IFeatureSelection
        Dim qf As IQueryFilter
        Dim wc As String
        Try
            pactiveview.FocusMap.ClearSelection()
            For i = 0 To map1.LayerCount - 1
                If map1.Layer(i).Name = TextBox1.Text Then
                    lyr = map1.Layer(i)
                    Exit For
                End If
            Next
            ' A missing layer shows a message, while a layer that is not a feature layer exits
            ' silently.
            If lyr Is Nothing Then
                MsgBox("Cannot find layer")
                Exit Sub
            End If
            If Not TypeOf lyr Is IFeatureLayer Then
                Exit Sub
            End If
            pFLayer = lyr

            fselection = pFLayer
            qf = New QueryFilter

            If _all Then
                ' An empty where clause selects every feature in the layer.
                wc = ""
            Else
                ' The value is always quoted as text, with embedded single quotes doubled; with
                ' field LOC and ID O'Neil the clause is LOC = 'O''Neil'.
                wc = TextBox2.Text & " = '" & Replace(_locid, "'", "''") & "'"
            End If
            qf.WhereClause = wc
            ' Redraws the selection phase before the new selection is made; the full Refresh
            ' afterwards redraws the whole view.
            pactiveview.PartialRefresh(esriViewDrawPhase.esriViewGeoSelection, Nothing, Nothing)
            fselection.SelectFeatures(qf, esriSelectionResultEnum.esriSelectionResultNew, False)
            Label1.Text = "Refreshing Map"
            pactiveview.Refresh()

        Catch ex As System.Runtime.InteropServices.COMException
            ' Only COM errors are caught and shown; other exceptions pass up to the caller.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Clears the selection in every layer of the focus map.
    ''' </summary>
    Private Sub clear_selection()
        Dim pMxDoc As IMxDocument
        pMxDoc = m_mxDoc

        Dim map1 As IMap
        map1 = pMxDoc.FocusMap
        Dim pactiveview As IActiveView
        pactiveview = map1
        pactiveview.FocusMap.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reads the ID field of each selected feature into column 0 of m_arr in cursor order, storing
    ''' null IDs as "". The layer name is compared ignoring case, unlike layer_exists and
    ''' select_points.
    ''' </summary>
    Private Sub Load_ids()
        Dim idIndex As Integer
        Dim pMxDoc As IMxDocument = m_mxDoc
        m_map = CType(m_mxDoc.FocusMap, Map)
        pMxDoc = m_mxDoc
        Dim map1 As IMap
        map1 = pMxDoc.FocusMap
        Dim enumLayer As IEnumLayer = map1.Layers(Nothing, True)
        Dim layer As ILayer = enumLayer.Next()
        Dim featLayer As IFeatureLayer
        Do While Not layer Is Nothing
            If UCase(layer.Name) = UCase(TextBox1.Text) Then
                featLayer = CType(layer, IFeatureLayer)
                Dim displayTable As IDisplayTable = CType(layer, IDisplayTable)
                Dim selectionSet As ISelectionSet = displayTable.DisplaySelectionSet
                Dim pCursor As ICursor = Nothing
                Dim featIndex As Integer
                selectionSet.Search(Nothing, False, pCursor)
                Dim feat As IRow = pCursor.NextRow()
                '....set array size.
                ReDim m_arr(selectionSet.Count, 1)

                ' The ReDim above discards old contents and makes Count+1 rows, so with 3 selected
                ' features rows 0 to 2 receive IDs and row 3 stays unset.
                While Not feat Is Nothing
                    featIndex = feat.Fields.FindField(TextBox2.Text)
                    Dim testsel = feat.Value(featIndex)
                    Dim loc_id As String
                    '...put id into array
                    If IsDBNull(feat.Value(feat.Fields.FindField(TextBox2.Text))) Then loc_id = "" Else loc_id = feat.Value(feat.Fields.FindField(TextBox2.Text))
                    m_arr(idIndex, 0) = loc_id
                    Label1.Text = "Loading Selection IDs  " & idIndex
                    Label5.Text = loc_id
                    Me.Refresh()

                    feat = pCursor.NextRow()
                    idIndex = idIndex + 1
                End While
                ' Releases the runtime's reference to the cursor now instead of waiting for
                ' garbage collection.
                If Marshal.IsComObject(pCursor) Then Marshal.ReleaseComObject(pCursor)

            End If
            layer = enumLayer.Next()

        Loop

    End Sub

#End Region

#Region "Export"
    ''' <summary>
    ''' Asks for a file path with the save dialog and writes the file only when the user confirms.
    ''' </summary>
    Private Sub export()
        '...ask for path
        If SF1.ShowDialog = DialogResult.OK Then
            Dim pth As String = SF1.FileName
            Call write_csv(pth)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites pth with a header of layer-field for each column, then writes one line per result
    ''' row. Commas inside values are removed rather than quoted, so each line keeps two fields.
    ''' Trailing commas are trimmed, so "A1" with null becomes "A1", and null with "X" becomes ",X".
    ''' </summary>
    Public Sub write_csv(ByVal pth As String)
        Dim drw As System.Data.DataRow
        Dim chars() As Char = New Char(0) {}
        ' chars holds the single comma that TrimEnd strips from each line.
        chars = ","
        Dim l As String = ""
        Dim topline As String = ""
        Dim f As System.IO.StreamWriter = New System.IO.StreamWriter(pth, False)
        f.WriteLine(TextBox1.Text & "-" & TextBox2.Text & "," & TextBox4.Text & "-" & TextBox3.Text)

        For Each drw In Ds_upstream_matches1.Tables(0).Rows
            If Not IsDBNull(drw.Item(0)) Then
                topline = Replace(drw.Item(0), ",", "")
                l = l & topline & ","
            Else
                l = l & ","
            End If

            If Not IsDBNull(drw.Item(1)) Then
                topline = Replace(drw.Item(1), ",", "")
                l = l & topline & ","
            Else
                l = l & ","
            End If

            l = l.TrimEnd(chars)
            f.WriteLine(l)
            l = ""

        Next
        f.Close()
        MsgBox("Export Complete")
    End Sub
#End Region

    ''' <summary>
    ''' Picks the action by the clicked button's image index: 0 runs on all points, 1 exports, 2
    ''' shows help modally, 3 runs on the current selection.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim buttonType As Integer
        buttonType = e.Button.ImageIndex
        Select Case buttonType.ToString()
            Case "0"
                Call run(True)
            Case "1"
                Call export()
            Case "2"
                Dim fhelp As New frm_help
                fhelp.ShowDialog()
            Case "3"
                '...selection run
                Call run(False)
        End Select

    End Sub

    Private Sub frm_mtr_check_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
