' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Geometry namespace that the plug-ins use.
' Points, polylines, segments, envelopes and spatial references live in Model/Geometry.vb.
Namespace ESRI.ArcGIS.Geometry

    <ComImport(), Guid("7037D55F-5E43-58C0-8879-032060C2F0EB")>
    Public Interface IGeometry
        ReadOnly Property GeometryType As esriGeometryType
        Property SpatialReference As ISpatialReference
        Sub Project(newReferenceSystem As ISpatialReference)
    End Interface

    <ComImport(), Guid("AAB1DC4F-564C-57B0-ADA1-1291F9B9B3E4")>
    Public Interface IPoint
        Inherits IGeometry
        Property X As Double
        Property Y As Double
    End Interface

    <ComImport(), Guid("17A9F114-EE86-5FE1-AAD4-C92321669DAC")>
    Public Interface ICurve
        Inherits IGeometry
        ReadOnly Property FromPoint As IPoint
        ReadOnly Property ToPoint As IPoint
        Sub ReverseOrientation()
    End Interface

    <ComImport(), Guid("FC240DFD-B12C-5D15-AE24-BD6AE55D8578")>
    Public Interface IPolyline
        Inherits ICurve
    End Interface

    <ComImport(), Guid("E3956195-7016-5BC3-8257-C085485FD4EA")>
    Public Interface ISegment
        Inherits ICurve
    End Interface

    <ComImport(), Guid("2C1C92A8-2206-524E-AFFE-19346FA39A2A")>
    Public Interface IGeometryCollection
        ReadOnly Property GeometryCount As Integer
        ReadOnly Property Geometry(index As Integer) As IGeometry
    End Interface

    <ComImport(), Guid("D934ABD3-4AAD-5C9B-9718-D9235D2A6239")>
    Public Interface ISegmentCollection
        ReadOnly Property SegmentCount As Integer
        ReadOnly Property Segment(index As Integer) As ISegment
    End Interface

    <ComImport(), Guid("71FD43D6-DC66-5235-AFF6-74BE05CE2EA7")>
    Public Interface IEnvelope
        Inherits IGeometry
        ReadOnly Property Width As Double
    End Interface

    ''' <summary>
    ''' Declares no members in this stub, whereas the ArcObjects ISpatialReference has Name and
    ''' other members.
    ''' </summary>
    <ComImport(), Guid("31552FA5-658A-5C65-AAAF-5F5270EC9BFF")>
    Public Interface ISpatialReference
    End Interface

    <ComImport(), Guid("583D66CB-B4CB-5DBE-BFE8-2E2AAEB8AB31")>
    Public Interface IGeographicCoordinateSystem
        Inherits ISpatialReference
    End Interface

    <ComImport(), Guid("B94A34DD-E54A-51CF-91E7-6F3E19BD0679")>
    Public Interface ISpatialReferenceFactory
        Function CreateGeographicCoordinateSystem(gcsType As Integer) As IGeographicCoordinateSystem
    End Interface

    Public Enum esriGeometryType
        ''' <summary>
        ''' Lists a subset of the ArcObjects geometry types, leaving out values such as Multipoint.
        ''' </summary>
        esriGeometryNull = 0
        esriGeometryPoint = 1
        esriGeometryPolyline = 3
        esriGeometryPolygon = 4
        esriGeometryEnvelope = 5
        esriGeometryPath = 6
        esriGeometryLine = 13
    End Enum

End Namespace
