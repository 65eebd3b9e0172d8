Partial Class BasinDataFromCorine
    Inherits PelleDex.GISBaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBoxGridData As System.Windows.Forms.GroupBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkListShapes As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListGrids As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBoxShapeColumns As System.Windows.Forms.ComboBox
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColShape As System.Data.DataColumn
    Friend WithEvents DataColValue As System.Data.DataColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents ValDefaultManning As ReadValue
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReadFileGeral As ReadFile
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OutputFileManning As ReadFile
    Friend WithEvents chkOverLand As System.Windows.Forms.CheckBox
    Friend WithEvents chkImper As System.Windows.Forms.CheckBox
    Friend WithEvents OutputFileImper As ReadFile
    Friend WithEvents ValDefaultImper As ReadValue
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BasinDataFromCorine))
        Me.GroupBoxGridData = New System.Windows.Forms.GroupBox
        Me.chkListShapes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRun = New System.Windows.Forms.Button
        Me.LabelProgress = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkListGrids = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ComboBoxShapeColumns = New System.Windows.Forms.ComboBox
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColShape = New System.Data.DataColumn
        Me.DataColValue = New System.Data.DataColumn
        Me.DataSet1 = New System.Data.DataSet
        Me.OutputFileManning = New PelleDex.ReadFile
        Me.ValDefaultManning = New PelleDex.ReadValue
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ReadFileGeral = New PelleDex.ReadFile
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkOverLand = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.chkImper = New System.Windows.Forms.CheckBox
        Me.OutputFileImper = New PelleDex.ReadFile
        Me.ValDefaultImper = New PelleDex.ReadValue
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBoxGridData.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxGridData
        '
        Me.GroupBoxGridData.Controls.Add(Me.chkListShapes)
        Me.GroupBoxGridData.Location = New System.Drawing.Point(8, 8)
        Me.GroupBoxGridData.Name = "GroupBoxGridData"
        Me.GroupBoxGridData.Size = New System.Drawing.Size(320, 96)
        Me.GroupBoxGridData.TabIndex = 22
        Me.GroupBoxGridData.TabStop = False
        Me.GroupBoxGridData.Text = "Avaliable ShapeFile"
        '
        'chkListShapes
        '
        Me.chkListShapes.AllowDrop = True
        Me.chkListShapes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.chkListShapes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListShapes.FullRowSelect = True
        Me.chkListShapes.GridLines = True
        Me.chkListShapes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListShapes.HideSelection = False
        Me.chkListShapes.Location = New System.Drawing.Point(8, 16)
        Me.chkListShapes.MultiSelect = False
        Me.chkListShapes.Name = "chkListShapes"
        Me.chkListShapes.Size = New System.Drawing.Size(300, 72)
        Me.chkListShapes.SmallImageList = Me.ImageListDisplay
        Me.chkListShapes.TabIndex = 24
        Me.chkListShapes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(8, 360)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(344, 24)
        Me.btnRun.TabIndex = 26
        Me.btnRun.Text = "Run..."
        '
        'LabelProgress
        '
        Me.LabelProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelProgress.Location = New System.Drawing.Point(16, 408)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(336, 23)
        Me.LabelProgress.TabIndex = 25
        Me.LabelProgress.Text = "Status"
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkListGrids)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 96)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Avaliable Grids"
        '
        'chkListGrids
        '
        Me.chkListGrids.AllowDrop = True
        Me.chkListGrids.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.chkListGrids.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListGrids.FullRowSelect = True
        Me.chkListGrids.GridLines = True
        Me.chkListGrids.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListGrids.HideSelection = False
        Me.chkListGrids.Location = New System.Drawing.Point(8, 16)
        Me.chkListGrids.MultiSelect = False
        Me.chkListGrids.Name = "chkListGrids"
        Me.chkListGrids.Size = New System.Drawing.Size(300, 72)
        Me.chkListGrids.SmallImageList = Me.ImageListDisplay
        Me.chkListGrids.TabIndex = 24
        Me.chkListGrids.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'ComboBoxShapeColumns
        '
        Me.ComboBoxShapeColumns.Location = New System.Drawing.Point(208, 216)
        Me.ComboBoxShapeColumns.Name = "ComboBoxShapeColumns"
        Me.ComboBoxShapeColumns.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxShapeColumns.TabIndex = 28
        Me.ComboBoxShapeColumns.Text = "ComboBox1"
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColShape, Me.DataColValue})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColShape
        '
        Me.DataColShape.AllowDBNull = False
        Me.DataColShape.Caption = "Shape Value"
        Me.DataColShape.ColumnName = "Shape Value"
        '
        'DataColValue
        '
        Me.DataColValue.AllowDBNull = False
        Me.DataColValue.Caption = "Grid Data Value"
        Me.DataColValue.ColumnName = "Grid Data Value"
        Me.DataColValue.DataType = GetType(Single)
        Me.DataColValue.DefaultValue = CType(-99.0!, Single)
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'OutputFileManning
        '
        Me.OutputFileManning.Enabled = False
        Me.OutputFileManning.File = "Mannings_n"
        Me.OutputFileManning.FileFilter = "Grid Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        Me.OutputFileManning.FileID = "Output file"
        Me.OutputFileManning.Location = New System.Drawing.Point(8, 80)
        Me.OutputFileManning.Name = "OutputFileManning"
        Me.OutputFileManning.NewFile = True
        Me.OutputFileManning.NewFileDefaultName = ""
        Me.OutputFileManning.Size = New System.Drawing.Size(320, 24)
        Me.OutputFileManning.TabIndex = 30
        '
        'ValDefaultManning
        '
        Me.ValDefaultManning.Enabled = False
        Me.ValDefaultManning.LabelText = "Default Value"
        Me.ValDefaultManning.Location = New System.Drawing.Point(168, 48)
        Me.ValDefaultManning.Name = "ValDefaultManning"
        Me.ValDefaultManning.Size = New System.Drawing.Size(160, 24)
        Me.ValDefaultManning.TabIndex = 36
        Me.ValDefaultManning.Value = 0.4!
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "LookUpValues"
        Me.SaveFileDialog1.Filter = "Lookup File|*.dat|All Files|*.*"
        Me.SaveFileDialog1.Title = "Save Lookup Values As..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "LookUpValues"
        Me.OpenFileDialog1.Filter = "Lookup File|*.dat|All Files|*.*"
        Me.OpenFileDialog1.Title = "Load Lookup Values From..."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(344, 304)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ReadFileGeral)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GroupBoxGridData)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.ComboBoxShapeColumns)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(336, 278)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Geral"
        '
        'ReadFileGeral
        '
        Me.ReadFileGeral.File = "CorineBasinData"
        Me.ReadFileGeral.FileFilter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        Me.ReadFileGeral.FileID = "Data File"
        Me.ReadFileGeral.Location = New System.Drawing.Point(8, 248)
        Me.ReadFileGeral.Name = "ReadFileGeral"
        Me.ReadFileGeral.NewFile = False
        Me.ReadFileGeral.NewFileDefaultName = ""
        Me.ReadFileGeral.Size = New System.Drawing.Size(320, 24)
        Me.ReadFileGeral.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Shape Column"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkOverLand)
        Me.TabPage2.Controls.Add(Me.OutputFileManning)
        Me.TabPage2.Controls.Add(Me.ValDefaultManning)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(336, 278)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Overland Manning"
        '
        'chkOverLand
        '
        Me.chkOverLand.Location = New System.Drawing.Point(8, 8)
        Me.chkOverLand.Name = "chkOverLand"
        Me.chkOverLand.Size = New System.Drawing.Size(168, 24)
        Me.chkOverLand.TabIndex = 37
        Me.chkOverLand.Text = "Create Overland Mannings"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkImper)
        Me.TabPage3.Controls.Add(Me.OutputFileImper)
        Me.TabPage3.Controls.Add(Me.ValDefaultImper)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(336, 278)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Imperviousness"
        '
        'chkImper
        '
        Me.chkImper.Location = New System.Drawing.Point(8, 8)
        Me.chkImper.Name = "chkImper"
        Me.chkImper.Size = New System.Drawing.Size(168, 24)
        Me.chkImper.TabIndex = 40
        Me.chkImper.Text = "Create Imperviousness"
        '
        'OutputFileImper
        '
        Me.OutputFileImper.Enabled = False
        Me.OutputFileImper.File = "Imperviousness"
        Me.OutputFileImper.FileFilter = "Grid Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        Me.OutputFileImper.FileID = "Output file"
        Me.OutputFileImper.Location = New System.Drawing.Point(8, 80)
        Me.OutputFileImper.Name = "OutputFileImper"
        Me.OutputFileImper.NewFile = True
        Me.OutputFileImper.NewFileDefaultName = ""
        Me.OutputFileImper.Size = New System.Drawing.Size(320, 24)
        Me.OutputFileImper.TabIndex = 38
        '
        'ValDefaultImper
        '
        Me.ValDefaultImper.Enabled = False
        Me.ValDefaultImper.LabelText = "Default Value"
        Me.ValDefaultImper.Location = New System.Drawing.Point(168, 48)
        Me.ValDefaultImper.Name = "ValDefaultImper"
        Me.ValDefaultImper.Size = New System.Drawing.Size(160, 24)
        Me.ValDefaultImper.TabIndex = 39
        Me.ValDefaultImper.Value = 0.0!
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 392)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(344, 8)
        Me.ProgressBar1.TabIndex = 38
        '
        'BasinDataFromCorine
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(362, 472)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LabelProgress)
        Me.Controls.Add(Me.btnRun)
        Me.Name = "BasinDataFromCorine"
        Me.Text = "Corine Land Cover"
        Me.Controls.SetChildIndex(Me.btnRun, 0)
        Me.Controls.SetChildIndex(Me.LabelProgress, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.ProgressBar1, 0)
        Me.GroupBoxGridData.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
