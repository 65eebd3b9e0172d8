Partial Class ShapeToGridData
    Friend WithEvents GroupBoxGridData As System.Windows.Forms.GroupBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkListShapes As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListGrids As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents ComboBoxShapeColumns As System.Windows.Forms.ComboBox
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColShape As System.Data.DataColumn
    Friend WithEvents DataColValue As System.Data.DataColumn
    Friend WithEvents OutputFile As PelleDex.ReadFile
    Friend WithEvents ValDefaultValue As PelleDex.ReadValue
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Dim components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ShapeToGridData))
        Me.GroupBoxGridData = New System.Windows.Forms.GroupBox()
        Me.chkListShapes = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.LabelProgress = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkListGrids = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ComboBoxShapeColumns = New System.Windows.Forms.ComboBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColShape = New System.Data.DataColumn()
        Me.DataColValue = New System.Data.DataColumn()
        Me.DataSet1 = New System.Data.DataSet()
        Me.OutputFile = New PelleDex.ReadFile()
        Me.ValDefaultValue = New PelleDex.ReadValue()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBoxGridData.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxGridData
        '
        Me.GroupBoxGridData.Controls.Add(Me.chkListShapes)
        Me.GroupBoxGridData.Location = New System.Drawing.Point(8, 48)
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
        Me.chkListShapes.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(16, 256)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.TabIndex = 26
        Me.btnRun.Text = "Run..."
        '
        'LabelProgress
        '
        Me.LabelProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelProgress.Location = New System.Drawing.Point(104, 256)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(216, 23)
        Me.LabelProgress.TabIndex = 25
        Me.LabelProgress.Text = "Status"
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkListGrids)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 152)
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
        Me.chkListGrids.View = System.Windows.Forms.View.List
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'ComboBoxShapeColumns
        '
        Me.ComboBoxShapeColumns.Location = New System.Drawing.Point(336, 64)
        Me.ComboBoxShapeColumns.Name = "ComboBoxShapeColumns"
        Me.ComboBoxShapeColumns.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxShapeColumns.TabIndex = 28
        Me.ComboBoxShapeColumns.Text = "ComboBox1"
        '
        'DataGrid1
        '
        Me.DataGrid1.CaptionText = "Lookup Table"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.DataSource = Me.DataTable1
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(336, 96)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.PreferredColumnWidth = 100
        Me.DataGrid1.Size = New System.Drawing.Size(320, 152)
        Me.DataGrid1.TabIndex = 29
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
        'OutputFile
        '
        Me.OutputFile.File = ""
        Me.OutputFile.FileFilter = "Grid Data Files(*.dat)|*.dat|All Files(*.*)|*.*"
        Me.OutputFile.FileID = "Output file"
        Me.OutputFile.Location = New System.Drawing.Point(336, 288)
        Me.OutputFile.Name = "OutputFile"
        Me.OutputFile.NewFile = True
        Me.OutputFile.NewFileDefaultName = ""
        Me.OutputFile.Size = New System.Drawing.Size(320, 24)
        Me.OutputFile.TabIndex = 30
        '
        'ValDefaultValue
        '
        Me.ValDefaultValue.LabelText = "Default Value"
        Me.ValDefaultValue.Location = New System.Drawing.Point(496, 64)
        Me.ValDefaultValue.Name = "ValDefaultValue"
        Me.ValDefaultValue.Size = New System.Drawing.Size(160, 24)
        Me.ValDefaultValue.TabIndex = 36
        Me.ValDefaultValue.Value = -99.0!
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(576, 256)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.TabIndex = 37
        Me.btnLoad.Text = "Load..."
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(496, 256)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 38
        Me.btnSave.Text = "Save..."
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
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'ShapeToGridData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(666, 352)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.ValDefaultValue)
        Me.Controls.Add(Me.OutputFile)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.ComboBoxShapeColumns)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxGridData)
        Me.Controls.Add(Me.LabelProgress)
        Me.Controls.Add(Me.btnRun)
        Me.Name = "ShapeToGridData"
        Me.Text = "Shape To Grid Data"
        Me.Controls.SetChildIndex(Me.btnRun, 0)
        Me.Controls.SetChildIndex(Me.LabelProgress, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxGridData, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxShapeColumns, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.OutputFile, 0)
        Me.Controls.SetChildIndex(Me.ValDefaultValue, 0)
        Me.Controls.SetChildIndex(Me.btnLoad, 0)
        Me.Controls.SetChildIndex(Me.btnSave, 0)
        Me.GroupBoxGridData.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
