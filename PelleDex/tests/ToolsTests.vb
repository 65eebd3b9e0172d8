Namespace PelleDex.Tests

    ''' <summary>
    ''' The Tools menu: each tool opened over a display as the main window opens it (lists of
    ''' clones of the display's layers, ShowDialog with the display as owner), its button clicked.
    ''' </summary>
    Public Class ToolsTests
        Implements IDisposable

        ''' <summary>
        ''' xUnit builds a new instance of this class for each test, so every test gets its own
        ''' display whose list starts empty and holds only the layers that test adds through
        ''' TestSupport.Layer.
        ''' </summary>
        Private ReadOnly Display As New OneDisplay

        ''' <summary>
        ''' Runs after each test and closes the display along with everything the test put on it.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Display.Dispose()
        End Sub

        ' The tool's list filled as the Tools menu fills it; the user checks the items given.
        Private Sub Fill(ByVal list As ListView, ByVal kind As myDataItem.ObjectTypes, ParamArray ByVal checked() As Integer)
            Display.FillList(list, kind)
            ' Sets every item, so the listed indices become ticked and all others unticked; with
            ' no indices given, the list ends up with nothing checked.
            For Each item As ListViewItem In list.Items
                item.Checked = checked.Contains(item.Index)
            Next
        End Sub

        ' Shows the tool as the Tools menu does, clicks the button, (then does what the user does
        ' before closing), closes; returns the messages.
        Private Function Run(ByVal tool As Form, ByVal button As Button, Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal thenUser As Action = Nothing) As List(Of String)
            ' The owner is set before ShowDialog, matching the Tools menu, so the tool sees the
            ' display as its parent when it loads.
            tool.Owner = Display
            ' Shown fires only once the modal loop is running, so the click happens inside
            ' ShowDialog while Answer's timer is already watching for message boxes. Handlers run
            ' in the order they were added, so a Shown handler a test adds before calling Run acts
            ' before this click.
            AddHandler tool.Shown, Sub()
                                       button.PerformClick()
                                       If thenUser IsNot Nothing Then thenUser()
                                       ' Without this Close, ShowDialog would never return and the
                                       ' test would hang.
                                       tool.Close()
                                   End Sub
            Try
                ' Every message box the click or thenUser opens is answered with answer; the texts
                ' come back in the order the timer found them.
                Return TestSupport.Answer(Sub() tool.ShowDialog(), answer)
            Finally
                ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it
                ' is disposed here even when an assertion inside the dialog throws.
                tool.Dispose()
            End Try
        End Function

        ' The file's lines, trimmed, blank ones left out.
        Private Shared Function Lines(ByVal file As String) As List(Of String)
            ' Tests compare the file content this way, so indentation and blank lines in the
            ' tool's output never affect them.
            Return IO.File.ReadAllLines(file).Select(Function(l) l.Trim).Where(Function(l) l <> "").ToList
        End Function

        ' tool_shift.grd holds the cells of tool_grid.grd with distances from 5 and ORIGIN -5 -5.
        <Theory>
        <InlineData("tool_grid.grd")>
        <InlineData("tool_shift.grd")>
        Public Sub RefineGrid_RefinesTheChosenCellsOfTheGridTickedInItsList(ByVal source As String)
            ' Dir makes a new folder on each call, so the output file cannot exist before the tool
            ' writes it.
            Dim output As String = Path.Combine(TestSupport.Dir, "fine.grd")
            Dim tool As New RefineGrid
            ' LowerLeftI and FactorJ are not set, so they keep their defaults. The assertions
            ' below depend on those defaults giving cells starting at i 1 and no refinement along
            ' j.
            tool.LowerLeftJ.Value = 2
            tool.UpperRightI.Value = 2
            tool.UpperRightJ.Value = 3
            tool.FactorI.Value = 2
            tool.NewGrid.File = output
            ' The layer goes into the display's list before Fill copies it. Fill gets no indices,
            ' so the grid starts unticked in the tool's list.
            TestSupport.Layer(TestSupport.Data(source), myDataItem.ObjectTypes.Grid, Display)
            Fill(tool.GridList, myDataItem.ObjectTypes.Grid)
            ' The user ticks the grid where the list draws it.
            AddHandler tool.Shown, Sub()
                                       Dim drawn As Rectangle = tool.GridList.Items(0).Bounds
                                       Dim ticked As ListViewItem = tool.GridList.GetItemAt(drawn.X + drawn.Width \ 2, drawn.Y + drawn.Height \ 2)
                                       If ticked IsNot Nothing Then ticked.Checked = True
                                   End Sub

            ' Only one message is allowed, so any extra warning from the tool also fails the test.
            Assert.Equal({"Refined grid created successfully!"}, Run(tool, tool.ButtonOK))

            ' Cells i 1-2, j 2-3 of a 10 m grid; i halved: YY 0..20 by 5, XX 0,10,20 from x = 10.
            Dim fine As Grid = TestSupport.Opened(output, myDataItem.ObjectTypes.Grid)
            ' 2 rows of cells × factor 2 gives IUB 4; 2 columns with j left unrefined gives JUB 2.
            ' Starting at j 2 moves the origin one 10 m cell along x, to 10.
            Assert.Equal(4, fine.IUB)
            Assert.Equal(2, fine.JUB)
            Assert.Equal(10.0!, fine.OriginX)
            ' Only the first entries are compared, converted to Single, so the arrays may be
            ' longer or hold another numeric type.
            Assert.Equal(New Single() {0, 10, 20}, fine.XX.Take(3).Select(Function(v) CSng(v)).ToArray)
            Assert.Equal(New Single() {0, 5, 10, 15, 20}, fine.YY.Take(5).Select(Function(v) CSng(v)).ToArray)
        End Sub

        ' tool_land.grd is tool_curv.grd with its middle corner unmapped (the fill value).
        <Theory>
        <InlineData("tool_curv.grd", True)>
        <InlineData("tool_land.grd", False)>
        Public Sub RefineGrid_RefinesACurvilinearGridUpToItsLastCorners(ByVal source As String, ByVal middleMapped As Boolean)
            Dim output As String = Path.Combine(TestSupport.Dir, "fine.grd")
            Dim tool As New RefineGrid
            tool.UpperRightI.Value = 2
            tool.UpperRightJ.Value = 2
            tool.FactorI.Value = 2
            tool.FactorJ.Value = 2
            tool.NewGrid.File = output
            TestSupport.Layer(TestSupport.Data(source), myDataItem.ObjectTypes.Grid, Display)
            ' Here index 0 is ticked directly, without the hit test of the test above.
            Fill(tool.GridList, myDataItem.ObjectTypes.Grid, 0)

            Assert.Equal({"Refined grid created successfully!"}, Run(tool, tool.ButtonOK))

            ' 2 x 2 cells of 10 m halved: corners every 5 m, the last at (20, 20). A fine corner
            ' worked out from an unmapped corner, as (15, 5) from the middle one, is unmapped too.
            Dim fine As Grid = TestSupport.Opened(output, myDataItem.ObjectTypes.Grid)
            Assert.True(fine.IsCurvilinear)
            Assert.Equal(4, fine.IUB)
            ' With both factors 2, the 4 × 4 fine cells cover the same 20 × 20 m as the 2 × 2
            ' source cells.
            Assert.Equal(New RectangleF(0, 0, 20, 20), fine.myLimits)
            Assert.Equal(middleMapped, fine.Mapping(1, 3))
            If middleMapped Then Assert.Equal(New PointF(15, 5), New PointF(fine.ConnectionX(1, 3), fine.ConnectionY(1, 3)))
            ' Fine corner (1, 0) lies between source corners that are mapped in both files, so it
            ' must be (0, 5) in both cases.
            Assert.Equal(New PointF(0, 5), New PointF(fine.ConnectionX(1, 0), fine.ConnectionY(1, 0)))
            ' Index 4 is IUB, so this checks that the last row and column of corners, at (20, 20),
            ' were written too.
            Assert.Equal(New PointF(20, 20), New PointF(fine.ConnectionX(4, 4), fine.ConnectionY(4, 4)))
        End Sub

        <Fact>
        Public Sub RefineGrid_WithoutCheckedGridSaysSoAndWritesNothing()
            ' No layer is added, so GridList is empty and no grid can be checked.
            Dim output As String = Path.Combine(TestSupport.Dir, "fine.grd")
            Dim tool As New RefineGrid
            tool.NewGrid.File = output
            Assert.Equal({"Only One grid can/must be selected"}, Run(tool, tool.ButtonOK))
            ' The check happens before anything is saved, so the output path stays absent.
            Assert.False(IO.File.Exists(output))
        End Sub

        <Fact>
        Public Sub CreateTimeSerieLocation_WritesABlockForEachPointInsideTheGrid()
            Dim output As String = Path.Combine(TestSupport.Dir, "stations.dat")
            Dim tool As New CreateTimeSerieLocation
            TestSupport.Layer(TestSupport.Data("tool_data1.dat"), myDataItem.ObjectTypes.DataGrid, Display)
            Fill(tool.chkGridDataFiles, myDataItem.ObjectTypes.DataGrid, 0)
            TestSupport.Layer(TestSupport.Data("tool_points.xyz"), myDataItem.ObjectTypes.XYZPoints, Display)
            Fill(tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints, 0)
            tool.Locations.File = output
            ' Left unchecked so the tool does not open the written file afterwards, which could
            ' leave extra windows behind.
            tool.chkOpenFile.Checked = False

            ' P3 (50, 50) lies outside the 30 x 20 grid: a message, no block.
            Dim messages As List(Of String) = Run(tool, tool.ButtonOK)
            ' Exactly one message, for P3 alone; P1 and P2 must raise none.
            Assert.Single(messages)
            Assert.Contains("lies outside the bathymetry", messages(0))

            Dim text As List(Of String) = Lines(output)
            Assert.Equal("DT_OUTPUT_TIME : 60", text(0))
            Assert.Equal("MAX_BUFFER_SIZE : 10000", text(1))
            ' Three points minus the outside one gives two blocks.
            Assert.Equal(2, text.Where(Function(l) l = "<BeginTimeSerie>").Count)
            ' P1 (5, 5) in cell (1, 1), P2 (25, 15) in cell (2, 3), centres 5 5 and 25 15.
            Dim p2 As Integer = text.IndexOf("NAME : P2")
            ' Cell centres follow (j − 0.5) × 10 for x and (i − 0.5) × 10 for y: cell (2, 3) gives
            ' x 25, y 15.
            Assert.Equal({"NAME : P1", "LOCALIZATION_I : 1", "LOCALIZATION_J : 1", "LOCALIZATION_K : 1", "CENTER_CELL_X : 5", "CENTER_CELL_Y : 5"},
                         text.Skip(text.IndexOf("NAME : P1")).Take(6))
            ' p2 + 1 skips the NAME line; p2 + 4 also skips the I, J and K lines.
            Assert.Equal({"LOCALIZATION_I : 2", "LOCALIZATION_J : 3"}, text.Skip(p2 + 1).Take(2))
            Assert.Equal({"CENTER_CELL_X : 25", "CENTER_CELL_Y : 15"}, text.Skip(p2 + 4).Take(2))
        End Sub

        <Fact>
        Public Sub CreateTimeSerieLocation_AlternativeLocations_AtTheLastColumnWritesTheDeeperNeighbours()
            Dim output As String = Path.Combine(TestSupport.Dir, "stations.dat")
            Dim points As String = Path.Combine(TestSupport.Dir, "q.xyz")
            ' A one-point file is written here so the test covers exactly one location, in the
            ' last of the grid's 3 columns.
            IO.File.WriteAllLines(points, {"<begin_xyz>", "25 5 1 Q", "<end_xyz>"})
            Dim tool As New CreateTimeSerieLocation
            TestSupport.Layer(TestSupport.Data("tool_data1.dat"), myDataItem.ObjectTypes.DataGrid, Display)
            Fill(tool.chkGridDataFiles, myDataItem.ObjectTypes.DataGrid, 0)
            TestSupport.Layer(points, myDataItem.ObjectTypes.XYZPoints, Display)
            Fill(tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints, 0)
            tool.Locations.File = output
            tool.chkOpenFile.Checked = False
            tool.chkFindAlternativeLocations.Checked = True
            ' Q is 3 deep, shallower than this minimum of 3.5, which is why an alternative
            ' location is looked for.
            tool.MinimumDepth.Value = 3.5

            ' Q (25, 5) in cell (1, 3), 3 deep; of its neighbours in the grid only (2, 3), 6 deep, is deeper.
            Assert.Empty(Run(tool, tool.ButtonOK))
            Dim text As List(Of String) = Lines(output)
            Assert.Equal({"NAME : Q_North", "LOCALIZATION_I : 2", "LOCALIZATION_J : 3"}, text.Skip(text.IndexOf("<BeginTimeSerie>") + 1).Take(3))
            ' Only one block is written: the deeper neighbour replaces Q's own cell rather than
            ' being added next to it.
            Assert.Single(text.Where(Function(l) l = "<BeginTimeSerie>"))
        End Sub

        <Fact>
        Public Sub CreateDischargeLocations_TiesEachPointToTheNearestNode()
            Dim output As String = Path.Combine(TestSupport.Dir, "discharges.dat")
            Dim tool As New CreateDischargeLocations
            TestSupport.Layer(TestSupport.Data("tool_points.xyz"), myDataItem.ObjectTypes.XYZPoints, Display)
            Fill(tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints, 0)
            TestSupport.Layer(TestSupport.Data("tool_net.dnt"), myDataItem.ObjectTypes.DrainageNetwork, Display)
            Fill(tool.chkDNTFiles, myDataItem.ObjectTypes.DrainageNetwork, 0)
            tool.Locations.File = output
            tool.chkOpenFile.Checked = False

            ' Assert.Empty checks that the run raised no message boxes at all.
            Assert.Empty(Run(tool, tool.ButtonOK))

            ' Nodes 1 (0,0), 2 (3,4), 3 (6,8), 4 (6,20): P1 (5,5) is nearest 2, P2 and P3 nearest 4.
            Dim text As List(Of String) = Lines(output)
            ' P1 to node 2 is √5 ≈ 2.24, to node 3 √10 ≈ 3.16, so node 2 wins. Take(7) requires
            ' P1's block to open the file, with exactly these lines.
            Assert.Equal({"<begindischarge>", "NAME : P1", "COORD_X : 5", "COORD_Y : 5", "NODE_ID : 2", "FLOW_COLUMN : 8", "<enddischarge>"}, text.Take(7))
            ' Skip(1) drops P1's NODE_ID, leaving those of P2 and P3 in file order.
            Assert.Equal({"NODE_ID : 4", "NODE_ID : 4"}, text.Where(Function(l) l.StartsWith("NODE_ID")).Skip(1))
        End Sub

        <Fact>
        Public Sub CreateDischargeLocations_WithoutOutputFileSaysSo()
            Dim tool As New CreateDischargeLocations
            TestSupport.Layer(TestSupport.Data("tool_points.xyz"), myDataItem.ObjectTypes.XYZPoints, Display)
            Fill(tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints, 0)
            TestSupport.Layer(TestSupport.Data("tool_net.dnt"), myDataItem.ObjectTypes.DrainageNetwork, Display)
            Fill(tool.chkDNTFiles, myDataItem.ObjectTypes.DrainageNetwork, 0)
            ' Locations.File is never set, so the click stops at the missing path; layers and
            ' ticks are valid so that only this check can fail.
            Assert.Equal({"Please select the new file path."}, Run(tool, tool.ButtonOK))
        End Sub

        ' Grid Data 1 copied to a fresh folder, as GridDataOperator saves over it.
        Private Function GridDataCopy() As String
            ' Each call uses a new folder, so IO.File.Copy never meets an existing file.
            Dim file As String = Path.Combine(TestSupport.Dir, "data1.dat")
            IO.File.Copy(TestSupport.Data("tool_data1.dat"), file)
            Return file
        End Function

        <Fact>
        Public Sub GridDataOperator_AddsGridData2AboveMinimumSkippingFillValues()
            Dim file As String = GridDataCopy()
            Dim tool As New GridDataOperator
            TestSupport.Layer(file, myDataItem.ObjectTypes.DataGrid, Display)
            TestSupport.Layer(TestSupport.Data("tool_data2.dat"), myDataItem.ObjectTypes.DataGrid, Display)
            Fill(tool.chkListGridData1, myDataItem.ObjectTypes.DataGrid, 0)
            Fill(tool.chkListGridData2, myDataItem.ObjectTypes.DataGrid, 1)
            tool.Radio2Grids.Checked = True
            tool.chkMinimum.Checked = True
            ' Since 2 itself becomes 22 below, a value equal to the minimum counts as above it.
            tool.txtMin.Text = "2"

            ' Yes answers every box the run opens, including any that asks before saving; the
            ' message texts are not checked.
            Run(tool, tool.btnRun, DialogResult.Yes)

            ' 1 2 3 / 4 fill 6 plus 10 20 30 / 40 50 60: 1 is below the minimum, fill stays.
            Dim saved As Bathymetry = TestSupport.Opened(file, myDataItem.ObjectTypes.DataGrid)
            ' 2 + 20 = 22, 3 + 30 = 33, 4 + 40 = 44, 6 + 60 = 66. Cell (1, 1) keeps the fill value
            ' even though its partner holds 50.
            Assert.Equal(New Single() {1, 22, 33, 44, -9.9E+15!, 66},
                         {saved(0, 0), saved(0, 1), saved(0, 2), saved(1, 0), saved(1, 1), saved(1, 2)})
        End Sub

        <Fact>
        Public Sub GridDataOperator_NonNumericMinimumSaysSoAndSavesNothing()
            Dim file As String = GridDataCopy()
            ' The text is read before the run so the file can be compared after it, proving
            ' nothing was written.
            Dim before As String = IO.File.ReadAllText(file)
            Dim tool As New GridDataOperator
            TestSupport.Layer(file, myDataItem.ObjectTypes.DataGrid, Display)
            Fill(tool.chkListGridData1, myDataItem.ObjectTypes.DataGrid, 0)
            tool.chkMinimum.Checked = True
            tool.txtMin.Text = "low"

            ' The box keeps the form open until its text is numeric or it is switched off.
            Assert.Equal({"Invalid Numeric Value"}, Run(tool, tool.btnRun, thenUser:=Sub() tool.chkMinimum.Checked = False))
            Assert.Equal(before, IO.File.ReadAllText(file))
        End Sub

        <Fact>
        Public Sub RemoveDepressions_FillsThePit()
            Dim output As String = Path.Combine(TestSupport.Dir, "filled.dat")
            Dim tool As New RemoveDepressions
            TestSupport.Layer(TestSupport.Data("tool_pit.dat"), myDataItem.ObjectTypes.DataGrid, Display)
            Fill(tool.CheckedListBox1, myDataItem.ObjectTypes.DataGrid, 0)
            tool.ReadFile1.File = output
            
            Run(tool, tool.btnRun)

            ' The centre 1 among 5s is raised to its rim plus the slope 0.0001; the rest stays.
            Dim filled As Bathymetry = TestSupport.Opened(output, myDataItem.ObjectTypes.DataGrid)
            ' The comparison is exact on Single, so the written value must round to the same
            ' Single as 5 + 0.0001.
            Assert.Equal(5.0001!, filled(1, 1))
            Assert.Equal(5.0!, filled(0, 0))
        End Sub

        <Fact>
        Public Sub CreateRiverProfile_WritesTheReachesNodesWithAccumulatedDistance()
            Dim output As String = Path.Combine(TestSupport.Dir, "profile.lin")
            Dim tool As New CreateRiverProfile
            TestSupport.Layer(TestSupport.Data("tool_net.dnt"), myDataItem.ObjectTypes.DrainageNetwork, Display)
            Fill(tool.chkDNTFiles, myDataItem.ObjectTypes.DrainageNetwork, 0)
            tool.Locations.File = output
            tool.ValStartReach.Value = 1
            ' Reaches 1 to 3 join nodes 1–2, 2–3 and 3–4, so the profile runs through all four
            ' nodes.
            tool.ValEndReach.Value = 3

            Assert.Empty(Run(tool, tool.ButtonOK))

            ' Nodes (0,0) (3,4) (6,8) (6,20): distances 0, 5, 10, 22.
            Dim profile As Lines = TestSupport.Opened(output, myDataItem.ObjectTypes.Lines)
            ' Polylines(0) is the profile's single line; its points are compared in order.
            Assert.Equal({New PointF(0, 0), New PointF(3, 4), New PointF(6, 8), New PointF(6, 20)}, CType(profile.Polylines(0), PointF()))
            Dim text As List(Of String) = Lines(output)
            ' Each line is x y distance: the reach lengths 5, 5 and 12 add up to 0, 5, 10, 22.
            Assert.Equal({"0 0 0", "3 4 5", "6 8 10", "6 20 22"}, text.Skip(text.IndexOf("<begin_line>") + 1).Take(4))
        End Sub

        <Fact>
        Public Sub XyzToRiverProfile_SortsThePointsByDistanceFromTheFirst()
            Dim output As String = Path.Combine(TestSupport.Dir, "section.rcs")
            Dim tool As New xyzToRiverProfile
            TestSupport.Layer(TestSupport.Data("tool_section.xyz"), myDataItem.ObjectTypes.XYZPoints, Display)
            Fill(tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints, 0)
            tool.Locations.File = output

            ' The button here is btnGo, not ButtonOK, and no message may appear.
            Assert.Empty(Run(tool, tool.btnGo))

            ' (0,0,5) (6,8,1) (3,4,2) (9,12,4): distances 0, 10, 5, 15 from the first.
            Assert.Equal({"<BeginCrossSection>", "0 5", "5 2", "10 1", "15 4", "<EndCrossSection>"}, Lines(output))
        End Sub

    End Class

End Namespace
