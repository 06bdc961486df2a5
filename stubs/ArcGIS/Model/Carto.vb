' Stands in for ArcObjects map objects (ESRI.ArcGIS.Carto): the map with its layers and group layers, feature
' layers with their selections, and the page layout. Every selection change raises the map's SelectionChanged;
' Refresh and PartialRefresh raise ViewRefreshed, which the Application turns into StateChanged.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.StandIn

Namespace ESRI.ArcGIS.Carto

    ''' <summary>The map: layers (top level, group layers hold more), selection, view.</summary>
    Public Class MapClass
        Implements Map

        ''' <summary>UID value that asks IMap.Layers for feature layers only (the IGeoFeatureLayer IID).</summary>
        Public Const FeatureLayerUID As String = "{E156D7E5-22AF-11D3-9F99-00C04F6BC78E}"

        Public ReadOnly TopLayers As New List(Of ILayer)
        ''' <summary>The coded-value domains of the map's workspace (fields refer to them).</summary>
        Public ReadOnly Domains As New List(Of CodedValueDomain)
        Private ReadOnly _display As New ScreenDisplay(Me)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements IMap.Name

        Public Event SelectionChanged As IActiveViewEvents_SelectionChangedEventHandler Implements IActiveViewEvents_Event.SelectionChanged
        Public Event FocusMapChanged As IActiveViewEvents_FocusMapChangedEventHandler Implements IActiveViewEvents_Event.FocusMapChanged
        ''' <summary>Raised by Refresh and PartialRefresh.</summary>
        Public Event ViewRefreshed As EventHandler

        Public ReadOnly Property LayerCount As Integer Implements IMap.LayerCount
            Get
                Return TopLayers.Count
            End Get
        End Property

        Public ReadOnly Property Layer(index As Integer) As ILayer Implements IMap.Layer
            Get
                Return TopLayers(index)
            End Get
        End Property

        ''' <summary>Layers in drawing order; with the feature-layer UID only feature layers; recursive descends
        ''' into group layers.</summary>
        Public ReadOnly Property Layers(Optional uid As UID = Nothing, Optional recursive As Boolean = True) As IEnumLayer Implements IMap.Layers
            Get
                Dim all = If(recursive, Flatten(TopLayers), TopLayers.AsEnumerable())
                If uid IsNot Nothing AndAlso uid.Value IsNot Nothing Then
                    If String.Equals(CStr(uid.Value), FeatureLayerUID, StringComparison.OrdinalIgnoreCase) Then
                        all = all.Where(Function(l) TypeOf l Is IFeatureLayer)
                    Else
                        Throw New ArgumentException("Layer filter not known to the stand-in: " & CStr(uid.Value))
                    End If
                End If
                Return New EnumLayer(all)
            End Get
        End Property

        Private Shared Function Flatten(layers As IEnumerable(Of ILayer)) As IEnumerable(Of ILayer)
            Dim result As New List(Of ILayer)
            For Each l In layers
                result.Add(l)
                If TypeOf l Is GroupLayer Then result.AddRange(Flatten(DirectCast(l, GroupLayer).Children))
            Next
            Return result
        End Function

        ''' <summary>Every feature layer, group layers descended.</summary>
        Public ReadOnly Property FeatureLayers As IEnumerable(Of FeatureLayer)
            Get
                Return Flatten(TopLayers).OfType(Of FeatureLayer)()
            End Get
        End Property

        ''' <summary>The feature layer with that name (names compare without case), or Nothing.</summary>
        Public Function FindLayer(name As String) As FeatureLayer
            Return FeatureLayers.FirstOrDefault(Function(l) String.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The feature layer whose class has that ID, or Nothing.</summary>
        Public Function FindLayer(featureClassID As Integer) As FeatureLayer
            Return FeatureLayers.FirstOrDefault(Function(l) l.Class.FeatureClassID = featureClassID)
        End Function

        Public Sub ClearSelection() Implements IMap.ClearSelection
            For Each l In FeatureLayers
                l.SetSelection(Enumerable.Empty(Of Integer)(), False)
            Next
            NotifySelectionChanged()
        End Sub

        Public ReadOnly Property SelectionCount As Integer Implements IMap.SelectionCount
            Get
                Return FeatureLayers.Sum(Function(l) l.SelectedOIDs.Count)
            End Get
        End Property

        ''' <summary>The selected features of all layers (an IEnumFeature), layer after layer.</summary>
        Public ReadOnly Property FeatureSelection As ISelection Implements IMap.FeatureSelection
            Get
                Return New EnumFeature(FeatureLayers.SelectMany(Function(l) l.SelectedOIDs.Select(Function(o) l.Class.GetFeature(o))).Where(Function(f) f IsNot Nothing))
            End Get
        End Property

        ''' <summary>Raises SelectionChanged (layers call it after each change).</summary>
        Public Sub NotifySelectionChanged()
            RaiseEvent SelectionChanged()
        End Sub

        Public ReadOnly Property FocusMap As IMap Implements IActiveView.FocusMap
            Get
                Return Me
            End Get
        End Property

        Public Sub Refresh() Implements IActiveView.Refresh
            RaiseEvent ViewRefreshed(Me, EventArgs.Empty)
        End Sub

        Public Sub PartialRefresh(phase As esriViewDrawPhase, data As Object, envelope As IEnvelope) Implements IActiveView.PartialRefresh
            RaiseEvent ViewRefreshed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property ScreenDisplay As IScreenDisplay Implements IActiveView.ScreenDisplay
            Get
                Return _display
            End Get
        End Property

        ''' <summary>The extent of all features (at least 1 x 1).</summary>
        Public Function FullExtent() As EnvelopeClass
            Dim pts = FeatureLayers.SelectMany(Function(l) l.Class.Features).SelectMany(Function(f) GeometryUtil.Vertices(f.Shape)).ToList()
            If pts.Count = 0 Then Return New EnvelopeClass(0, 0, 1, 1)
            Dim e As New EnvelopeClass(pts.Min(Function(p) p.X), pts.Min(Function(p) p.Y), pts.Max(Function(p) p.X), pts.Max(Function(p) p.Y))
            If e.Width <= 0 Then e.XMax = e.XMin + 1
            If e.YMax - e.YMin <= 0 Then e.YMax = e.YMin + 1
            Return e
        End Function
    End Class

    ''' <summary>The page layout: shows the focus map; raises FocusMapChanged when that changes.</summary>
    Public Class PageLayoutClass
        Implements PageLayout

        Private _focusMap As IMap

        Public Event SelectionChanged As IActiveViewEvents_SelectionChangedEventHandler Implements IActiveViewEvents_Event.SelectionChanged
        Public Event FocusMapChanged As IActiveViewEvents_FocusMapChangedEventHandler Implements IActiveViewEvents_Event.FocusMapChanged
        ''' <summary>Raised by Refresh and PartialRefresh.</summary>
        Public Event ViewRefreshed As EventHandler

        Public Property FocusMap As IMap Implements IActiveView.FocusMap
            Get
                Return _focusMap
            End Get
            Set(value As IMap)
                If value Is _focusMap Then Return
                _focusMap = value
                RaiseEvent FocusMapChanged()
            End Set
        End Property

        Public Sub Refresh() Implements IActiveView.Refresh
            RaiseEvent ViewRefreshed(Me, EventArgs.Empty)
        End Sub

        Public Sub PartialRefresh(phase As esriViewDrawPhase, data As Object, envelope As IEnvelope) Implements IActiveView.PartialRefresh
            RaiseEvent ViewRefreshed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property ScreenDisplay As IScreenDisplay Implements IActiveView.ScreenDisplay
            Get
                Return DirectCast(_focusMap, IActiveView).ScreenDisplay
            End Get
        End Property
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>A feature layer: a feature class plus the set of selected OIDs.</summary>
    Public Class FeatureLayer
        Implements IFeatureLayer, IFeatureSelection, IDisplayTable

        Private ReadOnly _selected As New SortedSet(Of Integer)

        Public Sub New(name As String, fc As FeatureClass, map As MapClass)
            Me.Name = name
            Me.Class = fc
            Me.Map = map
        End Sub

        Public ReadOnly Property Name As String Implements ILayer.Name
        Public ReadOnly Property [Class] As FeatureClass
        Public ReadOnly Property Map As MapClass
        ''' <summary>"junction", "edge" or "" (the map file's network attribute).</summary>
        Public Property NetworkRole As String = ""

        Public ReadOnly Property Valid As Boolean Implements ILayer.Valid
            Get
                Return True
            End Get
        End Property

        Public Property Visible As Boolean = True Implements ILayer.Visible

        Public ReadOnly Property FeatureClass As IFeatureClass Implements IFeatureLayer.FeatureClass
            Get
                Return [Class]
            End Get
        End Property

        Public ReadOnly Property SelectedOIDs As IEnumerable(Of Integer)
            Get
                Return _selected
            End Get
        End Property

        Public ReadOnly Property SelectionSet As ISelectionSet Implements IFeatureSelection.SelectionSet
            Get
                Return New SelectionSet([Class], _selected)
            End Get
        End Property

        Public ReadOnly Property DisplaySelectionSet As ISelectionSet Implements IDisplayTable.DisplaySelectionSet
            Get
                Return SelectionSet
            End Get
        End Property

        Public ReadOnly Property DisplayTable As ITable Implements IDisplayTable.DisplayTable
            Get
                Return [Class]
            End Get
        End Property

        ''' <summary>New replaces the selection, Add adds to it; justOne takes the first match only.</summary>
        Public Sub SelectFeatures(filter As IQueryFilter, method As esriSelectionResultEnum, justOne As Boolean) Implements IFeatureSelection.SelectFeatures
            Dim found = [Class].Query(filter).Select(Function(f) f.OID)
            If justOne Then found = found.Take(1)
            SetSelection(found, method = esriSelectionResultEnum.esriSelectionResultAdd)
            Map?.NotifySelectionChanged()
        End Sub

        ''' <summary>Replaces (or with add, extends) the selection; raises nothing (the caller notifies the map).</summary>
        Public Sub SetSelection(oids As IEnumerable(Of Integer), add As Boolean)
            Dim list = oids.ToList()
            If Not add Then _selected.Clear()
            For Each o In list
                If [Class].GetFeature(o) IsNot Nothing Then _selected.Add(o)
            Next
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A group layer: holds other layers.</summary>
    Public Class GroupLayer
        Implements ILayer, IGroupLayer

        Public ReadOnly Children As New List(Of ILayer)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements ILayer.Name

        Public ReadOnly Property Valid As Boolean Implements ILayer.Valid
            Get
                Return True
            End Get
        End Property

        Public Property Visible As Boolean = True Implements ILayer.Visible
    End Class

    ''' <summary>Layers read once through; Nothing at the end.</summary>
    Public Class EnumLayer
        Implements IEnumLayer

        Private ReadOnly _items As List(Of ILayer)
        Private _pos As Integer

        Public Sub New(items As IEnumerable(Of ILayer))
            _items = items.ToList()
        End Sub

        Public Function [Next]() As ILayer Implements IEnumLayer.Next
            If _pos >= _items.Count Then Return Nothing
            _pos += 1
            Return _items(_pos - 1)
        End Function

        Public Sub Reset() Implements IEnumLayer.Reset
            _pos = 0
        End Sub
    End Class

End Namespace
