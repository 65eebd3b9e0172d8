<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CreateDischargeLocations
    Inherits GISBaseForm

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
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkOpenFile As System.Windows.Forms.CheckBox
    Friend WithEvents Locations As PelleDex.ReadFile
    Friend WithEvents GroupXYZFiles As System.Windows.Forms.GroupBox
    Friend WithEvents chkXYZFiles As System.Windows.Forms.ListView
    Friend WithEvents GroupDNTFiles As System.Windows.Forms.GroupBox
    Friend WithEvents chkDNTFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents ValFlowColumn As PelleDex.ReadValue
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CreateDischargeLocations))
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.chkOpenFile = New System.Windows.Forms.CheckBox()
        Me.Locations = New PelleDex.ReadFile()
        Me.GroupXYZFiles = New System.Windows.Forms.GroupBox()
        Me.chkXYZFiles = New System.Windows.Forms.ListView()
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupDNTFiles = New System.Windows.Forms.GroupBox()
        Me.chkDNTFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ValFlowColumn = New PelleDex.ReadValue()
        Me.GroupXYZFiles.SuspendLayout()
        Me.GroupDNTFiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'chkOpenFile
        '
        Me.chkOpenFile.Checked = True
        Me.chkOpenFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpenFile.Location = New System.Drawing.Point(16, 344)
        Me.chkOpenFile.Name = "chkOpenFile"
        Me.chkOpenFile.Size = New System.Drawing.Size(168, 32)
        Me.chkOpenFile.TabIndex = 22
        Me.chkOpenFile.Text = "Open file after being created"
        '
        'Locations
        '
        Me.Locations.File = ""
        Me.Locations.FileFilter = "Data files(*.dat)|*.dat|All files(*.*)|*.*"
        Me.Locations.FileID = "MOHID Discharges File"
        Me.Locations.Location = New System.Drawing.Point(16, 216)
        Me.Locations.Name = "Locations"
        Me.Locations.NewFile = True
        Me.Locations.NewFileDefaultName = "DischargeLocation"
        Me.Locations.Size = New System.Drawing.Size(376, 24)
        Me.Locations.TabIndex = 21
        '
        'GroupXYZFiles
        '
        Me.GroupXYZFiles.Controls.Add(Me.chkXYZFiles)
        Me.GroupXYZFiles.Location = New System.Drawing.Point(8, 128)
        Me.GroupXYZFiles.Name = "GroupXYZFiles"
        Me.GroupXYZFiles.Size = New System.Drawing.Size(384, 80)
        Me.GroupXYZFiles.TabIndex = 20
        Me.GroupXYZFiles.TabStop = False
        Me.GroupXYZFiles.Text = "XYZ Files"
        '
        'chkXYZFiles
        '
        Me.chkXYZFiles.AllowDrop = True
        Me.chkXYZFiles.CheckBoxes = True
        Me.chkXYZFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.chkXYZFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkXYZFiles.FullRowSelect = True
        Me.chkXYZFiles.GridLines = True
        Me.chkXYZFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkXYZFiles.HideSelection = False
        Me.chkXYZFiles.Location = New System.Drawing.Point(11, 16)
        Me.chkXYZFiles.Name = "chkXYZFiles"
        Me.chkXYZFiles.Size = New System.Drawing.Size(365, 56)
        Me.chkXYZFiles.SmallImageList = Me.ImageListDisplay
        Me.chkXYZFiles.TabIndex = 23
        Me.chkXYZFiles.View = System.Windows.Forms.View.Details
        '
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupDNTFiles
        '
        Me.GroupDNTFiles.Controls.Add(Me.chkDNTFiles)
        Me.GroupDNTFiles.Location = New System.Drawing.Point(8, 48)
        Me.GroupDNTFiles.Name = "GroupDNTFiles"
        Me.GroupDNTFiles.Size = New System.Drawing.Size(384, 80)
        Me.GroupDNTFiles.TabIndex = 19
        Me.GroupDNTFiles.TabStop = False
        Me.GroupDNTFiles.Text = "Drainage Network"
        '
        'chkDNTFiles
        '
        Me.chkDNTFiles.AllowDrop = True
        Me.chkDNTFiles.CheckBoxes = True
        Me.chkDNTFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.chkDNTFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDNTFiles.FullRowSelect = True
        Me.chkDNTFiles.GridLines = True
        Me.chkDNTFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkDNTFiles.HideSelection = False
        Me.chkDNTFiles.Location = New System.Drawing.Point(11, 16)
        Me.chkDNTFiles.Name = "chkDNTFiles"
        Me.chkDNTFiles.Size = New System.Drawing.Size(365, 56)
        Me.chkDNTFiles.SmallImageList = Me.ImageListDisplay
        Me.chkDNTFiles.TabIndex = 22
        Me.chkDNTFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'ValFlowColumn
        '
        Me.ValFlowColumn.LabelText = "Flow Column (SWAT file)"
        Me.ValFlowColumn.Location = New System.Drawing.Point(16, 248)
        Me.ValFlowColumn.Name = "ValFlowColumn"
        Me.ValFlowColumn.Size = New System.Drawing.Size(304, 24)
        Me.ValFlowColumn.TabIndex = 32
        Me.ValFlowColumn.Value = 8.0!
        '
        'CreateDischargeLocations
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 432)
        Me.Controls.Add(Me.ValFlowColumn)
        Me.Controls.Add(Me.chkOpenFile)
        Me.Controls.Add(Me.Locations)
        Me.Controls.Add(Me.GroupXYZFiles)
        Me.Controls.Add(Me.GroupDNTFiles)
        Me.Name = "CreateDischargeLocations"
        Me.Text = "Create Discharge Locations"
        Me.Controls.SetChildIndex(Me.GroupDNTFiles, 0)
        Me.Controls.SetChildIndex(Me.GroupXYZFiles, 0)
        Me.Controls.SetChildIndex(Me.Locations, 0)
        Me.Controls.SetChildIndex(Me.chkOpenFile, 0)
        Me.Controls.SetChildIndex(Me.ValFlowColumn, 0)
        Me.GroupXYZFiles.ResumeLayout(False)
        Me.GroupDNTFiles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
