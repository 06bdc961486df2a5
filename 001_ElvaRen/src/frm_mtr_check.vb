' Dockable ArcMap window that processes each selected point in an origination layer one at a time:
' it selects that feature alone, runs the place_junction_on_selected and next_upstream commands,
' and collects each ID with its next_upstream result into a grid that can be exported to CSV.
' TextBox1 and TextBox2 name the origination layer and its ID field, and TextBox4 and TextBox3
' name the upstream layer and its field. run validates these, copies the selected IDs into m_arr
' through Load_ids, lets run_main fill in a result per ID, then fill_ds copies the pairs into the
' dataset bound to DataGrid1. All map access goes through the document captured in OnCreate, so
' ArcMap must call OnCreate before any toolbar button is used.
Imports ESRI.ArcGIS.ADF
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.IO.StringReader
Imports System.Data.OleDb
Imports System.Data
Imports System.Runtime.InteropServices

<ComClass("d329657a-d477-4b16-bb58-936c1bc210c7", "094a4131-2560-493f-94fe-f1716fd50d88", "a2cb7e37-9d4d-4ea0-8bd4-654f644a9e98")> _
Partial Public Class frm_mtr_check
    Inherits System.Windows.Forms.Form
    Implements ESRI.ArcGIS.Framework.IDockableWindowDef


#Region "Global stuff"
    ''' <summary>
    ''' The application hook and the two document references are set only in OnCreate; m_mxDocument
    ''' is the one used for command bar lookups.
    ''' </summary>
    Private m_app As ESRI.ArcGIS.Framework.IApplication
    Private m_mxDoc As ESRI.ArcGIS.ArcMapUI.IMxDocument
    Private m_map As ESRI.ArcGIS.Carto.Map
    Private m_mxDocument As MxDocument
    ''' <summary>
    ''' Working table of IDs and results: column 0 holds an origination ID and column 1 the string
    ''' returned by next_upstream. Load_ids sizes it one row larger than the selection count, so the
    ''' last row stays empty.
    ''' </summary>
    Private m_arr(,) As String
    ''' <summary>
    ''' Set to True only when select_points catches a COM exception; run_main then skips the flag
    ''' and upstream steps for that ID.
    ''' </summary>
    Private m_select_failed As Boolean

    Public m_maingrid As Long

    Public m_ok_to_use As Boolean
#End Region

    ''' <summary>
    ''' The header line joins the layer and field names as "layer-field,layer-field". Each row
    ''' writes the ID and the result with any embedded commas stripped, so the file always has at
    ''' most two columns. Trailing commas are then trimmed, so an ID "A1" with a null result is
    ''' written as "A1" rather than "A1,,". A row whose two values are both null becomes an empty
    ''' line.
    ''' </summary>
    Public Sub write_csv(ByVal pth As String)
        Dim datarw As DataRow
        Dim myWriter As StreamWriter
        Dim outline As String = ""
        Dim out_str As String = ""
        Dim arr As String = ","
        Dim cArray(0) As Char
        cArray = arr.ToCharArray()
        myWriter = New StreamWriter(pth, False)

        myWriter.WriteLine(TextBox1.Text & "-" & TextBox2.Text & "," & TextBox4.Text & "-" & TextBox3.Text)


        For Each datarw In Ds_upstream_matches1.Tables(0).Rows

            If Not IsDBNull(datarw(0)) Then
                out_str = Replace(datarw(0), ",", "")
                outline = outline & out_str & ","
            Else
                outline = outline & ","
            End If

            If Not IsDBNull(datarw(1)) Then
                out_str = Replace(datarw(1), ",", "")
                outline = outline & out_str & ","
            Else
                outline = outline & ","
            End If
            ' TrimEnd removes every trailing comma, not just the last one, so an empty result also
            ' loses the separator after the ID.
            outline = outline.TrimEnd(cArray)
            myWriter.WriteLine(outline)
            outline = ""

        Next datarw

        myWriter.Close()
        MsgBox("Export Complete")

    End Sub


    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' The button is identified by its image index rather than by the button object. Index 0
        ' runs over every origination point, 3 runs over the current selection, 1 exports, and 2
        ' shows help.
        Select Case e.Button.ImageIndex.ToString
            Case "0"
                run(True)
            Case "1"
                export()
            Case "2"
                Dim frmh As New frm_help
                frmh.ShowDialog()
            Case "3"
                run(False)

        End Select
    End Sub
    Private Sub frm_mtr_check_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub clear_old()
        Ds_upstream_matches1.Clear()
        Label1.Text = ""
        Label5.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        DataGrid1.CaptionText = ""
    End Sub


    ''' <summary>
    ''' The name comparison is case-sensitive. The function returns False when no layer matches, and
    ''' also when an exception occurs before a match is found.
    ''' </summary>
    Private Function layer_exists(ByVal _lyr_nm As String) As Boolean
        Dim pMxDoc As IMxDocument
        Dim pMap As IMap
        Dim pActiveView As IActiveView
        Dim i As Long
        ' Reference the application's document and map focused for data frames
        pMxDoc = m_mxDoc
        pMap = pMxDoc.FocusMap
        pActiveView = pMap

        Try
            For i = 0 To pMap.LayerCount - 1
                ' Compare layer name
                If pMap.Layer(i).Name = _lyr_nm Then
                    layer_exists = True
                    Exit For

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Only the first valid feature layer whose name matches exactly is checked. The result is
    ''' False when that layer lacks the field or when no layer matches.
    ''' </summary>
    Private Function field_exists(ByVal _lyr As String, ByVal _fld As String) As Boolean
        Dim pMxDoc As IMxDocument
        Dim pMap As IMap
        Dim layers As IEnumLayer
        Dim layer As ILayer
        Dim pUID As New UID
        Dim pActiveView As IActiveView
        Dim flayer As IFeatureLayer
        Dim feature_class As IFeatureClass

        Try
            ' Reference the application's document and map focused for data frames
            pMxDoc = m_mxDoc
            pMap = pMxDoc.FocusMap
            pActiveView = pMap

            'Find all the feature layers
            pUID.Value = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"
            layers = pActiveView.FocusMap.Layers(pUID, True)
            layers.Reset()
            layer = layers.Next()

            While Not layer Is Nothing
                If layer.Valid = True Then
                    flayer = layer
                    If flayer.Name = _lyr Then
                        feature_class = flayer.FeatureClass
                        If feature_class.FindField(_fld) = -1 Then
                            field_exists = False
                            Exit Function
                        Else
                            field_exists = True
                            Exit Function
                        End If
                    End If
                End If

                ' Get next layer
                layer = layers.Next
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Both layer names are checked before the previous results are cleared, so a misspelled layer
    ''' leaves the old grid intact. Field checks come after the optional select-all step, so a bad
    ''' field name can still leave every origination feature selected.
    ''' </summary>
    Private Sub run(ByVal _all As Boolean)


        If layer_exists(TextBox1.Text) = False Then
            MsgBox("Cannot Find Origination Layer " & TextBox1.Text & " Check spelling", MsgBoxStyle.Information, "Cannot find layer")
            Exit Sub
        End If
        If layer_exists(TextBox4.Text) = False Then
            MsgBox("Cannot Find Upstream Device Layer " & TextBox4.Text & " Check spelling", MsgBoxStyle.Information, "Cannot find layer")
            Exit Sub
        End If
        Call clear_old()

        Label8.Text = Now()

        ' With _all set, the whole origination layer is selected first. Otherwise whatever the
        ' user has already selected in that layer is processed.
        If _all = True Then
            If MsgBox("This will run the process for all points in the origination layer and could possibly take a considerable amount of time. " & vbCrLf _
            & "You will not be able to use the map while it is processing, Would you like to continue?", MsgBoxStyle.YesNo, "Confirm process") = MsgBoxResult.Yes Then
                select_points(True)
            Else
                ' Declining exits after clear_old has already emptied the grid and the start time
                ' has been set.
                Exit Sub
            End If
        End If

        Label1.Text = "Loading Selection IDs Into dataset"

        If field_exists(TextBox1.Text, TextBox2.Text) = False Then
            MsgBox("Cannot Find Field '" & TextBox2.Text & "' In Layer " & TextBox1.Text & ", Check Spelling", MsgBoxStyle.Information, "Cannot Find Field")
            Label1.Text = ""
            Exit Sub
        End If
        If field_exists(TextBox4.Text, TextBox3.Text) = False Then
            MsgBox("Cannot Find Field '" & TextBox3.Text & "' In Layer " & TextBox4.Text & ", Check Spelling", MsgBoxStyle.Information, "Cannot Find Field")
            Label1.Text = ""
            Exit Sub
        End If

        ' Load_ids must read the IDs before clear_selection runs, because it works from the
        ' layer's current selection. The map selection is then cleared so that each point can be
        ' selected on its own in run_main.
        Load_ids()
        clear_selection()

        Label1.Text = "Processing...."
        run_main()
        Call fill_ds()
        Label1.Text = "Done"
        Label5.Text = ""
        Label9.Text = Now()
        Me.Refresh()
        Me.Focus()

    End Sub
    ''' <summary>
    ''' Rows with an empty ID are skipped, which drops both the unused last row of m_arr and any
    ''' feature whose ID field was null. The caption shows the running row count.
    ''' </summary>
    Private Sub fill_ds()
        Dim rw_added As Integer
        Dim dtr As DataRow
        Dim i As Integer
        i = m_arr.GetUpperBound(0)
        For rw_added = 0 To i
            If IsDBNull(m_arr(rw_added, 0)) = False And m_arr(rw_added, 0) <> "" Then
                dtr = Ds_upstream_matches1.Tables(0).NewRow
                dtr(0) = m_arr(rw_added, 0)
                dtr(1) = m_arr(rw_added, 1)
                Ds_upstream_matches1.Tables(0).Rows.Add(dtr)
                DataGrid1.CaptionText = Ds_upstream_matches1.Tables(0).Rows.Count & " Records"
                Me.Refresh()
            End If
        Next rw_added

    End Sub
    ''' <summary>
    ''' Each non-empty ID is handled in turn: select it, run the two commands, store the result,
    ''' then clear the selection and the flags so the next point starts clean. up is the upper bound
    ''' of m_arr, which equals the selection count. With 3 selected points, the label reads "0 of 3"
    ''' through "2 of 3" and ends with "3 Points Processed". The processed count includes IDs whose
    ''' selection failed.
    ''' </summary>
    Private Sub run_main()
        Dim i, up As Integer
        Dim _locid, st As String
        Dim processed As Integer = 0
        up = m_arr.GetUpperBound(0)
        Label5.BackColor = Color.Lime
        For i = 0 To m_arr.GetUpperBound(0)
            _locid = m_arr(i, 0)

            If _locid = "" Then

            Else
                select_points(False, _locid)
                If Not m_select_failed Then
                    put_flag_onpoint()
                    st = run_upstream()
                    m_arr(i, 1) = st
                End If
                Label5.Text = i & " of " & up & " Points Processed"
                processed = processed + 1
                clear_selection()
                clear_flags()
            End If
        Next
        Label5.Text = processed & " Points Processed"

    End Sub

    Private Sub clear_flags()

        Dim pComID As New UID
        ' The command is looked up by its UID in the application's command bars and executed as if
        ' clicked.
        pComID.Value = "{48EE0DEF-BF70-11D2-BABE-00C04FA33C20}" 'clear_flag cmd

        pComID.SubType = 1 'indicates that this is a command item
        Dim pCmdItem As ICommandItem

        pCmdItem = m_mxDocument.CommandBars.Find(pComID, False, False)
        pCmdItem.Execute()

    End Sub
    ''' <summary>
    ''' The command is created with the application hook and clicked directly, so it acts on
    ''' whatever is selected at that moment, which run_main has narrowed to one feature.
    ''' </summary>
    Private Sub put_flag_onpoint()

        Dim pl As New place_junction_on_selected
        pl.OnCreate(m_app)
        pl.OnClick()

    End Sub
    ''' <summary>
    ''' The upstream layer and field are passed to the command before OnClick runs. The value read
    ''' from content_out afterwards becomes column 1 for the current ID.
    ''' </summary>
    Private Function run_upstream() As String
        Dim nxt As New next_upstream
        nxt.OnCreate(m_app)
        nxt.layer_nm = TextBox4.Text
        nxt.up_field = TextBox3.Text
        nxt.OnClick()
        run_upstream = nxt.content_out
    End Function
    ''' <summary>
    ''' With _all set, the where clause is empty, which selects every feature of the first layer
    ''' named exactly like TextBox1. Otherwise only features whose ID field equals _locid are
    ''' selected. Layers that are not feature layers are passed over without selecting anything.
    ''' </summary>
    Private Sub select_points(ByVal _all As Boolean, Optional ByVal _locid As String = "")
        Dim pMxDoc As IMxDocument
        Dim pMap As IMap
        Dim pActiveView As IActiveView
        Dim i As Long
        Dim layer As ILayer = Nothing
        Dim flayer As IFeatureLayer
        Dim flayerSelection As IFeatureSelection
        Dim pQueryFilter As ESRI.ArcGIS.Geodatabase.IQueryFilter


        If _all = True Then
            Label1.Text = "Selecting all points"
        Else
            Label1.Text = "Processing...."
        End If

        Me.Refresh()

        ' Reference the application's document and map focused for data frames
        pMxDoc = m_mxDoc
        pMap = pMxDoc.FocusMap
        pActiveView = pMap
        Dim pUID As New UID
        m_select_failed = False
        Try
            pActiveView.FocusMap.ClearSelection()
            For i = 0 To pMap.LayerCount - 1
                ' Compare layer name
                If pMap.Layer(i).Name = TextBox1.Text Then
                    layer = pMap.Layer(i)
                    Exit For
                End If
            Next
            If layer Is Nothing Then
                MsgBox("Cannot find layer", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            'checks for feature layer and not annotation
            If TypeOf layer Is IFeatureLayer Then
                flayer = layer
                ' Set the layers selection set
                flayerSelection = flayer

                pQueryFilter = New ESRI.ArcGIS.Geodatabase.QueryFilterClass
                Dim query As String

                If _all = True Then
                    query = ""
                Else
                    ' Single quotes are doubled for the SQL string literal: an ID of O'Neil with
                    ' field LOCID gives LOCID = 'O''Neil'. The field is always compared as a
                    ' quoted string.
                    query = TextBox2.Text & " = '" & Replace(_locid, "'", "''") & "'"
                End If

                pQueryFilter.WhereClause = query
                pActiveView.PartialRefresh(esriViewDrawPhase.esriViewGeoSelection, Nothing, Nothing)
                ' esriSelectionResultNew replaces any previous selection on the layer rather than
                ' adding to it.
                flayerSelection.SelectFeatures(pQueryFilter, ESRI.ArcGIS.Carto.esriSelectionResultEnum.esriSelectionResultNew, False)
                Label1.Text = "Refreshing Map"
                pActiveView.Refresh()
            End If

        Catch ex As System.Runtime.InteropServices.COMException
            m_select_failed = True
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' Clears the selection of every layer in the focus map, not just the origination layer.
    ''' </summary>
    Private Sub clear_selection()
        Dim pMxDoc As IMxDocument
        Dim pMap As IMap
        Dim pActiveView As IActiveView

        ' Reference the application's document and map focused for data frames
        pMxDoc = m_mxDoc
        pMap = pMxDoc.FocusMap
        pActiveView = pMap
        pActiveView.FocusMap.ClearSelection()
    End Sub

    ''' <summary>
    ''' The layer name is matched case-insensitively here, unlike layer_exists and select_points. If
    ''' several layers match, each one re-dimensions m_arr, so only the last one's IDs remain.
    ''' </summary>
    Private Sub Load_ids()
        Dim pMxDoc As IMxDocument
        Dim pMap As IMap
        Dim pLayer As ILayer
        Dim pDisplayTable As IDisplayTable
        Dim SelectionSet As ISelectionSet
        Dim Cursor As ICursor
        Dim Row As IRow

        m_map = m_mxDoc.FocusMap

        pMxDoc = m_mxDoc
        pMap = pMxDoc.FocusMap
        Dim pEnumLayer As IEnumLayer = pMap.Layers

        pLayer = pEnumLayer.Next
        Do While Not pLayer Is Nothing
            If UCase(pLayer.Name) = UCase(TextBox1.Text) Then
                pDisplayTable = pLayer
                ' The display selection set is used, so this reads what the map currently shows as
                ' selected on that layer.
                SelectionSet = pDisplayTable.DisplaySelectionSet
                SelectionSet.Search(Nothing, False, Cursor)
                Row = Cursor.NextRow

                Dim _id As String

                ' ReDim gives indices 0 to Count, one row more than the number of selected rows.
                ' For 3 selected features that is rows 0 to 3, and row 3 is left empty.
                ReDim m_arr(SelectionSet.Count, 1)
                Dim rw_num As Integer

                While Not Row Is Nothing

                    ' A null ID is stored as an empty string, which makes run_main and fill_ds
                    ' skip that row.
                    If IsDBNull(Row.Value(Row.Fields.FindField(TextBox2.Text))) Then
                        _id = ""
                    Else
                        _id = CType(Row.Value(Row.Fields.FindField(TextBox2.Text)), String)
                    End If

                    m_arr(rw_num, 0) = _id

                    Label1.Text = "Loading Selection IDs  " & CType(rw_num, String)
                    Label5.Text = _id
                    Me.Refresh()

                    Row = Cursor.NextRow
                    rw_num = rw_num + 1
                End While
                ' The cursor is released explicitly so that the underlying COM object does not
                ' stay alive until garbage collection.
                If Marshal.IsComObject(Cursor) Then Marshal.ReleaseComObject(Cursor)

            End If
            pLayer = pEnumLayer.Next
        Loop


    End Sub

    Private Sub export()
        ' Nothing is written unless the user confirms a file name; the file is then overwritten
        ' rather than appended to.
        If SF1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim loc As String
            loc = SF1.FileName
            write_csv(loc)
        End If
    End Sub


#Region "DockableWindow"

#Region "Component Category Registration"

    ''' <summary>
    ''' Registers the class in the ArcMap dockable window component category so that ArcMap can find
    ''' and host it.
    ''' </summary>
    <ComRegisterFunction()> _
    Shared Sub Reg(ByVal regKey As String)

        MxDockableWindows.Register(regKey)

    End Sub

    <ComUnregisterFunction()> _
    Shared Sub Unreg(ByVal regKey As String)

        MxDockableWindows.Unregister(regKey)

    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both Caption and Name return empty strings.
    ''' </summary>
    Public ReadOnly Property Caption() As String Implements ESRI.ArcGIS.Framework.IDockableWindowDef.Caption
        Get
            Caption = ""

        End Get
    End Property


    ''' <summary>
    ''' ArcMap hosts the window by the form's native handle, converted to a 32-bit integer.
    ''' </summary>
    Public ReadOnly Property ChildHWND() As Integer Implements ESRI.ArcGIS.Framework.IDockableWindowDef.ChildHWND
        Get
            Return MyBase.Handle.ToInt32
        End Get
    End Property

    Public ReadOnly Property Name1() As String Implements ESRI.ArcGIS.Framework.IDockableWindowDef.Name
        Get
            Name1 = ""
        End Get
    End Property

    ''' <summary>
    ''' ArcMap passes the application as the hook. Any other hook type leaves the document fields at
    ''' Nothing, and the later map calls depend on them.
    ''' </summary>
    Public Sub OnCreate(ByVal hook As Object) Implements ESRI.ArcGIS.Framework.IDockableWindowDef.OnCreate
        If Not hook Is Nothing Then
            If TypeOf hook Is ESRI.ArcGIS.Framework.IApplication Then
                m_app = CType(hook, ESRI.ArcGIS.Framework.IApplication)
                m_mxDoc = m_app.Document
                m_mxDocument = m_app.Document
            End If
        End If
    End Sub

    Public Sub OnDestroy() Implements ESRI.ArcGIS.Framework.IDockableWindowDef.OnDestroy

    End Sub

    Public ReadOnly Property UserData() As Object Implements ESRI.ArcGIS.Framework.IDockableWindowDef.UserData
        Get
            Return Nothing
        End Get
    End Property
#End Region

End Class
