Partial Public Class RefineGrid
    Inherits GISBaseForm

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents GroupGrids As System.Windows.Forms.GroupBox
    Friend WithEvents FactorI As System.Windows.Forms.NumericUpDown
    Friend WithEvents FactorJ As System.Windows.Forms.NumericUpDown
    Friend WithEvents NewGrid As PelleDex.ReadFile
    Friend WithEvents GridList As System.Windows.Forms.ListView
    Friend WithEvents LabelFactorJ As System.Windows.Forms.Label
    Friend WithEvents LabelFactorI As System.Windows.Forms.Label
    Friend WithEvents LabelLowerLeftJ As System.Windows.Forms.Label
    Friend WithEvents GroupLowerLeftPoint As System.Windows.Forms.GroupBox
    Friend WithEvents LabelLowerLeftI As System.Windows.Forms.Label
    Friend WithEvents LowerLeftI As System.Windows.Forms.NumericUpDown
    Friend WithEvents LowerLeftJ As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupUpperRightCell As System.Windows.Forms.GroupBox
    Friend WithEvents UpperRightJ As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpperRightI As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageListIcons As System.Windows.Forms.ImageList

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RefineGrid))
        Me.GridList = New System.Windows.Forms.ListView
        Me.GroupGrids = New System.Windows.Forms.GroupBox
        Me.FactorI = New System.Windows.Forms.NumericUpDown
        Me.FactorJ = New System.Windows.Forms.NumericUpDown
        Me.LabelFactorJ = New System.Windows.Forms.Label
        Me.LabelFactorI = New System.Windows.Forms.Label
        Me.NewGrid = New PelleDex.ReadFile
        Me.LabelLowerLeftJ = New System.Windows.Forms.Label
        Me.GroupLowerLeftPoint = New System.Windows.Forms.GroupBox
        Me.LowerLeftJ = New System.Windows.Forms.NumericUpDown
        Me.LowerLeftI = New System.Windows.Forms.NumericUpDown
        Me.LabelLowerLeftI = New System.Windows.Forms.Label
        Me.GroupUpperRightCell = New System.Windows.Forms.GroupBox
        Me.UpperRightJ = New System.Windows.Forms.NumericUpDown
        Me.UpperRightI = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ImageListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupGrids.SuspendLayout()
        CType(Me.FactorI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FactorJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupLowerLeftPoint.SuspendLayout()
        CType(Me.LowerLeftJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowerLeftI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupUpperRightCell.SuspendLayout()
        CType(Me.UpperRightJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpperRightI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridList
        '
        Me.GridList.CheckBoxes = True
        Me.GridList.Location = New System.Drawing.Point(8, 16)
        Me.GridList.Name = "GridList"
        Me.GridList.Size = New System.Drawing.Size(312, 97)
        Me.GridList.SmallImageList = Me.ImageListIcons
        Me.GridList.TabIndex = 0
        Me.GridList.View = System.Windows.Forms.View.List
        '
        'GroupGrids
        '
        Me.GroupGrids.Controls.Add(Me.GridList)
        Me.GroupGrids.Location = New System.Drawing.Point(8, 48)
        Me.GroupGrids.Name = "GroupGrids"
        Me.GroupGrids.Size = New System.Drawing.Size(328, 120)
        Me.GroupGrids.TabIndex = 1
        Me.GroupGrids.TabStop = False
        Me.GroupGrids.Text = "AvailableGrids"
        '
        'FactorI
        '
        Me.FactorI.Location = New System.Drawing.Point(120, 248)
        Me.FactorI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FactorI.Name = "FactorI"
        Me.FactorI.Size = New System.Drawing.Size(40, 20)
        Me.FactorI.TabIndex = 4
        Me.FactorI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FactorJ
        '
        Me.FactorJ.Location = New System.Drawing.Point(288, 248)
        Me.FactorJ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FactorJ.Name = "FactorJ"
        Me.FactorJ.Size = New System.Drawing.Size(40, 20)
        Me.FactorJ.TabIndex = 5
        Me.FactorJ.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelFactorJ
        '
        Me.LabelFactorJ.Location = New System.Drawing.Point(176, 248)
        Me.LabelFactorJ.Name = "LabelFactorJ"
        Me.LabelFactorJ.Size = New System.Drawing.Size(120, 23)
        Me.LabelFactorJ.TabIndex = 6
        Me.LabelFactorJ.Text = "Factor J (XX direction)"
        '
        'LabelFactorI
        '
        Me.LabelFactorI.Location = New System.Drawing.Point(8, 248)
        Me.LabelFactorI.Name = "LabelFactorI"
        Me.LabelFactorI.Size = New System.Drawing.Size(120, 23)
        Me.LabelFactorI.TabIndex = 7
        Me.LabelFactorI.Text = "Factor I (YY direction)"
        '
        'NewGrid
        '
        Me.NewGrid.File = ""
        Me.NewGrid.FileFilter = "Grid files(*.grd)|*.grd|All files(*.*)|*.*"
        Me.NewGrid.FileID = "New grid file"
        Me.NewGrid.Location = New System.Drawing.Point(8, 280)
        Me.NewGrid.Name = "NewGrid"
        Me.NewGrid.NewFile = True
        Me.NewGrid.NewFileDefaultName = "NewRefinedGrid"
        Me.NewGrid.Size = New System.Drawing.Size(336, 32)
        Me.NewGrid.TabIndex = 8
        '
        'LabelLowerLeftJ
        '
        Me.LabelLowerLeftJ.Location = New System.Drawing.Point(80, 24)
        Me.LabelLowerLeftJ.Name = "LabelLowerLeftJ"
        Me.LabelLowerLeftJ.Size = New System.Drawing.Size(24, 23)
        Me.LabelLowerLeftJ.TabIndex = 10
        Me.LabelLowerLeftJ.Text = "J = "
        '
        'GroupLowerLeftPoint
        '
        Me.GroupLowerLeftPoint.Controls.Add(Me.LowerLeftJ)
        Me.GroupLowerLeftPoint.Controls.Add(Me.LowerLeftI)
        Me.GroupLowerLeftPoint.Controls.Add(Me.LabelLowerLeftI)
        Me.GroupLowerLeftPoint.Controls.Add(Me.LabelLowerLeftJ)
        Me.GroupLowerLeftPoint.Location = New System.Drawing.Point(8, 176)
        Me.GroupLowerLeftPoint.Name = "GroupLowerLeftPoint"
        Me.GroupLowerLeftPoint.Size = New System.Drawing.Size(160, 56)
        Me.GroupLowerLeftPoint.TabIndex = 11
        Me.GroupLowerLeftPoint.TabStop = False
        Me.GroupLowerLeftPoint.Text = "Lower Left Cell"
        '
        'LowerLeftJ
        '
        Me.LowerLeftJ.Location = New System.Drawing.Point(104, 24)
        Me.LowerLeftJ.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.LowerLeftJ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowerLeftJ.Name = "LowerLeftJ"
        Me.LowerLeftJ.Size = New System.Drawing.Size(40, 20)
        Me.LowerLeftJ.TabIndex = 12
        Me.LowerLeftJ.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LowerLeftI
        '
        Me.LowerLeftI.Location = New System.Drawing.Point(32, 24)
        Me.LowerLeftI.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.LowerLeftI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowerLeftI.Name = "LowerLeftI"
        Me.LowerLeftI.Size = New System.Drawing.Size(40, 20)
        Me.LowerLeftI.TabIndex = 11
        Me.LowerLeftI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelLowerLeftI
        '
        Me.LabelLowerLeftI.Location = New System.Drawing.Point(8, 24)
        Me.LabelLowerLeftI.Name = "LabelLowerLeftI"
        Me.LabelLowerLeftI.Size = New System.Drawing.Size(24, 23)
        Me.LabelLowerLeftI.TabIndex = 9
        Me.LabelLowerLeftI.Text = "I = "
        '
        'GroupUpperRightCell
        '
        Me.GroupUpperRightCell.Controls.Add(Me.UpperRightJ)
        Me.GroupUpperRightCell.Controls.Add(Me.UpperRightI)
        Me.GroupUpperRightCell.Controls.Add(Me.Label1)
        Me.GroupUpperRightCell.Controls.Add(Me.Label2)
        Me.GroupUpperRightCell.Location = New System.Drawing.Point(176, 176)
        Me.GroupUpperRightCell.Name = "GroupUpperRightCell"
        Me.GroupUpperRightCell.Size = New System.Drawing.Size(160, 56)
        Me.GroupUpperRightCell.TabIndex = 12
        Me.GroupUpperRightCell.TabStop = False
        Me.GroupUpperRightCell.Text = "Upper Right Cell"
        '
        'UpperRightJ
        '
        Me.UpperRightJ.Location = New System.Drawing.Point(104, 24)
        Me.UpperRightJ.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.UpperRightJ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpperRightJ.Name = "UpperRightJ"
        Me.UpperRightJ.Size = New System.Drawing.Size(40, 20)
        Me.UpperRightJ.TabIndex = 12
        Me.UpperRightJ.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpperRightI
        '
        Me.UpperRightI.Location = New System.Drawing.Point(32, 24)
        Me.UpperRightI.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.UpperRightI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpperRightI.Name = "UpperRightI"
        Me.UpperRightI.Size = New System.Drawing.Size(40, 20)
        Me.UpperRightI.TabIndex = 11
        Me.UpperRightI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "I = "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(80, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "J = "
        '
        'ImageListIcons
        '
        Me.ImageListIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListIcons.ImageStream = CType(resources.GetObject("ImageListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'RefineGrid
        '
        Me.AcceptButton = Nothing
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(346, 352)
        Me.Controls.Add(Me.GroupUpperRightCell)
        Me.Controls.Add(Me.GroupLowerLeftPoint)
        Me.Controls.Add(Me.FactorJ)
        Me.Controls.Add(Me.FactorI)
        Me.Controls.Add(Me.NewGrid)
        Me.Controls.Add(Me.LabelFactorI)
        Me.Controls.Add(Me.LabelFactorJ)
        Me.Controls.Add(Me.GroupGrids)
        Me.Name = "RefineGrid"
        Me.Text = "Refine Grid"
        Me.Controls.SetChildIndex(Me.GroupGrids, 0)
        Me.Controls.SetChildIndex(Me.LabelFactorJ, 0)
        Me.Controls.SetChildIndex(Me.LabelFactorI, 0)
        Me.Controls.SetChildIndex(Me.NewGrid, 0)
        Me.Controls.SetChildIndex(Me.FactorI, 0)
        Me.Controls.SetChildIndex(Me.FactorJ, 0)
        Me.Controls.SetChildIndex(Me.GroupLowerLeftPoint, 0)
        Me.Controls.SetChildIndex(Me.GroupUpperRightCell, 0)
        Me.GroupGrids.ResumeLayout(False)
        CType(Me.FactorI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FactorJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupLowerLeftPoint.ResumeLayout(False)
        CType(Me.LowerLeftJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowerLeftI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupUpperRightCell.ResumeLayout(False)
        CType(Me.UpperRightJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpperRightI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
