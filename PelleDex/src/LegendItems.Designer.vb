Partial Class LegendItems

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

    Friend WithEvents chkVisible As System.Windows.Forms.CheckBox
    Friend WithEvents GroupLocation As System.Windows.Forms.GroupBox
    Friend WithEvents ValX As PelleDex.ReadValue
    Friend WithEvents ValY As PelleDex.ReadValue
    Friend WithEvents ValWidth As PelleDex.ReadValue
    Friend WithEvents ValHeight As PelleDex.ReadValue
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkVisible = New System.Windows.Forms.CheckBox
        Me.GroupLocation = New System.Windows.Forms.GroupBox
        Me.ValX = New ReadValue
        Me.ValY = New ReadValue
        Me.ValWidth = New ReadValue
        Me.ValHeight = New ReadValue
        Me.GroupLocation.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkVisible
        '
        Me.chkVisible.Location = New System.Drawing.Point(8, 48)
        Me.chkVisible.Name = "chkVisible"
        Me.chkVisible.TabIndex = 13
        Me.chkVisible.Text = "Visible"
        '
        'GroupLocation
        '
        Me.GroupLocation.Controls.AddRange(New System.Windows.Forms.Control() {Me.ValHeight, Me.ValWidth, Me.ValY, Me.ValX})
        Me.GroupLocation.Location = New System.Drawing.Point(8, 80)
        Me.GroupLocation.Name = "GroupLocation"
        Me.GroupLocation.Size = New System.Drawing.Size(168, 128)
        Me.GroupLocation.TabIndex = 14
        Me.GroupLocation.TabStop = False
        Me.GroupLocation.Text = "Location"
        '
        'ValX
        '
        Me.ValX.LabelText = "X (Pixel)"
        Me.ValX.Location = New System.Drawing.Point(8, 16)
        Me.ValX.Name = "ValX"
        Me.ValX.Size = New System.Drawing.Size(152, 24)
        Me.ValX.TabIndex = 4
        Me.ValX.Value = 0
        '
        'ValY
        '
        Me.ValY.LabelText = "Y (Pixel)"
        Me.ValY.Location = New System.Drawing.Point(8, 40)
        Me.ValY.Name = "ValY"
        Me.ValY.Size = New System.Drawing.Size(152, 24)
        Me.ValY.TabIndex = 5
        Me.ValY.Value = 0
        '
        'ValWidth
        '
        Me.ValWidth.LabelText = "Width (Pixel)"
        Me.ValWidth.Location = New System.Drawing.Point(8, 72)
        Me.ValWidth.Name = "ValWidth"
        Me.ValWidth.Size = New System.Drawing.Size(152, 24)
        Me.ValWidth.TabIndex = 6
        Me.ValWidth.Value = 0
        '
        'ValHeight
        '
        Me.ValHeight.LabelText = "Height (Pixel)"
        Me.ValHeight.Location = New System.Drawing.Point(8, 96)
        Me.ValHeight.Name = "ValHeight"
        Me.ValHeight.Size = New System.Drawing.Size(152, 24)
        Me.ValHeight.TabIndex = 7
        Me.ValHeight.Value = 0
        '
        'LegendItems
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(580, 304)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupLocation, Me.chkVisible})
        Me.Name = "LegendItems"
        Me.Text = "Legend Item"
        Me.GroupLocation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
