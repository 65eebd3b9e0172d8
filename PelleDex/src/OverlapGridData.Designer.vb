Partial Public Class OverlapGridData

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HMin As PelleDex.ReadValue
    Friend WithEvents Hmax As PelleDex.ReadValue
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.HMin = New PelleDex.ReadValue
        Me.Hmax = New PelleDex.ReadValue
        Me.SuspendLayout()
        '
        'HMin
        '
        Me.HMin.LabelText = "Minimum H"
        Me.HMin.Location = New System.Drawing.Point(8, 8)
        Me.HMin.Name = "HMin"
        Me.HMin.Size = New System.Drawing.Size(232, 24)
        Me.HMin.TabIndex = 0
        Me.HMin.Value = -1000000000.0!
        '
        'Hmax
        '
        Me.Hmax.LabelText = "Maximum H"
        Me.Hmax.Location = New System.Drawing.Point(8, 32)
        Me.Hmax.Name = "Hmax"
        Me.Hmax.Size = New System.Drawing.Size(232, 24)
        Me.Hmax.TabIndex = 1
        Me.Hmax.Value = 1000000000.0!
        '
        'OverlapGridData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(226, 64)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Hmax, Me.HMin})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OverlapGridData"
        Me.Text = "OverlapGridData"
        Me.ResumeLayout(False)

    End Sub

End Class
