Imports Geotools.Geometries

Namespace PelleDex.Tests

    ''' <summary>
    ''' The shapefile layer and the shapefile tools, each tool shown over a display holding the layers
    ''' (its lists filled with clones of them), as the Tools menu opens it.
    ''' </summary>
    Public Class ShapeTests

        ''' <summary>
        ''' xUnit builds a new instance for each test, so each test gets its own display. Layers are
        ''' loaded onto it and tool windows are shown over it.
        ''' </summary>
        Private ReadOnly Display As New OneDisplay

        Private Shared Function Pick(ByVal list As ListView, ByVal item As myDataItem) As ListViewItem
            ' Returns the new list row so the caller can select or check it inside the tool.
            Return list.Items.Add(CType(item.Clone, myDataItem))
        End Function

        ' Shows the window over the display; once shown, choose runs, then the button is clicked.
        Private Function Run(ByVal window As Form, ByVal button As Button, Optional ByVal choose As Action = Nothing) As List(Of String)
            ' The handler runs only after the form is shown, so choices made in choose act on live
            ' controls. Clicking the button and closing the form lets ShowDialog return.
            Dim shown As EventHandler = Sub()
                                            If choose IsNot Nothing Then choose()
                                            button.PerformClick()
                                            window.Close()
                                        End Sub
            AddHandler window.Shown, shown
            ' Messages raised by the button while the dialog is modal are collected and returned.
            ' The handler is removed afterwards so it fires only for this showing.
            Dim messages = TestSupport.CloseMessages(Sub() window.ShowDialog(Display))
            RemoveHandler window.Shown, shown
            Return messages
        End Function

        ' Answers the file dialog it opens with path (Mono's dialog: its file name box and its button).
        Private Shared Sub AnswerFileDialog(ByVal dialog As FileDialog, ByVal path As String, ByVal action As Action)
            ' The file dialog blocks inside action, so a 50 ms timer is started first. Its ticks
            ' read the dialog's non-public fields through reflection.
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim form As Form = GetType(CommonDialog).GetField("form", flags).GetValue(dialog)
                                       ' Ticks do nothing until the dialog's form exists and is
                                       ' visible. The timer stops before answering, so the path is
                                       ' typed and the button clicked only once.
                                       If form Is Nothing OrElse Not form.Visible Then Exit Sub
                                       timer.Stop()
                                       CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = path
                                       CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                                   End Sub
            timer.Start()
            action()
            ' If the dialog never opened, the timer keeps ticking until action returns and is then
            ' disposed.
            timer.Dispose()
        End Sub

        Private Shared Function Square(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double) As Polygon
            ' Passes only the four corners, starting at (x0, y0) and going round through (x1, y0),
            ' (x1, y1) and (x0, y1).
            Return New GeometryFactory().CreatePolygon({New Coordinate(x0, y0), New Coordinate(x1, y0), New Coordinate(x1, y1), New Coordinate(x0, y1)})
        End Function

        ' Land use over the 2 x 3 grid of 10 m cells of shp_grid.grd: A covers cells (0,0) and (0,1),
        ' B the column j = 2; cells (1,0) and (1,1) lie in none.
        Private Function LandUse() As myDataItem
            Dim file As String = Path.Combine(TestSupport.Dir, "landuse.shp")
            Dim table As New DataTable
            table.Columns.Add("Code", GetType(Integer))
            table.Columns.Add("Value", GetType(Double))
            table.Columns.Add("Name", GetType(String))
            ' Rows follow the order of the geometries: row 0 (211, 1.5, "A") belongs to the first
            ' square and row 1 to the second.
            table.Rows.Add(211, 1.5, "A")
            table.Rows.Add(312, 2.5, "B")
            Geotools.IO.Shapefile.WriteAll(file, {Square(0, 0, 20, 10), Square(20, 0, 30, 20)}, table)
            ' The layer is loaded onto this test's display, so tools shown over it can find it.
            Return TestSupport.Layer(file, myDataItem.ObjectTypes.ShapeFile, Display)
        End Function

        Private Function Grid() As myDataItem
            Return TestSupport.Layer(TestSupport.Data("shp_grid.grd"), myDataItem.ObjectTypes.Grid, Display)
        End Function

        ''' <summary>
        ''' Flattens the 2 x 3 matrix row by row: (0,0), (0,1), (0,2), then (1,0), (1,1), (1,2).
        ''' </summary>
        Private Shared Function Matrix(ByVal file As String) As Single()
            Dim data As Bathymetry = TestSupport.Opened(file, myDataItem.ObjectTypes.DataGrid)
            Return {data.Matrix(0, 0), data.Matrix(0, 1), data.Matrix(0, 2), data.Matrix(1, 0), data.Matrix(1, 1), data.Matrix(1, 2)}
        End Function

        <Fact>
        Public Sub Shapefile_ColoursByNumericColumnAndExportsPolygonOutlines()
            Dim shapes As Shapefile = LandUse().ItemData
            ' Only the two numeric columns are offered for colouring; the text column Name is not.
            Assert.Equal({"Code", "Value"}, shapes.ComboColorBase.Items.Cast(Of String))
            Assert.Equal(New RectangleF(0, 0, 30, 20), shapes.myLimits)

            ' Index 1 is Value. The colour scale takes its minimum and maximum from that column's
            ' values, and polygon 1, whose Value is 2.5, takes the scale's colour at 2.5.
            shapes.ComboColorBase.SelectedIndex = 1
            Assert.Equal(1.5!, shapes.DlgColorScale.MinValue.Value)
            Assert.Equal(2.5!, shapes.DlgColorScale.MaxValue.Value)
            Assert.Equal(shapes.DlgColorScale.GetColor(2.5), shapes.OpenGLColor(1))
            Assert.NotEqual(shapes.OpenGLColor(0), shapes.OpenGLColor(1))

            Dim output As String = Path.Combine(TestSupport.Dir, "outlines.xy")
            ' The filter index is set before the export, and the file it writes is then read back
            ' with the polygons reader.
            shapes.SaveFileExportLines.FilterIndex = 2
            AnswerFileDialog(shapes.SaveFileExportLines, output, Sub() Run(shapes, shapes.btnExportLine))
            Dim outlines As Polygons = TestSupport.Opened(output, myDataItem.ObjectTypes.Polygons)
            Assert.Equal(2, outlines.PolygonList.Count)
            ' The first square, given as four corners, comes back as five points.
            Assert.Equal(5, CType(outlines.PolygonList(0), PointF()).Length)
            Assert.Equal(New RectangleF(0, 0, 30, 20), outlines.myLimits)
        End Sub

        <Fact>
        Public Sub Shapefile_OtherFileSaysSoAndFails()
            Dim ok As Boolean = True
            Dim messages = TestSupport.CloseMessages(Sub()
                                                         ' A grid file opened as a shapefile gives exactly
                                                         ' one message and clears ok.
                                                         Dim item As New myDataItem(TestSupport.Data("shp_grid.grd"), True, myDataItem.ObjectTypes.ShapeFile, ok)
                                                     End Sub)
            Assert.Single(messages)
            Assert.False(ok)
        End Sub

        <Fact>
        Public Sub ShapeToXYZ_WritesTheCentroidOfEachShapeWithItsColumns()
            Dim output As String = Path.Combine(TestSupport.Dir, "centres.xyz")
            Dim tool As New ShapeToXYZ
            tool.OutputFile.File = output
            ' Worked numbers: the centroid of square (0,0)-(20,10) is (10, 5) and that of
            ' (20,0)-(30,20) is (25, 10). Z comes from the Value column and the name from Name.
            Dim shapes = Pick(tool.chkListShapes, LandUse())
            Run(tool, tool.btnRun, Sub()
                                       shapes.Selected = True
                                       tool.ComboBoxShapeColumns.SelectedItem = "Value"
                                       tool.ComboBoxShapeColumnsText.SelectedItem = "Name"
                                   End Sub)

            Dim points As XYZPoint = TestSupport.Opened(output, myDataItem.ObjectTypes.XYZPoints)
            Assert.Equal({"10 5 1.5 A", "25 10 2.5 B"}, points.TableVertex.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r("X"), r("Y"), r("Z"), r("Name"))))
        End Sub

        <Fact>
        Public Sub ShapeToXYZ_WithoutShapefileSaysSoAndWritesNothing()
            Dim output As String = Path.Combine(TestSupport.Dir, "centres.xyz")
            Dim tool As New ShapeToXYZ
            tool.OutputFile.File = output
            ' With no shapefile selected, the tool reports one message and creates no output file.
            Assert.Equal({"Please Select a Shapefile"}, Run(tool, tool.btnRun))
            Assert.False(File.Exists(output))
        End Sub

        <Fact>
        Public Sub ShapeToGridData_PutsEachPolygonsLookupValueInItsCells()
            Dim output As String = Path.Combine(TestSupport.Dir, "values.dat")
            Dim tool As New ShapeToGridData
            tool.OutputFile.File = output
            ' The default value 0 goes to cells covered by no polygon.
            tool.ValDefaultValue.Value = 0
            Dim shapes = Pick(tool.chkListShapes, LandUse())
            Dim cells = Pick(tool.chkListGrids, Grid())
            Run(tool, tool.btnRun, Sub()
                                       shapes.Selected = True
                                       cells.Selected = True
                                       ' Rows 0 and 1 are the lookup rows for codes 211 and 312,
                                       ' as asserted below. Their value column is set to 7 and 8
                                       ' before the run.
                                       tool.DataTable1.Rows(0)(1) = 7
                                       tool.DataTable1.Rows(1)(1) = 8
                                   End Sub)

            ' The column's distinct values became the lookup rows.
            Assert.Equal({"211 7", "312 8"}, tool.DataTable1.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))

            ' Worked numbers: A (code 211, value 7) covers (0,0) and (0,1); B (code 312, value 8)
            ' covers (0,2) and (1,2); cells (1,0) and (1,1) take the default 0.
            Assert.Equal(New Single() {7, 7, 8, 0, 0, 8}, Matrix(output))
        End Sub

        <Fact>
        Public Sub ShapeToGridData_LookupTableSavesAndLoadsBack()
            Dim file As String = Path.Combine(TestSupport.Dir, "lookup.dat")
            Dim tool As New ShapeToGridData
            ' A second, fresh tool loads the saved file, so the rows it shows can only come from
            ' the file.
            tool.DataTable1.Rows.Add("forest", 0.5)
            tool.DataTable1.Rows.Add("urban", 2)
            AnswerFileDialog(tool.SaveFileDialog1, file, Sub() Run(tool, tool.btnSave))
            Dim other As New ShapeToGridData
            AnswerFileDialog(other.OpenFileDialog1, file, Sub() Run(other, other.btnLoad))
            Assert.Equal({"forest 0.5", "urban 2"}, other.DataTable1.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Sub

        <Fact>
        Public Sub ShapeToGridData_WithoutGridSaysSoAndWritesNothing()
            Dim output As String = Path.Combine(TestSupport.Dir, "values.dat")
            Dim tool As New ShapeToGridData
            tool.OutputFile.File = output
            Dim shapes = Pick(tool.chkListShapes, LandUse())
            ' With the shapefile selected but no grid, the tool gives one message and writes
            ' nothing.
            Assert.Equal({"Please Select a Grid"}, Run(tool, tool.btnRun, Sub() shapes.Selected = True))
            Assert.False(File.Exists(output))
        End Sub

        <Fact>
        Public Sub BasinDataFromCorine_WritesManningAndImperviousnessByCode()
            Dim folder As String = TestSupport.Dir
            Dim tool As New BasinDataFromCorine
            tool.ReadFileGeral.File = TestSupport.Data("shp_corine.dat")
            tool.chkOverLand.Checked = True
            tool.chkImper.Checked = True
            tool.OutputFileManning.File = Path.Combine(folder, "manning.dat")
            tool.OutputFileImper.File = Path.Combine(folder, "imper.dat")
            ' Defaults for cells covered by no polygon: Manning 0.5 and imperviousness 0.
            tool.ValDefaultManning.Value = 0.5
            tool.ValDefaultImper.Value = 0
            Dim shapes = Pick(tool.chkListShapes, LandUse())
            Dim cells = Pick(tool.chkListGrids, Grid())
            Run(tool, tool.btnRun, Sub()
                                       shapes.Selected = True
                                       cells.Selected = True
                                   End Sub)

            ' 211 -> n 0.03, imperviousness 0.1; 312 -> n 0.1 and no imperviousness (default).
            Assert.Equal(New Single() {0.03, 0.03, 0.1, 0.5, 0.5, 0.1}, Matrix(Path.Combine(folder, "manning.dat")))
            Assert.Equal(New Single() {0.1, 0.1, 0, 0, 0, 0}, Matrix(Path.Combine(folder, "imper.dat")))
        End Sub

        <Fact>
        Public Sub BasinDataFromCorine_WithoutInputFileSaysSoAndWritesNothing()
            Dim tool As New BasinDataFromCorine
            ' An empty input path stops the run with one message before the Manning file is
            ' written.
            tool.ReadFileGeral.File = ""
            tool.chkOverLand.Checked = True
            tool.OutputFileManning.File = Path.Combine(TestSupport.Dir, "manning.dat")
            Dim shapes = Pick(tool.chkListShapes, LandUse())
            Dim cells = Pick(tool.chkListGrids, Grid())
            Assert.Equal({"Input file is missing"}, Run(tool, tool.btnRun, Sub()
                                                                               shapes.Selected = True
                                                                               cells.Selected = True
                                                                           End Sub))
            Assert.False(File.Exists(tool.OutputFileManning.File))
        End Sub

        <Fact>
        Public Sub ExportToShapefile_WritesAShapefileBesideEachCheckedLayer()
            Dim folder As String = TestSupport.Dir
            Dim tool As New ExportToShapefile
            ' The names, lists and kinds arrays are read by the same index, so their orders must
            ' match.
            Dim names = {"shp_points.xyz", "shp_polygons.xy", "shp_net.dnt", "shp_lines.lin"}
            Dim lists = {tool.chkListXYZ, tool.chkListPolygon, tool.chkListDrainageNetwork, tool.chkListLines}
            Dim kinds = {myDataItem.ObjectTypes.XYZPoints, myDataItem.ObjectTypes.Polygons, myDataItem.ObjectTypes.DrainageNetwork, myDataItem.ObjectTypes.Lines}
            For k As Integer = 0 To 3
                ' Each source is copied into the test folder first, since the shapefile is written
                ' beside the layer's file under the same name with .shp.
                File.Copy(TestSupport.Data(names(k)), Path.Combine(folder, names(k)))
                Pick(lists(k), TestSupport.Layer(Path.Combine(folder, names(k)), kinds(k), Display)).Checked = True
            Next
            Run(tool, tool.ButtonOK)

            Dim shapes As Func(Of String, Shapefile) = Function(name) TestSupport.Opened(Path.Combine(folder, name & ".shp"), myDataItem.ObjectTypes.ShapeFile)
            Dim text As Func(Of Geometry, String) = Function(g) String.Join(" ", g.Coordinates.Select(Function(c) c.X & "," & c.Y))
            Dim points = shapes("shp_points")
            ' The second point lies at (4,5), and its Z and Name columns carry over as 6.5 and
            ' "P2".
            Assert.Equal("4,5", text(points.Geometry(1)))
            Assert.Equal("6.5 P2", points.DataTable.Rows(1)("Z") & " " & points.DataTable.Rows(1)("Name"))
            Assert.Equal(4, shapes("shp_polygons").Geometry(0).Coordinates.Length)
            Assert.Equal("0,0 5,5 10,0", text(shapes("shp_lines").Geometry(0)))
            Dim net = shapes("shp_net")
            ' The first network geometry runs from (3,4) to (0,0), and the first column of its
            ' attribute row holds 7.
            Assert.Equal("3,4 0,0", text(net.Geometry(0)))
            Assert.Equal(7.0, CDbl(net.DataTable.Rows(0)(0)))
        End Sub

    End Class

End Namespace
