Namespace PelleDex.Tests

    ''' <summary>
    ''' HDFFile's drawing data, one entry a step, read by index and by date after the layer's
    ''' Properties: Data Selection (pick, Load Data, OK), then OK (files made by data/make_hdf.py).
    ''' </summary>
    Public Class HdfCalcTests

        ''' <summary>
        ''' xUnit makes a new instance of the class for each test, so each test starts with an empty
        ''' display. Run relies on that when it takes list item 0.
        ''' </summary>
        Private ReadOnly Display As New OneDisplay

        ' Opens the file in a display and walks its Properties window; Picks are (tab, tree path).
        Private Function Run(ByVal Name As String, ByVal Setup As Action(Of HDFFile, Animation), _
                             ByVal ParamArray Picks() As Object) As HDFFile
            ' Kind 8 opens the file as an HDF layer, which is taken from list item 0.
            Display.OpenFiles(New String() {TestSupport.Data(Name)}, 8)
            Dim Item As myDataItem = CType(Display.ListDisplay.Items(0), myDataItem)
            Dim Layer As HDFFile = CType(Item.ItemData, HDFFile)
            Dim Data As Animation = Layer.HDFData
            ' All general settings are switched on before Setup, so a test turns off only the ones
            ' it checks without.
            With Data.GeneralSettings
                .CheckAddGrid.Checked = True
                .RadioConnection.Checked = True
                .CheckAddMapping.Checked = True
                .RadioWaterPoints.Checked = True
                .CheckAddTime.Checked = True
                .CheckAddBottom.Checked = True
            End With
            ' Setup runs before any window opens, so the values it sets are in place when the
            ' Properties window starts.
            Setup(Layer, Data)
            AddHandler Data.Shown, Sub()
                                       ' Picks come in pairs of tab index then tree path. For
                                       ' example, 2, "Results/water level" selects the tab at
                                       ' index 2 and the node water level under Results.
                                       For p As Integer = 0 To Picks.Length - 1 Step 2
                                           Dim Node As TreeNode = Data.TreeView1.Nodes(0)
                                           For Each Part As String In CStr(Picks(p + 1)).Split("/"c)
                                               ' First throws when a path part is missing, so a
                                               ' wrong path fails the test.
                                               Node = Node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = Part)
                                           Next
                                           Data.TreeView1.SelectedNode = Node
                                           Data.TabControl1.SelectedIndex = CInt(Picks(p))
                                           Data.btnAdd.PerformClick()
                                       Next
                                       ' Load Data runs once, after every pick has been added; OK
                                       ' then closes the data selection.
                                       Data.mnuLoadData.PerformClick()
                                       Data.btnOK.PerformClick()
                                   End Sub
            ' The layer's Properties window, once shown, opens Data Selection, whose own Shown
            ' handler then runs, and presses OK after it returns.
            AddHandler Layer.Shown, Sub()
                                        Layer.btnDataSelection.PerformClick()
                                        Layer.ButtonOK.PerformClick()
                                    End Sub
            ' ShowMyProperties runs the whole chain. Any message box shown along the way is
            ' collected, and the test requires none.
            Assert.Empty(TestSupport.CloseMessages(AddressOf Item.ShowMyProperties))
            Return Layer
        End Function

        <Fact>
        Public Sub TwoDimensionalStepsByIndexAndByDate()
            Dim Layer As HDFFile = Run("result2d.hdf5", _
                Sub(L, D)
                    L.DlgColorScale.MinValue.Value = 1
                    L.DlgColorScale.MaxValue.Value = 3
                    L.ValMinimum.Value = 1.15
                    L.ValMaximum.Value = 2.15
                    L.ValStep.Value = 1
                    ' Colour ramp 1 to 3, and contour levels from 1.15 to 2.15 every 1, so 1.15
                    ' and 2.15, drawn 2 wide.
                    L.ValLineWidth.Value = 2
                End Sub, 2, "Results/water level", 3, "Results/water level", 4, "Results/velocity U", 5, "Results/velocity V")
            Dim Half As Date = #1/1/2020 1:30:00 AM#

            Assert.Equal(3, Layer.NumberOfInstants)
            Assert.Equal(#1/1/2020 1:00:00 AM#, Layer.TimeInstant(2))
            ' Index 9 is past the last of the three instants and still gives the last time.
            Assert.Equal(#1/1/2020 2:00:00 AM#, Layer.TimeInstant(9))
            ' Water level n + i / 10 + j / 100; cell (2, 3) is land, so the largest is 3.22.
            Assert.Equal(1.0!, Layer.Zmin, 4)
            Assert.Equal(3.22!, Layer.Zmax, 4)
            ' A date between two instants uses the earlier instant, here step 2; cell (2, 3) is
            ' land.
            Assert.False(Layer.Mapping(True, Half, 0)(2, 3))
            Assert.True(Layer.Mapping(False, Nothing, 2)(2, 2))
            ' Ramp 1..3: step 2 cell (1, 2) = 2.12 gives red 0.56; step 1 gives 0.06.
            Assert.Equal(0.56!, Layer.ColorMatrix2D(False, Nothing, 2)(1, 2).R, 4)
            Assert.Equal(0.56!, Layer.ColorMatrix2D(True, Half, 0)(1, 2).R, 4)
            Assert.Equal(0.06!, Layer.ColorMatrix2D(True, #1/1/2020 12:59:59 AM#, 0)(1, 2).R, 4)
            ' A date before the first instant gives Nothing. One after the last keeps the last
            ' step, where 3.12 lies above 3 and gives full red.
            Assert.Null(Layer.ColorMatrix2D(True, #12/31/2019#, 0))
            Assert.Equal(1.0!, Layer.ColorMatrix2D(True, #1/1/2021#, 0)(1, 2).R)

            ' Level 1.15 at step 1, 2.15 at step 2: between rows 1 and 2 at y = 120 - j; the
            ' square touching the land cell draws nothing.
            For Each Step2 As Boolean In {False, True}
                ' Step 1 taken by index and step 2 taken by date give lines at the same places;
                ' only the level in StartZ differs.
                Dim Lines() As OneLine = If(Step2, Layer.ContourMatrix2D(True, Half, 0), Layer.ContourMatrix2D(False, Nothing, 1))
                Assert.Equal(2, Lines.Length)
                Assert.Equal(5.0!, Lines(0).StartPoint.X)
                Assert.Equal(120.0!, Lines(0).StartPoint.Y, 3)
                Assert.Equal(15.0!, Lines(0).EndPoint.X)
                Assert.Equal(119.0!, Lines(0).EndPoint.Y, 3)
                Assert.Equal(118.0!, Lines(1).EndPoint.Y, 3)
                Assert.Equal(If(Step2, 2.15!, 1.15!), Lines(1).StartZ)
                Assert.Equal(2.0!, Lines(1).LineWidth)
            Next

            ' U = n, V = -n: step 3 points to 315 degrees, length 3 * sqrt(2), at the cell centres.
            Dim Vectors() As OneVector = Layer.VectorField(True, #1/1/2020 2:00:00 AM#, 0)
            Assert.Equal(12, Vectors.Length)
            Assert.Equal(New PointF(5, 105), Vectors(0).Position)
            Assert.Equal(315.0!, Vectors(0).Rotation, 3)
            Assert.Equal(CSng(3 * Math.Sqrt(2)), Vectors(0).ScaleX, 4)
            Assert.Equal(CSng(Math.Sqrt(2)), Layer.VectorField(False, Nothing, 1)(11).ScaleY, 4)
        End Sub

        <Fact>
        Public Sub ThreeDimensionalLayerBottomAndVerticalZ()
            Dim Layer As HDFFile = Run("result3d.hdf5", _
                Sub(L, D)
                    ' Selects layer 2 of the 3D results; tab 11 adds the open points before the
                    ' temperature.
                    D.GeneralSettings.NumericUpDown1.Value = 2
                    L.DlgColorScale.MinValue.Value = 10
                    L.DlgColorScale.MaxValue.Value = 30
                End Sub, 11, "Grid/OpenPoints", 2, "Results/temperature")

            ' Temperature 10 n + k, layer 2 (k = 1): 11 and 21.
            Assert.Equal(11.0!, Layer.Zmin)
            Assert.Equal(21.0!, Layer.Zmax)
            ' On the ramp 10 to 30, 21 gives (21 - 10) / 20 = 0.55 by date, and 11 gives 0.05 at
            ' step 1.
            Assert.Equal(0.55!, Layer.ColorMatrix2D(True, #1/1/2020 1:00:00 AM#, 0)(2, 3).R, 4)
            Assert.Equal(0.05!, Layer.ColorMatrix2D(False, Nothing, 1)(0, 0).R, 4)
            Assert.True(Layer.Mapping(False, Nothing, 2)(2, 3))
            ' One bathymetry (5 + i) serves every step.
            Assert.Equal(7.0!, Layer.BottomZ(True, #1/1/2020 1:00:00 AM#, 0)(2, 3))
            Assert.Equal(1.0!, Layer.BottomColor(False, Nothing, 2)(2, 3).R)
            ' Face 2 of -(5 + i)(1 - f / 2) + n / 10: -3.4 at step 1, -3.3 at step 2 and past it.
            Assert.Equal(-3.4!, Layer.ConnectionZ(1)(2, 0), 4)
            Assert.Equal(-3.3!, Layer.ConnectionZ(2)(2, 0), 4)
            Assert.Equal(-3.3!, Layer.ConnectionZ(5)(2, 0), 4)
        End Sub

        <Fact>
        Public Sub WithoutMappingAllCellsAndWithoutTimeNoDate()
            Dim Layer As HDFFile = Run("result2d.hdf5", _
                Sub(L, D)
                    D.GeneralSettings.CheckAddMapping.Checked = False
                    D.GeneralSettings.CheckAddTime.Checked = False
                End Sub, 2, "Results/water level")
            ' Without mapping the land cell (2, 3) counts, so Zmax reaches 3 + 2 / 10 + 3 / 100 =
            ' 3.23.
            Assert.True(Layer.Mapping(False, Nothing, 3)(2, 3))
            Assert.Equal(3.23!, Layer.Zmax, 4)
            Assert.NotNull(Layer.ColorMatrix2D(False, Nothing, 1))
            ' Without time instants a lookup by date gives Nothing, while a lookup by index still
            ' gives colours.
            Assert.Null(Layer.ColorMatrix2D(True, #1/1/2020 1:00:00 AM#, 0))

            ' With no time instants it does not step: the animators leave it out.
            Display.FindDates()
            Display.FindIndexes()
            ' The layer shows one index and leaves the status bar time empty.
            Assert.Equal("1", Display.LabelMaxIDX.Text)
            Assert.Equal("", Display.StatusBarTime.Text)
        End Sub

        <Fact>
        Public Sub MergeColorScales_GivesTheSelectedLayersTheLowestZminAndHighestZmax()
            ' The HDF ramp's maximum is set to 3, and the points layer becomes list item 1; both
            ' items are selected before merging.
            Dim Layer As HDFFile = Run("result2d.hdf5", Sub(L, D) L.DlgColorScale.MaxValue.Value = 3, 2, "Results/water level")
            Display.OpenFiles(New String() {TestSupport.Data("shp_points.xyz")}, 1)
            Dim Points As XYZPoint = CType(Display.ListDisplay.Items(1), myDataItem).ItemData
            Display.Show() ' the list selects once shown
            Display.ListDisplay.Items(0).Selected = True
            Display.ListDisplay.Items(1).Selected = True

            Display.DisplayListMenuMergeColorScales.PerformClick()

            ' Water level 1 to 3.22, points 3.5 to 6.5: both scales 1 to 6.5.
            For Each Scale As ColorScale In {Layer.DlgColorScale, Points.DlgColorScale}
                Assert.Equal({1.0!, 6.5!}, {Scale.MinValue.Value, Scale.MaxValue.Value})
            Next
            ' Step 2 cell (1, 2) = 2.12 recoloured on the ramp 1..6.5.
            Assert.Equal(CSng(1.12 / 5.5), Layer.ColorMatrix2D(False, Nothing, 2)(1, 2).R, 4)
        End Sub

    End Class

End Namespace
