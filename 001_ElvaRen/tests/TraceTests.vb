Imports System.Reflection
Imports System.Windows.Forms
Imports ESRI.ArcGIS.StandIn

' Outage Trace Tool and the Selected Consumers window on a small map (layer.xml beside ElvaRen.dll names Consumers):
'   SUB -L1- FU -L2- T -L3,L4- C1 (feeder F1), C2 (feeder F2);  SUB -L5- C3;  FU -L6- SW (nothing below it).
Public Class TraceTests

    Private Const MapXml As String =
        "<map name='Small'>" &
        "<layer name='Consumers' shape='point' network='junction'>" &
        "<field name='LOCATION' type='string'/><field name='NAME' type='string'/><field name='SUBSTATION' type='string'/>" &
        "<field name='FEEDER' type='string'/><field name='LINESECTION' type='string'/><field name='PHASE' type='string'/><field name='METERNUM' type='string'/>" &
        "<feature oid='1' x='3' y='1' LOCATION='L1' NAME='Ann' SUBSTATION='S' FEEDER='F1' LINESECTION='LS1' PHASE='A' METERNUM='M1'/>" &
        "<feature oid='2' x='3' y='-1' LOCATION='L2' NAME='Bob' SUBSTATION='S' FEEDER='F2' LINESECTION='LS1' PHASE='B'/>" &
        "<feature oid='3' x='0' y='-2' LOCATION='L3' NAME='Cy' SUBSTATION='S' FEEDER='F3' LINESECTION='LS3' PHASE='C' METERNUM='M3'/></layer>" &
        "<layer name='Fuses' shape='point' network='junction'><feature oid='1' x='1' y='0'/></layer>" &
        "<layer name='Switches' shape='point' network='junction'><feature oid='1' x='1' y='-1'/></layer>" &
        "<layer name='Transformers' shape='point' network='junction'><feature oid='1' x='2' y='0'/></layer>" &
        "<layer name='Substations' shape='point' network='junction' source='true'><feature oid='1' x='0' y='0'/></layer>" &
        "<layer name='Lines' shape='polyline' network='edge'><feature oid='1' coords='0,0 1,0'/><feature oid='2' coords='1,0 2,0'/>" &
        "<feature oid='3' coords='2,0 3,1'/><feature oid='4' coords='2,0 3,-1'/><feature oid='5' coords='0,0 0,-2'/>" &
        "<feature oid='6' coords='1,0 1,-1'/></layer></map>"

    Private Shared Function LoadMap() As ESRI.ArcGIS.Framework.Application
        ' Each call writes the map to a fresh temp file, so no test loads another test's copy.
        Dim file = Path.GetTempFileName()
        System.IO.File.WriteAllText(file, MapXml)
        Dim app = MapFile.Load(file)
        Dim host As New Form
        app.HostHandle = host.Handle.ToInt32()
        Return app
    End Function

    ' A user's trace: select the features, Place Flags, then Outage Trace Tool; returns the window it opened.
    Private Shared Function TraceFrom(app As ESRI.ArcGIS.Framework.Application, device As String, ParamArray oids() As Integer) As ElvaRen.SelectedWin
        ' The order matters: Place Flags reads this selection, and the trace then starts from the
        ' flags it placed.
        app.Map.FindLayer(device).SetSelection(oids, False)
        Dim flags As New ElvaRen.place_junction_on_selected
        flags.OnCreate(app)
        flags.OnClick()
        Dim trace As New ElvaRen.run_trace
        trace.OnCreate(app)
        trace.OnClick()
        ' Last takes the window opened most recently, so this trace's window is returned even if
        ' another is still open.
        Return Application.OpenForms.OfType(Of ElvaRen.SelectedWin)().Last()
    End Function

    Private Shared Function Rows(win As ElvaRen.SelectedWin) As String()
        ' Reads the view rather than the table, so only rows that pass the current filter appear;
        ' Ann's row gives Ann/M1.
        Return win.Dv1.Cast(Of System.Data.DataRowView)().Select(Function(r) CStr(r("name")) & "/" & CStr(r("meterNum"))).ToArray()
    End Function

    Private Shared Function OutageNames() As String()
        Dim ds As New ElvaRen.Ds_locations_affected
        ' The path is joined without a separator, so APPLICATION_DIR must end in one; the tests
        ' compare the names in this file with the rows that are kept.
        ds.ReadXml(ElvaRen.MdlGlobals.APPLICATION_DIR & "Outage.xml")
        Return ds.tbl_locations_affected.Rows.Cast(Of System.Data.DataRow)().Select(Function(r) CStr(r("name"))).ToArray()
    End Function

    ' The user unchecks a value; the list's MouseUp refilters.
    Private Shared Sub Uncheck(win As ElvaRen.SelectedWin, box As CheckedListBox, value As String)
        ' IndexOf gives -1 for a value that is not in the list, and SetItemChecked then throws, so
        ' value must match a listed item exactly.
        box.SetItemChecked(box.Items.IndexOf(value), False)
        ' OnMouseUp is protected, so reflection raises it as a real left click would.
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    <Fact>
    Public Sub Trace_lists_the_consumers_below_the_flag_and_unchecking_a_feeder_drops_them()
        Using win = TraceFrom(LoadMap(), "Fuses", 1)
            ' The flag on the fuse reaches Ann and Bob through the transformer. Cy hangs off the
            ' substation, and the switch branch has no consumer, so there are two rows.
            Assert.Equal({"Ann/M1", "Bob/<empty>"}, Rows(win).OrderBy(Function(s) s).ToArray())
            Assert.Equal("Filtered Consumer Count = 2", win.Label5.Text)
            Assert.Contains("Consumers:  count= 2", win.ListBox1.Items.Cast(Of String)())
            Assert.Equal({"F1", "F2"}, win.Chcklbx2.CheckedItems.Cast(Of String)().OrderBy(Function(s) s).ToArray())
            Assert.Equal(2, OutageNames().Length)

            Uncheck(win, win.Chcklbx2, "F2")
            Assert.Equal({"Ann/M1"}, Rows(win))
            Assert.Equal("Filtered Consumer Count = 1", win.Label5.Text)
            Assert.Equal({"Ann"}, OutageNames())

            win.ToolStripButton2.PerformClick()   ' Send to Printable Report
            Using report = Application.OpenForms.OfType(Of ElvaRen.frm_ms_rpt_viewer)().Last()
                ' The report binds only the one filtered row, and opening it leaves the window's
                ' filter in place.
                Assert.Equal(1, report.tbl_locations_affectedBindingSource.Count)
                Assert.Equal({"Ann/M1"}, Rows(win))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Trace_from_several_flags_lists_the_consumers_below_each()
        Using win = TraceFrom(LoadMap(), "Consumers", 1, 3)
            ' Each flagged consumer is listed; Bob shares Ann's transformer yet is absent.
            Assert.Equal({"Ann/M1", "Cy/M3"}, Rows(win).OrderBy(Function(s) s).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Selection_change_after_switching_the_focus_map_away_and_back_rebuilds_the_list_once()
        Dim app = LoadMap()
        Using win = TraceFrom(app, "Fuses", 1)
            Dim traced = app.Map
            app.MxDocument.FocusMap = New ESRI.ArcGIS.Carto.MapClass("Other")
            app.MxDocument.FocusMap = traced
            ' The count is taken before the change, so the next assertion sees only entries that
            ' this selection change adds.
            Dim before = win.ListBox1.Items.Count
            traced.FindLayer("Consumers").SetSelection({3}, False)
            traced.NotifySelectionChanged()
            ' Exactly one new Map Selection Counts entry is expected: switching the focus map away
            ' and back must not leave the window reacting twice.
            Assert.Equal(1, win.ListBox1.Items.Cast(Of String)().Skip(before).Count(Function(s) s = "Map Selection Counts"))
            Assert.Equal({"Cy/M3"}, Rows(win))
        End Using
    End Sub

    <Fact>
    Public Sub Trace_from_a_flag_with_no_consumer_below_lists_nothing()
        Using win = TraceFrom(LoadMap(), "Switches", 1)
            ' The map's line feature 6 runs from the fuse to the switch and stops there, so no row
            ' is listed and the outage file holds no name.
            Assert.Empty(Rows(win))
            Assert.Equal("Filtered Consumer Count = 0", win.Label5.Text)
            Assert.Empty(OutageNames())
        End Using
    End Sub

    <Fact>
    Public Sub Filter_keeps_a_value_with_a_quote_and_a_list_with_nothing_checked_keeps_no_row()
        ' GetTempPath ends with a separator, which the path join in OutageNames needs.
        ElvaRen.MdlGlobals.APPLICATION_DIR = Path.GetTempPath()
        Using win As New ElvaRen.SelectedWin
            win.Show()
            Dim tbl = win.Ds_locations_affected1.tbl_locations_affected
            ' Values go in the table's column order; the Rows helper reads the first as name and
            ' the third as meterNum.
            tbl.Rows.Add("Ann", "L1", "M1", Nothing, "S", "F1", "LS-1", "A")
            tbl.Rows.Add("Pat", "L2", "M2", Nothing, "S", "O'Neil", "LS-2", "B")
            win.fill_lstbxs(tbl)

            ' Unchecking F1 leaves O'Neil, the feeder value with a single quote, as the only
            ' checked feeder, so only Pat's row and Pat's name must remain.
            Uncheck(win, win.Chcklbx2, "F1")
            Assert.Equal({"Pat/M2"}, Rows(win))
            Assert.Equal({"Pat"}, OutageNames())

            ' Now nothing in the feeder list is checked, and the test expects no row to be kept
            ' rather than the filter being lifted.
            Uncheck(win, win.Chcklbx2, "O'Neil")
            Assert.Empty(Rows(win))
            Assert.Equal("Filtered Consumer Count = 0", win.Label5.Text)
            Assert.Empty(OutageNames())
        End Using
    End Sub
End Class
