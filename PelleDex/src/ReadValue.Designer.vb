<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadValue
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelValue As System.Windows.Forms.Label
    Friend WithEvents TextValue As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelValue = New System.Windows.Forms.Label()
        Me.TextValue = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LabelValue
        '
        Me.LabelValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelValue.Location = New System.Drawing.Point(0, 0)
        Me.LabelValue.Name = "LabelValue"
        Me.LabelValue.Size = New System.Drawing.Size(136, 24)
        Me.LabelValue.TabIndex = 1
        Me.LabelValue.Text = "Value"
        Me.LabelValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextValue
        '
        Me.TextValue.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextValue.Location = New System.Drawing.Point(136, 0)
        Me.TextValue.Name = "TextValue"
        Me.TextValue.Size = New System.Drawing.Size(80, 20)
        Me.TextValue.TabIndex = 0
        Me.TextValue.Text = "0"
        Me.TextValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReadValue
        '
        Me.Controls.Add(Me.LabelValue)
        Me.Controls.Add(Me.TextValue)
        Me.Name = "ReadValue"
        Me.Size = New System.Drawing.Size(216, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
