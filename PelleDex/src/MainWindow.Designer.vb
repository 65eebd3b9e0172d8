Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenProject As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveProject As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefineGrid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateRiverProfile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateTimeSerieLocation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateDischargeLocations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemoveDepressions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGridDataOperator As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShapeToXYZ As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShapeToGridData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBasinDataFromCorine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuXyzToRiverProfile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExportToShapefile As System.Windows.Forms.MenuItem
    Friend WithEvents OpenProjectDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveProjectDialog As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFileSep1 = New System.Windows.Forms.MenuItem
        Me.mnuOpenProject = New System.Windows.Forms.MenuItem
        Me.mnuSaveProject = New System.Windows.Forms.MenuItem
        Me.mnuFileSep2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuRefineGrid = New System.Windows.Forms.MenuItem
        Me.mnuCreateRiverProfile = New System.Windows.Forms.MenuItem
        Me.mnuCreateTimeSerieLocation = New System.Windows.Forms.MenuItem
        Me.mnuCreateDischargeLocations = New System.Windows.Forms.MenuItem
        Me.mnuRemoveDepressions = New System.Windows.Forms.MenuItem
        Me.mnuGridDataOperator = New System.Windows.Forms.MenuItem
        Me.mnuShapeToXYZ = New System.Windows.Forms.MenuItem
        Me.mnuShapeToGridData = New System.Windows.Forms.MenuItem
        Me.mnuBasinDataFromCorine = New System.Windows.Forms.MenuItem
        Me.mnuXyzToRiverProfile = New System.Windows.Forms.MenuItem
        Me.mnuExportToShapefile = New System.Windows.Forms.MenuItem
        Me.OpenProjectDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveProjectDialog = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTools})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpen, Me.mnuSaveAs, Me.mnuFileSep1, Me.mnuOpenProject, Me.mnuSaveProject, Me.mnuFileSep2, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 0
        Me.mnuOpen.Text = "&Open..."
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Index = 1
        Me.mnuSaveAs.Text = "Save Layer &As..."
        '
        'mnuFileSep1
        '
        Me.mnuFileSep1.Index = 2
        Me.mnuFileSep1.Text = "-"
        '
        'mnuOpenProject
        '
        Me.mnuOpenProject.Index = 3
        Me.mnuOpenProject.Text = "Open &Project..."
        '
        'mnuSaveProject
        '
        Me.mnuSaveProject.Index = 4
        Me.mnuSaveProject.Text = "&Save Project..."
        '
        'mnuFileSep2
        '
        Me.mnuFileSep2.Index = 5
        Me.mnuFileSep2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "E&xit"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 1
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefineGrid, Me.mnuCreateRiverProfile, Me.mnuCreateTimeSerieLocation, Me.mnuCreateDischargeLocations, Me.mnuRemoveDepressions, Me.mnuGridDataOperator, Me.mnuShapeToXYZ, Me.mnuShapeToGridData, Me.mnuBasinDataFromCorine, Me.mnuXyzToRiverProfile, Me.mnuExportToShapefile})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuRefineGrid
        '
        Me.mnuRefineGrid.Index = 0
        Me.mnuRefineGrid.Text = "Refine Grid..."
        '
        'mnuCreateRiverProfile
        '
        Me.mnuCreateRiverProfile.Index = 1
        Me.mnuCreateRiverProfile.Text = "Create River Profile..."
        '
        'mnuCreateTimeSerieLocation
        '
        Me.mnuCreateTimeSerieLocation.Index = 2
        Me.mnuCreateTimeSerieLocation.Text = "Create Time Serie Location..."
        '
        'mnuCreateDischargeLocations
        '
        Me.mnuCreateDischargeLocations.Index = 3
        Me.mnuCreateDischargeLocations.Text = "Create Discharge Locations..."
        '
        'mnuRemoveDepressions
        '
        Me.mnuRemoveDepressions.Index = 4
        Me.mnuRemoveDepressions.Text = "Remove Depressions..."
        '
        'mnuGridDataOperator
        '
        Me.mnuGridDataOperator.Index = 5
        Me.mnuGridDataOperator.Text = "Grid Data Operator..."
        '
        'mnuShapeToXYZ
        '
        Me.mnuShapeToXYZ.Index = 6
        Me.mnuShapeToXYZ.Text = "Shape To XYZ..."
        '
        'mnuShapeToGridData
        '
        Me.mnuShapeToGridData.Index = 7
        Me.mnuShapeToGridData.Text = "Shape To Grid Data..."
        '
        'mnuBasinDataFromCorine
        '
        Me.mnuBasinDataFromCorine.Index = 8
        Me.mnuBasinDataFromCorine.Text = "Basin Data From Corine..."
        '
        'mnuXyzToRiverProfile
        '
        Me.mnuXyzToRiverProfile.Index = 9
        Me.mnuXyzToRiverProfile.Text = "XYZ To River Profile..."
        '
        'mnuExportToShapefile
        '
        Me.mnuExportToShapefile.Index = 10
        Me.mnuExportToShapefile.Text = "Export To Shapefile..."
        '
        'OpenProjectDialog
        '
        Me.OpenProjectDialog.Filter = "PelleDex Projects|*.pdx|All Files|*.*"
        Me.OpenProjectDialog.Title = "Open Project..."
        '
        'SaveProjectDialog
        '
        Me.SaveProjectDialog.Filter = "PelleDex Projects|*.pdx|All Files|*.*"
        Me.SaveProjectDialog.Title = "Save Project..."
        '
        'MainWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Menu = Me.MainMenu1
        Me.Name = "MainWindow"
        Me.Text = "PelleDex"
        Me.ResumeLayout(False)

    End Sub

End Class
