' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Carto namespace that the plug-ins use.
' The map, page layout and layers live in Model/Carto.vb.
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.Carto

    <ComImport(), Guid("82FD740A-0D47-5BE4-8252-80E8B66E7A1D")>
    Public Interface IMap
        ReadOnly Property Name As String
        ReadOnly Property LayerCount As Integer
        ReadOnly Property Layer(index As Integer) As ILayer
        ReadOnly Property Layers(Optional uid As UID = Nothing, Optional recursive As Boolean = True) As IEnumLayer
        Sub ClearSelection()
        ReadOnly Property SelectionCount As Integer
        ReadOnly Property FeatureSelection As ISelection
    End Interface

    <ComImport(), Guid("3B45C620-BF92-5784-B1F7-55F99ACFDF0B")>
    Public Interface IActiveView
        ReadOnly Property FocusMap As IMap
        Sub Refresh()
        Sub PartialRefresh(phase As esriViewDrawPhase, data As Object, envelope As IEnvelope)
        ReadOnly Property ScreenDisplay As IScreenDisplay
    End Interface

    Public Delegate Sub IActiveViewEvents_SelectionChangedEventHandler()
    Public Delegate Sub IActiveViewEvents_FocusMapChangedEventHandler()

    Public Interface IActiveViewEvents_Event
        Event SelectionChanged As IActiveViewEvents_SelectionChangedEventHandler
        Event FocusMapChanged As IActiveViewEvents_FocusMapChangedEventHandler
    End Interface

    ''' <summary>
    ''' Name and Visible are read-only here; the ArcObjects ILayer lets both be set.
    ''' </summary>
    <ComImport(), Guid("3E13920F-6CF5-5D18-A523-6CE02AD80EF7")>
    Public Interface ILayer
        ReadOnly Property Name As String
        ReadOnly Property Valid As Boolean
        ReadOnly Property Visible As Boolean
    End Interface

    <ComImport(), Guid("D598CA21-68B0-5A69-B4C5-62547966C4F5")>
    Public Interface IFeatureLayer
        Inherits ILayer
        ReadOnly Property FeatureClass As IFeatureClass
    End Interface

    <ComImport(), Guid("161735A3-CE51-5AAA-810F-00856278654E")>
    Public Interface IFeatureSelection
        ReadOnly Property SelectionSet As ISelectionSet
        Sub SelectFeatures(filter As IQueryFilter, method As esriSelectionResultEnum, justOne As Boolean)
    End Interface

    <ComImport(), Guid("D3C3FDC1-9A62-5FCF-A96E-2D17D63A6F1A")>
    Public Interface IDisplayTable
        ReadOnly Property DisplaySelectionSet As ISelectionSet
        ReadOnly Property DisplayTable As ITable
    End Interface

    <ComImport(), Guid("B1F9E992-F44B-5864-AE71-0CF3F0174657")>
    Public Interface IEnumLayer
        Function [Next]() As ILayer
        Sub Reset()
    End Interface

    ''' <summary>
    ''' This stub declares no members; the ArcObjects IGroupLayer has Add, Delete and Clear among
    ''' others.
    ''' </summary>
    <ComImport(), Guid("3801DE8E-8DAE-5D3C-947A-4EBDD4FA22F2")>
    Public Interface IGroupLayer
    End Interface

    <ComImport(), Guid("FBE8A06C-9EBF-5591-A82D-7568B0AFDE5D")>
    Public Interface ISelection
    End Interface

    <ComImport(), Guid("D6C3B033-1EC2-5771-A733-40D4900D769B")>
    Public Interface IPageLayout
    End Interface

    ''' <summary>The map: IMap, IActiveView and the active-view events.</summary>
    <ComImport(), Guid("3212711A-F6DB-5B3C-A4E6-288429202B38"), CoClass(GetType(MapClass))>
    Public Interface Map
        Inherits IMap, IActiveView, IActiveViewEvents_Event
    End Interface

    ''' <summary>The page layout: IPageLayout, IActiveView and the active-view events.</summary>
    <ComImport(), Guid("B938C9B9-A071-5D4A-AF1F-150DBB26773E"), CoClass(GetType(PageLayoutClass))>
    Public Interface PageLayout
        Inherits IPageLayout, IActiveView, IActiveViewEvents_Event
    End Interface

    Public Enum esriViewDrawPhase
        esriViewNone = 0
        esriViewBackground = 1
        esriViewGeography = 2
        esriViewGeoSelection = 4
        esriViewGraphics = 8
        esriViewGraphicSelection = 16
        esriViewForeground = 32
    End Enum

    ''' <summary>
    ''' Only New and Add exist here; ArcObjects also defines Subtract, And and XOR as 2, 3 and 4.
    ''' </summary>
    Public Enum esriSelectionResultEnum
        esriSelectionResultNew = 0
        esriSelectionResultAdd = 1
    End Enum

End Namespace
