<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemoveDepressions
    Inherits PelleDex.GISTools

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ReadFile1 As PelleDex.ReadFile
    Friend WithEvents ReadValue1 As PelleDex.ReadValue
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RemoveDepressions))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckedListBox1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ReadValue1 = New PelleDex.ReadValue()
        Me.ReadFile1 = New PelleDex.ReadFile()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckedListBox1})
        Me.GroupBox1.Location = New System.Drawing.Point(328, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 168)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Topographic Data"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.AllowDrop = True
        Me.CheckedListBox1.CheckBoxes = True
        Me.CheckedListBox1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.CheckedListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.FullRowSelect = True
        Me.CheckedListBox1.GridLines = True
        Me.CheckedListBox1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.CheckedListBox1.HideSelection = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(12, 16)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(336, 144)
        Me.CheckedListBox1.SmallImageList = Me.ImageListDisplay
        Me.CheckedListBox1.TabIndex = 24
        Me.CheckedListBox1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'ImageListDisplay
        '
        Me.ImageListDisplay.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ReadValue1, Me.ReadFile1})
        Me.GroupBox3.Location = New System.Drawing.Point(328, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 80)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Output"
        '
        'ReadValue1
        '
        Me.ReadValue1.LabelText = "Slope in Depressions"
        Me.ReadValue1.Location = New System.Drawing.Point(128, 16)
        Me.ReadValue1.Name = "ReadValue1"
        Me.ReadValue1.Size = New System.Drawing.Size(216, 24)
        Me.ReadValue1.TabIndex = 1
        Me.ReadValue1.Value = 0.0001!
        '
        'ReadFile1
        '
        Me.ReadFile1.File = ""
        Me.ReadFile1.FileFilter = "Grid Data Files|*.dat|All Files|*.*"
        Me.ReadFile1.FileID = "New Topography"
        Me.ReadFile1.Location = New System.Drawing.Point(8, 48)
        Me.ReadFile1.Name = "ReadFile1"
        Me.ReadFile1.NewFile = True
        Me.ReadFile1.NewFileDefaultName = ""
        Me.ReadFile1.Size = New System.Drawing.Size(344, 24)
        Me.ReadFile1.TabIndex = 0
        '
        'RemoveDepressions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(698, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox3, Me.GroupBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RemoveDepressions"
        Me.Text = "Remove Depressions"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
