' Dockable ArcMap window that tracks the selection in the focus map, copies rows selected in the
' configured layer into Ds_locations_affected1, and lets the user narrow them with four checked
' lists. OnCreate caches the application, document, focus map and page layout before SetupEvents
' runs. A selection change then runs OnSelectionChanged, which calls fill_lstbxs, get_filter,
' set_caption and writeout_xml in that order; clicking a checked list reruns only the last three.
' Dv1 is the shared view: its RowFilter decides what the caption counts, what goes to the XML
' file, what the report prints and which meter numbers go to the AMR service.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase


''' <summary>
''' ComClass uses the three constants below to build the COM class, its interface and its events
''' interface, so the attribute and the constants must stay together.
''' </summary>
<ComClass(SelectedWin.ClassId, SelectedWin.InterfaceId, SelectedWin.EventsId)> _
Public Class SelectedWin
    Inherits System.Windows.Forms.Form

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "737067EF-D9D6-47f9-B3B4-59125E501910"
    Public Const InterfaceId As String = "29EBC732-0F3F-4712-A0D5-97C0DFC389AC"
    Public Const EventsId As String = "D4D3405A-9664-4859-969F-E8B2C9297EB1"
#End Region

#Region "Class Construction"
    ''' <summary>
    ''' The designer builds the controls here; ArcMap objects are attached later, in OnCreate.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Component Category Registration"
    ''' <summary>
    ''' When the assembly is registered for COM, this adds the class to ArcMap's dockable-window
    ''' component category, which is how ArcMap finds the window; UnregisterFunction removes it
    ''' again.
    ''' </summary>
    <ComRegisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub RegisterFunction(ByVal regKey As String)
        ESRI.ArcGIS.ADF.CATIDs.MxDockableWindows.Register(regKey)
    End Sub
    <ComUnregisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub UnregisterFunction(ByVal regKey As String)
        ESRI.ArcGIS.ADF.CATIDs.MxDockableWindows.Unregister(regKey)
    End Sub

#End Region
#End Region

#Region "My Variables"

    ''' <summary>
    ''' The document is held twice: m_mxDoc as the IMxDocument interface for FocusMap and
    ''' PageLayout, and m_mxDocument as the MxDocument class so its IDocumentEvents_Event events can
    ''' be hooked.
    ''' </summary>
    Private m_app As IApplication
    Private m_mxDoc As IMxDocument
    Private m_mxDocument As MxDocument
    Private m_map As Map
    Private m_pageLayout As PageLayout
    ''' <summary>
    ''' The handler delegates are kept in fields because RemoveHandler on a COM event needs the same
    ''' delegate instance that AddHandler was given; a new delegate would leave the old subscription
    ''' in place.
    ''' </summary>
    Private dNewDocE As IDocumentEvents_NewDocumentEventHandler
    Private dOpenDocE As IDocumentEvents_OpenDocumentEventHandler
    Private dMapsChangedE As IDocumentEvents_MapsChangedEventHandler
    Private dSelChangedE As IActiveViewEvents_SelectionChangedEventHandler
    Private dFocusMapChangedE As IActiveViewEvents_FocusMapChangedEventHandler

#End Region

#Region "Regular Methods"
    ''' <summary>
    ''' Rebuilds the four checked lists from the table, one distinct value per list. Columns 4, 5, 6
    ''' and 7 feed lists 1 to 4, which get_filter turns into the Substation, Feeder, linesection and
    ''' phase clauses, so those column positions must match that order.
    ''' </summary>
    Friend Sub fill_lstbxs(ByVal _dt As DataTable)
        Chcklbx1.Items.Clear()
        Chcklbx2.Items.Clear()
        Chcklbx3.Items.Clear()
        Chcklbx4.Items.Clear()
        ' Each list is searched linearly for the row's value before it is added. For example,
        ' column 4 values "A", "B", "A" give list 1 the items A and B. DBNull values are never
        ' added.
        For Each sub_rw As DataRow In _dt.Rows
            Dim _found As Boolean = False
            Dim _itm As Object
            Dim _tmp As String
            For Each _itm In Chcklbx1.Items
                If Not IsDBNull(_itm) Then
                    _tmp = CStr(_itm)
                    If Not IsDBNull(sub_rw(4)) Then
                        If _tmp = sub_rw(4) Then
                            _found = True
                            Exit For
                        End If
                    End If
                End If
            Next
            If Not _found And Not IsDBNull(sub_rw(4)) Then Chcklbx1.Items.Add(sub_rw(4))


            _found = False
            For Each _itm In Chcklbx2.Items
                If Not IsDBNull(_itm) Then
                    _tmp = CStr(_itm)
                    If Not IsDBNull(sub_rw(5)) Then
                        If _tmp = sub_rw(5) Then
                            _found = True
                            Exit For
                        End If
                    End If
                End If
            Next
            If Not _found And Not IsDBNull(sub_rw(5)) Then Chcklbx2.Items.Add(sub_rw(5))


            _found = False
            For Each _itm In Chcklbx3.Items
                If Not IsDBNull(_itm) Then
                    _tmp = CStr(_itm)
                    If Not IsDBNull(sub_rw(6)) Then
                        If _tmp = sub_rw(6) Then
                            _found = True
                            Exit For
                        End If
                    End If
                End If
            Next

            If Not _found And Not IsDBNull(sub_rw(6)) Then Chcklbx3.Items.Add(sub_rw(6))


            _found = False
            For Each _itm In Chcklbx4.Items
                If Not IsDBNull(_itm) Then
                    _tmp = CStr(_itm)
                    If Not IsDBNull(sub_rw(7)) Then
                        If _tmp = sub_rw(7) Then
                            _found = True
                            Exit For
                        End If
                    End If
                End If
            Next

            If Not _found And Not IsDBNull(sub_rw(7)) Then Chcklbx4.Items.Add(sub_rw(7))
        Next
        ' Every rebuilt item starts checked, so right after a refresh get_filter's IN lists hold
        ' all values and the grid shows every row.
        update_checks()
    End Sub
    ''' <summary>
    ''' SetItemCheckState goes by index, so the loop covers positions 0 through Count-1. An empty
    ''' list runs zero times.
    ''' </summary>
    Private Sub fill_checks(ByRef _chcklbx As CheckedListBox)
        Dim i As Integer
        For i = 0 To _chcklbx.Items.Count - 1
            _chcklbx.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub update_checks()
        fill_checks(Chcklbx1)
        fill_checks(Chcklbx2)
        fill_checks(Chcklbx3)
        fill_checks(Chcklbx4)
    End Sub
    ''' <summary>
    ''' Builds the Dv1.RowFilter expression from the checked lists. A list with no items adds no
    ''' clause at all, while a list whose items are all unchecked still adds a clause.
    ''' </summary>
    Private Function get_filter() As String
        Dim _s As String = ""
        Dim _checkedcount As Integer
        Dim _itm As Object
        Dim _chk As Boolean
        ' The empty Then branch means an empty list is skipped; only a populated list adds a
        ' clause.
        If Chcklbx1.Items.Count = 0 Then
        Else
            ' Each checked value is quoted, and embedded single quotes are doubled so the value
            ' stays one string literal. For example, O'Neil becomes 'O''Neil'.
            _s = "Substation IN("
            For Each _itm In Chcklbx1.CheckedItems
                _chk = True
                _checkedcount += 1
                ' A comma goes before every value except the first. Two checked items A and B give
                ' Substation IN('A','B').
                If _checkedcount = 1 Then
                    _s = _s & "'" & CStr(_itm).Replace("'", "''") & "'"
                Else
                    _s = _s & ",'" & CStr(_itm).Replace("'", "''") & "'"
                End If
            Next
            ' With nothing checked the list would be empty, so one literal is put in instead to
            ' keep the IN clause well-formed.
            If Not _chk Then
                _s = _s & "'xxxxx')"
            Else
                _s = _s & ")"
            End If
        End If

        If Chcklbx2.Items.Count = 0 Then
        Else
            ' The counter and flag are reset here because the previous list's loop left them set;
            ' without the reset, the first value would get a leading comma.
            _checkedcount = 0
            _chk = False
            ' Later clauses are joined with " And ", so a row must pass every populated list to
            ' stay visible.
            _s = _s & " And Feeder IN("
            For Each _itm In Chcklbx2.CheckedItems
                _chk = True
                _checkedcount += 1
                If _checkedcount = 1 Then
                    _s = _s & "'" & CStr(_itm).Replace("'", "''") & "'"
                Else
                    _s = _s & ",'" & CStr(_itm).Replace("'", "''") & "'"
                End If
            Next
            If Not _chk Then
                _s = _s & "'xxxxx')"
            Else
                _s = _s & ")"
            End If
        End If

        If Chcklbx3.Items.Count = 0 Then
        Else
            _checkedcount = 0
            _chk = False
            _s = _s & " And linesection IN( "
            For Each _itm In Chcklbx3.CheckedItems
                _chk = True
                _checkedcount += 1
                If _checkedcount = 1 Then
                    _s = _s & "'" & CStr(_itm).Replace("'", "''") & "'"
                Else
                    _s = _s & ",'" & CStr(_itm).Replace("'", "''") & "'"
                End If
            Next
            If Not _chk Then
                _s = _s & "'xxxxx')"
            Else
                _s = _s & ")"
            End If
        End If

        If Chcklbx4.Items.Count = 0 Then
        Else
            _checkedcount = 0
            _chk = False
            _s = _s & " And phase IN("
            For Each _itm In Chcklbx4.CheckedItems
                _chk = True
                _checkedcount += 1
                If _checkedcount = 1 Then
                    _s = _s & "'" & CStr(_itm).Replace("'", "''") & "'"
                Else
                    _s = _s & ",'" & CStr(_itm).Replace("'", "''") & "'"
                End If
            Next
            If Not _chk Then
                _s = _s & "'xxxxx')"
            Else
                _s = _s & ")"
            End If
        End If
        ' Returns an empty string when all four lists are empty, and an empty RowFilter leaves Dv1
        ' unfiltered.
        Return _s
    End Function

#End Region
#Region "Add-in Created Events"
    ' Function use by Extensions
    Public Sub OnCreate(ByVal hook As Object)
        ' The hook is the ArcMap application. The document is cast twice so the interface and the
        ' class views stay available for later identity comparisons.
        Me.m_app = CType(hook, IApplication)
        Me.m_mxDoc = CType(m_app.Document, IMxDocument)
        Me.m_mxDocument = CType(m_app.Document, MxDocument)

        m_map = CType(m_mxDoc.FocusMap, Map)
        m_pageLayout = CType(m_mxDoc.PageLayout, PageLayout)

        ' Runs last, because the handlers it may attach are tied to the objects cached just above.
        SetupEvents()
    End Sub

    Private Sub SelectedWin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Resyncs the cached document, focus map and page layout after a new or opened document. Each
    ''' check compares object identity with Is, so handlers are only attached when the underlying
    ''' COM object has actually changed.
    ''' </summary>
    Private Sub OnNewOpenDoc()

        If m_mxDocument IsNot m_app.Document Then
            m_mxDocument = CType(m_app.Document, MxDocument)
            Dim m_documentevents As IDocumentEvents_Event = CType(m_mxDocument, IDocumentEvents_Event)
            AddHandler m_documentevents.NewDocument, dNewDocE
            AddHandler m_documentevents.OpenDocument, dOpenDocE
            AddHandler m_documentevents.MapsChanged, dMapsChangedE
        End If

        ' The old map's SelectionChanged handler is removed before switching; otherwise selections
        ' on a map that is no longer focused would still run OnSelectionChanged.
        If m_map IsNot m_mxDoc.FocusMap Then
            If m_map IsNot Nothing Then
                Dim _oldevents As IActiveViewEvents_Event = CType(m_map, IActiveViewEvents_Event)
                RemoveHandler _oldevents.SelectionChanged, dSelChangedE
            End If
            m_map = CType(m_mxDoc.FocusMap, Map)
            Dim m_activeviewevents As IActiveViewEvents_Event = CType(m_map, IActiveViewEvents_Event)
            AddHandler m_activeviewevents.SelectionChanged, dSelChangedE
        End If

        ' For a new page layout, FocusMapChanged is hooked so a change of data frame can be seen.
        If m_pageLayout IsNot m_mxDoc.PageLayout Then
            m_pageLayout = CType(m_mxDoc.PageLayout, PageLayout)
            Dim m_activeviewevents As IActiveViewEvents_Event = CType(m_pageLayout, IActiveViewEvents_Event)
            AddHandler m_activeviewevents.FocusMapChanged, dFocusMapChangedE
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Repeats the focus-map swap from OnNewOpenDoc: unhook the old map, cache the new one, hook
    ''' its SelectionChanged.
    ''' </summary>
    Private Sub OnMapsChanged()
        If Not m_map Is m_mxDoc.FocusMap Then
            If m_map IsNot Nothing Then
                Dim _oldevents As IActiveViewEvents_Event = CType(m_map, IActiveViewEvents_Event)
                RemoveHandler _oldevents.SelectionChanged, dSelChangedE
            End If
            m_map = CType(m_mxDoc.FocusMap, Map)
            Dim m_activeviewevents As IActiveViewEvents_Event = CType(m_map, IActiveViewEvents_Event)
            AddHandler m_activeviewevents.SelectionChanged, dSelChangedE
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds everything after a selection change. It lists selection counts per layer, copies
    ''' each selected row of the configured layer into Ds_locations_affected1, then rebuilds the
    ''' checked lists, the filter, the caption and the XML file.
    ''' </summary>
    Private Sub OnSelectionChanged()
        Dim _doc As IMxDocument = m_mxDoc

        ' _map and _doc keep the objects cached before the refresh at 318, so the layer checks
        ' below use those, not the freshly read ones.
        Dim _map As IMap = m_map
        Dim _name As String
        Dim _location As String
        Dim _substation As String
        Dim _feeder As String
        Dim _linesection As String
        Dim _phase As String
        Dim _meternum As String

        ' The layer setup file is read again on every selection change, so edits made through the
        ' setup form take effect on the next selection. Only the first row is used: column 0 is
        ' the layer name and columns 1 to 7 are field names.
        Dim _ds_layer As New ds_Layer_setup
        _ds_layer.ReadXml(APPLICATION_DIR & LAYERS_FILE)
        Dim rw_layer As DataRow = _ds_layer.Tables(0).Rows(0)

        Dim l_name As String = CStr(rw_layer(0))
        Dim a_name As String = CStr(rw_layer(2))
        Dim l_location As String = CStr(rw_layer(1))
        Dim a_substation As String = CStr(rw_layer(3))
        Dim a_feeder As String = CStr(rw_layer(4))
        Dim a_phase As String = CStr(rw_layer(6))
        Dim a_linesection As String = CStr(rw_layer(5))
        Dim a_meternum As String = CStr(rw_layer(7))

        m_mxDoc = CType(m_app.Document, IMxDocument)
        m_map = CType(m_mxDoc.FocusMap, Map)

        ' Nothing here clears ListBox1, so each selection change appends a new header block below
        ' the earlier ones.
        If _map.LayerCount = 0 Then
            Me.ListBox1.Items.Add("<" & _map.Name & " has no layers>")
        Else
            Me.ListBox1.Items.Add("Map Selection Counts")
            Me.ListBox1.Items.Add("***************************************")
        End If

        Me.ListBox1.Refresh()

        ' The dataset is emptied first so the table holds only the current selection, not rows
        ' from earlier ones.
        Me.Ds_locations_affected1.Clear() 'clear dataset


        '****************************************************
        ' Cycle Layers of Map for Selected Items
        '****************************************************
        Dim _mp As IMap = _doc.FocusMap
        Dim _lyr As ILayer
        Dim _uid As UID
        Dim _flsel As IFeatureSelection
        _uid = New UID
        _uid.Value = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"

        Dim _enumlyr As IEnumLayer
        ' Passing True to Layers makes the enumeration recursive, so layers inside group layers
        ' are visited as well; the UID limits which layer kinds are returned.
        _enumlyr = _mp.Layers(_uid, True)
        _lyr = _enumlyr.Next

        Do Until _lyr Is Nothing
            ' Invalid or hidden layers are skipped both for the counts and for row collection.
            If _lyr.Valid And _lyr.Visible Then


                ' Only plain feature layers are counted, and a failure reading one layer's
                ' selection is shown in a message box rather than stopping the loop.
                If Not TypeOf _lyr Is IGroupLayer And TypeOf _lyr Is IFeatureLayer Then
                    Try
                        _flsel = _lyr

                        If Not _flsel.SelectionSet Is Nothing Then
                            If _flsel.SelectionSet.Count <> 0 And Not _flsel.SelectionSet Is Nothing Then Me.ListBox1.Items.Add(_lyr.Name & ":  count= " & _flsel.SelectionSet.Count)
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End If

                ' The layer name is compared without regard to case, so every visible layer with
                ' that name contributes rows.
                If UCase(_lyr.Name) = UCase(l_name) Then 'INDIVIDUAL RECORDS SELECTED

                    Dim d_ As IDisplayTable = _lyr
                    ' DisplaySelectionSet is used so the rows are read through the layer's display
                    ' table. Search with no query filter and recycling off returns every selected
                    ' row as a separate object.
                    Dim sel_set As ISelectionSet = d_.DisplaySelectionSet
                    Dim sel_crs As ICursor = Nothing
                    sel_set.Search(Nothing, False, sel_crs)
                    Dim sel_rw As IRow = sel_crs.NextRow
                    Do While Not sel_rw Is Nothing


                        Dim _rw As DataRow
                        ' Each selected feature becomes one row. A DBNull field is stored as
                        ' "<empty>", so the table never holds DBNull in these columns; the
                        ' meter-number sender relies on that marker.
                        _rw = Ds_locations_affected1.Tables(0).NewRow
                        'go thru essential fields on PYXIS_ownertraceData table
                        '(name, location, substation feeder linesection phase selected).

                        'get by name
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_name))) Then
                            _rw.Item("name") = "<empty>"
                        Else
                            _name = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_name)))
                            _rw.Item("name") = _name
                        End If

                        'get by location
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(l_location))) Then
                            _rw.Item("location") = "<empty>"
                        Else
                            _location = CStr(sel_rw.Value(sel_rw.Fields.FindField(l_location)))
                            _rw.Item("location") = _location
                        End If

                        'get by substation
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_substation))) Then
                            _rw.Item("substation") = "<empty>"
                        Else
                            _substation = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_substation)))
                            _rw.Item("substation") = _substation
                        End If

                        'get by phase
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_phase))) Then
                            _rw.Item("phase") = "<empty>"
                        Else
                            _phase = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_phase)))
                            _rw.Item("phase") = _phase

                        End If

                        'get by feeder
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_feeder))) Then
                            _rw.Item("feeder") = "<empty>"
                        Else
                            _feeder = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_feeder)))
                            _rw.Item("feeder") = _feeder
                        End If

                        'get by linesection
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_linesection))) Then
                            _rw.Item("linesection") = "<empty>"
                        Else
                            _linesection = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_linesection)))
                            _rw.Item("linesection") = _linesection
                        End If

                        'get by meternum
                        If IsDBNull(sel_rw.Value(sel_rw.Fields.FindField(a_meternum))) Then
                            _rw.Item("meterNum") = "<empty>"
                        Else
                            _meternum = CStr(sel_rw.Value(sel_rw.Fields.FindField(a_meternum)))
                            _rw.Item("meterNum") = _meternum
                        End If

                        ' The row is only added after all seven fields are filled, so a failure
                        ' part-way leaves no partial row.
                        Ds_locations_affected1.Tables(0).Rows.Add(_rw)

                        sel_rw = sel_crs.NextRow
                    Loop
                    ' The cursor is released as soon as its layer is done, rather than held until
                    ' garbage collection.
                    If Marshal.IsComObject(sel_crs) Then Marshal.ReleaseComObject(sel_crs)
                End If
            End If
            _lyr = _enumlyr.Next
        Loop
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Refresh()

        'need to fill check listboxes
        fill_lstbxs(Ds_locations_affected1.Tables(0)) 'fills listboxes with unique items

        'update main datagrid
        Dv1.RowFilter = get_filter()
        set_caption()

        writeout_xml()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Chcklbx1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chcklbx1.MouseUp, Chcklbx2.MouseUp, Chcklbx3.MouseUp, Chcklbx4.MouseUp
        ' Handled on MouseUp because, by then, the click has already changed CheckedItems, which
        ' get_filter reads.
        Dv1.RowFilter = get_filter()
        set_caption()
        writeout_xml()
    End Sub
    Private Sub set_caption()
        ' Dv1.Count is the number of rows passing the current RowFilter.
        Dim _cnt As Integer = Dv1.Count()
        Me.Label5.Text = "Filtered Consumer Count = " & _cnt.ToString
    End Sub
    ''' <summary>
    ''' Copies the rows visible through Dv1 into a new dataset of the same type. Values are matched
    ''' by column index, so the view's columns must be in the same order as that table's.
    ''' </summary>
    Private Sub writeout_xml()
        Dim _ds As New Ds_locations_affected
        Dim _drv As DataRowView
        Dim _rw As DataRow
        Dim _col As Integer
        For Each _drv In Dv1
            _rw = _ds.Tables(0).NewRow
            For _col = 0 To _rw.Table.Columns.Count - 1
                _rw(_col) = _drv(_col)
            Next
            _ds.Tables(0).Rows.Add(_rw)
        Next
        ' Outage.xml goes to APPLICATION_DIR, the plug-in's folder that OnCreate set, next to the
        ' layer setup file.
        ' The file is overwritten on every selection or filter change, and WriteSchema embeds the
        ' schema so the file can be read back with its column types.
        _ds.WriteXml(APPLICATION_DIR & OUTAGE_FILE, System.Data.XmlWriteMode.WriteSchema)

    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' The wait cursor covers only building and showing the report form, and is reset to the
        ' default once Show returns.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim _frmrep As New frm_ms_rpt_viewer


        _frmrep.Width = 924
        _frmrep.Height = 687


        ' The report definition is loaded as an embedded resource by its full manifest name, so
        ' renaming the .rdlc file or the root namespace would break this lookup.
        _frmrep.ReportViewer1.LocalReport.ReportEmbeddedResource = "ElvaRen.rp_trace_results.rdlc"
        ' The report binds to the filtered view, so it prints only the rows shown in the grid.
        ' The binding source puts its own Filter on the view it is given (on Mono), so it takes Dv1's.
        _frmrep.tbl_locations_affectedBindingSource.Filter = Dv1.RowFilter
        _frmrep.tbl_locations_affectedBindingSource.DataSource = Dv1

        ' The ArcMap window handle is wrapped so the report form is owned by ArcMap.
        _frmrep.Show(New Win32HWNDWrapper(New System.IntPtr(m_app.hWnd))) 'sets parent to arcmap

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub SetupLayerSourceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupLayerSourceToolStripMenuItem.Click
        Dim _frm As New frm_setup_consumer_layer
        ' The setup form is given the application so it can reach ArcMap; Show returns at once, so
        ' the layer setup file it maintains is read again on the next selection change.
        _frm.m_app = m_app
        _frm.Show(New Win32HWNDWrapper(New System.IntPtr(m_app.hWnd))) 'sets parent to arcmap
    End Sub

    Private Sub AMRMultispeakToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AMRMultispeakToolStripMenuItem.Click
        Dim _frm As New frm_amr_msp_setup
        _frm.Show(New Win32HWNDWrapper(New System.IntPtr(m_app.hWnd))) 'sets parent to arcmap
        ' Mycaller is set after Show, so the form receives this window only once Show has
        ' returned.
        _frm.Mycaller = Me
    End Sub

    Private Sub PYXISOMSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PYXISOMSToolStripMenuItem.Click
        Dim _frm As New frm_setup_pyxis
        _frm.Show(New Win32HWNDWrapper(New System.IntPtr(m_app.hWnd))) 'sets parent to arcmap
    End Sub

    ''' <summary>
    ''' Sends the meter numbers of the filtered rows to the AMR MultiSpeak service. The header
    ''' credentials and the URL come from My.Settings, and any exception is shown in a message box.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'Call to ION web service
        Try

            Dim _ion As New OD_OA.OD_OA
            Dim _msg_heder As New OD_OA.MultiSpeakMsgHeader

            Dim _meterlist() As String = Nothing
            ' Starting at -1 lets _meternumcount + 1 be the next free index. For three meters the
            ' array grows to indices 0, 1 and 2, and the count ends at 2.
            Dim _meternumcount As Integer = -1

            _msg_heder.Company = My.Settings.Company
            _msg_heder.AppName = My.Settings.AppName
            _msg_heder.UserID = My.Settings.User
            _msg_heder.Pwd = My.Settings.Pwd
            _msg_heder.Version = "3.0"

            _ion.Url = My.Settings.AmrUrl

            _ion.MultiSpeakMsgHeaderValue = _msg_heder


            ' ToTable takes a snapshot of only the rows passing the current filter, so the meter
            ' list follows the checked lists.
            Dim _dt As DataTable = Dv1.ToTable

            For Each _rw As DataRow In _dt.Rows
                ' Rows filled from the map hold "<empty>" where the consumer has no meter number.
                If Not IsDBNull(_rw("meterNum")) AndAlso CStr(_rw("meterNum")) <> "<empty>" Then
                    ' ReDim Preserve grows the array by one slot for each meter. If no row
                    ' qualifies, _meterlist stays Nothing when it is sent.
                    ReDim Preserve _meterlist(_meternumcount + 1)
                    _meterlist(_meternumcount + 1) = _rw("meterNum").ToString
                    _meternumcount += 1
                End If
            Next
            Dim _now As DateTime = Now
            ' The request is stamped with the local time of the click. The service answers with an
            ' array of error objects, and only their count is reported.
            Dim _err_obj() As OD_OA.errorObject = _ion.InitiateOutageDetectionEventRequest(_meterlist, _now)

            If _err_obj IsNot Nothing AndAlso _err_obj.Length > 0 Then
                MsgBox("AMR Server returned " & _err_obj.Length.ToString & " error(s)", , "PYXIS OMS")
            Else
                MsgBox("Request Sent to AMR Server", , "PYXIS OMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the AMR send and clear buttons from the AMR_enabled setting as read at call time; it
    ''' runs on Load and is Friend so code elsewhere in the assembly can call it again.
    ''' </summary>
    Friend Sub SetButtonsEnabled()
        ToolStripButton1.Enabled = My.Settings.AMR_enabled
        ToolStripButton3.Enabled = My.Settings.AMR_enabled
    End Sub
    Private Sub SelectedWin_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetButtonsEnabled()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' The connection string is applied before Open. Close sits in Finally so the connection is
        ' closed whether the clear succeeds or throws; closing a connection that never opened
        ' raises no error.
        set_conn_str(SqlCon1)

        Try
            SqlCon1.Open()
            ' Runs the clear command that is configured on SqlComClearPYXIS_AMR; its row count is
            ' ignored.
            SqlComClearPYXIS_AMR.ExecuteNonQuery()
            MsgBox("AMR Cleared", , "PYXIS OMS")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SqlCon1.Close()
        End Try
    End Sub
End Class
