' Stands in for ArcObjects display objects (ESRI.ArcGIS.Display): colours and marker symbols hold their values;
' the screen display tells the device frame (a fixed 800 x 600 pixel window) and the visible bounds (the map's
' full extent), so pixel tolerances turn into map units.
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.Display

    Public Class RgbColorClass
        Implements RgbColor

        Public Property Red As Integer Implements IRgbColor.Red
        Public Property Green As Integer Implements IRgbColor.Green
        Public Property Blue As Integer Implements IRgbColor.Blue
    End Class

    Public Class SimpleMarkerSymbolClass
        Implements SimpleMarkerSymbol

        Public Property Color As IColor Implements ISimpleMarkerSymbol.Color
        Public Property Style As esriSimpleMarkerStyle Implements ISimpleMarkerSymbol.Style
        Public Property Outline As Boolean Implements ISimpleMarkerSymbol.Outline
        Public Property Size As Double = 8 Implements ISimpleMarkerSymbol.Size
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>The map's screen display.</summary>
    Public Class ScreenDisplay
        Implements IScreenDisplay

        Private ReadOnly _transformation As DisplayTransformation

        Public Sub New(map As MapClass)
            _transformation = New DisplayTransformation(map)
        End Sub

        Public ReadOnly Property DisplayTransformation As IDisplayTransformation Implements IScreenDisplay.DisplayTransformation
            Get
                Return _transformation
            End Get
        End Property
    End Class

    ''' <summary>Device frame and visible bounds of the map's view.</summary>
    Public Class DisplayTransformation
        Implements IDisplayTransformation

        Private ReadOnly _map As MapClass

        Public Sub New(map As MapClass)
            _map = map
        End Sub

        Public Property Frame As tagRECT = New tagRECT With {.left = 0, .top = 0, .right = 800, .bottom = 600}

        Public ReadOnly Property DeviceFrame As tagRECT Implements IDisplayTransformation.DeviceFrame
            Get
                Return Frame
            End Get
        End Property

        Public ReadOnly Property VisibleBounds As IEnvelope Implements IDisplayTransformation.VisibleBounds
            Get
                Return _map.FullExtent()
            End Get
        End Property
    End Class

End Namespace
