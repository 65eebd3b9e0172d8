''' <summary>
''' Windows form that writes each checked layer of the owning display to a shapefile, with one
''' checked list per layer kind: XYZ points, polygons, drainage networks and lines. The OK handler
''' runs four loops that fetch each layer from the owner, rebuild one shared geometry list and hand
''' it with an attribute table to the shapefile writer. Point and reach layers use their own tables.
''' Polygon and line layers get a generated ID table. The progress label is updated before each
''' layer.
''' </summary>
Public Class ExportToShapefile

    Inherits GISBaseForm

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent, which sets Me.Text to "Export To Shapefile".
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - Tools - " & Me.Text
    End Sub

    ''' <summary>
    ''' Writes a shapefile beside each checked layer's file (same name, .shp): XYZ points with their
    ''' table, polygons, drainage-network reaches as lines from upstream to downstream node, and lines.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' Owner must be the display that opened this form; indexing it with a checked item returns
        ' that layer's object, which each loop then converts to its own type.
        Dim myDisplay As OneDisplay = Me.Owner
        Dim Factory As New Geotools.Geometries.GeometryFactory
        Dim Item As myDataItem
        ' One list serves every layer, so it is cleared before each layer to keep earlier geometry
        ' out of the next file.
        Dim Shapes As New List(Of Geotools.Geometries.Geometry)
        Dim i As Integer

        For Each Item In Me.chkListXYZ.CheckedItems
            ShowProgress(Item)
            Dim Points As XYZPoint = myDisplay(Item)
            Shapes.Clear()
            For i = 0 To Points.TableVertex.Rows.Count - 1
                ' Shapes follow row order, so shape i matches row i of the table written as
                ' attributes; only X and Y become geometry.
                Shapes.Add(Factory.CreatePoint(New Geotools.Geometries.Coordinate(Points.TableVertex.Rows(i).Item("X"), Points.TableVertex.Rows(i).Item("Y"))))
            Next
            Geotools.IO.Shapefile.WriteAll(IO.Path.ChangeExtension(Item.ItemFile, ".shp"), Shapes.ToArray, Points.TableVertex)
        Next

        For Each Item In Me.chkListPolygon.CheckedItems
            ShowProgress(Item)
            Dim myPolygons As Polygons = myDisplay(Item)
            Shapes.Clear()
            For i = 0 To myPolygons.PolygonList.Count - 1
                Shapes.Add(Factory.CreatePolygon(ToCoordinates(myPolygons.PolygonList(i))))
            Next
            Geotools.IO.Shapefile.WriteAll(IO.Path.ChangeExtension(Item.ItemFile, ".shp"), Shapes.ToArray, NumberTable(Shapes.Count))
        Next

        For Each Item In Me.chkListDrainageNetwork.CheckedItems
            ShowProgress(Item)
            Dim Network As DrainageNet = myDisplay(Item)
            Dim Reach As DataRow
            Dim UpNode, DownNode As DataRow
            Shapes.Clear()
            For Each Reach In Network.DataTableReaches.Rows
                ' Reach columns 1 and 2 hold the upstream and downstream node IDs, and node
                ' columns 1 and 2 hold X and Y; the first matching node is used, and a missing one
                ' makes (0) throw.
                UpNode = Network.DataTableNodes.Select("ID = " & Reach.Item(1).ToString)(0)
                DownNode = Network.DataTableNodes.Select("ID = " & Reach.Item(2).ToString)(0)
                Shapes.Add(Factory.CreateLineString(New Geotools.Geometries.Coordinate() { _
                    New Geotools.Geometries.Coordinate(UpNode.Item(1), UpNode.Item(2)), _
                    New Geotools.Geometries.Coordinate(DownNode.Item(1), DownNode.Item(2))}))
            Next
            Geotools.IO.Shapefile.WriteAll(IO.Path.ChangeExtension(Item.ItemFile, ".shp"), Shapes.ToArray, Network.DataTableReaches)
        Next

        For Each Item In Me.chkListLines.CheckedItems
            ShowProgress(Item)
            Dim myLines As Lines = myDisplay(Item)
            Shapes.Clear()
            For i = 0 To myLines.Polylines.Count - 1
                Shapes.Add(Factory.CreateLineString(ToCoordinates(myLines.Polylines(i))))
            Next
            Geotools.IO.Shapefile.WriteAll(IO.Path.ChangeExtension(Item.ItemFile, ".shp"), Shapes.ToArray, NumberTable(Shapes.Count))
        Next

        ' Reached only when every checked layer was written without an exception.
        Me.lblProgress.Text = "Done!"

    End Sub

    Private Sub ShowProgress(ByVal Item As myDataItem)
        Me.lblProgress.Text = "Exporting " & Item.Text & "..."
        ' Refresh repaints at once, since the click handler keeps the UI thread busy until all
        ' exports finish.
        Me.lblProgress.Refresh()
    End Sub

    Private Function ToCoordinates(ByVal Points() As PointF) As Geotools.Geometries.Coordinate()
        ' An upper bound of Length - 1 gives the same length; an empty input gives an empty array.
        Dim Result(Points.Length - 1) As Geotools.Geometries.Coordinate
        Dim i As Integer
        For i = 0 To Points.Length - 1
            Result(i) = New Geotools.Geometries.Coordinate(Points(i).X, Points(i).Y)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' The attribute table of polygons and lines: their number, ID 1..Count.
    ''' </summary>
    Private Function NumberTable(ByVal Count As Integer) As DataTable
        Dim Table As New DataTable
        Dim i As Integer
        Table.Columns.Add("ID", GetType(Integer))
        For i = 1 To Count
            ' For Count 3 the rows are 1, 2, 3, one per shape in order; Count 0 gives the column
            ' with no rows.
            Table.Rows.Add(i)
        Next
        Return Table
    End Function

End Class
