' Stands in for the ArcObjects geometric network and trace solver (ESRI.ArcGIS.Geodatabase network objects,
' ESRI.ArcGIS.NetworkAnalysis): EID lists, flags, element barriers, the trace flow solver, PointToEID, and
' NetworkBuilder, which MapFile calls to build the geometric network from the map's network layers.
' PHASE-1 SKELETON: the value holders work; NetworkBuilder, TraceFlowSolverClass and PointToEIDClass are filled
' by the network helper (h1c).
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.NetworkAnalysis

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

    ''' <summary>Element barriers: user IDs per feature class. SetBarriers adds the one ID it is handed.</summary>
    Public Class NetElementBarriersClass
        Implements NetElementBarriers

        Public ReadOnly Barriers As New List(Of KeyValuePair(Of Integer, Integer))

        Public Property ElementType As esriElementType Implements INetElementBarriers.ElementType
        Public Property Network As INetwork Implements INetElementBarriers.Network

        Public Sub SetBarriers(userClassID As Integer, idCount As Integer, ByRef userIDs As Integer) Implements INetElementBarriers.SetBarriers
            Barriers.Add(New KeyValuePair(Of Integer, Integer)(userClassID, userIDs))
        End Sub
    End Class

    ''' <summary>The trace flow solver (INetSolver, ITraceFlowSolver, ITraceFlowSolverGEN).</summary>
    Public Class TraceFlowSolverClass
        Implements TraceFlowSolver, ITraceFlowSolver, ITraceFlowSolverGEN

        Private ReadOnly _elementBarriers As New Dictionary(Of esriElementType, INetElementBarriers)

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

        Public Sub PutEdgeOrigins(edgeOriginCount As Integer, ByRef edgeOrigin As IEdgeFlag) Implements ITraceFlowSolver.PutEdgeOrigins
            Throw New NotImplementedException()
        End Sub

        Public Sub PutJunctionOrigins(junctionOriginCount As Integer, ByRef junctionOrigin As IJunctionFlag) Implements ITraceFlowSolver.PutJunctionOrigins
            Throw New NotImplementedException()
        End Sub

        Public Sub PutEdgeOrigins(ByRef edgeOrigins() As IEdgeFlag) Implements ITraceFlowSolverGEN.PutEdgeOrigins
            Throw New NotImplementedException()
        End Sub

        Public Sub PutJunctionOrigins(ByRef junctionOrigins() As IJunctionFlag) Implements ITraceFlowSolverGEN.PutJunctionOrigins
            Throw New NotImplementedException()
        End Sub

        Public Sub FindFlowElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID) Implements ITraceFlowSolver.FindFlowElements, ITraceFlowSolverGEN.FindFlowElements
            Throw New NotImplementedException()
        End Sub

        Public Sub FindFlowEndElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID) Implements ITraceFlowSolver.FindFlowEndElements, ITraceFlowSolverGEN.FindFlowEndElements
            Throw New NotImplementedException()
        End Sub
    End Class

    ''' <summary>Finds the network junction nearest a point, within SnapTolerance.</summary>
    Public Class PointToEIDClass
        Implements IPointToEID

        Public Property GeometricNetwork As IGeometricNetwork Implements IPointToEID.GeometricNetwork
        Public Property SourceMap As IMap Implements IPointToEID.SourceMap
        Public Property SnapTolerance As Double Implements IPointToEID.SnapTolerance

        Public Sub GetNearestJunction(location As IPoint, <Out()> ByRef nearestJunctionEID As Integer, <Out()> ByRef nearestLocation As IPoint) Implements IPointToEID.GetNearestJunction
            Throw New NotImplementedException()
        End Sub
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>Builds the geometric network of a loaded map: every layer whose NetworkRole is "junction" or
    ''' "edge" (FeatureClass.FeatureType esriFTSimpleJunction / esriFTSimpleEdge) joins it; FeatureClass.IsSource
    ''' marks the source junction classes. Sets FeatureClass.GeometricNetwork on each network class and hands the
    ''' network to the utility network analysis extension.</summary>
    Public NotInheritable Class NetworkBuilder
        Private Sub New()
        End Sub

        Public Shared Sub Build(app As Framework.Application)
            ' filled by the network helper (h1c)
        End Sub
    End Class

End Namespace
