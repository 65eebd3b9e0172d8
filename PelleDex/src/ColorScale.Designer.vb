<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorScale
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioConstant As System.Windows.Forms.RadioButton
    Friend WithEvents RadioScale As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPickColor As System.Windows.Forms.Button
    Friend WithEvents MinValue As PelleDex.ReadValue
    Friend WithEvents MaxValue As PelleDex.ReadValue
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioConstant = New System.Windows.Forms.RadioButton()
        Me.RadioScale = New System.Windows.Forms.RadioButton()
        Me.ButtonPickColor = New System.Windows.Forms.Button()
        Me.MinValue = New PelleDex.ReadValue()
        Me.MaxValue = New PelleDex.ReadValue()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.SuspendLayout()
        '
        'RadioConstant
        '
        Me.RadioConstant.Location = New System.Drawing.Point(16, 12)
        Me.RadioConstant.Name = "RadioConstant"
        Me.RadioConstant.Size = New System.Drawing.Size(120, 24)
        Me.RadioConstant.TabIndex = 0
        Me.RadioConstant.Text = "Constant color"
        '
        'ButtonPickColor
        '
        Me.ButtonPickColor.BackColor = System.Drawing.Color.Blue
        Me.ButtonPickColor.Location = New System.Drawing.Point(160, 12)
        Me.ButtonPickColor.Name = "ButtonPickColor"
        Me.ButtonPickColor.Size = New System.Drawing.Size(72, 23)
        Me.ButtonPickColor.TabIndex = 1
        '
        'RadioScale
        '
        Me.RadioScale.Checked = True
        Me.RadioScale.Location = New System.Drawing.Point(16, 44)
        Me.RadioScale.Name = "RadioScale"
        Me.RadioScale.Size = New System.Drawing.Size(216, 24)
        Me.RadioScale.TabIndex = 2
        Me.RadioScale.TabStop = True
        Me.RadioScale.Text = "Color scale (blue to red)"
        '
        'MinValue
        '
        Me.MinValue.LabelText = "Minimum"
        Me.MinValue.Location = New System.Drawing.Point(16, 72)
        Me.MinValue.Name = "MinValue"
        Me.MinValue.Size = New System.Drawing.Size(216, 24)
        Me.MinValue.TabIndex = 3
        Me.MinValue.Value = 0.0!
        '
        'MaxValue
        '
        Me.MaxValue.LabelText = "Maximum"
        Me.MaxValue.Location = New System.Drawing.Point(16, 100)
        Me.MaxValue.Name = "MaxValue"
        Me.MaxValue.Size = New System.Drawing.Size(216, 24)
        Me.MaxValue.TabIndex = 4
        Me.MaxValue.Value = 1.0!
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(72, 140)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(152, 140)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "Cancel"
        '
        'ColorScale
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(248, 176)
        Me.Controls.Add(Me.RadioConstant)
        Me.Controls.Add(Me.ButtonPickColor)
        Me.Controls.Add(Me.RadioScale)
        Me.Controls.Add(Me.MinValue)
        Me.Controls.Add(Me.MaxValue)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ColorScale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Color Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
