Partial Public Class ShapeToXYZ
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBoxGridData As System.Windows.Forms.GroupBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkListShapes As System.Windows.Forms.ListView
    Friend WithEvents ComboBoxShapeColumns As System.Windows.Forms.ComboBox
    Friend WithEvents OutputFile As PelleDex.ReadFile
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxShapeColumnsText As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ShapeToXYZ))
        Me.GroupBoxGridData = New System.Windows.Forms.GroupBox
        Me.chkListShapes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRun = New System.Windows.Forms.Button
        Me.LabelProgress = New System.Windows.Forms.Label
        Me.ComboBoxShapeColumns = New System.Windows.Forms.ComboBox
        Me.OutputFile = New PelleDex.ReadFile
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxShapeColumnsText = New System.Windows.Forms.ComboBox
        Me.GroupBoxGridData.SuspendLayout()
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
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(16, 152)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.TabIndex = 26
        Me.btnRun.Text = "Run..."
        '
        'LabelProgress
        '
        Me.LabelProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelProgress.Location = New System.Drawing.Point(104, 152)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(216, 23)
        Me.LabelProgress.TabIndex = 25
        Me.LabelProgress.Text = "Status"
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxShapeColumns
        '
        Me.ComboBoxShapeColumns.Location = New System.Drawing.Point(528, 64)
        Me.ComboBoxShapeColumns.Name = "ComboBoxShapeColumns"
        Me.ComboBoxShapeColumns.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxShapeColumns.TabIndex = 28
        Me.ComboBoxShapeColumns.Text = "ComboBox1"
        '
        'OutputFile
        '
        Me.OutputFile.File = ""
        Me.OutputFile.FileFilter = "XYZFiles (*.xyz)|*.xyz|All Files(*.*)|*.*"
        Me.OutputFile.FileID = "Output file"
        Me.OutputFile.Location = New System.Drawing.Point(336, 152)
        Me.OutputFile.Name = "OutputFile"
        Me.OutputFile.NewFile = True
        Me.OutputFile.NewFileDefaultName = ""
        Me.OutputFile.Size = New System.Drawing.Size(320, 24)
        Me.OutputFile.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(416, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Z Column"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(416, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Text Column"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxShapeColumnsText
        '
        Me.ComboBoxShapeColumnsText.Location = New System.Drawing.Point(528, 96)
        Me.ComboBoxShapeColumnsText.Name = "ComboBoxShapeColumnsText"
        Me.ComboBoxShapeColumnsText.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxShapeColumnsText.TabIndex = 32
        Me.ComboBoxShapeColumnsText.Text = "ComboBox1"
        '
        'ShapeToXYZ
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(666, 224)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxShapeColumnsText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.OutputFile)
        Me.Controls.Add(Me.ComboBoxShapeColumns)
        Me.Controls.Add(Me.GroupBoxGridData)
        Me.Controls.Add(Me.LabelProgress)
        Me.Controls.Add(Me.btnRun)
        Me.Name = "ShapeToXYZ"
        Me.Text = "Shape To XYZ"
        Me.Controls.SetChildIndex(Me.btnRun, 0)
        Me.Controls.SetChildIndex(Me.LabelProgress, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxGridData, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxShapeColumns, 0)
        Me.Controls.SetChildIndex(Me.OutputFile, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.ComboBoxShapeColumnsText, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.GroupBoxGridData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
