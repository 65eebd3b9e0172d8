<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateRiverProfile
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

    Friend WithEvents GroupDNTFiles As System.Windows.Forms.GroupBox
    Friend WithEvents chkDNTFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Locations As PelleDex.ReadFile
    Friend WithEvents ValStartReach As PelleDex.ReadValue
    Friend WithEvents ValEndReach As PelleDex.ReadValue
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioAcc As System.Windows.Forms.RadioButton
    Friend WithEvents RadioZ As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupDNTFiles = New System.Windows.Forms.GroupBox
        Me.chkDNTFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Locations = New PelleDex.ReadFile
        Me.ValStartReach = New PelleDex.ReadValue
        Me.ValEndReach = New PelleDex.ReadValue
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioAcc = New System.Windows.Forms.RadioButton
        Me.RadioZ = New System.Windows.Forms.RadioButton
        Me.GroupDNTFiles.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupDNTFiles
        '
        Me.GroupDNTFiles.Controls.Add(Me.chkDNTFiles)
        Me.GroupDNTFiles.Location = New System.Drawing.Point(8, 48)
        Me.GroupDNTFiles.Name = "GroupDNTFiles"
        Me.GroupDNTFiles.Size = New System.Drawing.Size(352, 80)
        Me.GroupDNTFiles.TabIndex = 14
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
        Me.chkDNTFiles.Size = New System.Drawing.Size(328, 56)
        Me.chkDNTFiles.TabIndex = 22
        Me.chkDNTFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'Locations
        '
        Me.Locations.File = ""
        Me.Locations.FileFilter = "Line files (*.lin)|*.lin|All files(*.*)|*.*"
        Me.Locations.FileID = "River Profile"
        Me.Locations.Location = New System.Drawing.Point(16, 224)
        Me.Locations.Name = "Locations"
        Me.Locations.NewFile = True
        Me.Locations.NewFileDefaultName = "River Profile"
        Me.Locations.Size = New System.Drawing.Size(344, 24)
        Me.Locations.TabIndex = 16
        '
        'ValStartReach
        '
        Me.ValStartReach.LabelText = "Start Reach ID"
        Me.ValStartReach.Location = New System.Drawing.Point(184, 16)
        Me.ValStartReach.Name = "ValStartReach"
        Me.ValStartReach.Size = New System.Drawing.Size(160, 24)
        Me.ValStartReach.TabIndex = 18
        Me.ValStartReach.Value = 0
        '
        'ValEndReach
        '
        Me.ValEndReach.LabelText = "End Reach ID"
        Me.ValEndReach.Location = New System.Drawing.Point(184, 40)
        Me.ValEndReach.Name = "ValEndReach"
        Me.ValEndReach.Size = New System.Drawing.Size(160, 24)
        Me.ValEndReach.TabIndex = 19
        Me.ValEndReach.Value = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioZ)
        Me.GroupBox1.Controls.Add(Me.RadioAcc)
        Me.GroupBox1.Controls.Add(Me.ValStartReach)
        Me.GroupBox1.Controls.Add(Me.ValEndReach)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 80)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'RadioAcc
        '
        Me.RadioAcc.Checked = True
        Me.RadioAcc.Location = New System.Drawing.Point(16, 16)
        Me.RadioAcc.Name = "RadioAcc"
        Me.RadioAcc.TabIndex = 20
        Me.RadioAcc.TabStop = True
        Me.RadioAcc.Text = "Acc. Distance"
        '
        'RadioZ
        '
        Me.RadioZ.Location = New System.Drawing.Point(16, 40)
        Me.RadioZ.Name = "RadioZ"
        Me.RadioZ.TabIndex = 21
        Me.RadioZ.Text = "Topography "
        '
        'CreateRiverProfile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(370, 296)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Locations)
        Me.Controls.Add(Me.GroupDNTFiles)
        Me.Name = "CreateRiverProfile"
        Me.Text = "Create River Profile"
        Me.Controls.SetChildIndex(Me.GroupDNTFiles, 0)
        Me.Controls.SetChildIndex(Me.Locations, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.GroupDNTFiles.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
