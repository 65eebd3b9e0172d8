Partial Public Class SaveFlightImages
    Inherits PelleDex.SaveImage
    Friend WithEvents nSteps As ReadValue
    Friend WithEvents chkDisplayOnly As System.Windows.Forms.CheckBox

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.nSteps = New PelleDex.ReadValue
        Me.chkDisplayOnly = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'nSteps
        '
        Me.nSteps.LabelText = "Steps"
        Me.nSteps.Location = New System.Drawing.Point(24, 216)
        Me.nSteps.Name = "nSteps"
        Me.nSteps.Size = New System.Drawing.Size(256, 24)
        Me.nSteps.TabIndex = 28
        Me.nSteps.Value = 100
        '
        'chkDisplayOnly
        '
        Me.chkDisplayOnly.Location = New System.Drawing.Point(24, 248)
        Me.chkDisplayOnly.Name = "chkDisplayOnly"
        Me.chkDisplayOnly.Size = New System.Drawing.Size(216, 24)
        Me.chkDisplayOnly.TabIndex = 29
        Me.chkDisplayOnly.Text = "Display Only (no files will be created)"
        '
        'SaveFlightImages
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(290, 312)
        Me.Controls.Add(Me.chkDisplayOnly)
        Me.Controls.Add(Me.nSteps)
        Me.Name = "SaveFlightImages"
        Me.Controls.SetChildIndex(Me.nSteps, 0)
        Me.Controls.SetChildIndex(Me.chkDisplayOnly, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
