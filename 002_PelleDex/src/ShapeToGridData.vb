Imports Geotools.Geometries
Imports Geotools.Handlers
Imports Geotools.Utility

Public Class ShapeToGridData
    Inherits PelleDex.GISBaseForm

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call here.
        GISBaseLabel1.Text = GISBaseLabel1.Text & " - Tools - " & Me.Text
        AddHandler btnRun.Click, AddressOf btnRun_Click
        AddHandler chkListShapes.SelectedIndexChanged, AddressOf chkListShapes_SelectedIndexChanged
        AddHandler ComboBoxShapeColumns.SelectedIndexChanged, AddressOf ComboBoxShapeColumns_SelectedIndexChanged
        AddHandler btnLoad.Click, AddressOf btnLoad_Click
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    ''' <summary>
    ''' Sets each cell whose centre lies inside SinglePoly to NewGridDataValue and leaves other
    ''' cells untouched, so where polygons overlap the last one wins.
    ''' </summary>
    Private Sub FindGridPointsInPolygon(ByVal SinglePoly As Geotools.Geometries.Polygon, ByVal CenterX(,) As Single, ByVal CenterY(,) As Single, ByRef NewGridData As Bathymetry, ByVal NewGridDataValue As Single)

        Dim myGeometryFactory As New Geotools.Geometries.GeometryFactory
        Dim PointCoord As Coordinate = New Coordinate
        Dim MyEnvelope As Envelope = New Envelope
        Dim ResultGeometry As Geotools.Geometries.Geometry
        Dim NewPrecisionModel As PrecisionModel = New PrecisionModel()
        Dim SRID As Integer = 0
        Dim i, j As Integer
        Dim xMin, yMin, xMax, yMax As Double
        'get extents of current polygon
        SinglePoly.Extent2D(xMin, yMin, xMax, yMax)
        ' CenterX and CenterY must span at least IUB by JUB.
        For j = 0 To NewGridData.IUB - 1
            For i = 0 To NewGridData.JUB - 1
                ' Cheap extent test first, edges included; only these cells reach the costlier
                ' Contains check.
                If CenterX(j, i) >= xMin And CenterX(j, i) <= xMax And CenterY(j, i) >= yMin And CenterY(j, i) <= yMax Then
                    'is a possible point, create a point in space
                    PointCoord = New Coordinate(CenterX(j, i), CenterY(j, i))
                    myGeometryFactory.CreatePoint(PointCoord)
                    MyEnvelope = New Envelope(PointCoord)
                    ResultGeometry = Geotools.Geometries.GeometryFactory.ToGeometry(MyEnvelope, NewPrecisionModel, SRID)
                    ' A centre exactly on the polygon boundary is not contained, so that cell
                    ' keeps its value.
                    If SinglePoly.Contains(ResultGeometry) Then
                        NewGridData.Matrix(j, i) = NewGridDataValue
                    End If
                End If
            Next i
        Next j


    End Sub
End Class
