' Stands in for an ArcMap document (.mxd) and its geodatabase: loads a map from the stand-in's own XML file,
' saves the current state back (edits included) and describes it as plain text.
'
' Format:
'   <map name="Sample" editing="true">              editing: the editor starts in esriStateEditing
'     <domain name="PhaseDomain" type="string">     coded-value domain; type as for fields
'       <code value="A" name="Phase A"/>
'     </domain>
'     <group name="Electric">                       group layer (optional); holds layers (and groups)
'       <layer name="Substations" shape="point" network="junction" source="true" subtypeField="SUBTYPE">
'         <subtype code="1" name="Breaker"/>        optional subtypes (subtypeField names an integer field)
'         <field name="FACILITYID" type="string"/>  types: string, integer, double, date (yyyy-MM-ddTHH:mm:ss);
'                                                   OBJECTID and SHAPE are implicit
'         <field name="PHASE" type="string" domain="PhaseDomain"/>
'         <feature oid="1" x="0" y="0" FACILITYID="SUB1" PHASE="ABC"/>   attribute = field value; missing = DBNull
'       </layer>
'       <layer name="Primary" shape="polyline" network="edge">
'         <feature oid="1" coords="0,0 100,0 100,50" FEEDER="F1"/>       vertices "x,y x,y ..." from first to
'       </layer>                                                          last; ";" starts another path
'     </group>
'     <layer name="Parcels" shape="polygon"> ... </layer>  shape: point, polyline, polygon (coords = the ring);
'                                                          no network attribute = outside the network
'     <state>
'       <select layer="Consumers" oids="1 2 3"/>
'       <flag kind="junction" layer="Consumers" oid="3"/>         kind junction or edge
'       <flag kind="edge" layer="Primary" oid="1" position="0.5"/> position along the edge (default 0.5)
'       <barrier kind="junction" layer="Fuses" oid="1"/>          same attributes as flag
'       <disabled layer="Transformers"/>                          the extension's disabled layers
'     </state>
'   </map>
' Layer names are unique in a map. Feature class IDs are given in file order from 1. All network layers form one
' geometric network, built by NetworkBuilder.Build(app); layers with source="true" hold its source junctions.
Imports System.Globalization
Imports System.Xml.Linq
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Editor
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.StandIn

    Public NotInheritable Class MapFile
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private Shared ReadOnly Reserved As String() = {"oid", "x", "y", "coords"}

        Private Sub New()
        End Sub

        ' ================= load =================

        ''' <summary>Builds the application, document, focus map, layers, editor, network and utility network
        ''' analysis extension from a map file, and puts in the file's starting state.</summary>
        Public Shared Function Load(path As String) As Framework.Application
            Dim root = XDocument.Load(path).Root
            If root Is Nothing OrElse root.Name.LocalName <> "map" Then Throw New FormatException(path & ": not a map file")
            Dim map As New MapClass(If(Attr(root, "name"), "Layers"))
            For Each d In root.Elements("domain")
                Dim dom As New CodedValueDomain(Required(d, "name"), FieldType(If(Attr(d, "type"), "string")))
                For Each c In d.Elements("code")
                    dom.Codes.Add(New KeyValuePair(Of Object, String)(ParseValue(Required(c, "value"), dom.FieldType), If(Attr(c, "name"), "")))
                Next
                map.Domains.Add(dom)
            Next
            Dim nextID = 1
            ReadLayers(root, map.TopLayers, map, nextID)

            Dim doc As New MxDocumentClass(map)
            Dim app As New Framework.Application(doc)
            Dim editor As New Editor(map, IsTrue(Attr(root, "editing")))
            Dim ext As New UtilityNetworkAnalysisExt(app)
            app.Extensions("esriEditor.Editor") = editor
            app.Extensions(CommandBars.NetworkExtProgID) = ext
            app.Extensions("esricore.UtilityNetworkAnalysisExt") = ext
            For Each l In map.FeatureLayers
                AddHandler l.Class.Edited, Sub(fc, f) app.NotifyStateChanged()
            Next

            NetworkBuilder.Build(app)

            Dim state = root.Element("state")
            If state IsNot Nothing Then
                For Each s In state.Elements("select")
                    Dim l = LayerOf(map, s)
                    l.SetSelection(If(Attr(s, "oids"), "").Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) Integer.Parse(t, Inv)), True)
                Next
                If state.Elements("select").Any() Then map.NotifySelectionChanged()
                For Each f In state.Elements("flag")
                    If Kind(f) = "edge" Then
                        ext.AddEdgeFlag(EdgeDisplay(map, f))
                    Else
                        ext.AddJunctionFlag(JunctionDisplay(map, f))
                    End If
                Next
                For Each b In state.Elements("barrier")
                    If Kind(b) = "edge" Then
                        ext.AddEdgeBarrier(EdgeDisplay(map, b))
                    Else
                        ext.AddJunctionBarrier(JunctionDisplay(map, b))
                    End If
                Next
                For Each d In state.Elements("disabled")
                    ext.SetDisabledLayer(LayerOf(map, d), True)
                Next
            End If
            Return app
        End Function

        Private Shared Sub ReadLayers(parent As XElement, into As List(Of ILayer), map As MapClass, ByRef nextID As Integer)
            For Each e In parent.Elements()
                Select Case e.Name.LocalName
                    Case "group"
                        Dim g As New GroupLayer(Required(e, "name"))
                        ReadLayers(e, g.Children, map, nextID)
                        into.Add(g)
                    Case "layer"
                        into.Add(ReadLayer(e, map, nextID))
                        nextID += 1
                End Select
            Next
        End Sub

        Private Shared Function ReadLayer(e As XElement, map As MapClass, id As Integer) As FeatureLayer
            Dim name = Required(e, "name")
            If map.FindLayer(name) IsNot Nothing Then Throw New FormatException("Layer " & name & " appears twice")
            Dim role = If(Attr(e, "network"), "").ToLowerInvariant()
            Dim shape As esriGeometryType
            Select Case If(Attr(e, "shape"), "point").ToLowerInvariant()
                Case "point" : shape = esriGeometryType.esriGeometryPoint
                Case "polyline" : shape = esriGeometryType.esriGeometryPolyline
                Case "polygon" : shape = esriGeometryType.esriGeometryPolygon
                Case Else : Throw New FormatException("Layer " & name & ": unknown shape " & Attr(e, "shape"))
            End Select
            Dim ftype As esriFeatureType
            Select Case role
                Case "junction" : ftype = esriFeatureType.esriFTSimpleJunction
                Case "edge" : ftype = esriFeatureType.esriFTSimpleEdge
                Case "" : ftype = esriFeatureType.esriFTSimple
                Case Else : Throw New FormatException("Layer " & name & ": unknown network role " & role)
            End Select
            Dim fc As New FeatureClass(name, id, shape, ftype) With {.IsSource = IsTrue(Attr(e, "source")), .SubtypeField = If(Attr(e, "subtypeField"), "")}
            For Each s In e.Elements("subtype")
                fc.SubtypeList.Add(New KeyValuePair(Of Integer, String)(Integer.Parse(Required(s, "code"), Inv), If(Attr(s, "name"), "")))
            Next
            For Each f In e.Elements("field")
                Dim domName = Attr(f, "domain")
                Dim dom As CodedValueDomain = Nothing
                If domName IsNot Nothing Then
                    dom = map.Domains.FirstOrDefault(Function(d) d.DomainName = domName)
                    If dom Is Nothing Then Throw New FormatException("Layer " & name & ": unknown domain " & domName)
                End If
                fc.FieldList.List.Add(New Field(Required(f, "name"), FieldType(If(Attr(f, "type"), "string")), dom))
            Next
            For Each x In e.Elements("feature")
                ' The ObjectID is taken from the file and handed to CreateFeature, whereas a
                ' geodatabase assigns the ObjectID itself when IFeatureClass.CreateFeature is
                ' called with no argument.
                Dim feat = fc.CreateFeature(Integer.Parse(Required(x, "oid"), Inv))
                feat.Shape = ReadShape(x, shape)
                For Each a In x.Attributes()
                    Dim an = a.Name.LocalName
                    If Reserved.Contains(an) Then Continue For
                    Dim i = fc.FindField(an)
                    If i < 2 Then Throw New FormatException("Layer " & name & ", feature " & feat.OID & ": unknown field " & an)
                    feat.SetValue(i, ParseValue(a.Value, fc.FieldList.List(i).Type))
                Next
            Next
            Return New FeatureLayer(name, fc, map) With {.NetworkRole = role}
        End Function

        Private Shared Function ReadShape(x As XElement, shape As esriGeometryType) As IGeometry
            If shape = esriGeometryType.esriGeometryPoint Then
                If Attr(x, "x") Is Nothing Then Return Nothing
                Return New PointClass(Double.Parse(Required(x, "x"), Inv), Double.Parse(Required(x, "y"), Inv))
            End If
            Dim coords = Attr(x, "coords")
            If coords Is Nothing Then Return Nothing
            Dim paths = coords.Split(";"c).Select(Function(p) p.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(
                Function(xy)
                    Dim v = xy.Split(","c)
                    Return New PointClass(Double.Parse(v(0), Inv), Double.Parse(v(1), Inv))
                End Function).ToList()).Where(Function(p) p.Count > 0).ToList()
            If shape = esriGeometryType.esriGeometryPolygon Then Return New PolygonClass(paths.SelectMany(Function(p) p))
            Dim line As New PolylineClass()
            For Each p In paths
                If p.Count < 2 Then Throw New FormatException("A path needs two vertices: " & coords)
                line.Paths.Add(New PathClass(p))
            Next
            Return line
        End Function

        Private Shared Function JunctionDisplay(map As MapClass, e As XElement) As JunctionFlagDisplayClass
            Dim f = FeatureOf(map, e)
            Dim g As IGeometry = TryCast(f.ShapeCopy, PointClass)
            If g Is Nothing AndAlso TypeOf f.Shape Is PolylineClass Then g = DirectCast(f.Shape, PolylineClass).FromPoint
            Return New JunctionFlagDisplayClass With {.FeatureClassID = f.Owner.FeatureClassID, .FID = f.OID, .SubID = 0, .Geometry = g}
        End Function

        Private Shared Function EdgeDisplay(map As MapClass, e As XElement) As EdgeFlagDisplayClass
            Dim f = FeatureOf(map, e)
            Dim pos = Double.Parse(If(Attr(e, "position"), "0.5"), Inv)
            Dim line = TryCast(f.Shape, PolylineClass)
            Return New EdgeFlagDisplayClass With {.FeatureClassID = f.Owner.FeatureClassID, .FID = f.OID, .SubID = 0, .Percentage = pos,
                .Geometry = If(line Is Nothing, Nothing, GeometryUtil.PointAlong(line, pos))}
        End Function

        Private Shared Function LayerOf(map As MapClass, e As XElement) As FeatureLayer
            Dim name = Required(e, "layer")
            Dim l = map.FindLayer(name)
            If l Is Nothing Then Throw New FormatException("<" & e.Name.LocalName & ">: unknown layer " & name)
            Return l
        End Function

        Private Shared Function FeatureOf(map As MapClass, e As XElement) As Feature
            Dim l = LayerOf(map, e)
            Dim f = l.Class.GetFeature(Integer.Parse(Required(e, "oid"), Inv))
            If f Is Nothing Then Throw New FormatException("<" & e.Name.LocalName & ">: no feature " & Attr(e, "oid") & " in " & l.Name)
            Return f
        End Function

        Private Shared Function Kind(e As XElement) As String
            Dim k = If(Attr(e, "kind"), "junction").ToLowerInvariant()
            If k <> "junction" AndAlso k <> "edge" Then Throw New FormatException("<" & e.Name.LocalName & ">: unknown kind " & k)
            Return k
        End Function

        Private Shared Function FieldType(t As String) As esriFieldType
            Select Case t.ToLowerInvariant()
                Case "string" : Return esriFieldType.esriFieldTypeString
                Case "integer" : Return esriFieldType.esriFieldTypeInteger
                Case "double" : Return esriFieldType.esriFieldTypeDouble
                Case "date" : Return esriFieldType.esriFieldTypeDate
            End Select
            Throw New FormatException("Unknown field type " & t)
        End Function

        Private Shared Function TypeName(t As esriFieldType) As String
            Select Case t
                Case esriFieldType.esriFieldTypeInteger, esriFieldType.esriFieldTypeSmallInteger : Return "integer"
                Case esriFieldType.esriFieldTypeDouble, esriFieldType.esriFieldTypeSingle : Return "double"
                Case esriFieldType.esriFieldTypeDate : Return "date"
            End Select
            Return "string"
        End Function

        Private Shared Function ParseValue(text As String, t As esriFieldType) As Object
            Select Case t
                Case esriFieldType.esriFieldTypeInteger, esriFieldType.esriFieldTypeSmallInteger : Return Integer.Parse(text, Inv)
                Case esriFieldType.esriFieldTypeDouble, esriFieldType.esriFieldTypeSingle : Return Double.Parse(text, Inv)
                Case esriFieldType.esriFieldTypeDate : Return DateTime.Parse(text, Inv)
            End Select
            Return text
        End Function

        Private Shared Function FormatValue(v As Object) As String
            If TypeOf v Is DateTime Then Return DirectCast(v, DateTime).ToString("yyyy-MM-ddTHH:mm:ss", Inv)
            If TypeOf v Is Double Then Return DirectCast(v, Double).ToString("R", Inv)
            Return Convert.ToString(v, Inv)
        End Function

        Private Shared Function Attr(e As XElement, name As String) As String
            Dim a = e.Attribute(name)
            Return If(a Is Nothing, Nothing, a.Value)
        End Function

        Private Shared Function Required(e As XElement, name As String) As String
            Dim v = Attr(e, name)
            If v Is Nothing Then Throw New FormatException("<" & e.Name.LocalName & "> needs the attribute " & name)
            Return v
        End Function

        Private Shared Function IsTrue(v As String) As Boolean
            Return v IsNot Nothing AndAlso (v.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse v = "1")
        End Function

        ' ================= save =================

        ''' <summary>Writes the current map (features with their current values and shapes, selections, flags,
        ''' barriers, disabled layers, editing state) in the format above.</summary>
        Public Shared Sub Save(app As Framework.Application, path As String)
            Dim map = app.Map
            Dim root As New XElement("map", New XAttribute("name", map.Name),
                                     New XAttribute("editing", (EditorOf(app).EditState = esriEditState.esriStateEditing).ToString().ToLowerInvariant()))
            For Each d In map.Domains
                root.Add(New XElement("domain", New XAttribute("name", d.DomainName), New XAttribute("type", TypeName(d.FieldType)),
                                      d.Codes.Select(Function(c) New XElement("code", New XAttribute("value", FormatValue(c.Key)), New XAttribute("name", c.Value)))))
            Next
            WriteLayers(root, map.TopLayers)

            Dim state As New XElement("state")
            For Each l In map.FeatureLayers.Where(Function(x) x.SelectedOIDs.Any())
                state.Add(New XElement("select", New XAttribute("layer", l.Name), New XAttribute("oids", String.Join(" ", l.SelectedOIDs))))
            Next
            Dim ext = NetworkExtOf(app)
            If ext IsNot Nothing Then
                Dim flags = DirectCast(ext, INetworkAnalysisExtFlags)
                Dim barriers = DirectCast(ext, INetworkAnalysisExtBarriers)
                For i = 0 To flags.JunctionFlagCount - 1
                    state.Add(FlagElement("flag", "junction", map, flags.JunctionFlag(i)))
                Next
                For i = 0 To flags.EdgeFlagCount - 1
                    state.Add(FlagElement("flag", "edge", map, flags.EdgeFlag(i)))
                Next
                For i = 0 To barriers.JunctionBarrierCount - 1
                    state.Add(FlagElement("barrier", "junction", map, barriers.JunctionBarrier(i)))
                Next
                For i = 0 To barriers.EdgeBarrierCount - 1
                    state.Add(FlagElement("barrier", "edge", map, barriers.EdgeBarrier(i)))
                Next
                For Each l In map.FeatureLayers.Where(Function(x) barriers.GetDisabledLayer(x))
                    state.Add(New XElement("disabled", New XAttribute("layer", l.Name)))
                Next
            End If
            If state.HasElements Then root.Add(state)
            Call New XDocument(root).Save(path)
        End Sub

        Private Shared Sub WriteLayers(parent As XElement, layers As IEnumerable(Of ILayer))
            For Each l In layers
                If TypeOf l Is GroupLayer Then
                    Dim g As New XElement("group", New XAttribute("name", l.Name))
                    WriteLayers(g, DirectCast(l, GroupLayer).Children)
                    parent.Add(g)
                ElseIf TypeOf l Is FeatureLayer Then
                    parent.Add(LayerElement(DirectCast(l, FeatureLayer)))
                End If
            Next
        End Sub

        Private Shared Function LayerElement(l As FeatureLayer) As XElement
            Dim fc = l.Class
            Dim e As New XElement("layer", New XAttribute("name", l.Name), New XAttribute("shape", ShapeName(fc.ShapeType)))
            If l.NetworkRole <> "" Then e.Add(New XAttribute("network", l.NetworkRole))
            If fc.IsSource Then e.Add(New XAttribute("source", "true"))
            If fc.HasSubtype Then e.Add(New XAttribute("subtypeField", fc.SubtypeField))
            For Each s In fc.SubtypeList
                e.Add(New XElement("subtype", New XAttribute("code", s.Key.ToString(Inv)), New XAttribute("name", s.Value)))
            Next
            For Each f In fc.FieldList.List.Skip(2)
                Dim fe As New XElement("field", New XAttribute("name", f.Name), New XAttribute("type", TypeName(f.Type)))
                If f.Domain IsNot Nothing Then fe.Add(New XAttribute("domain", DirectCast(f.Domain, CodedValueDomain).DomainName))
                e.Add(fe)
            Next
            For Each feat In fc.Features
                Dim x As New XElement("feature", New XAttribute("oid", feat.OID.ToString(Inv)))
                If TypeOf feat.Shape Is PointClass Then
                    Dim p = DirectCast(feat.Shape, PointClass)
                    x.Add(New XAttribute("x", p.X.ToString("R", Inv)), New XAttribute("y", p.Y.ToString("R", Inv)))
                ElseIf TypeOf feat.Shape Is PolylineClass Then
                    x.Add(New XAttribute("coords", String.Join(";", DirectCast(feat.Shape, PolylineClass).Paths.Select(Function(p) String.Join(" ", p.Points)))))
                ElseIf TypeOf feat.Shape Is PolygonClass Then
                    x.Add(New XAttribute("coords", String.Join(" ", DirectCast(feat.Shape, PolygonClass).Points)))
                End If
                For i = 2 To fc.FieldList.FieldCount - 1
                    Dim v = feat.Value(i)
                    If Not TypeOf v Is DBNull Then x.Add(New XAttribute(fc.FieldList.List(i).Name, FormatValue(v)))
                Next
                e.Add(x)
            Next
            Return e
        End Function

        Private Shared Function ShapeName(t As esriGeometryType) As String
            Select Case t
                Case esriGeometryType.esriGeometryPolyline : Return "polyline"
                Case esriGeometryType.esriGeometryPolygon : Return "polygon"
            End Select
            Return "point"
        End Function

        Private Shared Function FlagElement(tag As String, kind As String, map As MapClass, flag As IFlagDisplay) As XElement
            Dim l = map.FindLayer(flag.FeatureClassID)
            Dim e As New XElement(tag, New XAttribute("kind", kind), New XAttribute("layer", If(l Is Nothing, "?" & flag.FeatureClassID, l.Name)),
                                  New XAttribute("oid", flag.FID.ToString(Inv)))
            If TypeOf flag Is IEdgeFlagDisplay Then e.Add(New XAttribute("position", DirectCast(flag, IEdgeFlagDisplay).Percentage.ToString("R", Inv)))
            Return e
        End Function

        Private Shared Function EditorOf(app As Framework.Application) As IEditor
            Return DirectCast(app.FindExtension("esriEditor.Editor"), IEditor)
        End Function

        Private Shared Function NetworkExtOf(app As Framework.Application) As Framework.IExtension
            Return app.FindExtension(CommandBars.NetworkExtProgID)
        End Function

        ' ================= describe =================

        ''' <summary>A plain-text view of the map state: layers (feature count, selected OIDs), flags, barriers,
        ''' disabled layers, editing state, edited features.</summary>
        Public Shared Function Describe(app As Framework.Application) As String
            Dim map = app.Map
            Dim sb As New Text.StringBuilder()
            sb.AppendLine("Map: " & map.Name)
            sb.AppendLine("Layers:")
            DescribeLayers(sb, map.TopLayers, "")
            Dim ext = NetworkExtOf(app)
            If ext IsNot Nothing Then
                Dim flags = DirectCast(ext, INetworkAnalysisExtFlags)
                Dim barriers = DirectCast(ext, INetworkAnalysisExtBarriers)
                sb.AppendLine("Junction flags: " & ListOf(map, Enumerable.Range(0, flags.JunctionFlagCount).Select(Function(i) CType(flags.JunctionFlag(i), IFlagDisplay))))
                sb.AppendLine("Edge flags: " & ListOf(map, Enumerable.Range(0, flags.EdgeFlagCount).Select(Function(i) CType(flags.EdgeFlag(i), IFlagDisplay))))
                sb.AppendLine("Junction barriers: " & ListOf(map, Enumerable.Range(0, barriers.JunctionBarrierCount).Select(Function(i) CType(barriers.JunctionBarrier(i), IFlagDisplay))))
                sb.AppendLine("Edge barriers: " & ListOf(map, Enumerable.Range(0, barriers.EdgeBarrierCount).Select(Function(i) CType(barriers.EdgeBarrier(i), IFlagDisplay))))
                Dim disabled = map.FeatureLayers.Where(Function(l) barriers.GetDisabledLayer(l)).Select(Function(l) l.Name).ToList()
                sb.AppendLine("Disabled layers: " & If(disabled.Count = 0, "none", String.Join(", ", disabled)))
            End If
            Dim editor = TryCast(EditorOf(app), Editor)
            If editor IsNot Nothing Then
                sb.AppendLine("Editing: " & If(editor.EditState = esriEditState.esriStateEditing, "yes", "no") &
                              If(editor.OperationOpen, " (operation open)", "") &
                              If(editor.Operations.Count = 0, "", "; operations: " & String.Join(", ", editor.Operations)))
            End If
            Dim edited = map.FeatureLayers.Where(Function(l) l.Class.EditedOIDs.Count > 0).Select(Function(l) l.Name & " " & String.Join(" ", l.Class.EditedOIDs)).ToList()
            sb.AppendLine("Edited features: " & If(edited.Count = 0, "none", String.Join("; ", edited)))
            Return sb.ToString()
        End Function

        Private Shared Sub DescribeLayers(sb As Text.StringBuilder, layers As IEnumerable(Of ILayer), indent As String)
            For Each l In layers
                If TypeOf l Is GroupLayer Then
                    sb.AppendLine(indent & "  [" & l.Name & "]")
                    DescribeLayers(sb, DirectCast(l, GroupLayer).Children, indent & "  ")
                ElseIf TypeOf l Is FeatureLayer Then
                    Dim fl = DirectCast(l, FeatureLayer)
                    Dim sel = fl.SelectedOIDs.ToList()
                    sb.AppendLine(indent & "  " & fl.Name & " (" & ShapeName(fl.Class.ShapeType) &
                                  If(fl.NetworkRole = "", "", ", network " & fl.NetworkRole) & If(fl.Class.IsSource, ", source", "") & "): " &
                                  fl.Class.Features.Count & " features; selected: " & If(sel.Count = 0, "none", String.Join(" ", sel)))
                End If
            Next
        End Sub

        Private Shared Function ListOf(map As MapClass, flags As IEnumerable(Of IFlagDisplay)) As String
            Dim items = flags.Select(Function(f)
                                         Dim l = map.FindLayer(f.FeatureClassID)
                                         Return If(l Is Nothing, "?" & f.FeatureClassID, l.Name) & " " & f.FID
                                     End Function).ToList()
            Return If(items.Count = 0, "none", String.Join(", ", items))
        End Function
    End Class

End Namespace
