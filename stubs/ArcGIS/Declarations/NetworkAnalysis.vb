' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.NetworkAnalysis namespace that the plug-ins use.
' The solver, flags, barriers and PointToEID live in Model/Network.vb.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.NetworkAnalysis

    <ComImport(), Guid("130158FB-0195-52FC-9DD7-483B30F3C674")>
    Public Interface INetSolver
        Property SourceNetwork As INetwork
        Property ElementBarriers(elementType As esriElementType) As INetElementBarriers
        Property SelectionSetBarriers As ISelectionSetBarriers
    End Interface

    <ComImport(), Guid("B9FCDA88-5CCD-5E68-BD0F-E0CCA408DD34")>
    Public Interface ITraceFlowSolver
        Sub PutEdgeOrigins(edgeOriginCount As Integer, ByRef edgeOrigin As IEdgeFlag)
        Sub PutJunctionOrigins(junctionOriginCount As Integer, ByRef junctionOrigin As IJunctionFlag)
        Sub FindFlowElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID)
        Sub FindFlowEndElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID)
    End Interface

    <ComImport(), Guid("5D5F0E0B-D7F8-5700-A379-F51816C2D837")>
    Public Interface ITraceFlowSolverGEN
        Sub PutEdgeOrigins(ByRef edgeOrigins As IEdgeFlag())
        Sub PutJunctionOrigins(ByRef junctionOrigins As IJunctionFlag())
        Property TraceIndeterminateFlow As Boolean
        Sub FindFlowElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID)
        Sub FindFlowEndElements(flowMethod As esriFlowMethod, flowElements As esriFlowElements, <Out()> ByRef junctionEIDs As IEnumNetEID, <Out()> ByRef edgeEIDs As IEnumNetEID)
    End Interface

    <ComImport(), Guid("36C40102-681F-569F-8630-35584383D22B")>
    Public Interface INetFlag
        Property UserClassID As Integer
        Property UserID As Integer
        Property UserSubID As Integer
    End Interface

    <ComImport(), Guid("27F7C197-B798-5BAC-9FF3-5EA40E2A64EA")>
    Public Interface IEdgeFlag
        Inherits INetFlag
        Property Position As Single
    End Interface

    <ComImport(), Guid("6FF98EDC-2880-564A-852B-18FD6BB9C2A5")>
    Public Interface IJunctionFlag
        Inherits INetFlag
    End Interface

    <ComImport(), Guid("DE8D94E0-3940-503D-A41C-585303AFDAF4")>
    Public Interface INetElementBarriers
        Property ElementType As esriElementType
        Property Network As INetwork
        Sub SetBarriers(userClassID As Integer, idCount As Integer, ByRef userIDs As Integer)
    End Interface

    ''' <summary>
    ''' Declares no members in this stub, though the ArcObjects ISelectionSetBarriers has Add,
    ''' Remove and Clear, so barriers cannot be filled through it here.
    ''' </summary>
    <ComImport(), Guid("5315954E-D5EC-5B08-B8C0-E2BCFB2D52DE")>
    Public Interface ISelectionSetBarriers
    End Interface

    <ComImport(), Guid("159F41A3-8898-514E-8467-18222C8D7B78")>
    Public Interface IPointToEID
        Property GeometricNetwork As IGeometricNetwork
        Property SourceMap As IMap
        Property SnapTolerance As Double
        Sub GetNearestJunction(location As IPoint, <Out()> ByRef nearestJunctionEID As Integer, <Out()> ByRef nearestLocation As IPoint)
    End Interface

    ''' <summary>The trace solver: INetSolver, ITraceFlowSolver, ITraceFlowSolverGEN.</summary>
    <ComImport(), Guid("6E5F7FB7-A330-5DC1-A354-4783EFDC4B46"), CoClass(GetType(TraceFlowSolverClass))>
    Public Interface TraceFlowSolver
        Inherits INetSolver
    End Interface

    <ComImport(), Guid("3EDE2C4C-9471-5AB7-93C9-F426D0B1F434"), CoClass(GetType(EdgeFlagClass))>
    Public Interface EdgeFlag
        Inherits IEdgeFlag
    End Interface

    <ComImport(), Guid("10ECDD73-8E37-5DCF-A2CB-056A1E44ECB9"), CoClass(GetType(JunctionFlagClass))>
    Public Interface JunctionFlag
        Inherits IJunctionFlag
    End Interface

    <ComImport(), Guid("12549340-AD21-52C6-A0F9-F6FA74646D6D"), CoClass(GetType(NetElementBarriersClass))>
    Public Interface NetElementBarriers
        Inherits INetElementBarriers
    End Interface

    Public Enum esriFlowMethod
        esriFMConnected = 0
        esriFMDownstream = 1
        esriFMUpstream = 2
    End Enum

    Public Enum esriFlowElements
        esriFEJunctions = 0
        esriFEEdges = 1
        esriFEJunctionsAndEdges = 2
    End Enum

End Namespace
