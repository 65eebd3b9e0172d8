Option Strict Off
Option Explicit On

Partial Class GeneralSettings
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioXY As System.Windows.Forms.RadioButton
    Friend WithEvents RadioXZ As System.Windows.Forms.RadioButton
    Friend WithEvents RadioYZ As System.Windows.Forms.RadioButton
    Friend WithEvents Radio3D As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtILB As System.Windows.Forms.TextBox
    Friend WithEvents txtIUB As System.Windows.Forms.TextBox
    Friend WithEvents txtJUB As System.Windows.Forms.TextBox
    Friend WithEvents txtJLB As System.Windows.Forms.TextBox
    Friend WithEvents txtKUB As System.Windows.Forms.TextBox
    Friend WithEvents txtKLB As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckAddTime As System.Windows.Forms.CheckBox
    Friend WithEvents RadioConnection As System.Windows.Forms.RadioButton
    Friend WithEvents RadioLatLong As System.Windows.Forms.RadioButton
    Friend WithEvents RadioOpenPoints As System.Windows.Forms.RadioButton
    Friend WithEvents RadioWaterPoints As System.Windows.Forms.RadioButton
    Friend WithEvents CheckAddGrid As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAddMapping As System.Windows.Forms.CheckBox
    Friend WithEvents GroupGrid As System.Windows.Forms.GroupBox
    Friend WithEvents GroupMapping As System.Windows.Forms.GroupBox
    Friend WithEvents CheckAddBottom As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GeneralSettings))
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Radio3D = New System.Windows.Forms.RadioButton
        Me.RadioYZ = New System.Windows.Forms.RadioButton
        Me.RadioXZ = New System.Windows.Forms.RadioButton
        Me.RadioXY = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtKUB = New System.Windows.Forms.TextBox
        Me.txtKLB = New System.Windows.Forms.TextBox
        Me.txtJUB = New System.Windows.Forms.TextBox
        Me.txtJLB = New System.Windows.Forms.TextBox
        Me.txtIUB = New System.Windows.Forms.TextBox
        Me.txtILB = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckAddBottom = New System.Windows.Forms.CheckBox
        Me.CheckAddMapping = New System.Windows.Forms.CheckBox
        Me.CheckAddGrid = New System.Windows.Forms.CheckBox
        Me.CheckAddTime = New System.Windows.Forms.CheckBox
        Me.GroupGrid = New System.Windows.Forms.GroupBox
        Me.RadioLatLong = New System.Windows.Forms.RadioButton
        Me.RadioConnection = New System.Windows.Forms.RadioButton
        Me.GroupMapping = New System.Windows.Forms.GroupBox
        Me.RadioWaterPoints = New System.Windows.Forms.RadioButton
        Me.RadioOpenPoints = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupGrid.SuspendLayout()
        Me.GroupMapping.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(88, 280)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(168, 280)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Slice"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radio3D)
        Me.GroupBox1.Controls.Add(Me.RadioYZ)
        Me.GroupBox1.Controls.Add(Me.RadioXZ)
        Me.GroupBox1.Controls.Add(Me.RadioXY)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 128)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "View Type"
        '
        'Radio3D
        '
        Me.Radio3D.Enabled = False
        Me.Radio3D.Location = New System.Drawing.Point(16, 88)
        Me.Radio3D.Name = "Radio3D"
        Me.Radio3D.Size = New System.Drawing.Size(40, 24)
        Me.Radio3D.TabIndex = 3
        Me.Radio3D.Text = "3D"
        '
        'RadioYZ
        '
        Me.RadioYZ.Enabled = False
        Me.RadioYZ.Location = New System.Drawing.Point(16, 64)
        Me.RadioYZ.Name = "RadioYZ"
        Me.RadioYZ.Size = New System.Drawing.Size(56, 24)
        Me.RadioYZ.TabIndex = 2
        Me.RadioYZ.Text = "YZ"
        '
        'RadioXZ
        '
        Me.RadioXZ.Enabled = False
        Me.RadioXZ.Location = New System.Drawing.Point(16, 40)
        Me.RadioXZ.Name = "RadioXZ"
        Me.RadioXZ.Size = New System.Drawing.Size(56, 24)
        Me.RadioXZ.TabIndex = 1
        Me.RadioXZ.Text = "XZ"
        '
        'RadioXY
        '
        Me.RadioXY.Enabled = False
        Me.RadioXY.Location = New System.Drawing.Point(16, 16)
        Me.RadioXY.Name = "RadioXY"
        Me.RadioXY.Size = New System.Drawing.Size(56, 24)
        Me.RadioXY.TabIndex = 0
        Me.RadioXY.Text = "XY"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtKUB)
        Me.GroupBox2.Controls.Add(Me.txtKLB)
        Me.GroupBox2.Controls.Add(Me.txtJUB)
        Me.GroupBox2.Controls.Add(Me.txtJLB)
        Me.GroupBox2.Controls.Add(Me.txtIUB)
        Me.GroupBox2.Controls.Add(Me.txtILB)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Location = New System.Drawing.Point(168, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 128)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dimensions"
        '
        'txtKUB
        '
        Me.txtKUB.Enabled = False
        Me.txtKUB.Location = New System.Drawing.Point(88, 64)
        Me.txtKUB.Name = "txtKUB"
        Me.txtKUB.Size = New System.Drawing.Size(32, 20)
        Me.txtKUB.TabIndex = 8
        Me.txtKUB.Text = ""
        '
        'txtKLB
        '
        Me.txtKLB.Enabled = False
        Me.txtKLB.Location = New System.Drawing.Point(40, 64)
        Me.txtKLB.Name = "txtKLB"
        Me.txtKLB.Size = New System.Drawing.Size(32, 20)
        Me.txtKLB.TabIndex = 7
        Me.txtKLB.Text = ""
        '
        'txtJUB
        '
        Me.txtJUB.Enabled = False
        Me.txtJUB.Location = New System.Drawing.Point(88, 40)
        Me.txtJUB.Name = "txtJUB"
        Me.txtJUB.Size = New System.Drawing.Size(32, 20)
        Me.txtJUB.TabIndex = 6
        Me.txtJUB.Text = ""
        '
        'txtJLB
        '
        Me.txtJLB.Enabled = False
        Me.txtJLB.Location = New System.Drawing.Point(40, 40)
        Me.txtJLB.Name = "txtJLB"
        Me.txtJLB.Size = New System.Drawing.Size(32, 20)
        Me.txtJLB.TabIndex = 5
        Me.txtJLB.Text = ""
        '
        'txtIUB
        '
        Me.txtIUB.Enabled = False
        Me.txtIUB.Location = New System.Drawing.Point(88, 16)
        Me.txtIUB.Name = "txtIUB"
        Me.txtIUB.Size = New System.Drawing.Size(32, 20)
        Me.txtIUB.TabIndex = 4
        Me.txtIUB.Text = ""
        '
        'txtILB
        '
        Me.txtILB.Enabled = False
        Me.txtILB.Location = New System.Drawing.Point(40, 16)
        Me.txtILB.Name = "txtILB"
        Me.txtILB.Size = New System.Drawing.Size(32, 20)
        Me.txtILB.TabIndex = 3
        Me.txtILB.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "k"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "j"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "i"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(56, 96)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown1.TabIndex = 6
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckAddBottom)
        Me.GroupBox3.Controls.Add(Me.CheckAddMapping)
        Me.GroupBox3.Controls.Add(Me.CheckAddGrid)
        Me.GroupBox3.Controls.Add(Me.CheckAddTime)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(312, 48)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Quick Add"
        '
        'CheckAddBottom
        '
        Me.CheckAddBottom.Location = New System.Drawing.Point(88, 16)
        Me.CheckAddBottom.Name = "CheckAddBottom"
        Me.CheckAddBottom.Size = New System.Drawing.Size(64, 24)
        Me.CheckAddBottom.TabIndex = 3
        Me.CheckAddBottom.Text = "Bottom"
        '
        'CheckAddMapping
        '
        Me.CheckAddMapping.Location = New System.Drawing.Point(232, 16)
        Me.CheckAddMapping.Name = "CheckAddMapping"
        Me.CheckAddMapping.Size = New System.Drawing.Size(72, 24)
        Me.CheckAddMapping.TabIndex = 2
        Me.CheckAddMapping.Text = "Mapping"
        '
        'CheckAddGrid
        '
        Me.CheckAddGrid.Location = New System.Drawing.Point(168, 16)
        Me.CheckAddGrid.Name = "CheckAddGrid"
        Me.CheckAddGrid.Size = New System.Drawing.Size(56, 24)
        Me.CheckAddGrid.TabIndex = 1
        Me.CheckAddGrid.Text = "Grid"
        '
        'CheckAddTime
        '
        Me.CheckAddTime.Location = New System.Drawing.Point(16, 16)
        Me.CheckAddTime.Name = "CheckAddTime"
        Me.CheckAddTime.Size = New System.Drawing.Size(72, 24)
        Me.CheckAddTime.TabIndex = 0
        Me.CheckAddTime.Text = "Time"
        '
        'GroupGrid
        '
        Me.GroupGrid.Controls.Add(Me.RadioLatLong)
        Me.GroupGrid.Controls.Add(Me.RadioConnection)
        Me.GroupGrid.Enabled = False
        Me.GroupGrid.Location = New System.Drawing.Point(8, 200)
        Me.GroupGrid.Name = "GroupGrid"
        Me.GroupGrid.Size = New System.Drawing.Size(152, 72)
        Me.GroupGrid.TabIndex = 8
        Me.GroupGrid.TabStop = False
        Me.GroupGrid.Text = "Grid"
        '
        'RadioLatLong
        '
        Me.RadioLatLong.Location = New System.Drawing.Point(16, 40)
        Me.RadioLatLong.Name = "RadioLatLong"
        Me.RadioLatLong.Size = New System.Drawing.Size(128, 24)
        Me.RadioLatLong.TabIndex = 1
        Me.RadioLatLong.Text = "Latitude / Longitude"
        '
        'RadioConnection
        '
        Me.RadioConnection.Checked = True
        Me.RadioConnection.Location = New System.Drawing.Point(16, 16)
        Me.RadioConnection.Name = "RadioConnection"
        Me.RadioConnection.TabIndex = 0
        Me.RadioConnection.TabStop = True
        Me.RadioConnection.Text = "Connection X/Y"
        '
        'GroupMapping
        '
        Me.GroupMapping.Controls.Add(Me.RadioWaterPoints)
        Me.GroupMapping.Controls.Add(Me.RadioOpenPoints)
        Me.GroupMapping.Enabled = False
        Me.GroupMapping.Location = New System.Drawing.Point(168, 200)
        Me.GroupMapping.Name = "GroupMapping"
        Me.GroupMapping.Size = New System.Drawing.Size(152, 72)
        Me.GroupMapping.TabIndex = 9
        Me.GroupMapping.TabStop = False
        Me.GroupMapping.Text = "Mapping"
        '
        'RadioWaterPoints
        '
        Me.RadioWaterPoints.Checked = True
        Me.RadioWaterPoints.Location = New System.Drawing.Point(16, 40)
        Me.RadioWaterPoints.Name = "RadioWaterPoints"
        Me.RadioWaterPoints.TabIndex = 1
        Me.RadioWaterPoints.TabStop = True
        Me.RadioWaterPoints.Text = "Water Points"
        '
        'RadioOpenPoints
        '
        Me.RadioOpenPoints.Location = New System.Drawing.Point(16, 16)
        Me.RadioOpenPoints.Name = "RadioOpenPoints"
        Me.RadioOpenPoints.TabIndex = 0
        Me.RadioOpenPoints.Text = "Open Points"
        '
        'GeneralSettings
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 312)
        Me.Controls.Add(Me.GroupMapping)
        Me.Controls.Add(Me.GroupGrid)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GeneralSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "General Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupGrid.ResumeLayout(False)
        Me.GroupMapping.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
