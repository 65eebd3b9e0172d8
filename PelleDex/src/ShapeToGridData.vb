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
    ''' The column combo gets the columns of the selected shapefile.
    ''' </summary>
    Private Sub chkListShapes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillShapeColumns(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumns)
    End Sub

    ''' <summary>
    ''' The lookup table gets one row a distinct value of the chosen column, each with the default
    ''' grid value of the table, to be edited in DataGrid1.
    ''' </summary>
    Private Sub ComboBoxShapeColumns_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillShapeValues(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumns, Me.DataTable1)
    End Sub

    ''' <summary>
    ''' Columns gets the columns of the shapefile selected in Shapes (also for BasinDataFromCorine).
    ''' </summary>
    Friend Shared Sub FillShapeColumns(ByVal Display As OneDisplay, ByVal Shapes As ListView, ByVal Columns As ComboBox)

        If Shapes.SelectedItems.Count = 0 Then Exit Sub

        Dim myShapes As Shapefile = Display.Item(Shapes.SelectedItems(0))
        Dim Column As DataColumn

        Columns.Items.Clear()
        For Each Column In myShapes.DataTable.Columns
            Columns.Items.Add(Column.ColumnName)
        Next
        Columns.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Table gets one row a distinct value of the chosen column (also for BasinDataFromCorine).
    ''' </summary>
    Friend Shared Sub FillShapeValues(ByVal Display As OneDisplay, ByVal Shapes As ListView, ByVal Columns As ComboBox, ByVal Table As DataTable)

        Dim myShapes As Shapefile = Display.Item(Shapes.SelectedItems(0))
        Dim ShapeValue As DataRow
        Dim NewRow As DataRow

        Table.Clear()
        For Each ShapeValue In myShapes.DataTable.DefaultView.ToTable(True, Columns.Text).Rows
            NewRow = Table.NewRow()
            NewRow(0) = ShapeValue(0).ToString
            Table.Rows.Add(NewRow)
        Next

    End Sub

    ''' <summary>
    ''' Reads the lookup table: one &lt;BeginLookup&gt; block a pair, SHAPE_VALUE and GRID_VALUE.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim MyEnterData As New Mohid_Base.EnterData(Me.OpenFileDialog1.FileName)
        Dim BlockFound As Boolean
        Dim ShapeValue As String = ""
        Dim GridValue As Single

        Me.DataTable1.Clear()
        MyEnterData.ExtractBlockFromBuffer("<BeginLookup>", "<EndLookup>", BlockFound)
        While BlockFound
            MyEnterData.GetDataStr("SHAPE_VALUE", ShapeValue, 2)
            MyEnterData.GetDataReal("GRID_VALUE", GridValue, 2)
            Me.DataTable1.Rows.Add(ShapeValue, GridValue)
            MyEnterData.ExtractBlockFromBuffer("<BeginLookup>", "<EndLookup>", BlockFound)
        End While

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim Stream As New Mohid_Base.OutData(Me.SaveFileDialog1.FileName)
        Dim Pair As DataRow

        For Each Pair In Me.DataTable1.Rows
            Stream.WriteDataLine("<BeginLookup>")
            Stream.WriteDataLine("SHAPE_VALUE", Pair(0))
            Stream.WriteDataLine("GRID_VALUE", Pair(1))
            Stream.WriteDataLine("<EndLookup>")
        Next
        Stream.Finish()

    End Sub

    ''' <summary>
    ''' Writes grid data over the selected grid: the default value everywhere, then in each polygon
    ''' the grid value the lookup table gives for its shape value (shape values not in the table
    ''' leave the default).
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.chkListShapes.SelectedItems.Count <> 1 Then
            MsgBox("Please Select a Shapefile", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        If Me.chkListGrids.SelectedItems.Count <> 1 Then
            MsgBox("Please Select a Grid", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        If Me.OutputFile.File = Nothing Then
            MsgBox("Please define the output file.", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        Dim myDisplay As OneDisplay = Me.Owner
        Dim myShapes As Shapefile = myDisplay(Me.chkListShapes.SelectedItems(0))
        Dim NewGridData As New Bathymetry(CType(myDisplay(Me.chkListGrids.SelectedItems(0)), Grid), Me.ValDefaultValue.Value)
        Dim CenterX(,), CenterY(,) As Single
        Dim Pair As DataRow
        Dim i, k As Integer

        CellCenters(NewGridData, CenterX, CenterY)

        For i = 0 To myShapes.Geometry.Count - 1
            Me.LabelProgress.Text = "Shape " & (i + 1).ToString & " of " & myShapes.Geometry.Count.ToString
            Me.LabelProgress.Refresh()
            For Each Pair In Me.DataTable1.Rows
                If Pair(0) = myShapes.DataTable.Rows(i).Item(Me.ComboBoxShapeColumns.Text).ToString Then
                    For k = 0 To myShapes.Geometry(i).NumGeometries - 1
                        FindGridPointsInPolygon(myShapes.Geometry(i).GetGeometryN(k), CenterX, CenterY, NewGridData, Pair(1))
                    Next
                End If
            Next
        Next

        NewGridData.SaveData(False, New Mohid_Base.OutData(Me.OutputFile.File))

        Me.LabelProgress.Text = "Done!"

    End Sub

    ''' <summary>
    ''' The map coordinates of the cell centres of GridData, indexed (i, j) as FindGridPointsInPolygon
    ''' reads them.
    ''' </summary>
    Friend Shared Sub CellCenters(ByVal GridData As Bathymetry, ByRef CenterX(,) As Single, ByRef CenterY(,) As Single)

        Dim Center As PointF
        Dim i, j As Integer

        ReDim CenterX(GridData.IUB - 1, GridData.JUB - 1)
        ReDim CenterY(GridData.IUB - 1, GridData.JUB - 1)
        For i = 0 To GridData.IUB - 1
            For j = 0 To GridData.JUB - 1
                Center = GridData.Convert_IJ_to_XY(i, j)
                CenterX(i, j) = Center.X
                CenterY(i, j) = Center.Y
            Next
        Next

    End Sub

    ''' <summary>
    ''' Sets each cell whose centre lies inside SinglePoly to NewGridDataValue and leaves other
    ''' cells untouched, so where polygons overlap the last one wins.
    ''' </summary>
    Friend Shared Sub FindGridPointsInPolygon(ByVal SinglePoly As Geotools.Geometries.Polygon, ByVal CenterX(,) As Single, ByVal CenterY(,) As Single, ByRef NewGridData As Bathymetry, ByVal NewGridDataValue As Single)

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
