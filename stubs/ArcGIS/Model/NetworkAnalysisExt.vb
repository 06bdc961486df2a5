' Stands in for the ArcObjects utility network analysis extension (ESRI.ArcGIS.EditorExt): the current network,
' the network feature layers, junction/edge flags and barriers, disabled layers, trace settings and results.
' PHASE-1 SKELETON: flags, barriers and disabled layers are held; network, barrier creation and results are
' filled by the network helper (h1c).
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
                Return If(Network Is Nothing, 0, 1)
            End Get
        End Property

        Public ReadOnly Property FeatureLayerCount As Integer Implements INetworkAnalysisExt.FeatureLayerCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Public ReadOnly Property FeatureLayer(index As Integer) As IFeatureLayer Implements INetworkAnalysisExt.FeatureLayer
            Get
                Throw New NotImplementedException()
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

        Public Sub CreateElementBarriers(<Out()> ByRef junctionElementBarriers As INetElementBarriers, <Out()> ByRef edgeElementBarriers As INetElementBarriers) Implements INetworkAnalysisExtBarriers.CreateElementBarriers
            Throw New NotImplementedException()
        End Sub

        Public Sub CreateSelectionBarriers(<Out()> ByRef selectionSetBarriers As ISelectionSetBarriers) Implements INetworkAnalysisExtBarriers.CreateSelectionBarriers
            Throw New NotImplementedException()
        End Sub

        ' ---- results ----
        Public Property ResultsAsSelection As Boolean Implements INetworkAnalysisExtResults.ResultsAsSelection

        Public Sub CreateSelection(junctionEIDs As IEnumNetEID, edgeEIDs As IEnumNetEID) Implements INetworkAnalysisExtResults.CreateSelection
            Throw New NotImplementedException()
        End Sub

        Public Sub ClearResults() Implements INetworkAnalysisExtResults.ClearResults
            Throw New NotImplementedException()
        End Sub

        Public ReadOnly Property ResultFeatureCount As Integer Implements INetworkAnalysisExtResults.ResultFeatureCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ' ---- trace settings ----
        Public Property TraceFlowElements As esriFlowElements = esriFlowElements.esriFEJunctionsAndEdges Implements ITraceTasks.TraceFlowElements
        Public Property TraceIndeterminateFlow As Boolean Implements ITraceTasks.TraceIndeterminateFlow
    End Class

End Namespace
