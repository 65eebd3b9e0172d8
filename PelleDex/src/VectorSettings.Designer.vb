Partial Class VectorSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GeneralScale = New PelleDex.ReadValue()
        Me.ScaleX = New PelleDex.ReadValue()
        Me.ScaleY = New PelleDex.ReadValue()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ButtonColor = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.CutMaximum = New PelleDex.ReadValue()
        Me.CheckLimitMax = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.YStep = New PelleDex.ReadValue()
        Me.XStep = New PelleDex.ReadValue()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GeneralScale
        '
        Me.GeneralScale.LabelText = "Scale (m/s = m)"
        Me.GeneralScale.Location = New System.Drawing.Point(16, 16)
        Me.GeneralScale.Name = "GeneralScale"
        Me.GeneralScale.Size = New System.Drawing.Size(248, 24)
        Me.GeneralScale.TabIndex = 0
        Me.GeneralScale.Value = 1.0!
        '
        'ScaleX
        '
        Me.ScaleX.LabelText = "Multiply X by"
        Me.ScaleX.Location = New System.Drawing.Point(16, 40)
        Me.ScaleX.Name = "ScaleX"
        Me.ScaleX.Size = New System.Drawing.Size(248, 24)
        Me.ScaleX.TabIndex = 1
        Me.ScaleX.Value = 1.0!
        '
        'ScaleY
        '
        Me.ScaleY.LabelText = "Multiply Y by"
        Me.ScaleY.Location = New System.Drawing.Point(16, 64)
        Me.ScaleY.Name = "ScaleY"
        Me.ScaleY.Size = New System.Drawing.Size(248, 24)
        Me.ScaleY.TabIndex = 2
        Me.ScaleY.Value = 1.0!
        '
        'ButtonColor
        '
        Me.ButtonColor.Location = New System.Drawing.Point(16, 120)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColor.TabIndex = 3
        Me.ButtonColor.Text = "Color Settings..."
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(72, 280)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 4
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(152, 280)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "Cancel"
        '
        'CutMaximum
        '
        Me.CutMaximum.Enabled = False
        Me.CutMaximum.LabelText = "Don't show for Modulus >"
        Me.CutMaximum.Location = New System.Drawing.Point(40, 88)
        Me.CutMaximum.Name = "CutMaximum"
        Me.CutMaximum.Size = New System.Drawing.Size(224, 24)
        Me.CutMaximum.TabIndex = 6
        Me.CutMaximum.Value = 1.0!
        '
        'CheckLimitMax
        '
        Me.CheckLimitMax.Location = New System.Drawing.Point(16, 72)
        Me.CheckLimitMax.Name = "CheckLimitMax"
        Me.CheckLimitMax.TabIndex = 7
        Me.CheckLimitMax.Text = "Limit Maximum"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GeneralScale, Me.ScaleX, Me.ScaleY})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 96)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vector Scaling"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.YStep, Me.XStep, Me.CutMaximum, Me.CheckLimitMax, Me.ButtonColor})
        Me.GroupBox2.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 152)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Representation"
        '
        'YStep
        '
        Me.YStep.LabelText = "Y Step"
        Me.YStep.Location = New System.Drawing.Point(16, 40)
        Me.YStep.Name = "YStep"
        Me.YStep.Size = New System.Drawing.Size(248, 24)
        Me.YStep.TabIndex = 9
        Me.YStep.Value = 1.0!
        '
        'XStep
        '
        Me.XStep.LabelText = "X Step"
        Me.XStep.Location = New System.Drawing.Point(16, 16)
        Me.XStep.Name = "XStep"
        Me.XStep.Size = New System.Drawing.Size(248, 24)
        Me.XStep.TabIndex = 8
        Me.XStep.Value = 1.0!
        '
        'VectorSettings
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(290, 311)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.GroupBox1, Me.ButtonCancel, Me.ButtonOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VectorSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VectorSettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents YStep As PelleDex.ReadValue
    Friend WithEvents XStep As PelleDex.ReadValue
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckLimitMax As System.Windows.Forms.CheckBox
    Friend WithEvents CutMaximum As PelleDex.ReadValue
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ScaleY As PelleDex.ReadValue
    Friend WithEvents ScaleX As PelleDex.ReadValue
    Friend WithEvents GeneralScale As PelleDex.ReadValue
End Class
