<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrainageNet
    Inherits PelleDex.DataItems

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelCount As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelCount = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelCount
        '
        Me.LabelCount.Location = New System.Drawing.Point(312, 56)
        Me.LabelCount.Name = "LabelCount"
        Me.LabelCount.Size = New System.Drawing.Size(336, 40)
        Me.LabelCount.TabIndex = 20
        '
        'DrainageNet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 384)
        Me.Controls.Add(Me.LabelCount)
        Me.Name = "DrainageNet"
        Me.Text = "Drainage Network"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
