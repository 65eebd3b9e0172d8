Partial Public Class xyzToRiverProfile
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

    Friend WithEvents GroupXYZFiles As System.Windows.Forms.GroupBox
    Friend WithEvents chkXYZFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Locations As PelleDex.ReadFile
    Friend WithEvents btnGo As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupXYZFiles = New System.Windows.Forms.GroupBox
        Me.chkXYZFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Locations = New PelleDex.ReadFile
        Me.btnGo = New System.Windows.Forms.Button
        Me.GroupXYZFiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupXYZFiles
        '
        Me.GroupXYZFiles.Controls.Add(Me.chkXYZFiles)
        Me.GroupXYZFiles.Location = New System.Drawing.Point(6, 48)
        Me.GroupXYZFiles.Name = "GroupXYZFiles"
        Me.GroupXYZFiles.Size = New System.Drawing.Size(344, 176)
        Me.GroupXYZFiles.TabIndex = 13
        Me.GroupXYZFiles.TabStop = False
        Me.GroupXYZFiles.Text = "XYZ points files"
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
        Me.chkXYZFiles.Location = New System.Drawing.Point(8, 16)
        Me.chkXYZFiles.Name = "chkXYZFiles"
        Me.chkXYZFiles.Size = New System.Drawing.Size(328, 152)
        Me.chkXYZFiles.TabIndex = 22
        Me.chkXYZFiles.View = System.Windows.Forms.View.List
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'Locations
        '
        Me.Locations.File = ""
        Me.Locations.FileFilter = "Data files(*.rcs)|*.rcs|All files(*.*)|*.*"
        Me.Locations.FileID = "Location file"
        Me.Locations.Location = New System.Drawing.Point(8, 240)
        Me.Locations.Name = "Locations"
        Me.Locations.NewFile = True
        Me.Locations.NewFileDefaultName = "RiverProfile"
        Me.Locations.Size = New System.Drawing.Size(336, 24)
        Me.Locations.TabIndex = 14
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(264, 288)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.TabIndex = 15
        Me.btnGo.Text = "Convert"
        '
        'xyzToRiverProfile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 360)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.Locations)
        Me.Controls.Add(Me.GroupXYZFiles)
        Me.Name = "xyzToRiverProfile"
        Me.Controls.SetChildIndex(Me.GroupXYZFiles, 0)
        Me.Controls.SetChildIndex(Me.Locations, 0)
        Me.Controls.SetChildIndex(Me.btnGo, 0)
        Me.GroupXYZFiles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
