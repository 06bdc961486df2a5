Imports System.Reflection
Imports System.Windows.Forms
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.StandIn

' Place Flags, Next Upstream Device and the meter check window, driven through the host objects on a small map:
'   SUB -L1- T1 -L2,L3,L4- C1, C2, C3;  T1 -L5- FU1 -L6- T2 -L7- C4.  Transformers and Fuses are disabled.
Public Class UpstreamTests

    Private Const MapXml As String =
        "<map name='Small'>" &
        "<layer name='Consumers' shape='point' network='junction'><field name='LOCATION' type='string'/>" &
        "<feature oid='1' x='3' y='1' LOCATION='L1'/><feature oid='2' x='3' y='0' LOCATION='L2'/>" &
        "<feature oid='3' x='3' y='-1' LOCATION='L3'/><feature oid='4' x='3' y='-4' LOCATION='L4'/></layer>" &
        "<layer name='Transformers' shape='point' network='junction'><field name='FACILITYID' type='string'/>" &
        "<feature oid='1' x='2' y='0' FACILITYID='T1'/><feature oid='2' x='2' y='-4' FACILITYID='T2'/></layer>" &
        "<layer name='Fuses' shape='point' network='junction'><feature oid='1' x='2' y='-2'/></layer>" &
        "<layer name='Substations' shape='point' network='junction' source='true'><feature oid='1' x='0' y='0'/></layer>" &
        "<layer name='Lines' shape='polyline' network='edge'><feature oid='1' coords='0,0 2,0'/><feature oid='2' coords='2,0 3,1'/>" &
        "<feature oid='3' coords='2,0 3,0'/><feature oid='4' coords='2,0 3,-1'/><feature oid='5' coords='2,0 2,-2'/>" &
        "<feature oid='6' coords='2,-2 2,-4'/><feature oid='7' coords='2,-4 3,-4'/></layer>" &
        "<state><disabled layer='Transformers'/><disabled layer='Fuses'/></state></map>"

    Private Shared Function LoadMap() As ESRI.ArcGIS.Framework.Application
        Dim file = Path.GetTempFileName()
        System.IO.File.WriteAllText(file, MapXml)
        Return MapFile.Load(file)
    End Function

    Private Shared Function OpenMeterCheck(app As ESRI.ArcGIS.Framework.Application, originLayer As String) As ElvaRen.frm_mtr_check
        Dim win As New ElvaRen.frm_mtr_check
        win.OnCreate(app)
        ' TextBox1 and TextBox2 name the origin layer and its field, and TextBox4 and TextBox3
        ' name the layer and field looked up above it; the export header
        ' Consumers-LOCATION,Transformers-FACILITYID pairs them the same way.
        win.TextBox1.Text = originLayer : win.TextBox2.Text = "LOCATION"
        win.TextBox4.Text = "Transformers" : win.TextBox3.Text = "FACILITYID"
        win.Show()
        Return win
    End Function

    ' A click on the window's tool bar button, as the user makes it.
    Private Shared Sub ClickTool(win As ElvaRen.frm_mtr_check, button As ToolBarButton)
        ' ToolBar has no public way to raise ButtonClick, so the protected OnButtonClick is
        ' invoked with the button.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(win.ToolBar1, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    Private Shared Function Matches(win As ElvaRen.frm_mtr_check) As String()
        ' Joins the first two columns of the first table with a comma, origin value first, for
        ' example L1,T1.
        Return win.Ds_upstream_matches1.Tables(0).Rows.Cast(Of System.Data.DataRow)().Select(Function(r) CStr(r(0)) & "," & CStr(r(1))).ToArray()
    End Function

    <Fact>
    Public Sub Place_flags_puts_a_junction_flag_on_each_selected_consumer()
        Dim app = LoadMap()
        Dim cmd As New ElvaRen.place_junction_on_selected
        cmd.OnCreate(app)
        cmd.OnClick()
        Assert.Contains("Junction flags: none", MapFile.Describe(app))

        app.Map.FindLayer("Consumers").SetSelection({1, 2, 3}, False)
        cmd.OnClick()
        ' Flags follow the order of the selection, and the trailing NewLine makes sure no fourth
        ' flag follows Consumers 3.
        Assert.Contains("Junction flags: Consumers 1, Consumers 2, Consumers 3" & Environment.NewLine, MapFile.Describe(app))
    End Sub

    Private Shared Function FlagConsumer4() As ESRI.ArcGIS.Framework.Application
        Dim app = LoadMap()
        ' Consumer 4 is the only consumer whose way up passes T2 and the fuse before reaching T1.
        app.Map.FindLayer("Consumers").SetSelection({4}, False)
        Dim flag As New ElvaRen.place_junction_on_selected
        flag.OnCreate(app)
        flag.OnClick()
        Return app
    End Function

    <Fact>
    Public Sub Next_upstream_from_the_toolbar_selects_the_nearest_disabled_device_without_an_error()
        Dim app = FlagConsumer4()
        Dim cmd As New ElvaRen.next_upstream
        cmd.OnCreate(app)

        ' An empty result from Answering is expected here: the click must raise no message.
        Assert.Empty(Answering(DialogResult.OK, Sub() cmd.OnClick()))
        ' Both device layers are disabled; T2 is the first of them above consumer 4, so it alone
        ' is selected and the fuse beyond it is not.
        Assert.Equal({2}, app.Map.FindLayer("Transformers").SelectedOIDs)
        Assert.Empty(app.Map.FindLayer("Fuses").SelectedOIDs)
        Dim net As INetElements = CType(app.FindExtension(CommandBars.NetworkExtProgID), INetworkAnalysisExt).CurrentNetwork.Network
        ' GetEID turns the feature class ID, OID 2 and sub ID 0 into T2's network element ID.
        Dim t2 = net.GetEID(app.Map.FindLayer("Transformers").Class.FeatureClassID, 2, 0, esriElementType.esriETJunction)
        Dim found = cmd.ResultJunctions
        ' Reset rewinds the enumerator, so Count calls to Next read every result junction from the
        ' start.
        found.Reset()
        Assert.Contains(t2, Enumerable.Range(0, found.Count).Select(Function(i) found.Next()))
    End Sub

    <Fact>
    Public Sub Next_upstream_reads_the_field_of_the_named_layer_for_the_meter_check()
        Dim app = FlagConsumer4()
        Dim cmd As New ElvaRen.next_upstream
        cmd.OnCreate(app)
        cmd.layer_nm = "TRANSFORMERS"   ' another case than the map's layer name
        cmd.up_field = "FACILITYID"
        cmd.OnClick()

        ' The result is T2, not T1: the value comes from the first transformer above consumer 4,
        ' found despite the upper-case layer name.
        Assert.Equal("T2", cmd.content_out)
    End Sub

    <Fact>
    Public Sub Meter_check_lists_each_selected_consumer_with_its_transformer_and_exports_the_list()
        Dim app = LoadMap()
        app.Map.FindLayer("Consumers").SetSelection({1, 2, 3}, False)
        Using win = OpenMeterCheck(app, "Consumers")
            ClickTool(win, win.ToolBarButton4)   ' Run with selected points
            ' Each of consumers 1 to 3 hangs directly off T1.
            Assert.Equal({"L1,T1", "L2,T1", "L3,T1"}, Matches(win))
            Assert.NotEqual("", win.Label8.Text)
            Assert.NotEqual("", win.Label9.Text)
            ' After the run no junction flags remain and nothing is left selected on the map.
            Assert.Contains("Junction flags: none", MapFile.Describe(app))
            Assert.Equal(0, app.Map.SelectionCount)

            Dim csv = Path.GetTempFileName()
            ' write_csv announces Export Complete once; the file starts with a header naming each
            ' layer and field, then holds the same pairs as the list.
            Assert.Equal({"Export Complete"}, Answering(DialogResult.OK, Sub() win.write_csv(csv)))
            Assert.Equal({"Consumers-LOCATION,Transformers-FACILITYID", "L1,T1", "L2,T1", "L3,T1"}, System.IO.File.ReadAllLines(csv))
        End Using
    End Sub

    <Fact>
    Public Sub Meter_check_with_all_points_lists_every_consumer_after_confirming()
        Dim app = LoadMap()
        Using win = OpenMeterCheck(app, "Consumers")
            ' Only one message, the confirmation, is expected; answering Yes lets the run cover
            ' every consumer without a selection.
            Assert.Single(Answering(DialogResult.Yes, Sub() ClickTool(win, win.ToolBarButton1)))   ' Run Using all Points
            ' Consumer 4 pairs with T2, the first transformer above it, not with T1.
            Assert.Equal({"L1,T1", "L2,T1", "L3,T1", "L4,T2"}, Matches(win))
        End Using
    End Sub

    <Fact>
    Public Sub Meter_check_finds_an_origin_layer_that_follows_a_group_layer()
        Dim app = LoadMap()
        ' The map's layers: a group "Protection" holding Fuses first, Consumers last.
        Dim group As New GroupLayer("Protection")
        Dim fuses = app.Map.FindLayer("Fuses"), consumers = app.Map.FindLayer("Consumers")
        ' Fuses moves into the group, Consumers moves to the end, and the group becomes the first
        ' top layer, so finding the origin layer means walking past a group.
        app.Map.TopLayers.Remove(fuses) : group.Children.Add(fuses)
        app.Map.TopLayers.Remove(consumers) : app.Map.TopLayers.Add(consumers)
        app.Map.TopLayers.Insert(0, group)
        consumers.SetSelection({4}, False)
        Using win = OpenMeterCheck(app, "Consumers")
            ClickTool(win, win.ToolBarButton4)   ' Run with selected points
            Assert.Equal({"L4,T2"}, Matches(win))
        End Using
    End Sub

    <Fact>
    Public Sub Meter_check_reports_an_origin_layer_that_does_not_exist()
        Dim app = LoadMap()
        app.Map.FindLayer("Consumers").SetSelection({1}, False)
        Using win = OpenMeterCheck(app, "Meters")
            ' A missing origin layer is reported by name in a single message, and no row is added.
            Assert.Equal({"Cannot Find Origination Layer Meters Check spelling"},
                         Answering(DialogResult.OK, Sub() ClickTool(win, win.ToolBarButton4)))
            Assert.Empty(Matches(win))
        End Using
    End Sub
End Class
