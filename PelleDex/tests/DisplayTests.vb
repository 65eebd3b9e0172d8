Namespace PelleDex.Tests

    ''' <summary>
    ''' What the display does when the main window calls it: open files, save a layer as, remove,
    ''' project save/open, the date and index animators over a SWAT result, the viewports.
    ''' </summary>
    Public Class DisplayTests

        ''' <summary>
        ''' One entry per list item, in list order: its text followed by "+" when checked and "-"
        ''' when not.
        ''' </summary>
        Private Shared Function Names(ByVal display As OneDisplay) As String()
            Return display.ListDisplay.Items.Cast(Of myDataItem).Select(Function(i) i.Text & If(i.Checked, "+", "-")).ToArray
        End Function

        Private Shared Function OpenSwat(ByVal display As OneDisplay) As SWATResult
            display.OpenFiles({TestSupport.Data("swat.shp")}, 12)
            ' The first list item is taken, so the SWAT layer is returned only when the display
            ' held no layer before. display(item) gives the layer behind a list item.
            Return display(display.ListDisplay.Items(0))
        End Function

        <Fact>
        Public Sub Project_SavedAndOpened_GivesTheSameLayersCheckedStatesAndSettings()
            Dim project As String = Path.Combine(TestSupport.Dir, "disp_project.pdx")
            Dim display As New OneDisplay
            ' several at once: by the filter's kind, and by extension under All Files
            display.OpenFiles({TestSupport.Data("shp_points.xyz")}, 1)
            display.OpenFiles({TestSupport.Data("shp_lines.lin"), TestSupport.Data("tool_grid.grd")}, 13)
            ' Three pieces of state go into the project: the second layer unchecked, the points'
            ' render size 7 and the legend X 12.
            display.ListDisplay.Items(1).Checked = False
            CType(display(display.ListDisplay.Items(0)), XYZPoint).ValRenderSize.Value = 7
            display.Legend.ValX.Value = 12
            display.SaveProject(project)

            Dim again As New OneDisplay
            again.OpenProject(project)

            ' Reopening keeps the order and the checked states, and the .grd item is rebuilt as a
            ' Grid layer.
            Assert.Equal({"shp_points.xyz+", "shp_lines.lin-", "tool_grid.grd+"}, Names(again))
            Assert.IsType(Of Grid)(again(again.ListDisplay.Items(2)))
            Assert.Equal(7, CType(again(again.ListDisplay.Items(0)), XYZPoint).ValRenderSize.Value)
            Assert.Equal(12, again.Legend.ValX.Value)
        End Sub

        <Fact>
        Public Sub OpenFiles_FileOfUnknownKind_ShowsAMessageAndAddsNothing()
            Dim display As New OneDisplay
            Dim unknown As String = Path.Combine(TestSupport.Dir, "disp_layer.txt")
            File.WriteAllText(unknown, "1 2 3")
            ' The .lin loads. The .txt matches no kind, shows one message naming the file, and
            ' gets no list item.
            Dim messages = TestSupport.CloseMessages(Sub() display.OpenFiles({TestSupport.Data("shp_lines.lin"), unknown}, 13))

            Assert.Equal({"shp_lines.lin+"}, Names(display))
            Assert.Equal(1, messages.Count)
            Assert.Contains("disp_layer.txt", messages(0))
        End Sub

        <Fact>
        Public Sub SaveLayerAs_ThenRemove_TheNewFileOpensWithTheSameContent()
            Dim copy As String = Path.Combine(TestSupport.Dir, "disp_copy.xyz")
            Dim display As New OneDisplay
            display.OpenFiles({TestSupport.Data("shp_points.xyz")}, 1)
            ' The copy is written before the layer is removed and is then opened alone, so the
            ' assertions read only what the written file holds.
            display.SaveLayerAs(display.ListDisplay.Items(0), copy)
            display.RemoveLayer(display.ListDisplay.Items(0))
            display.OpenFiles({copy}, 1)

            Dim points As XYZPoint = display(display.ListDisplay.Items(0))
            Assert.Equal({"disp_copy.xyz+"}, Names(display))
            ' The names come back in row order, the order in which SaveData wrote them.
            Assert.Equal({"P1", "P2"}, points.TableVertex.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))).ToArray)
            Assert.Equal(6.5, CDbl(points.TableVertex.Rows(1)("Z")))
        End Sub

        <Fact>
        Public Sub SaveLayerAs_AKindSaveDataDoesNotWrite_SaysSoAndWritesNoFile()
            Dim copy As String = Path.Combine(TestSupport.Dir, "disp_copy.shp")
            Dim display As New OneDisplay
            OpenSwat(display)
            ' Saving a SWAT layer as a new file ends with one message and no file at the target
            ' path.
            Dim messages = TestSupport.CloseMessages(Sub() display.SaveLayerAs(display.ListDisplay.Items(0), copy))
            Assert.Contains("not saved as a new file", Assert.Single(messages))
            Assert.False(File.Exists(copy))
        End Sub

        <Fact>
        Public Sub OpenProject_ALayerFileThatIsGone_IsLeftOut()
            Dim project As String = Path.Combine(TestSupport.Dir, "disp_project.pdx")
            ' Two item blocks, each with FILENAME and TYPE. The first points to a file that does
            ' not exist, the second to the test grid.
            File.WriteAllLines(project, {"<begin_item>", "FILENAME : " & Path.Combine(TestSupport.Dir, "gone.xyz"), "TYPE : 0", "<end_item>",
                                         "<begin_item>", "FILENAME : " & TestSupport.Data("tool_grid.grd"), "TYPE : 3", "<end_item>"})
            Dim display As New OneDisplay
            display.OpenProject(project)
            ' The missing file gets no list item, and the grid still loads.
            Assert.Equal({"tool_grid.grd+"}, Names(display))
        End Sub

        <Fact>
        Public Sub Zoom_SetsTheViewArea_AndTheMouseCoordinatesReadThroughIt()
            Dim display As New OneDisplay
            display.Show() ' the list selects once shown
            display.OpenFiles({TestSupport.Data("shp_points.xyz"), TestSupport.Data("lay_points.xyz"), TestSupport.Data("tool_grid.grd")}, 13)
            display.ListDisplay.Items(2).Checked = False
            Dim view As Control = display.OpenGLView
            ' OnMouseMove is protected, so it is called through reflection at the view's lower
            ' right corner, pixel (Width, Height).
            Dim lowerRight As Action = Sub() GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                                           .Invoke(view, {New MouseEventArgs(MouseButtons.None, 0, view.Width, view.Height, 0)})
            lowerRight()
            Assert.Equal("Coordinates", display.StatusBarCoordinates.Text) ' no zoom yet

            display.DisplayListMenuZoomToChecked.PerformClick()
            ' Zoom to checked covers the two checked point layers together; the unchecked grid
            ' does not widen the area.
            Assert.Equal(RectangleF.FromLTRB(1, 2, 110, 220.75), display.ViewArea)
            display.ListDisplay.Items(0).Selected = True
            display.DisplayListMenuZoomToSelected.PerformClick()
            ' Zoom to selected uses the first points layer alone, whose X runs from 1 to 4 and Y
            ' from 2 to 5.
            Assert.Equal(New RectangleF(1, 2, 3, 3), display.ViewArea)
            lowerRight()
            ' The lower right pixel reads as the largest X and the smallest Y of the view area, 1
            ' + 3 = 4 and 2, so screen Y runs opposite to map Y.
            Assert.Equal("X = 4.00  Y = 2.00", display.StatusBarCoordinates.Text)
        End Sub

        <Fact>
        Public Sub FillList_GivesClonesOfTheLayersOfThatKindOnly()
            Dim display As New OneDisplay
            OpenSwat(display) ' its ItemType reads as XYZPoints, yet it is no XYZ layer
            display.OpenFiles({TestSupport.Data("shp_points.xyz"), TestSupport.Data("tool_grid.grd")}, 13)
            Dim list As New ListView

            ' Only the XYZ points layer at list item 1 is copied; the SWAT layer at item 0 is left
            ' out.
            display.FillList(list, myDataItem.ObjectTypes.XYZPoints)

            Assert.Equal(1, list.Items.Count)
            Assert.NotSame(display.ListDisplay.Items(1), list.Items(0))
            ' The copy is a new list item that still maps to the same layer object.
            Assert.Same(display(display.ListDisplay.Items(1)), display(list.Items(0)))
        End Sub

        <Fact>
        Public Sub DateAnimator_FindsTheSwatDatesAndStaysWithinThem()
            Dim display As New OneDisplay
            display.Show()
            OpenSwat(display)
            Assert.True(display.PanelAnimator.Visible)
            ' The step is in seconds. 43200 s is 12 h, so one step back from the last instant
            ' lands 12 h earlier.
            display.txtDT.Text = "43200" ' half a day
            display.FindDates()

            Assert.Equal(New Date(2020, 1, 1), display.StartDate.Value)
            Assert.Equal(New Date(2020, 1, 3), display.EndDate.Value)
            ' StepDate returns False when the date cannot move and leaves ActualDate where it is,
            ' which is also what ends the While loop at the last date.
            Assert.False(display.StepDate(False)) ' back at the first stays
            Assert.Equal(New Date(2020, 1, 1), display.ActualDate.Value)
            While display.StepDate(True)
            End While
            Assert.Equal(New Date(2020, 1, 3), display.ActualDate.Value) ' forward at the last stays
            Assert.Equal("03-Jan-2020 00:00:00", display.StatusBarTime.Text)
            display.StepDate(False)
            Assert.Equal(New Date(2020, 1, 2, 12, 0, 0), display.ActualDate.Value)
            display.RewindDate()
            Assert.Equal(New Date(2020, 1, 1), display.ActualDate.Value)

            display.RemoveLayer(display.ListDisplay.Items(0))
            ' With the only stepping layer removed, the animator panel hides.
            Assert.False(display.PanelAnimator.Visible)
            display.Close()
        End Sub

        <Fact>
        Public Sub IndexAnimator_StepsTheSwatInstantsAndSavesOneImageAStep()
            Dim images As String = TestSupport.Dir
            Dim display As New OneDisplay
            Dim swat As SWATResult = OpenSwat(display)
            display.FindIndexes()
            ' Three instants, so the index runs from 1 to 3: StepIndex(True) returns True twice
            ' and False on the third call.
            Assert.Equal("3", display.LabelMaxIDX.Text)
            Dim first = swat.OpenGLColor.Select(Function(c) c.R).ToArray

            Assert.True(display.StepIndex(True))
            Assert.Equal("02-Jan-2020 00:00:00", display.StatusBarTime.Text)
            ' The red channels differ after the step, so stepping recolours the layer itself.
            Assert.NotEqual(first, swat.OpenGLColor.Select(Function(c) c.R).ToArray) ' recoloured
            Assert.True(display.StepIndex(True))
            Assert.False(display.StepIndex(True))
            Assert.Equal("3", display.txtActualIdx.Text)

            ' SaveAnimation returns the number of images written. Each name is the given base with
            ' an underscore and a four-digit index, starting at 0001, put before the extension.
            Assert.Equal(3, display.SaveAnimation(Path.Combine(images, "disp_frame.bmp"), True))
            Assert.Equal({"disp_frame_0001.bmp", "disp_frame_0002.bmp", "disp_frame_0003.bmp"},
                         Directory.GetFiles(images).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)
        End Sub

        <Fact>
        Public Sub Viewport_KeptAndRestored_PutsBackPanZoomAndRotation()
            Dim display As New OneDisplay
            ' The five bars in the order pan X, pan Y, zoom, rotation X, rotation Y, set to 10
            ' through 14.
            Dim bars As ScrollBar() = {display.ScrollXPan, display.ScrollYPan, display.ScrollZoom, display.ScrollXRot, display.ScrollYRot}
            For n As Integer = 0 To 4
                bars(n).Value = 10 + n
            Next
            display.SetViewport(1)
            display.RestoreViewport(2) ' never kept: nothing moves
            Assert.Equal({10, 11, 12, 13, 14}, bars.Select(Function(b) b.Value).ToArray)
            For Each bar In bars
                bar.Value = 50
            Next
            ' After every bar is moved to 50, slot 1 puts back the values kept there.
            display.RestoreViewport(1)
            Assert.Equal({10, 11, 12, 13, 14}, bars.Select(Function(b) b.Value).ToArray)
        End Sub

    End Class

End Namespace
