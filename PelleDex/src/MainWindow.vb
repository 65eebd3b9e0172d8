''' <summary>
''' The start: one OneDisplay with the File and Tools menus. Each tool gets its lists filled with
''' clones of the display's layers of the kind it needs and the display as Owner.
''' </summary>
Public Class MainWindow

    ''' <summary>
    ''' The display every menu handler works through. It is created in the constructor, so it exists
    ''' before any menu can be clicked.
    ''' </summary>
    Friend Display As OneDisplay

    ''' <summary>
    ''' Windows Forms and its common file dialogs need a single-threaded apartment, so the entry
    ''' point has to keep STAThread.
    ''' </summary>
    <STAThread()> Shared Sub Main()
        ' Visual styles must be enabled before the first form is created, so this call stays ahead
        ' of New MainWindow.
        Application.EnableVisualStyles()
        Application.Run(New MainWindow)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Display = New OneDisplay
        ' A form can be added to another control's Controls only when it is not top-level; adding
        ' it while TopLevel is still True throws.
        Me.Display.TopLevel = False
        ' Fill keeps the display covering the main window's client area as the window is resized.
        Me.Display.Dock = DockStyle.Fill
        Me.Controls.Add(Me.Display)
        ' A form that is not top-level stays hidden until Show is called, so without this call the
        ' main window would be empty.
        Me.Display.Show()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' FilterIndex is passed along with the chosen names, so OpenFiles gets the 1-based index
        ' of the filter the user picked as well as the paths. Cancel does nothing.
        If Me.Display.OpenFileGeneral.ShowDialog() = DialogResult.OK Then
            Me.Display.OpenFiles(Me.Display.OpenFileGeneral.FileNames, Me.Display.OpenFileGeneral.FilterIndex)
        End If
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        ' With no selection a warning is shown and no dialog opens. With several layers selected,
        ' only SelectedItems(0) is saved.
        If Me.Display.ListDisplay.SelectedItems.Count = 0 Then
            MsgBox("Select the layer to save in the list.", MsgBoxStyle.Exclamation, "Save Layer As")
        ElseIf Me.Display.SaveFileAsDialog.ShowDialog() = DialogResult.OK Then
            Me.Display.SaveLayerAs(Me.Display.ListDisplay.SelectedItems(0), Me.Display.SaveFileAsDialog.FileName)
        End If
    End Sub

    Private Sub mnuOpenProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenProject.Click
        ' The project dialogs belong to this window, while the layer dialogs belong to the
        ' display.
        If Me.OpenProjectDialog.ShowDialog() = DialogResult.OK Then
            Me.Display.OpenProject(Me.OpenProjectDialog.FileName)
        End If
    End Sub

    Private Sub mnuSaveProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveProject.Click
        If Me.SaveProjectDialog.ShowDialog() = DialogResult.OK Then
            Me.Display.SaveProject(Me.SaveProjectDialog.FileName)
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Closing the main window ends Application.Run, and with it the program and the display it
        ' hosts.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a tool modal with the display as its Owner. Set before ShowDialog(): this Mono's
    ''' ShowDialog(owner) gives the owner's top-level form (the main window) as Owner instead.
    ''' </summary>
    Private Sub ShowTool(ByVal Tool As Form)
        Tool.Owner = Me.Display
        ' ShowDialog blocks until the tool closes, and meanwhile the display cannot be used.
        Tool.ShowDialog()
        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so the tool
        ' must be disposed here.
        Tool.Dispose()
    End Sub

    Private Sub mnuRefineGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefineGrid.Click
        ' Each handler fills the tool's lists before calling ShowTool. ShowTool does not return
        ' until the tool is closed and disposed, so filling afterwards would reach a disposed
        ' form.
        Dim Tool As New RefineGrid
        Me.Display.FillList(Tool.GridList, myDataItem.ObjectTypes.Grid)
        ShowTool(Tool)
    End Sub

    Private Sub mnuCreateRiverProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCreateRiverProfile.Click
        Dim Tool As New CreateRiverProfile
        Me.Display.FillList(Tool.chkDNTFiles, myDataItem.ObjectTypes.DrainageNetwork)
        ShowTool(Tool)
    End Sub

    Private Sub mnuCreateTimeSerieLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCreateTimeSerieLocation.Click
        Dim Tool As New CreateTimeSerieLocation
        ' The two lists get different kinds of layer: grid data in the first, XYZ points in the
        ' second.
        Me.Display.FillList(Tool.chkGridDataFiles, myDataItem.ObjectTypes.DataGrid)
        Me.Display.FillList(Tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints)
        ShowTool(Tool)
    End Sub

    Private Sub mnuCreateDischargeLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCreateDischargeLocations.Click
        Dim Tool As New CreateDischargeLocations
        ' XYZ points and drainage networks go into separate lists of this tool.
        Me.Display.FillList(Tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints)
        Me.Display.FillList(Tool.chkDNTFiles, myDataItem.ObjectTypes.DrainageNetwork)
        ShowTool(Tool)
    End Sub

    Private Sub mnuRemoveDepressions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveDepressions.Click
        Dim Tool As New RemoveDepressions
        Me.Display.FillList(Tool.CheckedListBox1, myDataItem.ObjectTypes.DataGrid)
        ShowTool(Tool)
    End Sub

    Private Sub mnuGridDataOperator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGridDataOperator.Click
        Dim Tool As New GridDataOperator
        ' Both lists are filled from the same grid-data layers, so any grid-data layer can be
        ' chosen in either list, the same one in both.
        Me.Display.FillList(Tool.chkListGridData1, myDataItem.ObjectTypes.DataGrid)
        Me.Display.FillList(Tool.chkListGridData2, myDataItem.ObjectTypes.DataGrid)
        ShowTool(Tool)
    End Sub

    Private Sub mnuShapeToXYZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShapeToXYZ.Click
        Dim Tool As New ShapeToXYZ
        Me.Display.FillList(Tool.chkListShapes, myDataItem.ObjectTypes.ShapeFile)
        ShowTool(Tool)
    End Sub

    Private Sub mnuShapeToGridData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShapeToGridData.Click
        Dim Tool As New ShapeToGridData
        ' Shape layers and grid layers go into separate lists.
        Me.Display.FillList(Tool.chkListShapes, myDataItem.ObjectTypes.ShapeFile)
        Me.Display.FillList(Tool.chkListGrids, myDataItem.ObjectTypes.Grid)
        ShowTool(Tool)
    End Sub

    Private Sub mnuBasinDataFromCorine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBasinDataFromCorine.Click
        Dim Tool As New BasinDataFromCorine
        ' Filled the same way as the Shape To Grid Data tool: shapes in one list, grids in the
        ' other.
        Me.Display.FillList(Tool.chkListShapes, myDataItem.ObjectTypes.ShapeFile)
        Me.Display.FillList(Tool.chkListGrids, myDataItem.ObjectTypes.Grid)
        ShowTool(Tool)
    End Sub

    Private Sub mnuXyzToRiverProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuXyzToRiverProfile.Click
        Dim Tool As New xyzToRiverProfile
        Me.Display.FillList(Tool.chkXYZFiles, myDataItem.ObjectTypes.XYZPoints)
        ShowTool(Tool)
    End Sub

    Private Sub mnuExportToShapefile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportToShapefile.Click
        Dim Tool As New ExportToShapefile
        ' One list per kind of layer this tool handles: XYZ points, polygons, drainage networks
        ' and lines, each filled only with layers of its own kind.
        Me.Display.FillList(Tool.chkListXYZ, myDataItem.ObjectTypes.XYZPoints)
        Me.Display.FillList(Tool.chkListPolygon, myDataItem.ObjectTypes.Polygons)
        Me.Display.FillList(Tool.chkListDrainageNetwork, myDataItem.ObjectTypes.DrainageNetwork)
        Me.Display.FillList(Tool.chkListLines, myDataItem.ObjectTypes.Lines)
        ShowTool(Tool)
    End Sub

End Class
