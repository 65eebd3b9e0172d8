<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GISBaseForm
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GISBaseLabel1 As System.Windows.Forms.Label
    Friend WithEvents GISBasePanel1 As System.Windows.Forms.Panel
    Friend WithEvents GISBasePanel2 As System.Windows.Forms.Panel


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GISBaseForm))
        Me.GISBaseLabel1 = New System.Windows.Forms.Label()
        Me.GISBasePanel1 = New System.Windows.Forms.Panel()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GISBasePanel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GISBasePanel1.SuspendLayout()
        Me.GISBasePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GISBaseLabel1
        '
        Me.GISBaseLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GISBaseLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GISBaseLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GISBaseLabel1.Location = New System.Drawing.Point(0, 0)
        Me.GISBaseLabel1.Name = "GISBaseLabel1"
        Me.GISBaseLabel1.Size = New System.Drawing.Size(576, 38)
        Me.GISBaseLabel1.TabIndex = 8
        Me.GISBaseLabel1.Text = "PELLEDEX"
        Me.GISBaseLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GISBasePanel1
        '
        Me.GISBasePanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GISBasePanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GISBasePanel1.Controls.Add(Me.GISBaseLabel1)
        Me.GISBasePanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GISBasePanel1.Location = New System.Drawing.Point(0, 0)
        Me.GISBasePanel1.Name = "GISBasePanel1"
        Me.GISBasePanel1.Size = New System.Drawing.Size(578, 40)
        Me.GISBasePanel1.TabIndex = 9
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(426, 5)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(72, 23)
        Me.ButtonOK.TabIndex = 10
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(500, 5)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(72, 23)
        Me.ButtonCancel.TabIndex = 11
        Me.ButtonCancel.Text = "Cancel"
        '
        'GISBasePanel2
        '
        Me.GISBasePanel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GISBasePanel2.Controls.Add(Me.LinkLabel1)
        Me.GISBasePanel2.Controls.Add(Me.ButtonOK)
        Me.GISBasePanel2.Controls.Add(Me.ButtonCancel)
        Me.GISBasePanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GISBasePanel2.Location = New System.Drawing.Point(0, 270)
        Me.GISBasePanel2.Name = "GISBasePanel2"
        Me.GISBasePanel2.Size = New System.Drawing.Size(578, 32)
        Me.GISBasePanel2.TabIndex = 12
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(120, 32)
        Me.LinkLabel1.TabIndex = 12
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.userhub.example"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GISBaseForm
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(578, 302)
        Me.Controls.Add(Me.GISBasePanel2)
        Me.Controls.Add(Me.GISBasePanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GISBaseForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GISBaseForm"
        Me.GISBasePanel1.ResumeLayout(False)
        Me.GISBasePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
