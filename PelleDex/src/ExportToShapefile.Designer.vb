Partial Class ExportToShapefile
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

    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents GroupXYZ As System.Windows.Forms.GroupBox
    Friend WithEvents chkListXYZ As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListPolygon As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListDrainageNetwork As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListLines As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ExportToShapefile))
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupXYZ = New System.Windows.Forms.GroupBox
        Me.chkListXYZ = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkListPolygon = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkListDrainageNetwork = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.lblProgress = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkListLines = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.GroupXYZ.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupXYZ
        '
        Me.GroupXYZ.Controls.Add(Me.chkListXYZ)
        Me.GroupXYZ.Location = New System.Drawing.Point(16, 48)
        Me.GroupXYZ.Name = "GroupXYZ"
        Me.GroupXYZ.Size = New System.Drawing.Size(352, 88)
        Me.GroupXYZ.TabIndex = 23
        Me.GroupXYZ.TabStop = False
        Me.GroupXYZ.Text = "XYZ Data"
        '
        'chkListXYZ
        '
        Me.chkListXYZ.AllowDrop = True
        Me.chkListXYZ.CheckBoxes = True
        Me.chkListXYZ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.chkListXYZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListXYZ.FullRowSelect = True
        Me.chkListXYZ.GridLines = True
        Me.chkListXYZ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListXYZ.HideSelection = False
        Me.chkListXYZ.Location = New System.Drawing.Point(8, 16)
        Me.chkListXYZ.Name = "chkListXYZ"
        Me.chkListXYZ.Size = New System.Drawing.Size(336, 60)
        Me.chkListXYZ.SmallImageList = Me.ImageListDisplay
        Me.chkListXYZ.TabIndex = 25
        Me.chkListXYZ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 600
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkListPolygon)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 88)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Polygon Data"
        '
        'chkListPolygon
        '
        Me.chkListPolygon.AllowDrop = True
        Me.chkListPolygon.CheckBoxes = True
        Me.chkListPolygon.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.chkListPolygon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListPolygon.FullRowSelect = True
        Me.chkListPolygon.GridLines = True
        Me.chkListPolygon.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListPolygon.HideSelection = False
        Me.chkListPolygon.Location = New System.Drawing.Point(8, 16)
        Me.chkListPolygon.Name = "chkListPolygon"
        Me.chkListPolygon.Size = New System.Drawing.Size(336, 60)
        Me.chkListPolygon.SmallImageList = Me.ImageListDisplay
        Me.chkListPolygon.TabIndex = 25
        Me.chkListPolygon.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkListDrainageNetwork)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 240)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(352, 88)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Drainage Network Data"
        '
        'chkListDrainageNetwork
        '
        Me.chkListDrainageNetwork.AllowDrop = True
        Me.chkListDrainageNetwork.CheckBoxes = True
        Me.chkListDrainageNetwork.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.chkListDrainageNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListDrainageNetwork.FullRowSelect = True
        Me.chkListDrainageNetwork.GridLines = True
        Me.chkListDrainageNetwork.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListDrainageNetwork.HideSelection = False
        Me.chkListDrainageNetwork.Location = New System.Drawing.Point(8, 16)
        Me.chkListDrainageNetwork.Name = "chkListDrainageNetwork"
        Me.chkListDrainageNetwork.Size = New System.Drawing.Size(336, 60)
        Me.chkListDrainageNetwork.SmallImageList = Me.ImageListDisplay
        Me.chkListDrainageNetwork.TabIndex = 25
        Me.chkListDrainageNetwork.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'lblProgress
        '
        Me.lblProgress.Location = New System.Drawing.Point(16, 416)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(336, 20)
        Me.lblProgress.TabIndex = 28
        Me.lblProgress.Text = "Select Files to Export and Press OK..."
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkListLines)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 336)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 72)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "LineFiles"
        '
        'chkListLines
        '
        Me.chkListLines.AllowDrop = True
        Me.chkListLines.CheckBoxes = True
        Me.chkListLines.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.chkListLines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListLines.FullRowSelect = True
        Me.chkListLines.GridLines = True
        Me.chkListLines.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListLines.HideSelection = False
        Me.chkListLines.Location = New System.Drawing.Point(8, 16)
        Me.chkListLines.Name = "chkListLines"
        Me.chkListLines.Size = New System.Drawing.Size(336, 48)
        Me.chkListLines.SmallImageList = Me.ImageListDisplay
        Me.chkListLines.TabIndex = 25
        Me.chkListLines.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 600
        '
        'ExportToShapefile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 472)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupXYZ)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ExportToShapefile"
        Me.Text = "Export To Shapefile"
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupXYZ, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.lblProgress, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.GroupXYZ.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
