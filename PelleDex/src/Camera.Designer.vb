Partial Class Camera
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
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ValFovy As PelleDex.ReadValue
    Friend WithEvents ValNear As PelleDex.ReadValue
    Friend WithEvents ValFar As PelleDex.ReadValue
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ValLightZ As PelleDex.ReadValue
    Friend WithEvents ValLightY As PelleDex.ReadValue
    Friend WithEvents ValLightX As PelleDex.ReadValue
    Friend WithEvents ValZFactor As PelleDex.ReadValue

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Camera))
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ValZFactor = New PelleDex.ReadValue()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ValFar = New PelleDex.ReadValue()
        Me.ValNear = New PelleDex.ReadValue()
        Me.ValFovy = New PelleDex.ReadValue()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ValLightZ = New PelleDex.ReadValue()
        Me.ValLightY = New PelleDex.ReadValue()
        Me.ValLightX = New PelleDex.ReadValue()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(96, 168)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 3
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(176, 168)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Cancel"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ValZFactor})
        Me.GroupBox3.Location = New System.Drawing.Point(176, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 48)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Z Scaling"
        '
        'ValZFactor
        '
        Me.ValZFactor.LabelText = "Scale Z"
        Me.ValZFactor.Location = New System.Drawing.Point(8, 16)
        Me.ValZFactor.Name = "ValZFactor"
        Me.ValZFactor.Size = New System.Drawing.Size(144, 24)
        Me.ValZFactor.TabIndex = 2
        Me.ValZFactor.Value = 1.0!
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.ValFar, Me.ValNear, Me.ValFovy})
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Perspective"
        '
        'ValFar
        '
        Me.ValFar.LabelText = "Far"
        Me.ValFar.Location = New System.Drawing.Point(8, 64)
        Me.ValFar.Name = "ValFar"
        Me.ValFar.Size = New System.Drawing.Size(144, 24)
        Me.ValFar.TabIndex = 2
        Me.ValFar.Value = 10000.0!
        '
        'ValNear
        '
        Me.ValNear.LabelText = "Near"
        Me.ValNear.Location = New System.Drawing.Point(8, 40)
        Me.ValNear.Name = "ValNear"
        Me.ValNear.Size = New System.Drawing.Size(144, 24)
        Me.ValNear.TabIndex = 1
        Me.ValNear.Value = 0.1!
        '
        'ValFovy
        '
        Me.ValFovy.LabelText = "Fovy"
        Me.ValFovy.Location = New System.Drawing.Point(8, 16)
        Me.ValFovy.Name = "ValFovy"
        Me.ValFovy.Size = New System.Drawing.Size(144, 24)
        Me.ValFovy.TabIndex = 0
        Me.ValFovy.Value = 45.0!
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.ValLightZ, Me.ValLightY, Me.ValLightX})
        Me.GroupBox5.Location = New System.Drawing.Point(176, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 96)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Light"
        '
        'ValLightZ
        '
        Me.ValLightZ.LabelText = "Z"
        Me.ValLightZ.Location = New System.Drawing.Point(8, 64)
        Me.ValLightZ.Name = "ValLightZ"
        Me.ValLightZ.Size = New System.Drawing.Size(144, 24)
        Me.ValLightZ.TabIndex = 2
        Me.ValLightZ.Value = -100.0!
        '
        'ValLightY
        '
        Me.ValLightY.LabelText = "Y"
        Me.ValLightY.Location = New System.Drawing.Point(8, 40)
        Me.ValLightY.Name = "ValLightY"
        Me.ValLightY.Size = New System.Drawing.Size(144, 24)
        Me.ValLightY.TabIndex = 1
        Me.ValLightY.Value = 0.0!
        '
        'ValLightX
        '
        Me.ValLightX.LabelText = "X"
        Me.ValLightX.Location = New System.Drawing.Point(8, 16)
        Me.ValLightX.Name = "ValLightX"
        Me.ValLightX.Size = New System.Drawing.Size(144, 24)
        Me.ValLightX.TabIndex = 0
        Me.ValLightX.Value = 0.0!
        '
        'Camera
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(344, 200)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox5, Me.GroupBox4, Me.GroupBox3, Me.ButtonCancel, Me.ButtonOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Camera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Camera"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
