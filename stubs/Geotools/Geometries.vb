' Stands in for the Geotools geometry library (namespace Geotools.Geometries): each Geotools geometry holds
' a NetTopologySuite geometry and hands its work on to it.
Namespace Geotools.Geometries

    ''' <summary>A Geotools coordinate is a NetTopologySuite coordinate (X, Y).</summary>
    Public Class Coordinate
        Inherits NetTopologySuite.Geometries.Coordinate

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal X As Double, ByVal Y As Double)
            MyBase.New(X, Y)
        End Sub
    End Class

    Public Class Envelope
        Friend ReadOnly Inner As NetTopologySuite.Geometries.Envelope

        ''' <summary>An empty (null) envelope.</summary>
        Public Sub New()
            Inner = New NetTopologySuite.Geometries.Envelope()
        End Sub

        ''' <summary>The envelope of one point.</summary>
        Public Sub New(ByVal Point As Coordinate)
            Inner = New NetTopologySuite.Geometries.Envelope(Point)
        End Sub

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Envelope)
            Me.Inner = Inner
        End Sub

        Public ReadOnly Property MinX() As Double
            Get
                Return Inner.MinX
            End Get
        End Property

        Public ReadOnly Property MinY() As Double
            Get
                Return Inner.MinY
            End Get
        End Property

        Public ReadOnly Property MaxX() As Double
            Get
                Return Inner.MaxX
            End Get
        End Property

        Public ReadOnly Property MaxY() As Double
            Get
                Return Inner.MaxY
            End Get
        End Property
    End Class

    Public Class PrecisionModel
        Friend ReadOnly Inner As NetTopologySuite.Geometries.PrecisionModel

        ''' <summary>Floating precision.</summary>
        Public Sub New()
            Inner = New NetTopologySuite.Geometries.PrecisionModel()
        End Sub
    End Class

    Public Class GeometryFactory
        Private ReadOnly Inner As New NetTopologySuite.Geometries.GeometryFactory()

        Public Function CreatePoint(ByVal Point As Coordinate) As Point
            Return Geometry.Wrap(Inner.CreatePoint(Point))
        End Function

        Public Function CreateLineString(ByVal Points() As Coordinate) As LineString
            Return Geometry.Wrap(Inner.CreateLineString(Points))
        End Function

        ''' <summary>A polygon without holes; the ring is closed here when its last point is not its first.</summary>
        Public Function CreatePolygon(ByVal Shell() As Coordinate) As Polygon
            Dim Ring As New List(Of NetTopologySuite.Geometries.Coordinate)(Shell)
            If Not Ring(0).Equals2D(Ring(Ring.Count - 1)) Then Ring.Add(Ring(0))
            Return Geometry.Wrap(Inner.CreatePolygon(Ring.ToArray()))
        End Function

        ''' <summary>The geometry of an envelope: empty, a point, a line or a rectangle.</summary>
        Public Shared Function ToGeometry(ByVal Envelope As Envelope, ByVal PrecisionModel As PrecisionModel, ByVal SRID As Integer) As Geometry
            Return Geometry.Wrap(New NetTopologySuite.Geometries.GeometryFactory(PrecisionModel.Inner, SRID).ToGeometry(Envelope.Inner))
        End Function
    End Class

    Public Class Geometry
        Friend ReadOnly Inner As NetTopologySuite.Geometries.Geometry

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Geometry)
            Me.Inner = Inner
        End Sub

        ''' <summary>Gives the Geotools class that matches the NetTopologySuite geometry.</summary>
        Friend Shared Function Wrap(ByVal g As NetTopologySuite.Geometries.Geometry) As Geometry
            If TypeOf g Is NetTopologySuite.Geometries.Point Then Return New Point(g)
            If TypeOf g Is NetTopologySuite.Geometries.LineString Then Return New LineString(g)
            If TypeOf g Is NetTopologySuite.Geometries.Polygon Then Return New Polygon(g)
            If TypeOf g Is NetTopologySuite.Geometries.GeometryCollection Then Return New GeometryCollection(g)
            Return New Geometry(g)
        End Function

        Public ReadOnly Property Coordinates() As Coordinate()
            Get
                Dim Points() As NetTopologySuite.Geometries.Coordinate = Inner.Coordinates
                Dim Result(Points.Length - 1) As Coordinate
                For i As Integer = 0 To Points.Length - 1
                    Result(i) = New Coordinate(Points(i).X, Points(i).Y)
                Next
                Return Result
            End Get
        End Property

        Public ReadOnly Property NumGeometries() As Integer
            Get
                Return Inner.NumGeometries
            End Get
        End Property

        Public Overridable Function GetGeometryN(ByVal n As Integer) As Geometry
            Dim g As NetTopologySuite.Geometries.Geometry = Inner.GetGeometryN(n)
            If g Is Inner Then Return Me
            Return Wrap(g)
        End Function

        Public Sub Extent2D(ByRef xMin As Double, ByRef yMin As Double, ByRef xMax As Double, ByRef yMax As Double)
            Dim Box As NetTopologySuite.Geometries.Envelope = Inner.EnvelopeInternal
            xMin = Box.MinX
            yMin = Box.MinY
            xMax = Box.MaxX
            yMax = Box.MaxY
        End Sub

        ''' <summary>True when Other lies in the interior of this geometry (its boundary alone is not enough).</summary>
        Public Function Contains(ByVal Other As Geometry) As Boolean
            Return Inner.Contains(Other.Inner)
        End Function

        Public ReadOnly Property Centroid() As Point
            Get
                Return Wrap(Inner.Centroid)
            End Get
        End Property
    End Class

    Public Class Point
        Inherits Geometry

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Geometry)
            MyBase.New(Inner)
        End Sub
    End Class

    Public Class LineString
        Inherits Geometry

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Geometry)
            MyBase.New(Inner)
        End Sub
    End Class

    Public Class Polygon
        Inherits Geometry

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Geometry)
            MyBase.New(Inner)
        End Sub

        Public ReadOnly Property ExteriorRing() As LineString
            Get
                Return Wrap(CType(Inner, NetTopologySuite.Geometries.Polygon).ExteriorRing)
            End Get
        End Property
    End Class

    ''' <summary>A collection keeps the Geotools objects of its parts, so Item(i) gives the same object each time.</summary>
    Public Class GeometryCollection
        Inherits Geometry

        Private ReadOnly Items() As Geometry

        Friend Sub New(ByVal Inner As NetTopologySuite.Geometries.Geometry)
            MyBase.New(Inner)
            ReDim Items(Inner.NumGeometries - 1)
            For i As Integer = 0 To Items.Length - 1
                Items(i) = Wrap(Inner.GetGeometryN(i))
            Next
        End Sub

        Public Sub New(ByVal Geometries() As Geometry)
            MyBase.New(New NetTopologySuite.Geometries.GeometryCollection(Array.ConvertAll(Geometries, Function(g) g.Inner)))
            Items = Geometries
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Items.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Geometry
            Get
                Return Items(Index)
            End Get
        End Property

        Public Overrides Function GetGeometryN(ByVal n As Integer) As Geometry
            Return Items(n)
        End Function
    End Class

End Namespace
