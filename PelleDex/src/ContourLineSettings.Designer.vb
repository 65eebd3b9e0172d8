<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContourLineSettings
    Inherits System.Windows.Forms.Form

    'Windows Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ValMaximum As PelleDex.ReadValue
    Friend WithEvents ValLineWidth As PelleDex.ReadValue
    Friend WithEvents ValStep As PelleDex.ReadValue
    Friend WithEvents ValMinimum As PelleDex.ReadValue
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ValMinimum = New PelleDex.ReadValue
        Me.ValMaximum = New PelleDex.ReadValue
        Me.ValStep = New PelleDex.ReadValue
        Me.ValLineWidth = New PelleDex.ReadValue
        Me.ButtonColor = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(40, 176)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(120, 176)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'ValMinimum
        '
        Me.ValMinimum.LabelText = "Minimum"
        Me.ValMinimum.Location = New System.Drawing.Point(16, 8)
        Me.ValMinimum.Name = "ValMinimum"
        Me.ValMinimum.Size = New System.Drawing.Size(216, 24)
        Me.ValMinimum.TabIndex = 2
        Me.ValMinimum.Value = 0
        '
        'ValMaximum
        '
        Me.ValMaximum.LabelText = "Maximum"
        Me.ValMaximum.Location = New System.Drawing.Point(16, 32)
        Me.ValMaximum.Name = "ValMaximum"
        Me.ValMaximum.Size = New System.Drawing.Size(216, 24)
        Me.ValMaximum.TabIndex = 3
        Me.ValMaximum.Value = 20
        '
        'ValStep
        '
        Me.ValStep.LabelText = "Step"
        Me.ValStep.Location = New System.Drawing.Point(16, 64)
        Me.ValStep.Name = "ValStep"
        Me.ValStep.Size = New System.Drawing.Size(216, 24)
        Me.ValStep.TabIndex = 4
        Me.ValStep.Value = 10
        '
        'ValLineWidth
        '
        Me.ValLineWidth.LabelText = "Line Width (Pixel)"
        Me.ValLineWidth.Location = New System.Drawing.Point(16, 96)
        Me.ValLineWidth.Name = "ValLineWidth"
        Me.ValLineWidth.Size = New System.Drawing.Size(216, 24)
        Me.ValLineWidth.TabIndex = 5
        Me.ValLineWidth.Value = 1
        '
        'ButtonColor
        '
        Me.ButtonColor.Location = New System.Drawing.Point(16, 136)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.Size = New System.Drawing.Size(96, 23)
        Me.ButtonColor.TabIndex = 6
        Me.ButtonColor.Text = "Color Settings..."
        '
        'ContourLineSettings
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(234, 215)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonColor, Me.ValLineWidth, Me.ValStep, Me.ValMaximum, Me.ValMinimum, Me.ButtonCancel, Me.ButtonOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContourLineSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contour Line Settings"
        Me.ResumeLayout(False)
    End Sub

End Class
