Namespace PelleDex.Tests

    ''' <summary>
    ''' HDF5 and SWAT results opened as the display opens them (files made by data/make_hdf.py).
    ''' </summary>
    Public Class HdfTests

        ''' <summary>
        ''' Passed to OpenFiles as its second argument with every HDF5 file these tests open, and
        ''' also with the dbf file that the display must refuse.
        ''' </summary>
        Private Const HdfFilter As Integer = 8
        ''' <summary>
        ''' Passed to OpenFiles in the same way with the shapefile paths of the SWAT tests.
        ''' </summary>
        Private Const SwatFilter As Integer = 12

        ''' <summary>
        ''' Each test opens one file on a fresh display, so item 0 of the display list is the file
        ''' just opened. Its HDFFile holds the Animation that the test drives.
        ''' </summary>
        Private Function Open(ByVal Display As OneDisplay, ByVal Name As String) As Animation
            Display.OpenFiles(New String() {TestSupport.Data(Name)}, HdfFilter)
            Dim Data As Animation = CType(CType(Display.ListDisplay.Items(0), myDataItem).ItemData, HDFFile).HDFData
            ' With every one of these ticked, loading fills the grid X, mapping and time lists
            ' without any manual pick, as OpenSelectLoadVerify asserts. The other tests clear an
            ' option or change a radio button after this and before loading.
            With Data.GeneralSettings
                .CheckAddGrid.Checked = True
                .RadioConnection.Checked = True
                .CheckAddMapping.Checked = True
                .RadioWaterPoints.Checked = True
                .CheckAddTime.Checked = True
                .CheckAddBottom.Checked = True
            End With
            Return Data
        End Function

        ' The user picks a group of the tree into the open tab's list.
        Private Sub Pick(ByVal Data As Animation, ByVal Path As String, ByVal Tab As Integer)
            ' The form is shown before its tree is walked and its Add button is clicked, as a user
            ' would have it on screen.
            Data.Show()
            ' Starts at the first root node and goes down one level for each "/" segment, matching
            ' node text exactly. First throws if a segment is not found, and that fails the test.
            Dim Node As TreeNode = Data.TreeView1.Nodes(0)
            For Each Name As String In Path.Split("/"c)
                Node = Node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = Name)
            Next
            Data.TreeView1.SelectedNode = Node
            ' The selected tab decides which list the Add button fills. As these tests use them,
            ' tabs 0 and 1 take grid X and Y, tab 2 the colour data, and tabs 4 and 5 the two
            ' vector components.
            Data.TabControl1.SelectedIndex = Tab
            Data.btnAdd.PerformClick()
        End Sub

        ''' <summary>
        ''' Returns the text of every row in list order, so a whole list can be compared with one
        ''' array of group paths.
        ''' </summary>
        Private Function Texts(ByVal List As ListView) As String()
            Return List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
        End Function

        <Fact>
        Public Sub OpenSelectLoadVerify()
            Dim Data As Animation = Open(New OneDisplay, "result2d.hdf5")
            Pick(Data, "Results/water level", 2)
            ' The menu handler is called directly with no sender. Loading has to run before
            ' VerifyOptions, which decides the ready flags from the lists as loaded.
            Data.mnuLoadData_Click(Nothing, Nothing)
            Data.VerifyOptions()

            Assert.True(Data.ReadyToRender)
            ' A 2D result is ready for the flat render but not for the 3D one.
            Assert.False(Data.ReadyToRender3D)
            Assert.Equal({"/Grid/ConnectionX"}, Texts(Data.ListGridX))
            Assert.Equal({"/Grid/WaterPoints2D"}, Texts(Data.ListMapping))
            Assert.Equal({"/Time/Time_00001", "/Time/Time_00002", "/Time/Time_00003"}, Texts(Data.ListTime))
            ' Water level gives one colour entry per time instant, so the three instants above
            ' give three entries.
            Assert.Equal(3, Data.ListColor.Items.Count)
            Assert.Equal(New RectangleF(0, 100, 40, 30), Data.Limits)
            ' Entry 1 is the second instant. The precision argument 4 compares the value to four
            ' decimal places.
            Dim Level(,) As Single = CType(Data.ListColor.Items(1), HDFListViewItem).HDFDataItem.myData2D
            Assert.Equal(2.23!, Level(2, 3), 4)
            Assert.Equal(0.0!, CType(Data.ListMapping.Items(0), HDFListViewItem).HDFDataItem.myData2D(2, 3))
            ' Time entry 1 is the second time group. Element 3 of its 1D data holds 1.0.
            Assert.Equal(1.0!, CType(Data.ListTime.Items(1), HDFListViewItem).HDFDataItem.myData1D(3))
        End Sub

        <Fact>
        Public Sub NoGridOrGridNotLoadedIsNotReady()
            Dim Data As Animation = Open(New OneDisplay, "result2d.hdf5")
            ' With automatic grid pick off, nothing fills the grid lists. VerifyOptions therefore
            ' reports exactly one message, and it must contain "No grid".
            Data.GeneralSettings.CheckAddGrid.Checked = False
            Data.mnuLoadData_Click(Nothing, Nothing)
            ' CloseMessages returns the texts of the messages raised while VerifyOptions runs, so
            ' the test can assert on them without a user closing boxes.
            Dim Messages As List(Of String) = TestSupport.CloseMessages(AddressOf Data.VerifyOptions)
            Assert.False(Data.ReadyToRender)
            Assert.Contains("No grid", Assert.Single(Messages))

            ' The grid groups are picked after mnuLoadData has already run, so they are in the
            ' lists but their data was never read. The single message therefore changes from "No
            ' grid" to "not loaded".
            Pick(Data, "Grid/ConnectionX", 0)
            Pick(Data, "Grid/ConnectionY", 1)
            Messages = TestSupport.CloseMessages(AddressOf Data.VerifyOptions)
            Assert.False(Data.ReadyToRender)
            Assert.Contains("not loaded", Assert.Single(Messages))
        End Sub

        <Fact>
        Public Sub ThreeDimensionalSliceAndBottom()
            Dim Data As Animation = Open(New OneDisplay, "result3d.hdf5")
            ' Switches the mapping pick from water points to open points before loading the 3D
            ' file.
            Data.GeneralSettings.RadioOpenPoints.Checked = True
            Pick(Data, "Results/temperature", 2)
            Data.mnuLoadData_Click(Nothing, Nothing)
            Data.VerifyOptions()

            Assert.True(Data.ReadyToRender3D)
            Assert.Equal({"/Grid/Bathymetry"}, Texts(Data.ListBottom))
            ' The 3D file gives two entries in both the vertical Z list and the mapping list. The
            ' layer selector's maximum is also 2.
            Assert.Equal(2, Data.ListVerticalZ.Items.Count)
            Assert.Equal(2, Data.ListMapping.Items.Count)
            Assert.Equal(2D, Data.GeneralSettings.NumericUpDown1.Maximum)
            ' The selector value picks the layer GetSlice cuts from the 3D array. The slice comes
            ' back as a 2D array whose first upper bound is 2.
            Data.GeneralSettings.NumericUpDown1.Value = 2
            Dim Slice(,) As Single = Data.GetSlice(CType(Data.ListColor.Items(1), HDFListViewItem).HDFDataItem.myData3D)
            Assert.Equal(21.0!, Slice(2, 3))
            Assert.Equal(2, Slice.GetUpperBound(0))
        End Sub

        <Fact>
        Public Sub ProjectKeepsTheSelection()
            Dim Display As New OneDisplay
            Dim Data As Animation = Open(Display, "result2d.hdf5")
            Pick(Data, "Results/velocity U", 4)
            Pick(Data, "Results/velocity V", 5)
            Data.mnuLoadData_Click(Nothing, Nothing)
            Dim Project As String = IO.Path.Combine(TestSupport.Dir, "hdf.prj")
            ' The project is reopened in a second, separate display, so the restored Animation
            ' shares nothing with the first one.
            Display.SaveProject(Project)

            Dim Again As New OneDisplay
            Again.OpenProject(Project)
            Dim Restored As Animation = CType(CType(Again.ListDisplay.Items(0), myDataItem).ItemData, HDFFile).HDFData
            Assert.True(Restored.ReadyToRender)
            ' Vector and time lists must come back in the same order. ListGridY was never picked
            ' by hand here; the automatic grid pick filled it.
            Assert.Equal(Texts(Data.ListVectorY), Texts(Restored.ListVectorY))
            Assert.Equal(Texts(Data.ListTime), Texts(Restored.ListTime))
            Assert.Equal({"/Grid/ConnectionY"}, Texts(Restored.ListGridY))
        End Sub

        <Fact>
        Public Sub NotAnHdfFileIsNotAdded()
            Dim Display As New OneDisplay
            ' A dbf file offered with the HDF filter gives one message and adds nothing to the
            ' display list.
            Dim Messages = TestSupport.CloseMessages(Sub() Display.OpenFiles(New String() {TestSupport.Data("swat.dbf")}, HdfFilter))
            Assert.Contains("Not an HDF5 file", Assert.Single(Messages))
            Assert.Empty(Display.ListDisplay.Items)
        End Sub

        <Fact>
        Public Sub SwatColourPerSubbasinPerInstant()
            Dim Display As New OneDisplay
            Display.OpenFiles(New String() {TestSupport.Data("swat.shp")}, SwatFilter)
            ' ItemData is assigned to the typed variable without a cast, which relies on late
            ' binding.
            Dim Swat As SWATResult = CType(Display.ListDisplay.Items(0), myDataItem).ItemData
            Assert.Equal(3, Swat.NumberOfInstants)
            Assert.Equal(New RectangleF(0, 0, 20, 20), Swat.myLimits)
            Assert.Equal({"Flow", "Sediment"}, Swat.ComboColorBase.Items.Cast(Of String).ToArray)

            ' The colours read just after TimeInstant(2) are those of the second instant, and
            ' those read after TimeInstant(1) are those of the first, as the two asserts below
            ' show. Swapping the order of these reads would change the result.
            Assert.Equal(#1/2/2020#, CDate(Swat.TimeInstant(2)))
            Dim Second() As OpenGLColor = Swat.OpenGLColor
            Assert.Equal(#1/1/2020#, CDate(Swat.TimeInstant(1)))
            Dim First() As OpenGLColor = Swat.OpenGLColor
            ' Polygons hold subbasins 2, 3, 1: Flow = subbasin / 10 + (instant - 1) / 4 on a 0..1 ramp.
            Assert.Equal({0.2!, 0.3!, 0.1!}, First.Select(Function(c) CSng(Math.Round(c.R, 4))).ToArray)
            Assert.Equal({0.45!, 0.55!, 0.35!}, Second.Select(Function(c) CSng(Math.Round(c.R, 4))).ToArray)
        End Sub

        <Fact>
        Public Sub SwatNotAShapefileIsNotAdded()
            Dim File As String = IO.Path.Combine(TestSupport.Dir, "basins.shp")
            ' A text file with a .shp name makes the shapefile read fail, so a single message is
            ' expected and no layer is added.
            IO.File.WriteAllText(File, "not a shapefile")
            Dim Display As New OneDisplay
            Dim Messages = TestSupport.CloseMessages(Sub() Display.OpenFiles(New String() {File}, SwatFilter))
            Assert.Contains("could not be read as a shapefile", Assert.Single(Messages))
            Assert.Empty(Display.ListDisplay.Items)
        End Sub

        <Fact>
        Public Sub SwatWithoutResultsIsNotAdded()
            Dim Folder As String = TestSupport.Dir
            ' Only the three shapefile parts are copied into the test folder. With nothing else
            ' beside them, the open reports "No SWAT results" and adds no layer.
            For Each Extension As String In {".shp", ".shx", ".dbf"}
                IO.File.Copy(TestSupport.Data("swat" & Extension), IO.Path.Combine(Folder, "swat" & Extension))
            Next
            Dim Display As New OneDisplay
            Dim Messages = TestSupport.CloseMessages(Sub() Display.OpenFiles(New String() {IO.Path.Combine(Folder, "swat.shp")}, SwatFilter))
            Assert.Contains("No SWAT results", Assert.Single(Messages))
            Assert.Empty(Display.ListDisplay.Items)
        End Sub

    End Class

End Namespace
