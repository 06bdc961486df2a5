' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.EditorExt namespace that the plug-ins use
' (the utility network analysis extension). Its object lives in Model/NetworkAnalysisExt.vb.
' Besides the members the plug-ins call, the flag/barrier interfaces carry the Add/Clear members through
' which the map file and the host's clear commands put flags, barriers and disabled layers.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.NetworkAnalysis

Namespace ESRI.ArcGIS.EditorExt

    <ComImport(), Guid("6F962B78-0E0C-5C71-980D-5453A382440B")>
    Public Interface INetworkAnalysisExt
        ReadOnly Property CurrentNetwork As IGeometricNetwork
        ReadOnly Property NetworkCount As Integer
        ReadOnly Property FeatureLayerCount As Integer
        ReadOnly Property FeatureLayer(index As Integer) As IFeatureLayer
        ReadOnly Property SnapTolerance As Integer
    End Interface

    <ComImport(), Guid("4198D8D4-E4C4-50D2-9CDE-1FAE7C57D564")>
    Public Interface INetworkAnalysisExtFlags
        ReadOnly Property EdgeFlagCount As Integer
        ReadOnly Property JunctionFlagCount As Integer
        ReadOnly Property EdgeFlag(index As Integer) As IEdgeFlagDisplay
        ReadOnly Property JunctionFlag(index As Integer) As IJunctionFlagDisplay
        Sub AddJunctionFlag(junctionFlag As IJunctionFlagDisplay)
        Sub AddEdgeFlag(edgeFlag As IEdgeFlagDisplay)
        Sub ClearFlags()
    End Interface

    <ComImport(), Guid("397F4160-90A2-5C1C-B0A7-2989C8E0EEC6")>
    Public Interface INetworkAnalysisExtResults
        Property ResultsAsSelection As Boolean
        Sub CreateSelection(junctionEIDs As IEnumNetEID, edgeEIDs As IEnumNetEID)
        Sub ClearResults()
        ReadOnly Property ResultFeatureCount As Integer
    End Interface

    <ComImport(), Guid("1A9A5B79-017E-50D5-B73B-4962766CAD37")>
    Public Interface INetworkAnalysisExtBarriers
        Sub CreateElementBarriers(<Out()> ByRef junctionElementBarriers As INetElementBarriers, <Out()> ByRef edgeElementBarriers As INetElementBarriers)
        Sub CreateSelectionBarriers(<Out()> ByRef selectionSetBarriers As ISelectionSetBarriers)
        Function GetDisabledLayer(featureLayer As IFeatureLayer) As Boolean
        Sub SetDisabledLayer(featureLayer As IFeatureLayer, disabled As Boolean)
        ReadOnly Property JunctionBarrierCount As Integer
        ReadOnly Property EdgeBarrierCount As Integer
        ReadOnly Property JunctionBarrier(index As Integer) As IJunctionFlagDisplay
        ReadOnly Property EdgeBarrier(index As Integer) As IEdgeFlagDisplay
        Sub AddJunctionBarrier(junctionBarrier As IJunctionFlagDisplay)
        Sub AddEdgeBarrier(edgeBarrier As IEdgeFlagDisplay)
        Sub ClearBarriers()
    End Interface

    ''' <summary>
    ''' Both members are read-only here; in ArcObjects ITraceTasks both can be set, and the
    ''' interface also lists the trace tasks.
    ''' </summary>
    <ComImport(), Guid("497DBF33-6CED-555B-A1C5-0F9AECAA4BB5")>
    Public Interface ITraceTasks
        ReadOnly Property TraceFlowElements As esriFlowElements
        ReadOnly Property TraceIndeterminateFlow As Boolean
    End Interface

    <ComImport(), Guid("B343B929-572B-5501-A73B-A6A025D81841")>
    Public Interface IUtilityNetworkAnalysisExt
    End Interface

    ''' <summary>
    ''' Lacks the Category property that the ArcObjects ITraceTask declares.
    ''' </summary>
    <ComImport(), Guid("4FE36719-1F5A-5C37-B1CC-3354349DD93E")>
    Public Interface ITraceTask
        ReadOnly Property Name As String
        ReadOnly Property EnableSolve As Boolean
        Sub OnCreate(utilityNetworkAnalysis As IUtilityNetworkAnalysisExt)
        Sub OnTraceExecution()
    End Interface

    <ComImport(), Guid("789D5A15-D00C-5760-9238-0A93C77D59B4")>
    Public Interface ITraceTaskResults
        ReadOnly Property ResultJunctions As IEnumNetEID
        ReadOnly Property ResultEdges As IEnumNetEID
    End Interface

    <ComImport(), Guid("3D60050E-9862-5E6A-AF41-733A21259AA4")>
    Public Interface IFlagDisplay
        Property FeatureClassID As Integer
        Property FID As Integer
        Property SubID As Integer
        Property Geometry As IGeometry
        Property Symbol As ISymbol
    End Interface

    <ComImport(), Guid("568581BE-265E-5FAD-ADF6-CAC62C419CC3")>
    Public Interface IEdgeFlagDisplay
        Inherits IFlagDisplay
        Property Percentage As Double
    End Interface

    <ComImport(), Guid("5D48CA3C-56E0-50CE-B36A-D2C17E6D00E2")>
    Public Interface IJunctionFlagDisplay
        Inherits IFlagDisplay
    End Interface

    <ComImport(), Guid("30E90545-2D5A-5B62-9378-BCC38FE32987"), CoClass(GetType(JunctionFlagDisplayClass))>
    Public Interface JunctionFlagDisplay
        Inherits IJunctionFlagDisplay
    End Interface

End Namespace
