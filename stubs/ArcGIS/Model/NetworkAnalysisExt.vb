' Stands in for the ArcObjects utility network analysis extension (ESRI.ArcGIS.EditorExt): the current network,
' the network feature layers, junction/edge flags and barriers, disabled layers, trace settings and results.
' Results are always shown as a selection: CreateSelection replaces the selection of every network layer with the
' result features (the map raises SelectionChanged); ClearResults unselects them. Every change raises the
' Application's StateChanged.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.NetworkAnalysis

Namespace ESRI.ArcGIS.EditorExt

    Public Class JunctionFlagDisplayClass
        Implements JunctionFlagDisplay

        Public Property FeatureClassID As Integer Implements IFlagDisplay.FeatureClassID
        Public Property FID As Integer Implements IFlagDisplay.FID
        Public Property SubID As Integer Implements IFlagDisplay.SubID
        Public Property Geometry As IGeometry Implements IFlagDisplay.Geometry
        Public Property Symbol As ISymbol Implements IFlagDisplay.Symbol
    End Class

    Public Class EdgeFlagDisplayClass
        Implements IEdgeFlagDisplay

        Public Property FeatureClassID As Integer Implements IFlagDisplay.FeatureClassID
        Public Property FID As Integer Implements IFlagDisplay.FID
        Public Property SubID As Integer Implements IFlagDisplay.SubID
        Public Property Geometry As IGeometry Implements IFlagDisplay.Geometry
        Public Property Symbol As ISymbol Implements IFlagDisplay.Symbol
        Public Property Percentage As Double = 0.5 Implements IEdgeFlagDisplay.Percentage
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>The utility network analysis extension of one application.</summary>
    Public Class UtilityNetworkAnalysisExt
        Implements IExtension, IUtilityNetworkAnalysisExt, INetworkAnalysisExt, INetworkAnalysisExtFlags,
            INetworkAnalysisExtResults, INetworkAnalysisExtBarriers, ITraceTasks

        Private ReadOnly _app As Framework.Application
        Private ReadOnly _junctionFlags As New List(Of IJunctionFlagDisplay)
        Private ReadOnly _edgeFlags As New List(Of IEdgeFlagDisplay)
        Private ReadOnly _junctionBarriers As New List(Of IJunctionFlagDisplay)
        Private ReadOnly _edgeBarriers As New List(Of IEdgeFlagDisplay)
        Private ReadOnly _disabled As New List(Of IFeatureLayer)

        Public Sub New(app As Framework.Application)
            _app = app
        End Sub

        ''' <summary>The geometric network (set by NetworkBuilder), or Nothing.</summary>
        Public Property Network As IGeometricNetwork

        ' ---- INetworkAnalysisExt ----
        Public ReadOnly Property CurrentNetwork As IGeometricNetwork Implements INetworkAnalysisExt.CurrentNetwork
            Get
                Return Network
            End Get
        End Property

        Public ReadOnly Property NetworkCount As Integer Implements INetworkAnalysisExt.NetworkCount
            Get
                ' This stub counts at most one geometric network, the one held in Network, whereas
                ' the ArcMap extension counts every geometric network in the focus map.
                Return If(Network Is Nothing, 0, 1)
            End Get
        End Property

        ''' <summary>The map's layers of the current network's feature classes, in map order (group layers descended).</summary>
        Public ReadOnly Property NetworkLayers As List(Of FeatureLayer)
            Get
                If Network Is Nothing Then Return New List(Of FeatureLayer)
                Return _app.Map.FeatureLayers.Where(Function(l) l.Class.GeometricNetwork Is Network).ToList()
            End Get
        End Property

        Public ReadOnly Property FeatureLayerCount As Integer Implements INetworkAnalysisExt.FeatureLayerCount
            Get
                Return NetworkLayers.Count
            End Get
        End Property

        Public ReadOnly Property FeatureLayer(index As Integer) As IFeatureLayer Implements INetworkAnalysisExt.FeatureLayer
            Get
                Return NetworkLayers(index)
            End Get
        End Property

        Public Property SnapTolerance As Integer = 10 Implements INetworkAnalysisExt.SnapTolerance

        ' ---- flags ----
        Public ReadOnly Property EdgeFlagCount As Integer Implements INetworkAnalysisExtFlags.EdgeFlagCount
            Get
                Return _edgeFlags.Count
            End Get
        End Property

        Public ReadOnly Property JunctionFlagCount As Integer Implements INetworkAnalysisExtFlags.JunctionFlagCount
            Get
                Return _junctionFlags.Count
            End Get
        End Property

        Public ReadOnly Property EdgeFlag(index As Integer) As IEdgeFlagDisplay Implements INetworkAnalysisExtFlags.EdgeFlag
            Get
                Return _edgeFlags(index)
            End Get
        End Property

        Public ReadOnly Property JunctionFlag(index As Integer) As IJunctionFlagDisplay Implements INetworkAnalysisExtFlags.JunctionFlag
            Get
                Return _junctionFlags(index)
            End Get
        End Property

        Public Sub AddJunctionFlag(junctionFlag As IJunctionFlagDisplay) Implements INetworkAnalysisExtFlags.AddJunctionFlag
            _junctionFlags.Add(junctionFlag)
            _app.NotifyStateChanged()
        End Sub

        Public Sub AddEdgeFlag(edgeFlag As IEdgeFlagDisplay) Implements INetworkAnalysisExtFlags.AddEdgeFlag
            _edgeFlags.Add(edgeFlag)
            _app.NotifyStateChanged()
        End Sub

        Public Sub ClearFlags() Implements INetworkAnalysisExtFlags.ClearFlags
            _junctionFlags.Clear()
            _edgeFlags.Clear()
            _app.NotifyStateChanged()
        End Sub

        ' ---- barriers ----
        Public ReadOnly Property JunctionBarrierCount As Integer Implements INetworkAnalysisExtBarriers.JunctionBarrierCount
            Get
                Return _junctionBarriers.Count
            End Get
        End Property

        Public ReadOnly Property EdgeBarrierCount As Integer Implements INetworkAnalysisExtBarriers.EdgeBarrierCount
            Get
                Return _edgeBarriers.Count
            End Get
        End Property

        Public ReadOnly Property JunctionBarrier(index As Integer) As IJunctionFlagDisplay Implements INetworkAnalysisExtBarriers.JunctionBarrier
            Get
                Return _junctionBarriers(index)
            End Get
        End Property

        Public ReadOnly Property EdgeBarrier(index As Integer) As IEdgeFlagDisplay Implements INetworkAnalysisExtBarriers.EdgeBarrier
            Get
                Return _edgeBarriers(index)
            End Get
        End Property

        Public Sub AddJunctionBarrier(junctionBarrier As IJunctionFlagDisplay) Implements INetworkAnalysisExtBarriers.AddJunctionBarrier
            _junctionBarriers.Add(junctionBarrier)
            _app.NotifyStateChanged()
        End Sub

        Public Sub AddEdgeBarrier(edgeBarrier As IEdgeFlagDisplay) Implements INetworkAnalysisExtBarriers.AddEdgeBarrier
            _edgeBarriers.Add(edgeBarrier)
            _app.NotifyStateChanged()
        End Sub

        Public Sub ClearBarriers() Implements INetworkAnalysisExtBarriers.ClearBarriers
            _junctionBarriers.Clear()
            _edgeBarriers.Clear()
            _app.NotifyStateChanged()
        End Sub

        Public Function GetDisabledLayer(featureLayer As IFeatureLayer) As Boolean Implements INetworkAnalysisExtBarriers.GetDisabledLayer
            Return _disabled.Contains(featureLayer)
        End Function

        Public Sub SetDisabledLayer(featureLayer As IFeatureLayer, disabled As Boolean) Implements INetworkAnalysisExtBarriers.SetDisabledLayer
            _disabled.Remove(featureLayer)
            If disabled Then _disabled.Add(featureLayer)
            _app.NotifyStateChanged()
        End Sub

        ''' <summary>Element barriers from the barriers placed on the map; Nothing for a kind with none.</summary>
        Public Sub CreateElementBarriers(<Out()> ByRef junctionElementBarriers As INetElementBarriers, <Out()> ByRef edgeElementBarriers As INetElementBarriers) Implements INetworkAnalysisExtBarriers.CreateElementBarriers
            junctionElementBarriers = ElementBarriers(_junctionBarriers, esriElementType.esriETJunction)
            edgeElementBarriers = ElementBarriers(_edgeBarriers.Cast(Of IFlagDisplay)(), esriElementType.esriETEdge)
        End Sub

        Private Function ElementBarriers(placed As IEnumerable(Of IFlagDisplay), type As esriElementType) As INetElementBarriers
            If Network Is Nothing OrElse Not placed.Any() Then Return Nothing
            Dim b As New NetElementBarriersClass With {.ElementType = type, .Network = Network.Network}
            For Each g In placed.GroupBy(Function(d) d.FeatureClassID)
                Dim fids = g.Select(Function(d) d.FID).ToArray()
                b.SetBarriers(g.Key, fids.Length, fids(0))
            Next
            Return b
        End Function

        ''' <summary>When true, CreateSelectionBarriers makes the selected network features barriers (off, as in
        ''' ArcMap's trace options by default).</summary>
        Public Property SelectedFeaturesAsBarriers As Boolean

        ''' <summary>The selected features of the network layers as barriers, if SelectedFeaturesAsBarriers and
        ''' any are selected; Nothing otherwise.</summary>
        Public Sub CreateSelectionBarriers(<Out()> ByRef selectionSetBarriers As ISelectionSetBarriers) Implements INetworkAnalysisExtBarriers.CreateSelectionBarriers
            selectionSetBarriers = Nothing
            If Not SelectedFeaturesAsBarriers Then Return
            Dim b As New SelectionSetBarriersClass
            For Each l In NetworkLayers
                For Each oid In l.SelectedOIDs
                    b.Features.Add(New KeyValuePair(Of Integer, Integer)(l.Class.FeatureClassID, oid))
                Next
            Next
            If b.Features.Count > 0 Then selectionSetBarriers = b
        End Sub

        ' ---- results ----
        ''' <summary>The features of the last results: class ID and OIDs.</summary>
        Private ReadOnly _results As New Dictionary(Of Integer, HashSet(Of Integer))

        ''' <summary>
        ''' This stub never reads ResultsAsSelection, so CreateSelection selects the result features
        ''' whatever its value; in ArcMap, setting it to false shows trace results as drawn graphics
        ''' instead of a selection.
        ''' </summary>
        Public Property ResultsAsSelection As Boolean = True Implements INetworkAnalysisExtResults.ResultsAsSelection

        ''' <summary>Makes the features of the elements (either list may be Nothing) the results and the selection of
        ''' the network layers (orphan junctions have no feature). Both lists are left reset.</summary>
        Public Sub CreateSelection(junctionEIDs As IEnumNetEID, edgeEIDs As IEnumNetEID) Implements INetworkAnalysisExtResults.CreateSelection
            If Network Is Nothing Then Throw New COMException("There is no current network", -2147467259)
            Dim net = DirectCast(Network.Network, LogicalNetwork)
            Dim orphans = DirectCast(Network, GeometricNetwork).OrphanClassID
            _results.Clear()
            For Each pair In {(junctionEIDs, esriElementType.esriETJunction), (edgeEIDs, esriElementType.esriETEdge)}
                If pair.Item1 Is Nothing Then Continue For
                pair.Item1.Reset()
                For i = 1 To pair.Item1.Count
                    Dim el As NetElement = If(pair.Item2 = esriElementType.esriETJunction, CType(net.Junction(pair.Item1.Next()), NetElement), net.Edge(pair.Item1.Next()))
                    If el.ClassID = orphans Then Continue For
                    If Not _results.ContainsKey(el.ClassID) Then _results(el.ClassID) = New HashSet(Of Integer)
                    _results(el.ClassID).Add(el.OID)
                Next
                pair.Item1.Reset()
            Next
            For Each l In NetworkLayers
                Dim oids As HashSet(Of Integer) = Nothing
                l.SetSelection(If(_results.TryGetValue(l.Class.FeatureClassID, oids), oids, Enumerable.Empty(Of Integer)()), False)
            Next
            _app.Map.NotifySelectionChanged()
        End Sub

        ''' <summary>Forgets the results and unselects their features.</summary>
        Public Sub ClearResults() Implements INetworkAnalysisExtResults.ClearResults
            If _results.Count > 0 Then
                For Each l In NetworkLayers
                    Dim oids As HashSet(Of Integer) = Nothing
                    If _results.TryGetValue(l.Class.FeatureClassID, oids) Then l.SetSelection(l.SelectedOIDs.Where(Function(o) Not oids.Contains(o)).ToList(), False)
                Next
                _results.Clear()
                _app.Map.NotifySelectionChanged()
            End If
            _app.NotifyStateChanged()
        End Sub

        ''' <summary>The number of features in the last results.</summary>
        Public ReadOnly Property ResultFeatureCount As Integer Implements INetworkAnalysisExtResults.ResultFeatureCount
            Get
                Return _results.Values.Sum(Function(o) o.Count)
            End Get
        End Property

        ' ---- trace settings ----
        Public Property TraceFlowElements As esriFlowElements = esriFlowElements.esriFEJunctionsAndEdges Implements ITraceTasks.TraceFlowElements
        Public Property TraceIndeterminateFlow As Boolean Implements ITraceTasks.TraceIndeterminateFlow
    End Class

End Namespace
