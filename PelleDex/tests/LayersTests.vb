Namespace PelleDex.Tests

    ''' <summary>
    ''' The layers as the display holds them: a myDataItem opened from a file, saved as a new file
    ''' (File > Save As) and opened again; settings written and read as the project file nests them.
    ''' </summary>
    Public Class LayersTests

        ' Save As into a new file of the same extension, opened again as the same kind.
        Private Shared Function SaveAndReopen(ByVal item As myDataItem) As myDataItem
            ' The copy keeps the source file's extension and is reopened with the source's
            ' ItemType, so the same reader reads back what SaveData wrote.
            Dim file As String = Path.Combine(TestSupport.Dir, "copy" & Path.GetExtension(CStr(item.ItemFile)))
            item.SaveData(False, New Mohid_Base.OutData(file))
            Dim copy As myDataItem = TestSupport.Layer(file, item.ItemType)
            ' Every layer kind that goes through this helper must keep its limits across the save
            ' and reopen.
            Assert.Equal(item.Limits, copy.Limits)
            Return copy
        End Function

        ' Settings of one layer written inside a project's item block and read back into another.
        Private Shared Sub CopySettings(ByVal source As myDataItem, ByVal target As myDataItem)
            ' Writes the settings nested as a project file nests them: item markers outside,
            ' item-settings markers inside.
            Dim file As String = Path.Combine(TestSupport.Dir, "project.txt")
            Dim project As New Mohid_Base.OutData(file)
            Dim found As Boolean
            project.WriteDataLine("<begin_item>")
            project.WriteDataLine("<<begin_item_settings>>")
            source.SaveSettings(project)
            project.WriteDataLine("<<end_item_settings>>")
            project.WriteDataLine("<end_item>")
            ' The writer is finished before the same file is opened for reading.
            project.Finish()
            Dim reader As New Mohid_Base.EnterData(file)
            ' The outer block is extracted first and the inner block from it, so LoadSettings sees
            ' only the lines that SaveSettings wrote. The found flag is not checked.
            reader.ExtractBlockFromBuffer("<begin_item>", "<end_item>", found)
            reader.ExtractBlockFromBlock("<<begin_item_settings>>", "<<end_item_settings>>", found)
            target.LoadSettings(reader)
        End Sub

        <Fact>
        Public Sub XYZPoints_ReadAllBlocksSaveAsAndSettings()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_points.xyz"), myDataItem.ObjectTypes.XYZPoints)
            Dim points As XYZPoint = item.ItemData
            Assert.Equal(3, points.TableVertex.Rows.Count)
            ' The first point carries a name from the file. The second has none, so its render
            ' name is empty.
            Assert.Equal("Quay North", points.PointName(0))
            Assert.Equal("", points.RenderPoints(1).Name)
            Assert.Equal(-3.25F, item.Zmin)
            ' The default indexed property at index 2 gives 12 for this file.
            Assert.Equal(12.0F, points(2))
            Assert.Equal(New RectangleF(90, 200, 20, 20.75), item.Limits)

            Dim copy As myDataItem = SaveAndReopen(item)
            ' Rows are compared as all their column values joined by spaces, so every column must
            ' survive the save, not only the coordinates.
            Assert.Equal(points.TableVertex.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)), _
                         CType(copy.ItemData, XYZPoint).TableVertex.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))

            ' The size and colour scale maximum are changed on the source only. Reading them on
            ' the copy afterwards shows they travelled through the settings block.
            points.ValRenderSize.Value = 7
            points.DlgColorScale.MaxValue.Value = 50
            CopySettings(item, copy)
            Assert.Equal(7.0F, CType(copy.ItemData, XYZPoint).RenderPoints(0).RenderSize)
            Assert.Equal(50.0F, CType(copy.ItemData, XYZPoint).DlgColorScale.MaxValue.Value)
        End Sub

        <Fact>
        Public Sub Lines_ReadTwoColumnsOfEachLineAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_lines.lin"), myDataItem.ObjectTypes.Lines)
            Dim lines As Lines = item.ItemData
            Assert.Equal(2, lines.Polylines.Count)
            ' The first polyline is built from two columns of each line: (0,0) then (3,4).
            Assert.Equal({New PointF(0, 0), New PointF(3, 4)}, lines.Polylines(0))
            Assert.True(item.ValidLimit)
            ' The limits span every point of both polylines, from x -2 to 7 and from y 0 to 9.
            Assert.Equal(RectangleF.FromLTRB(-2, 0, 7, 9), item.Limits)
            Assert.Equal(lines.Polylines.ToArray, CType(SaveAndReopen(item).ItemData, Lines).Polylines.ToArray)
        End Sub

        <Fact>
        Public Sub Polygons_KeepThePointsAsTheFileGivesThemAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_polygons.xy"), myDataItem.ObjectTypes.Polygons)
            Dim polygons As Polygons = item.ItemData
            ' The first polygon keeps 4 points and the second 3, the counts the file gives.
            Assert.Equal(4, CType(polygons.PolygonList(0), PointF()).Length)
            Assert.Equal(3, CType(polygons.PolygonList(1), PointF()).Length)
            Assert.Equal(RectangleF.FromLTRB(0, -5, 30, 10), item.Limits)
            Assert.Equal(polygons.PolygonList.ToArray, CType(SaveAndReopen(item).ItemData, Polygons).PolygonList.ToArray)
        End Sub

        <Fact>
        Public Sub Grid_RegularGridTurnedAtItsOriginAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_grid.grd"), myDataItem.ObjectTypes.Grid)
            Dim grid As Grid = item.ItemData
            ' Bounds ILB, IUB, JLB, JUB are 1, 2, 1, 3.
            Assert.Equal({1, 2, 1, 3}, {grid.ILB, grid.IUB, grid.JLB, grid.JUB})
            Assert.Equal(Grid.CoordTypes.UTM, grid.CoordType)
            Assert.Equal(29, grid.Zone)
            ' 90 degrees: a local (x, y) lies at (1000 - y, 2000 + x)
            Assert.Equal(975.0F, grid.ConnectionX(2, 3), 3)
            Assert.Equal(2020.0F, grid.ConnectionY(2, 3), 3)
            ' Turned back to local coordinates, (995, 2001) is x = 1, y = 5, and (980, 2015) is x
            ' = 15, y = 20.
            Assert.Equal(1, grid.Convert_XY_to_I(995, 2001))
            Assert.Equal(3, grid.Convert_XY_to_J(980, 2015))

            ' The copy must stay regular and keep spacing, angle and origin, not just the corner
            ' coordinates.
            Dim copy As Grid = SaveAndReopen(item).ItemData
            Assert.False(copy.IsCurvilinear)
            Assert.Equal(grid.YY, copy.YY)
            Assert.Equal(grid.XX, copy.XX)
            Assert.Equal({grid.Angle, grid.Latitude, grid.Longitude}, {copy.Angle, copy.Latitude, copy.Longitude})
        End Sub

        <Fact>
        Public Sub Grid_CurvilinearCornersFillValueAndCellSearch()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_curvi.grd"), myDataItem.ObjectTypes.Grid)
            Dim grid As Grid = item.ItemData
            Assert.True(grid.IsCurvilinear)
            ' Cell (0,0) is mapped and cell (0,2), beside the fill corner, is not.
            Assert.True(grid.Mapping(0, 0))
            Assert.False(grid.Mapping(0, 2))
            ' the fill corner stays out of the limits
            Assert.Equal(RectangleF.FromLTRB(0, 0, 20, 12), item.Limits)
            ' Convert_IJ_to_XY gives (5, 5.5) for cell (0,0).
            Assert.Equal(New PointF(5, 5.5), grid.Convert_IJ_to_XY(0, 0))
            Assert.Equal({1, 1}, {grid.Convert_XY_to_I(5, 5), grid.Convert_XY_to_J(5, 5)})
            Assert.Equal({0, 0}, {grid.Convert_XY_to_I(25, 5), grid.Convert_XY_to_J(25, 5)})
            Assert.Equal(grid.ConnectionY, CType(SaveAndReopen(item).ItemData, Grid).ConnectionY)
        End Sub

        <Fact>
        Public Sub GridData_ValuesIOuterJInnerOverItsGridAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_data.dat"), myDataItem.ObjectTypes.DataGrid)
            Dim data As Bathymetry = item.ItemData
            Assert.Equal(7.0F, data(1, 0))
            Assert.Equal({-2.0F, 7.0F}, {item.Zmin, item.Zmax})
            Assert.Equal(RectangleF.FromLTRB(0, 0, 30, 20), item.Limits)
            ' The point (20, 15) falls in cell I = 2, J = 2 of the data's grid.
            Assert.Equal({2, 2}, {data.Convert_XY_to_I(20, 15), data.Convert_XY_to_J(20, 15)})
            Assert.Equal(data.Matrix, CType(SaveAndReopen(item).ItemData, Bathymetry).Matrix)
        End Sub

        <Fact>
        Public Sub BackImage_ImageBesideTheFileBetweenItsCornersAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_image.img"), myDataItem.ObjectTypes.BackGroundImage)
            ' The image beside the file is loaded and is 2 pixels wide. Its limits span 10 to 110
            ' in x and 20 to 70 in y.
            Assert.Equal(2, CType(item.ItemData, BackImage).PictureBox1.Image.Width)
            Assert.Equal(RectangleF.FromLTRB(10, 20, 110, 70), item.Limits)
            SaveAndReopen(item)
        End Sub

        <Fact>
        Public Sub DrainageNet_NodesAndReachesTablesAndSaveAs()
            Dim item As myDataItem = TestSupport.Layer(TestSupport.Data("lay_net.dnt"), myDataItem.ObjectTypes.DrainageNetwork)
            Dim net As DrainageNet = item.ItemData
            ' Node ID 7 holds its coordinates in columns 1 and 2, and a CrossSection in column 5.
            Dim node As DataRow = net.DataTableNodes.Select("ID = 7")(0)
            Assert.Equal({60.0, -5.0}, {CDbl(node(1)), CDbl(node(2))})
            Assert.Equal(2.0F, CType(node(5), CrossSection).BottomLevel)
            ' The reach whose upstream node is 2 has 2 in its first column.
            Assert.Equal(2, CInt(net.DataTableReaches.Select("[Upstream Node] = 2")(0)(0)))
            Assert.Equal(RectangleF.FromLTRB(0, -5, 60, 40), item.Limits)

            Dim copy As DrainageNet = SaveAndReopen(item).ItemData
            ' In the copy, the first node row's cross section has bottom level 10.5. Reaches are
            ' compared as whole rows joined to text.
            Assert.Equal(10.5F, CType(copy.DataTableNodes.Rows(0)(5), CrossSection).BottomLevel)
            Assert.Equal(net.DataTableReaches.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)), _
                         copy.DataTableReaches.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        End Sub

        <Theory>
        <InlineData("lay_lines.lin", myDataItem.ObjectTypes.XYZPoints, "is not an XYZ points file.")>
        <InlineData("lay_points.xyz", myDataItem.ObjectTypes.Lines, "is not a lines file.")>
        <InlineData("lay_lines.lin", myDataItem.ObjectTypes.Polygons, "is not a polygons file.")>
        <InlineData("lay_net.dnt", myDataItem.ObjectTypes.Grid, "is not a grid file.")>
        <InlineData("lay_grid.grd", myDataItem.ObjectTypes.DataGrid, "is not a grid data file.")>
        <InlineData("lay_grid.grd", myDataItem.ObjectTypes.BackGroundImage, "is not a background image file.")>
        <InlineData("lay_polygons.xy", myDataItem.ObjectTypes.DrainageNetwork, "is not a drainage network file.")>
        Public Sub FileNotOfItsKind_SaysSoAndFails(ByVal name As String, ByVal kind As myDataItem.ObjectTypes, ByVal message As String)
            ' ok starts True, so asserting False proves the constructor cleared it. The item is
            ' assigned inside the lambda so the test can read its Text afterwards.
            Dim ok As Boolean = True
            Dim item As myDataItem = Nothing
            Dim texts As List(Of String) = TestSupport.CloseMessages(Sub() item = New myDataItem(TestSupport.Data(name), True, kind, ok))
            Assert.False(ok)
            ' The single message is the full path, a space, then the text for the wrong kind. The
            ' item's Text stays empty.
            Assert.Equal({TestSupport.Data(name) & " " & message}, texts)
            Assert.Equal("", item.Text)
        End Sub

    End Class

End Namespace
