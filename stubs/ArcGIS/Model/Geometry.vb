' Stands in for ArcObjects geometry objects (ESRI.ArcGIS.Geometry): points, polylines made of paths and line
' segments, polygons, envelopes, and the spatial reference factory. Coordinates are plain doubles; a geometry
' projected to the geographic system keeps its numbers (the map's coordinates are taken as lon/lat).
Imports System.Globalization

Namespace ESRI.ArcGIS.Geometry

    ''' <summary>A point (X, Y).</summary>
    Public Class PointClass
        Implements IPoint

        Public Sub New()
        End Sub

        Public Sub New(x As Double, y As Double)
            Me.X = x
            Me.Y = y
        End Sub

        Public Property X As Double Implements IPoint.X
        Public Property Y As Double Implements IPoint.Y
        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryPoint
            End Get
        End Property

        ''' <summary>
        ''' Only the spatial reference is replaced and X and Y stay as they were, for any reference;
        ''' ArcObjects Project converts the coordinates into the new system. The Project methods of
        ''' the other geometries below work the same way.
        ''' </summary>
        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub

        Public Function Copy() As PointClass
            Return New PointClass(X, Y) With {.SpatialReference = SpatialReference}
        End Function

        Public Function SameAs(other As IPoint) As Boolean
            Return other IsNot Nothing AndAlso Math.Abs(other.X - X) <= GeometryUtil.Tolerance AndAlso Math.Abs(other.Y - Y) <= GeometryUtil.Tolerance
        End Function

        Public Overrides Function ToString() As String
            Return X.ToString("R", CultureInfo.InvariantCulture) & "," & Y.ToString("R", CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>A straight segment between two points (esriGeometryLine).</summary>
    Public Class LineClass
        Implements ISegment

        Public Sub New(fromPt As PointClass, toPt As PointClass)
            FromPoint = fromPt
            ToPoint = toPt
        End Sub

        ''' <summary>
        ''' FromPoint and ToPoint cannot be assigned here, whereas ArcObjects lets ICurve.FromPoint
        ''' and ToPoint be set.
        ''' </summary>
        Public ReadOnly Property FromPoint As IPoint Implements ICurve.FromPoint
        Public ReadOnly Property ToPoint As IPoint Implements ICurve.ToPoint
        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryLine
            End Get
        End Property

        Public Sub ReverseOrientation() Implements ICurve.ReverseOrientation
            Dim p = _FromPoint
            _FromPoint = _ToPoint
            _ToPoint = p
        End Sub

        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub
    End Class

    ''' <summary>A path: a connected run of vertices (one part of a polyline).</summary>
    Public Class PathClass
        Implements ICurve, ISegmentCollection

        Public ReadOnly Points As New List(Of PointClass)

        Public Sub New(points As IEnumerable(Of PointClass))
            Me.Points.AddRange(points)
        End Sub

        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryPath
            End Get
        End Property

        Public ReadOnly Property FromPoint As IPoint Implements ICurve.FromPoint
            Get
                Return Points(0).Copy()
            End Get
        End Property

        Public ReadOnly Property ToPoint As IPoint Implements ICurve.ToPoint
            Get
                Return Points(Points.Count - 1).Copy()
            End Get
        End Property

        Public Sub ReverseOrientation() Implements ICurve.ReverseOrientation
            Points.Reverse()
        End Sub

        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub

        Public ReadOnly Property SegmentCount As Integer Implements ISegmentCollection.SegmentCount
            Get
                Return Math.Max(0, Points.Count - 1)
            End Get
        End Property

        Public ReadOnly Property Segment(index As Integer) As ISegment Implements ISegmentCollection.Segment
            Get
                If index < 0 OrElse index >= SegmentCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
                ' Each call builds a new LineClass from copies of the two vertices, so changing or
                ' reversing the result leaves the path untouched; ArcObjects returns a reference
                ' to the segment held in the collection.
                Return New LineClass(Points(index).Copy(), Points(index + 1).Copy())
            End Get
        End Property

        Public Function Copy() As PathClass
            Return New PathClass(Points.Select(Function(p) p.Copy())) With {.SpatialReference = SpatialReference}
        End Function
    End Class

    ''' <summary>A polyline: one or more paths, digitized from the first vertex of the first path to the last
    ''' vertex of the last path.</summary>
    Public Class PolylineClass
        Implements IPolyline, IGeometryCollection, ISegmentCollection

        Public ReadOnly Paths As New List(Of PathClass)

        Public Sub New()
        End Sub

        Public Sub New(points As IEnumerable(Of PointClass))
            Paths.Add(New PathClass(points))
        End Sub

        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryPolyline
            End Get
        End Property

        Public ReadOnly Property FromPoint As IPoint Implements ICurve.FromPoint
            Get
                Return Paths(0).FromPoint
            End Get
        End Property

        Public ReadOnly Property ToPoint As IPoint Implements ICurve.ToPoint
            Get
                Return Paths(Paths.Count - 1).ToPoint
            End Get
        End Property

        Public Sub ReverseOrientation() Implements ICurve.ReverseOrientation
            Paths.Reverse()
            For Each p In Paths
                p.ReverseOrientation()
            Next
        End Sub

        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub

        Public ReadOnly Property GeometryCount As Integer Implements IGeometryCollection.GeometryCount
            Get
                Return Paths.Count
            End Get
        End Property

        Public ReadOnly Property Geometry(index As Integer) As IGeometry Implements IGeometryCollection.Geometry
            Get
                Return Paths(index)
            End Get
        End Property

        Public ReadOnly Property SegmentCount As Integer Implements ISegmentCollection.SegmentCount
            Get
                Return Paths.Sum(Function(p) p.SegmentCount)
            End Get
        End Property

        Public ReadOnly Property Segment(index As Integer) As ISegment Implements ISegmentCollection.Segment
            Get
                For Each p In Paths
                    If index < p.SegmentCount Then Return p.Segment(index)
                    index -= p.SegmentCount
                Next
                Throw New ArgumentOutOfRangeException(NameOf(index))
            End Get
        End Property

        ''' <summary>Every vertex, path after path.</summary>
        Public ReadOnly Property Vertices As IEnumerable(Of PointClass)
            Get
                Return Paths.SelectMany(Function(p) p.Points)
            End Get
        End Property

        Public Function Copy() As PolylineClass
            Dim c As New PolylineClass() With {.SpatialReference = SpatialReference}
            c.Paths.AddRange(Paths.Select(Function(p) p.Copy()))
            Return c
        End Function
    End Class

    ''' <summary>A polygon: one ring of vertices.</summary>
    Public Class PolygonClass
        Implements IGeometry

        Public ReadOnly Points As New List(Of PointClass)

        Public Sub New(points As IEnumerable(Of PointClass))
            Me.Points.AddRange(points)
        End Sub

        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryPolygon
            End Get
        End Property

        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub

        Public Function Copy() As PolygonClass
            Return New PolygonClass(Points.Select(Function(p) p.Copy())) With {.SpatialReference = SpatialReference}
        End Function
    End Class

    ''' <summary>An axis-aligned rectangle.</summary>
    Public Class EnvelopeClass
        Implements IEnvelope

        Public Sub New(xMin As Double, yMin As Double, xMax As Double, yMax As Double)
            Me.XMin = xMin
            Me.YMin = yMin
            Me.XMax = xMax
            Me.YMax = yMax
        End Sub

        Public Property XMin As Double
        Public Property YMin As Double
        Public Property XMax As Double
        Public Property YMax As Double
        Public Property SpatialReference As ISpatialReference Implements IGeometry.SpatialReference

        Public ReadOnly Property Width As Double Implements IEnvelope.Width
            Get
                Return XMax - XMin
            End Get
        End Property

        Public ReadOnly Property GeometryType As esriGeometryType Implements IGeometry.GeometryType
            Get
                Return esriGeometryType.esriGeometryEnvelope
            End Get
        End Property

        Public Sub Project(newReferenceSystem As ISpatialReference) Implements IGeometry.Project
            SpatialReference = newReferenceSystem
        End Sub
    End Class

    ''' <summary>A geographic coordinate system, known by its factory code (4326 = WGS 1984).</summary>
    Public Class GeographicCoordinateSystemClass
        Implements IGeographicCoordinateSystem

        Public Sub New(factoryCode As Integer)
            Me.FactoryCode = factoryCode
        End Sub

        Public ReadOnly Property FactoryCode As Integer
    End Class

    ''' <summary>The spatial reference factory, also creatable by its ProgID.</summary>
    <ProgId("esriGeometry.SpatialReferenceEnvironment")>
    Public Class SpatialReferenceEnvironmentClass
        Implements ISpatialReferenceFactory

        ''' <summary>
        ''' Any integer is accepted and only stored, with no datum or units behind it; ArcObjects
        ''' rejects a factory code it does not know.
        ''' </summary>
        Public Function CreateGeographicCoordinateSystem(gcsType As Integer) As IGeographicCoordinateSystem Implements ISpatialReferenceFactory.CreateGeographicCoordinateSystem
            Return New GeographicCoordinateSystemClass(gcsType)
        End Function
    End Class

    ''' <summary>Copies, measures and cuts geometries.</summary>
    Public NotInheritable Class GeometryUtil
        ''' <summary>
        ''' Points match within this fixed distance whatever their spatial reference, whereas
        ''' ArcObjects takes the XY tolerance from the geometry's spatial reference.
        ''' </summary>
        Public Const Tolerance As Double = 0.000001

        Private Sub New()
        End Sub

        ''' <summary>A deep copy of a stand-in geometry (Nothing stays Nothing).</summary>
        Public Shared Function Copy(g As IGeometry) As IGeometry
            If g Is Nothing Then Return Nothing
            If TypeOf g Is PointClass Then Return DirectCast(g, PointClass).Copy()
            If TypeOf g Is PolylineClass Then Return DirectCast(g, PolylineClass).Copy()
            If TypeOf g Is PathClass Then Return DirectCast(g, PathClass).Copy()
            If TypeOf g Is PolygonClass Then Return DirectCast(g, PolygonClass).Copy()
            If TypeOf g Is EnvelopeClass Then
                Dim e = DirectCast(g, EnvelopeClass)
                Return New EnvelopeClass(e.XMin, e.YMin, e.XMax, e.YMax) With {.SpatialReference = e.SpatialReference}
            End If
            Throw New ArgumentException("Cannot copy geometry " & g.GetType().Name)
        End Function

        ''' <summary>The vertices of a point, polyline or polygon.</summary>
        Public Shared Function Vertices(g As IGeometry) As IEnumerable(Of PointClass)
            If TypeOf g Is PointClass Then Return {DirectCast(g, PointClass)}
            If TypeOf g Is PolylineClass Then Return DirectCast(g, PolylineClass).Vertices
            If TypeOf g Is PathClass Then Return DirectCast(g, PathClass).Points
            If TypeOf g Is PolygonClass Then Return DirectCast(g, PolygonClass).Points
            Return Enumerable.Empty(Of PointClass)()
        End Function

        ''' <summary>Distance from p to the segment a-b, and where along it (0..1) the nearest point lies.</summary>
        Public Shared Function DistanceToSegment(p As IPoint, a As IPoint, b As IPoint, ByRef fraction As Double) As Double
            Dim dx = b.X - a.X, dy = b.Y - a.Y
            Dim len2 = dx * dx + dy * dy
            fraction = If(len2 = 0, 0, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / len2)
            fraction = Math.Max(0, Math.Min(1, fraction))
            Dim nx = a.X + fraction * dx, ny = a.Y + fraction * dy
            Return Math.Sqrt((p.X - nx) ^ 2 + (p.Y - ny) ^ 2)
        End Function

        ''' <summary>True when p lies on the polyline but not on its first or last vertex (the interior).</summary>
        Public Shared Function InInterior(line As PolylineClass, p As IPoint) As Boolean
            If line.Paths.Count = 0 Then Return False
            If DirectCast(line.Paths(0).Points(0), PointClass).SameAs(p) Then Return False
            Dim last = line.Paths(line.Paths.Count - 1)
            If last.Points(last.Points.Count - 1).SameAs(p) Then Return False
            Dim f As Double
            For Each path In line.Paths
                For i = 0 To path.Points.Count - 2
                    If DistanceToSegment(p, path.Points(i), path.Points(i + 1), f) <= Tolerance Then Return True
                Next
            Next
            Return False
        End Function

        ''' <summary>The point at a fraction (0..1) of a polyline's length, from its first vertex.</summary>
        Public Shared Function PointAlong(line As PolylineClass, fraction As Double) As PointClass
            Dim pts = line.Vertices.ToList()
            If pts.Count = 0 Then Return Nothing
            Dim total = 0.0
            For i = 0 To pts.Count - 2
                total += Distance(pts(i), pts(i + 1))
            Next
            Dim goal = Math.Max(0, Math.Min(1, fraction)) * total
            For i = 0 To pts.Count - 2
                Dim d = Distance(pts(i), pts(i + 1))
                If goal <= d AndAlso d > 0 Then
                    Dim t = goal / d
                    Return New PointClass(pts(i).X + t * (pts(i + 1).X - pts(i).X), pts(i).Y + t * (pts(i + 1).Y - pts(i).Y))
                End If
                goal -= d
            Next
            Return pts(pts.Count - 1).Copy()
        End Function

        Public Shared Function Distance(a As IPoint, b As IPoint) As Double
            Return Math.Sqrt((a.X - b.X) ^ 2 + (a.Y - b.Y) ^ 2)
        End Function

        ''' <summary>Cuts a polyline at an interior point into the part before and the part after it.</summary>
        Public Shared Function SplitAt(line As PolylineClass, p As IPoint, ByRef before As PolylineClass, ByRef after As PolylineClass) As Boolean
            If Not InInterior(line, p) Then Return False
            Dim cut As New PointClass(p.X, p.Y)
            before = New PolylineClass() With {.SpatialReference = line.SpatialReference}
            after = New PolylineClass() With {.SpatialReference = line.SpatialReference}
            Dim found = False
            For Each path In line.Paths
                If found Then
                    after.Paths.Add(path.Copy())
                    Continue For
                End If
                Dim f As Double
                For i = 0 To path.Points.Count - 2
                    If DistanceToSegment(p, path.Points(i), path.Points(i + 1), f) <= Tolerance Then
                        Dim first = path.Points.Take(i + 1).Select(Function(q) q.Copy()).ToList()
                        Dim rest = path.Points.Skip(i + 1).Select(Function(q) q.Copy()).ToList()
                        If Not first(first.Count - 1).SameAs(cut) Then first.Add(cut.Copy())
                        If Not rest(0).SameAs(cut) Then rest.Insert(0, cut.Copy())
                        If first.Count > 1 Then before.Paths.Add(New PathClass(first))
                        If rest.Count > 1 Then after.Paths.Add(New PathClass(rest))
                        found = True
                        Exit For
                    End If
                Next
                If Not found Then before.Paths.Add(path.Copy())
            Next
            Return found AndAlso before.Paths.Count > 0 AndAlso after.Paths.Count > 0
        End Function
    End Class

End Namespace
