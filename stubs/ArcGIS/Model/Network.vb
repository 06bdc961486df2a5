' Stands in for the ArcObjects geometric network and trace solver (ESRI.ArcGIS.Geodatabase network objects,
' ESRI.ArcGIS.NetworkAnalysis): the geometric and logical network built from the map's network layers, EID lists,
' flags, element and selection barriers, the trace flow solver, PointToEID, and NetworkBuilder, which MapFile calls.
'
' Network: a junction at every point feature of a junction layer; an edge per line feature of an edge layer, from
' the junction at its first vertex to the junction at its last (coordinates equal within GeometryUtil.Tolerance);
' where no point feature lies at an edge end, an orphan junction (class OrphanClassID). Junction and edge EIDs are
' counted separately from 1 and stay with their feature while the map is edited: an edit (Store, Split, an aborted
' operation) marks the network for rebuilding from the new geometry on its next use.
' Flow (per edge, relative to its digitized direction): established when the map loads, breadth first from the
' junctions of the source layers; an edge first met from its from-junction runs with the flow, from its to-junction
' against it; an edge whose far junction was already reached (it closes a loop) is indeterminate; an edge no source
' reaches stays uninitialized. A new edge cut off an old one (Split) takes the old edge's flow.
' Trace: breadth first from the origins; downstream along the flow, upstream against it, connected along every
' edge; a directed trace takes indeterminate and uninitialized edges only with TraceIndeterminateFlow. Barrier
' elements are not entered; end elements are the barrier junctions reached, the junctions the trace could go on
' from no further, and the edges leading to them.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.NetworkAnalysis
Imports ESRI.ArcGIS.StandIn

Namespace ESRI.ArcGIS.Geodatabase

    ''' <summary>A list of EIDs: filled through Add, read through IEnumNetEID (Count, Next, Reset).</summary>
    Public Class EnumNetEIDArrayClass
        Implements EnumNetEIDArray

        Private ReadOnly _eids As New List(Of Integer)
        Private _pos As Integer

        Public Property Network As INetwork Implements IEnumNetEIDBuilder.Network
        Public Property ElementType As esriElementType Implements IEnumNetEIDBuilder.ElementType

        Public Sub Add(eid As Integer)
            _eids.Add(eid)
        End Sub

        Public ReadOnly Property Count As Integer Implements IEnumNetEID.Count
            Get
                Return _eids.Count
            End Get
        End Property

        Public Function [Next]() As Integer Implements IEnumNetEID.Next
            If _pos >= _eids.Count Then Return 0
            _pos += 1
            Return _eids(_pos - 1)
        End Function

        Public Sub Reset() Implements IEnumNetEID.Reset
            _pos = 0
        End Sub
    End Class

End Namespace

Namespace ESRI.ArcGIS.NetworkAnalysis

    Public Class EdgeFlagClass
        Implements EdgeFlag

        Public Property UserClassID As Integer Implements INetFlag.UserClassID
        Public Property UserID As Integer Implements INetFlag.UserID
        Public Property UserSubID As Integer Implements INetFlag.UserSubID
        Public Property Position As Single Implements IEdgeFlag.Position
    End Class

    Public Class JunctionFlagClass
        Implements JunctionFlag

        Public Property UserClassID As Integer Implements INetFlag.UserClassID
        Public Property UserID As Integer Implements INetFlag.UserID
        Public Property UserSubID As Integer Implements INetFlag.UserSubID
    End Class

    ''' <summary>Element barriers: user IDs per feature class. SetBarriers sets a class's barriers to the idCount IDs
    ''' that start at userIDs (the first element of an array, as the COM method reads them).</summary>
    Public Class NetElementBarriersClass
        Implements NetElementBarriers

        Public ReadOnly Barriers As New List(Of KeyValuePair(Of Integer, Integer))

        Public Property ElementType As esriElementType Implements INetElementBarriers.ElementType
        Public Property Network As INetwork Implements INetElementBarriers.Network

        Public Sub SetBarriers(userClassID As Integer, idCount As Integer, ByRef userIDs As Integer) Implements INetElementBarriers.SetBarriers
            Barriers.RemoveAll(Function(kv) kv.Key = userClassID)
            For i = 0 To idCount - 1
                Barriers.Add(New KeyValuePair(Of Integer, Integer)(userClassID, System.Runtime.CompilerServices.Unsafe.Add(userIDs, i)))
            Next
        End Sub
    End Class

    ''' <summary>Selection barriers: the features (class ID, OID) selected when they were made; every network
    ''' element of these features stops a trace.</summary>
    Public Class SelectionSetBarriersClass
        Implements ISelectionSetBarriers

        Public ReadOnly Features As New List(Of KeyValuePair(Of Integer, Integer))
    End Class

    ''' <summary>The trace flow solver (INetSolver, ITraceFlowSolver, ITraceFlowSolverGEN).</summary>
    Public Class TraceFlowSolverClass
        Implements TraceFlowSolver, ITraceFlowSolver, ITraceFlowSolverGEN

        Private ReadOnly _elementBarriers As New Dictionary(Of esriElementType, INetElementBarriers)
        Private _junctionOrigins As New List(Of INetFlag)
        Private _edgeOrigins As New List(Of INetFlag)

        Public Property SourceNetwork As INetwork Implements INetSolver.SourceNetwork
        Public Property SelectionSetBarriers As ISelectionSetBarriers Implements INetSolver.SelectionSetBarriers
        Public Property TraceIndeterminateFlow As Boolean Implements ITraceFlowSolverGEN.TraceIndeterminateFlow

        Public Property ElementBarriers(elementType As esriElementType) As INetElementBarriers Implements INetSolver.ElementBarriers
            Get
                Dim b As INetElementBarriers = Nothing
                _elementBarriers.TryGetValue(elementType, b)
                Return b
            End Get
            Set(value As INetElementBarriers)
                _elementBarriers(elementType) = value
            End Set
        End Property

        ''' <summary>Replaces the edge origins. Only the flag handed over is read (count beyond 1 cannot be).</summary>
        Public Sub PutEdgeOrigins(edgeOriginCount As Integer, ByRef edgeOrigin As IEdgeFlag) Implements ITraceFlowSolver.PutEdgeOrigins
            _edgeOrigins = Origins(If(edgeOriginCount > 0, New List(Of INetFlag) From {edgeOrigin}, Nothing))
        End Sub

        Public Sub PutJunctionOrigins(junctionOriginCount As Integer, ByRef junctionOrigin As IJunctionFlag) Implements ITraceFlowSolver.PutJunctionOrigins
            _junctionOrigins = Origins(If(junctionOriginCount > 0, New List(Of INetFlag) From {junctionOrigin}, Nothing))
        End Sub

        Public Sub PutEdgeOrigins(ByRef edgeOrigins() As IEdgeFlag) Implements ITraceFlowSolverGEN.PutEdgeOrigins
            _edgeOrigins = Origins(edgeOrigins)
        End Sub

        Public Sub PutJunctionOrigins(ByRef junctionOrigins() As IJunctionFlag) Implements ITraceFlowSolverGEN.PutJunctionOrigins
            _junctionOrigins = Origins(junctionOrigins)
        End Sub

        Private Shared Function Origins(flags As IEnumerable(Of INetFlag)) As List(Of INetFlag)
            Return If(flags, Enumerable.Empty(Of INetFlag)()).Where(Function(f) f IsNot Nothing).ToList()
        End Function

        ''' <summary>Every element the trace reaches (origins included, barriers not).</summary>
        Public Sub FindFlowElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID) Implements ITraceFlowSolver.FindFlowElements, ITraceFlowSolverGEN.FindFlowElements
            Dim t = Trace(flowMethod)
            junctionEIDs = Results(t.Junctions, esriElementType.esriETJunction, flowElements)
            edgeEIDs = Results(t.Edges, esriElementType.esriETEdge, flowElements)
        End Sub

        ''' <summary>The elements where the trace ends: barrier junctions reached, junctions it could not go on
        ''' from, and the edges leading to them.</summary>
        Public Sub FindFlowEndElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID) Implements ITraceFlowSolver.FindFlowEndElements, ITraceFlowSolverGEN.FindFlowEndElements
            Dim t = Trace(flowMethod)
            junctionEIDs = Results(t.EndJunctions, esriElementType.esriETJunction, flowElements)
            edgeEIDs = Results(t.EndEdges, esriElementType.esriETEdge, flowElements)
        End Sub

        ''' <summary>The EIDs of the kind asked for (the other kind gives an empty list).</summary>
        Private Function Results(elements As IEnumerable(Of NetElement), type As esriElementType, wanted As esriFlowElements) As IEnumNetEID
            Dim list As New EnumNetEIDArrayClass With {.Network = SourceNetwork, .ElementType = type}
            Dim take = wanted = esriFlowElements.esriFEJunctionsAndEdges OrElse
                       (wanted = esriFlowElements.esriFEJunctions AndAlso type = esriElementType.esriETJunction) OrElse
                       (wanted = esriFlowElements.esriFEEdges AndAlso type = esriElementType.esriETEdge)
            If take Then
                For Each e In elements
                    list.Add(e.EID)
                Next
            End If
            Return list
        End Function

        Private Function Trace(method As esriFlowMethod) As TraceRun
            Dim net = TryCast(SourceNetwork, LogicalNetwork)
            If net Is Nothing Then Throw New COMException("The solver has no source network", -2147467259)
            Dim run As New TraceRun(net, method, TraceIndeterminateFlow)
            AddElementBarriers(run, net, esriElementType.esriETJunction)
            AddElementBarriers(run, net, esriElementType.esriETEdge)
            Dim sel = TryCast(SelectionSetBarriers, SelectionSetBarriersClass)
            If sel IsNot Nothing Then
                For Each f In sel.Features
                    Dim j = net.FindJunction(f.Key, f.Value)
                    If j IsNot Nothing Then run.JunctionBarriers.Add(j)
                    Dim e = net.FindEdge(f.Key, f.Value)
                    If e IsNot Nothing Then run.EdgeBarriers.Add(e)
                Next
            End If
            run.Run(_junctionOrigins.Select(Function(f) net.FindJunction(f.UserClassID, f.UserID)).Where(Function(j) j IsNot Nothing),
                    _edgeOrigins.Select(Function(f) net.FindEdge(f.UserClassID, f.UserID)).Where(Function(e) e IsNot Nothing))
            Return run
        End Function

        Private Sub AddElementBarriers(run As TraceRun, net As LogicalNetwork, type As esriElementType)
            Dim b = TryCast(ElementBarriers(type), NetElementBarriersClass)
            If b Is Nothing Then Return
            For Each kv In b.Barriers
                If type = esriElementType.esriETJunction Then
                    Dim j = net.FindJunction(kv.Key, kv.Value)
                    If j IsNot Nothing Then run.JunctionBarriers.Add(j)
                Else
                    Dim e = net.FindEdge(kv.Key, kv.Value)
                    If e IsNot Nothing Then run.EdgeBarriers.Add(e)
                End If
            Next
        End Sub
    End Class

    ''' <summary>Finds the network junction nearest a point, within SnapTolerance (map units).</summary>
    Public Class PointToEIDClass
        Implements IPointToEID

        Public Property GeometricNetwork As IGeometricNetwork Implements IPointToEID.GeometricNetwork
        Public Property SourceMap As IMap Implements IPointToEID.SourceMap
        Public Property SnapTolerance As Double Implements IPointToEID.SnapTolerance

        ''' <summary>The nearest junction's EID and location; EID 0 (not a valid element) and Nothing when no
        ''' junction lies within the tolerance.</summary>
        Public Sub GetNearestJunction(location As IPoint, <Out()> ByRef nearestJunctionEID As Integer, <Out()> ByRef nearestLocation As IPoint) Implements IPointToEID.GetNearestJunction
            nearestJunctionEID = 0
            nearestLocation = Nothing
            Dim net = If(GeometricNetwork Is Nothing, Nothing, TryCast(GeometricNetwork.Network, LogicalNetwork))
            If net Is Nothing OrElse location Is Nothing Then Return
            Dim best As NetJunction = Nothing, bestDistance = Double.MaxValue
            For Each j In net.Junctions
                Dim d = GeometryUtil.Distance(j.Point, location)
                If d <= SnapTolerance AndAlso d < bestDistance Then
                    best = j
                    bestDistance = d
                End If
            Next
            If best Is Nothing Then Return
            nearestJunctionEID = best.EID
            nearestLocation = best.Point.Copy()
        End Sub
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>A network element: its EID and the feature it stands for (class ID, OID; sub ID always 0).</summary>
    Public MustInherit Class NetElement
        Public Property EID As Integer
        Public Property ClassID As Integer
        Public Property OID As Integer
    End Class

    ''' <summary>A junction: where it lies and the edges that meet there.</summary>
    Public Class NetJunction
        Inherits NetElement

        Public Property Point As PointClass
        Public ReadOnly Edges As New List(Of NetEdge)
    End Class

    ''' <summary>An edge between the junctions at its first (FromJunction) and last (ToJunction) vertex.</summary>
    Public Class NetEdge
        Inherits NetElement

        Public Property FromJunction As NetJunction
        Public Property ToJunction As NetJunction
        ''' <summary>The line as it was when the network was built.</summary>
        Public Property Line As PolylineClass

        Public Function Other(j As NetJunction) As NetJunction
            Return If(FromJunction Is j, ToJunction, FromJunction)
        End Function
    End Class

    ''' <summary>The geometric network: its feature classes (the same instances as the layers') and the logical
    ''' network.</summary>
    Public Class GeometricNetwork
        Implements IGeometricNetwork

        Public ReadOnly JunctionClasses As New List(Of FeatureClass)
        Public ReadOnly EdgeClasses As New List(Of FeatureClass)
        ''' <summary>The class ID of the orphan junctions (one above the map's highest class ID).</summary>
        Public ReadOnly OrphanClassID As Integer
        Private ReadOnly _logical As LogicalNetwork

        ''' <summary>Takes every layer of the map with a network role, builds the network and establishes flow.</summary>
        Public Sub New(map As MapClass)
            For Each l In map.FeatureLayers.Where(Function(x) x.NetworkRole <> "")
                Dim list = If(l.Class.FeatureType = esriFeatureType.esriFTSimpleEdge, EdgeClasses, JunctionClasses)
                If Not list.Contains(l.Class) Then list.Add(l.Class)
            Next
            OrphanClassID = map.FeatureLayers.Select(Function(l) l.Class.FeatureClassID).DefaultIfEmpty(0).Max() + 1
            _logical = New LogicalNetwork(Me)
            For Each fc In JunctionClasses.Concat(EdgeClasses)
                fc.GeometricNetwork = Me
                AddHandler fc.Edited, AddressOf _logical.Invalidate
            Next
            _logical.EstablishFlow()
        End Sub

        Public ReadOnly Property Network As INetwork Implements IGeometricNetwork.Network
            Get
                Return _logical
            End Get
        End Property

        Public ReadOnly Property ClassesByType(featureType As esriFeatureType) As IEnumFeatureClass Implements IGeometricNetwork.ClassesByType
            Get
                Select Case featureType
                    Case esriFeatureType.esriFTSimpleJunction : Return New EnumFeatureClass(JunctionClasses)
                    Case esriFeatureType.esriFTSimpleEdge : Return New EnumFeatureClass(EdgeClasses)
                End Select
                Return New EnumFeatureClass(Enumerable.Empty(Of IFeatureClass)())
            End Get
        End Property

        Public ReadOnly Property GeometryForJunctionEID(junctionEID As Integer) As IGeometry Implements IGeometricNetwork.GeometryForJunctionEID
            Get
                Return _logical.Junction(junctionEID).Point.Copy()
            End Get
        End Property
    End Class

    ''' <summary>The logical network: elements, EIDs and flow directions (INetElements, IUtilityNetwork2).</summary>
    Public Class LogicalNetwork
        Implements IUtilityNetwork2, INetElements

        Private ReadOnly _geo As GeometricNetwork
        Private _dirty As Boolean = True
        Private _built As Boolean
        Private ReadOnly _junctions As New SortedDictionary(Of Integer, NetJunction)
        Private ReadOnly _edges As New SortedDictionary(Of Integer, NetEdge)
        Private ReadOnly _junctionIndex As New Dictionary(Of (Integer, Integer), NetJunction)
        Private ReadOnly _edgeIndex As New Dictionary(Of (Integer, Integer), NetEdge)
        ' EIDs given so far, by feature (orphans by place), so they survive a rebuild
        Private ReadOnly _junctionEIDs As New Dictionary(Of (Integer, Integer), Integer)
        Private ReadOnly _edgeEIDs As New Dictionary(Of (Integer, Integer), Integer)
        Private ReadOnly _orphans As New List(Of NetJunction)
        Private ReadOnly _flow As New Dictionary(Of Integer, esriFlowDirection)
        Private _lastJunctionEID, _lastEdgeEID, _lastOrphanOID As Integer

        Public Sub New(geo As GeometricNetwork)
            _geo = geo
        End Sub

        ''' <summary>Marks the network for rebuilding from the features' current geometry.</summary>
        Public Sub Invalidate()
            _dirty = True
        End Sub

        Public ReadOnly Property Junctions As ICollection(Of NetJunction)
            Get
                EnsureBuilt()
                Return _junctions.Values
            End Get
        End Property

        Public ReadOnly Property Edges As ICollection(Of NetEdge)
            Get
                EnsureBuilt()
                Return _edges.Values
            End Get
        End Property

        ''' <summary>The junction with that EID; throws for an EID that is none.</summary>
        Public Function Junction(eid As Integer) As NetJunction
            EnsureBuilt()
            Dim j As NetJunction = Nothing
            If Not _junctions.TryGetValue(eid, j) Then Throw New COMException("Invalid junction EID " & eid, -2147024809)
            Return j
        End Function

        Public Function Edge(eid As Integer) As NetEdge
            EnsureBuilt()
            Dim e As NetEdge = Nothing
            If Not _edges.TryGetValue(eid, e) Then Throw New COMException("Invalid edge EID " & eid, -2147024809)
            Return e
        End Function

        ''' <summary>The junction of a feature (or orphan junction), or Nothing.</summary>
        Public Function FindJunction(classID As Integer, oid As Integer) As NetJunction
            EnsureBuilt()
            Dim j As NetJunction = Nothing
            _junctionIndex.TryGetValue((classID, oid), j)
            Return j
        End Function

        Public Function FindEdge(classID As Integer, oid As Integer) As NetEdge
            EnsureBuilt()
            Dim e As NetEdge = Nothing
            _edgeIndex.TryGetValue((classID, oid), e)
            Return e
        End Function

        Public Function Flow(e As NetEdge) As esriFlowDirection
            Dim f = esriFlowDirection.esriFDUninitialized
            _flow.TryGetValue(e.EID, f)
            Return f
        End Function

        ' ---- building ----
        Private Sub EnsureBuilt()
            If Not _dirty Then Return
            _dirty = False
            Dim oldEdges = _edges.Values.ToList()
            _junctions.Clear() : _edges.Clear() : _junctionIndex.Clear() : _edgeIndex.Clear()
            For Each fc In _geo.JunctionClasses
                For Each f In fc.Features
                    Dim p = TryCast(f.Shape, PointClass)
                    If p Is Nothing Then Continue For
                    Dim j As New NetJunction With {.EID = EIDFor(_junctionEIDs, fc.FeatureClassID, f.OID, _lastJunctionEID),
                                                  .ClassID = fc.FeatureClassID, .OID = f.OID, .Point = p.Copy()}
                    AddJunction(j)
                Next
            Next
            Dim placed = _junctions.Values.ToList()
            For Each fc In _geo.EdgeClasses
                For Each f In fc.Features
                    Dim line = TryCast(f.Shape, PolylineClass)
                    If line Is Nothing OrElse Not line.Vertices.Any() Then Continue For
                    Dim isNew = Not _edgeEIDs.ContainsKey((fc.FeatureClassID, f.OID))
                    Dim e As New NetEdge With {.EID = EIDFor(_edgeEIDs, fc.FeatureClassID, f.OID, _lastEdgeEID), .ClassID = fc.FeatureClassID,
                                               .OID = f.OID, .Line = line.Copy(),
                                               .FromJunction = JunctionAt(line.FromPoint, placed), .ToJunction = JunctionAt(line.ToPoint, placed)}
                    _edges.Add(e.EID, e)
                    _edgeIndex((e.ClassID, e.OID)) = e
                    e.FromJunction.Edges.Add(e)
                    If e.ToJunction IsNot e.FromJunction Then e.ToJunction.Edges.Add(e)
                    If isNew AndAlso _built Then _flow(e.EID) = InheritedFlow(e, oldEdges)
                Next
            Next
            _built = True
        End Sub

        Private Sub AddJunction(j As NetJunction)
            _junctions.Add(j.EID, j)
            _junctionIndex((j.ClassID, j.OID)) = j
        End Sub

        Private Shared Function EIDFor(known As Dictionary(Of (Integer, Integer), Integer), classID As Integer, oid As Integer, ByRef last As Integer) As Integer
            Dim eid As Integer
            If Not known.TryGetValue((classID, oid), eid) Then
                last += 1
                eid = last
                known((classID, oid)) = eid
            End If
            Return eid
        End Function

        ''' <summary>The junction at p: a point feature's, else an orphan junction (the same one as before, if one
        ''' lay there).</summary>
        Private Function JunctionAt(p As IPoint, placed As List(Of NetJunction)) As NetJunction
            Dim j = placed.FirstOrDefault(Function(x) x.Point.SameAs(p))
            If j IsNot Nothing Then Return j
            Dim o = _orphans.FirstOrDefault(Function(x) x.Point.SameAs(p))
            If o Is Nothing Then
                _lastJunctionEID += 1
                _lastOrphanOID += 1
                o = New NetJunction With {.EID = _lastJunctionEID, .ClassID = _geo.OrphanClassID, .OID = _lastOrphanOID, .Point = New PointClass(p.X, p.Y)}
                _orphans.Add(o)
            End If
            j = New NetJunction With {.EID = o.EID, .ClassID = o.ClassID, .OID = o.OID, .Point = o.Point}
            AddJunction(j)
            placed.Add(j)
            Return j
        End Function

        ''' <summary>A new edge lying on an old edge of its class (cut off it by Split) takes that edge's flow,
        ''' turned round if it runs the other way along it; any other new edge is uninitialized.</summary>
        Private Function InheritedFlow(e As NetEdge, oldEdges As List(Of NetEdge)) As esriFlowDirection
            For Each o In oldEdges.Where(Function(x) x.ClassID = e.ClassID AndAlso x.EID <> e.EID)
                Dim a = PositionAlong(o.Line, e.Line.FromPoint), b = PositionAlong(o.Line, e.Line.ToPoint)
                If a < 0 OrElse b < 0 OrElse a = b Then Continue For
                Dim f = Flow(o)
                If a < b Then Return f
                If f = esriFlowDirection.esriFDWithFlow Then Return esriFlowDirection.esriFDAgainstFlow
                If f = esriFlowDirection.esriFDAgainstFlow Then Return esriFlowDirection.esriFDWithFlow
                Return f
            Next
            Return esriFlowDirection.esriFDUninitialized
        End Function

        ''' <summary>How far along the line (from its first vertex) p lies, or -1 when p is not on it.</summary>
        Private Shared Function PositionAlong(line As PolylineClass, p As IPoint) As Double
            Dim run = 0.0, fraction As Double
            For Each path In line.Paths
                For i = 0 To path.Points.Count - 2
                    Dim length = GeometryUtil.Distance(path.Points(i), path.Points(i + 1))
                    If GeometryUtil.DistanceToSegment(p, path.Points(i), path.Points(i + 1), fraction) <= GeometryUtil.Tolerance Then Return run + fraction * length
                    run += length
                Next
            Next
            Return -1
        End Function

        ''' <summary>Sets every edge's flow from the source junctions (see the top of this file).</summary>
        Public Sub EstablishFlow()
            EnsureBuilt()
            _flow.Clear()
            Dim sources = _geo.JunctionClasses.Where(Function(c) c.IsSource).Select(Function(c) c.FeatureClassID).ToList()
            Dim reached As New HashSet(Of NetJunction)
            Dim queue As New Queue(Of NetJunction)
            For Each j In _junctions.Values.Where(Function(x) sources.Contains(x.ClassID))
                reached.Add(j)
                queue.Enqueue(j)
            Next
            While queue.Count > 0
                Dim j = queue.Dequeue()
                For Each e In j.Edges
                    If _flow.ContainsKey(e.EID) Then Continue For
                    Dim other = e.Other(j)
                    If reached.Contains(other) Then
                        _flow(e.EID) = esriFlowDirection.esriFDIndeterminate
                    Else
                        _flow(e.EID) = If(e.FromJunction Is j, esriFlowDirection.esriFDWithFlow, esriFlowDirection.esriFDAgainstFlow)
                        reached.Add(other)
                        queue.Enqueue(other)
                    End If
                Next
            End While
        End Sub

        ' ---- IUtilityNetwork2 ----
        Public Function GetFlowDirection(edgeEID As Integer) As esriFlowDirection Implements IUtilityNetwork2.GetFlowDirection
            Return Flow(Edge(edgeEID))
        End Function

        Public Sub SetFlowDirection(edgeEID As Integer, flowDirection As esriFlowDirection) Implements IUtilityNetwork2.SetFlowDirection
            _flow(Edge(edgeEID).EID) = flowDirection
        End Sub

        ' ---- INetElements ----
        ''' <summary>The EIDs of a feature's elements of that type, or Nothing when it has none.</summary>
        Public Function GetEIDs(userClassID As Integer, userID As Integer, elementType As esriElementType) As IEnumNetEID Implements INetElements.GetEIDs
            Dim eid = GetEID(userClassID, userID, 0, elementType)
            If eid = 0 Then Return Nothing
            Dim list As New EnumNetEIDArrayClass With {.Network = Me, .ElementType = elementType}
            list.Add(eid)
            Return list
        End Function

        ''' <summary>The EID of a feature's element of that type, or 0 when it has none.</summary>
        Public Function GetEID(userClassID As Integer, userID As Integer, userSubID As Integer, elementType As esriElementType) As Integer Implements INetElements.GetEID
            If userSubID <> 0 Then Return 0
            Dim el As NetElement = If(elementType = esriElementType.esriETEdge, CType(FindEdge(userClassID, userID), NetElement), FindJunction(userClassID, userID))
            Return If(el Is Nothing, 0, el.EID)
        End Function

        Public Sub QueryIDs(eid As Integer, elementType As esriElementType, <Out()> ByRef userClassID As Integer, <Out()> ByRef userID As Integer, <Out()> ByRef userSubID As Integer) Implements INetElements.QueryIDs
            Dim el As NetElement = If(elementType = esriElementType.esriETEdge, CType(Edge(eid), NetElement), Junction(eid))
            userClassID = el.ClassID
            userID = el.OID
            userSubID = 0
        End Sub

        Public Function IsValidElement(eid As Integer, elementType As esriElementType) As Boolean Implements INetElements.IsValidElement
            EnsureBuilt()
            If elementType = esriElementType.esriETEdge Then Return _edges.ContainsKey(eid)
            Return elementType = esriElementType.esriETJunction AndAlso _junctions.ContainsKey(eid)
        End Function
    End Class

    ''' <summary>One trace: barriers, origins, and what it reached (see the top of this file).</summary>
    Public Class TraceRun
        Private ReadOnly _net As LogicalNetwork
        Private ReadOnly _method As esriFlowMethod
        Private ReadOnly _indeterminate As Boolean
        Public ReadOnly JunctionBarriers As New HashSet(Of NetJunction)
        Public ReadOnly EdgeBarriers As New HashSet(Of NetEdge)
        Public ReadOnly Junctions As New List(Of NetJunction)
        Public ReadOnly Edges As New List(Of NetEdge)
        Public ReadOnly EndJunctions As New List(Of NetJunction)
        Public ReadOnly EndEdges As New List(Of NetEdge)
        Private ReadOnly _arrival As New Dictionary(Of NetJunction, NetEdge)
        Private ReadOnly _enteredTo As New Dictionary(Of NetEdge, List(Of NetJunction))
        Private ReadOnly _queue As New Queue(Of NetJunction)

        Public Sub New(net As LogicalNetwork, method As esriFlowMethod, traceIndeterminate As Boolean)
            _net = net
            _method = method
            _indeterminate = traceIndeterminate
        End Sub

        Public Sub Run(junctionOrigins As IEnumerable(Of NetJunction), edgeOrigins As IEnumerable(Of NetEdge))
            For Each j In junctionOrigins
                If Not JunctionBarriers.Contains(j) Then Visit(j, Nothing)
            Next
            For Each e In edgeOrigins
                If EdgeBarriers.Contains(e) Then Continue For
                AddEdge(e)
                For Each j In {e.FromJunction, e.ToJunction}.Distinct()
                    If CanGo(e, e.Other(j)) Then Enter(e, j)
                Next
            Next
            While _queue.Count > 0
                Dim j = _queue.Dequeue()
                For Each e In j.Edges
                    If e Is _arrival(j) OrElse EdgeBarriers.Contains(e) OrElse Not CanGo(e, j) Then Continue For
                    Enter(e, e.Other(j))
                Next
            End While
            For Each j In Junctions
                If Not j.Edges.Any(Function(e) e IsNot _arrival(j) AndAlso Not EdgeBarriers.Contains(e) AndAlso CanGo(e, j)) Then EndJunctions.Add(j)
            Next
            Dim ends = New HashSet(Of NetJunction)(EndJunctions)
            For Each e In Edges
                Dim went As List(Of NetJunction) = Nothing
                If Not _enteredTo.TryGetValue(e, went) OrElse went.Any(Function(j) ends.Contains(j)) Then EndEdges.Add(e)
            Next
        End Sub

        ''' <summary>True when the trace may go along e away from junction j.</summary>
        Private Function CanGo(e As NetEdge, j As NetJunction) As Boolean
            If _method = esriFlowMethod.esriFMConnected Then Return True
            Dim f = _net.Flow(e)
            If f = esriFlowDirection.esriFDIndeterminate OrElse f = esriFlowDirection.esriFDUninitialized Then Return _indeterminate
            Dim downstreamFromJ = (f = esriFlowDirection.esriFDWithFlow AndAlso e.FromJunction Is j) OrElse
                                  (f = esriFlowDirection.esriFDAgainstFlow AndAlso e.ToJunction Is j)
            Return If(_method = esriFlowMethod.esriFMDownstream, downstreamFromJ, Not downstreamFromJ OrElse e.FromJunction Is e.ToJunction)
        End Function

        Private Sub AddEdge(e As NetEdge)
            If Edges.Contains(e) Then Return
            Edges.Add(e)
            _enteredTo(e) = New List(Of NetJunction)
        End Sub

        ''' <summary>Goes along e to junction j: a barrier junction ends the trace there.</summary>
        Private Sub Enter(e As NetEdge, j As NetJunction)
            AddEdge(e)
            _enteredTo(e).Add(j)
            If JunctionBarriers.Contains(j) Then
                If Not EndJunctions.Contains(j) Then EndJunctions.Add(j)
            Else
                Visit(j, e)
            End If
        End Sub

        Private Sub Visit(j As NetJunction, via As NetEdge)
            If _arrival.ContainsKey(j) Then Return
            _arrival(j) = via
            Junctions.Add(j)
            _queue.Enqueue(j)
        End Sub
    End Class

    ''' <summary>Builds the geometric network of a loaded map from every layer whose NetworkRole is "junction" or
    ''' "edge" (FeatureClass.IsSource marks the source junction classes), sets FeatureClass.GeometricNetwork on each
    ''' network class and hands the network to the utility network analysis extension.</summary>
    Public NotInheritable Class NetworkBuilder
        Private Sub New()
        End Sub

        Public Shared Sub Build(app As Framework.Application)
            Dim ext = TryCast(app.FindExtension(CommandBars.NetworkExtProgID), UtilityNetworkAnalysisExt)
            Dim net As GeometricNetwork = Nothing
            If app.Map.FeatureLayers.Any(Function(l) l.NetworkRole <> "") Then net = New GeometricNetwork(app.Map)
            If ext IsNot Nothing Then ext.Network = net
        End Sub
    End Class

End Namespace
