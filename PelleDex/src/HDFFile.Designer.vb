Partial Class HDFFile
    Inherits PelleDex.DataItems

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


    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents YStep As PelleDex.ReadValue
    Friend WithEvents XStep As PelleDex.ReadValue
    Friend WithEvents CutMaximum As PelleDex.ReadValue
    Friend WithEvents CheckLimitMax As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GeneralScale As PelleDex.ReadValue
    Friend WithEvents ScaleX As PelleDex.ReadValue
    Friend WithEvents ScaleY As PelleDex.ReadValue
    Friend WithEvents GroupVector As System.Windows.Forms.GroupBox
    Friend WithEvents VectorColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ValLineWidth As PelleDex.ReadValue
    Friend WithEvents ValStep As PelleDex.ReadValue
    Friend WithEvents ValMaximum As PelleDex.ReadValue
    Friend WithEvents ValMinimum As PelleDex.ReadValue
    Friend WithEvents GroupIsoline As System.Windows.Forms.GroupBox
    Friend WithEvents btnColorIsoline As System.Windows.Forms.Button
    Friend WithEvents btnColorVector As System.Windows.Forms.Button
    Friend WithEvents GroupParticle As System.Windows.Forms.GroupBox
    Friend WithEvents ValSize As PelleDex.ReadValue
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents ValTolerance As PelleDex.ReadValue
    Friend WithEvents btnBottomColorSettings As System.Windows.Forms.Button
    Friend WithEvents btnDataSelection As System.Windows.Forms.Button
    Friend WithEvents GroupBoxBottom As System.Windows.Forms.GroupBox
    Friend WithEvents chkInterpolateColor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupOther As System.Windows.Forms.GroupBox
    Friend WithEvents chkPartSizeInPixel As System.Windows.Forms.CheckBox
    Friend WithEvents btnParticleColor As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.YStep = New PelleDex.ReadValue
        Me.XStep = New PelleDex.ReadValue
        Me.CutMaximum = New PelleDex.ReadValue
        Me.CheckLimitMax = New System.Windows.Forms.CheckBox
        Me.btnColorVector = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GeneralScale = New PelleDex.ReadValue
        Me.ScaleX = New PelleDex.ReadValue
        Me.ScaleY = New PelleDex.ReadValue
        Me.GroupVector = New System.Windows.Forms.GroupBox
        Me.VectorColorDialog = New System.Windows.Forms.ColorDialog
        Me.btnColorIsoline = New System.Windows.Forms.Button
        Me.ValLineWidth = New PelleDex.ReadValue
        Me.ValStep = New PelleDex.ReadValue
        Me.ValMaximum = New PelleDex.ReadValue
        Me.ValMinimum = New PelleDex.ReadValue
        Me.GroupIsoline = New System.Windows.Forms.GroupBox
        Me.GroupParticle = New System.Windows.Forms.GroupBox
        Me.ValSize = New PelleDex.ReadValue
        Me.btnDataSelection = New System.Windows.Forms.Button
        Me.ProgressLabel = New System.Windows.Forms.Label
        Me.ValTolerance = New PelleDex.ReadValue
        Me.btnBottomColorSettings = New System.Windows.Forms.Button
        Me.GroupBoxBottom = New System.Windows.Forms.GroupBox
        Me.chkInterpolateColor = New System.Windows.Forms.CheckBox
        Me.GroupOther = New System.Windows.Forms.GroupBox
        Me.chkPartSizeInPixel = New System.Windows.Forms.CheckBox
        Me.btnParticleColor = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupVector.SuspendLayout()
        Me.GroupIsoline.SuspendLayout()
        Me.GroupParticle.SuspendLayout()
        Me.GroupBoxBottom.SuspendLayout()
        Me.GroupOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'DlgColorScale
        '
        Me.DlgColorScale.Location = New System.Drawing.Point(22, 29)
        Me.DlgColorScale.Name = "DlgColorScale"
        '
        'DlgColorScaleIndicator
        '
        Me.DlgColorScaleIndicator.Location = New System.Drawing.Point(272, 217)
        Me.DlgColorScaleIndicator.Name = "DlgColorScaleIndicator"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.YStep)
        Me.GroupBox2.Controls.Add(Me.XStep)
        Me.GroupBox2.Controls.Add(Me.CutMaximum)
        Me.GroupBox2.Controls.Add(Me.CheckLimitMax)
        Me.GroupBox2.Controls.Add(Me.btnColorVector)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 152)
        Me.GroupBox2.TabIndex = 18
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
        Me.YStep.Value = 1
        '
        'XStep
        '
        Me.XStep.LabelText = "X Step"
        Me.XStep.Location = New System.Drawing.Point(16, 16)
        Me.XStep.Name = "XStep"
        Me.XStep.Size = New System.Drawing.Size(248, 24)
        Me.XStep.TabIndex = 8
        Me.XStep.Value = 1
        '
        'CutMaximum
        '
        Me.CutMaximum.Enabled = False
        Me.CutMaximum.LabelText = "Don't show for Modulus >"
        Me.CutMaximum.Location = New System.Drawing.Point(40, 88)
        Me.CutMaximum.Name = "CutMaximum"
        Me.CutMaximum.Size = New System.Drawing.Size(224, 24)
        Me.CutMaximum.TabIndex = 6
        Me.CutMaximum.Value = 1
        '
        'CheckLimitMax
        '
        Me.CheckLimitMax.Location = New System.Drawing.Point(16, 72)
        Me.CheckLimitMax.Name = "CheckLimitMax"
        Me.CheckLimitMax.TabIndex = 7
        Me.CheckLimitMax.Text = "Limit Maximum"
        '
        'btnColorVector
        '
        Me.btnColorVector.Location = New System.Drawing.Point(16, 120)
        Me.btnColorVector.Name = "btnColorVector"
        Me.btnColorVector.Size = New System.Drawing.Size(96, 23)
        Me.btnColorVector.TabIndex = 3
        Me.btnColorVector.Text = "Color Settings..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GeneralScale)
        Me.GroupBox1.Controls.Add(Me.ScaleX)
        Me.GroupBox1.Controls.Add(Me.ScaleY)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 96)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vector Scaling"
        '
        'GeneralScale
        '
        Me.GeneralScale.LabelText = "Scale (m/s = m)"
        Me.GeneralScale.Location = New System.Drawing.Point(16, 16)
        Me.GeneralScale.Name = "GeneralScale"
        Me.GeneralScale.Size = New System.Drawing.Size(248, 24)
        Me.GeneralScale.TabIndex = 0
        Me.GeneralScale.Value = 1
        '
        'ScaleX
        '
        Me.ScaleX.LabelText = "Multiply X by"
        Me.ScaleX.Location = New System.Drawing.Point(16, 40)
        Me.ScaleX.Name = "ScaleX"
        Me.ScaleX.Size = New System.Drawing.Size(248, 24)
        Me.ScaleX.TabIndex = 1
        Me.ScaleX.Value = 1
        '
        'ScaleY
        '
        Me.ScaleY.LabelText = "Multiply Y by"
        Me.ScaleY.Location = New System.Drawing.Point(16, 64)
        Me.ScaleY.Name = "ScaleY"
        Me.ScaleY.Size = New System.Drawing.Size(248, 24)
        Me.ScaleY.TabIndex = 2
        Me.ScaleY.Value = 1
        '
        'GroupVector
        '
        Me.GroupVector.Controls.Add(Me.GroupBox1)
        Me.GroupVector.Controls.Add(Me.GroupBox2)
        Me.GroupVector.Location = New System.Drawing.Point(312, 48)
        Me.GroupVector.Name = "GroupVector"
        Me.GroupVector.Size = New System.Drawing.Size(288, 288)
        Me.GroupVector.TabIndex = 19
        Me.GroupVector.TabStop = False
        Me.GroupVector.Text = "Vectors"
        '
        'btnColorIsoline
        '
        Me.btnColorIsoline.Location = New System.Drawing.Point(24, 136)
        Me.btnColorIsoline.Name = "btnColorIsoline"
        Me.btnColorIsoline.Size = New System.Drawing.Size(96, 23)
        Me.btnColorIsoline.TabIndex = 24
        Me.btnColorIsoline.Text = "Color Settings..."
        '
        'ValLineWidth
        '
        Me.ValLineWidth.LabelText = "Line Width"
        Me.ValLineWidth.Location = New System.Drawing.Point(64, 96)
        Me.ValLineWidth.Name = "ValLineWidth"
        Me.ValLineWidth.Size = New System.Drawing.Size(216, 24)
        Me.ValLineWidth.TabIndex = 23
        Me.ValLineWidth.Value = 1
        '
        'ValStep
        '
        Me.ValStep.LabelText = "Step"
        Me.ValStep.Location = New System.Drawing.Point(64, 64)
        Me.ValStep.Name = "ValStep"
        Me.ValStep.Size = New System.Drawing.Size(216, 24)
        Me.ValStep.TabIndex = 22
        Me.ValStep.Value = 10
        '
        'ValMaximum
        '
        Me.ValMaximum.LabelText = "Maximum"
        Me.ValMaximum.Location = New System.Drawing.Point(64, 40)
        Me.ValMaximum.Name = "ValMaximum"
        Me.ValMaximum.Size = New System.Drawing.Size(216, 24)
        Me.ValMaximum.TabIndex = 21
        Me.ValMaximum.Value = 20
        '
        'ValMinimum
        '
        Me.ValMinimum.LabelText = "Minimum"
        Me.ValMinimum.Location = New System.Drawing.Point(64, 16)
        Me.ValMinimum.Name = "ValMinimum"
        Me.ValMinimum.Size = New System.Drawing.Size(216, 24)
        Me.ValMinimum.TabIndex = 20
        Me.ValMinimum.Value = 0
        '
        'GroupIsoline
        '
        Me.GroupIsoline.Controls.Add(Me.ValMinimum)
        Me.GroupIsoline.Controls.Add(Me.ValMaximum)
        Me.GroupIsoline.Controls.Add(Me.ValStep)
        Me.GroupIsoline.Controls.Add(Me.ValLineWidth)
        Me.GroupIsoline.Controls.Add(Me.btnColorIsoline)
        Me.GroupIsoline.Location = New System.Drawing.Point(8, 248)
        Me.GroupIsoline.Name = "GroupIsoline"
        Me.GroupIsoline.Size = New System.Drawing.Size(296, 168)
        Me.GroupIsoline.TabIndex = 25
        Me.GroupIsoline.TabStop = False
        Me.GroupIsoline.Text = "Isolines"
        '
        'GroupParticle
        '
        Me.GroupParticle.Controls.Add(Me.chkPartSizeInPixel)
        Me.GroupParticle.Controls.Add(Me.ValSize)
        Me.GroupParticle.Controls.Add(Me.btnParticleColor)
        Me.GroupParticle.Location = New System.Drawing.Point(312, 336)
        Me.GroupParticle.Name = "GroupParticle"
        Me.GroupParticle.Size = New System.Drawing.Size(288, 80)
        Me.GroupParticle.TabIndex = 26
        Me.GroupParticle.TabStop = False
        Me.GroupParticle.Text = "Particles"
        '
        'ValSize
        '
        Me.ValSize.LabelText = "Size"
        Me.ValSize.Location = New System.Drawing.Point(144, 16)
        Me.ValSize.Name = "ValSize"
        Me.ValSize.Size = New System.Drawing.Size(128, 24)
        Me.ValSize.TabIndex = 27
        Me.ValSize.Value = 0
        '
        'btnDataSelection
        '
        Me.btnDataSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDataSelection.Location = New System.Drawing.Point(616, 224)
        Me.btnDataSelection.Name = "btnDataSelection"
        Me.btnDataSelection.Size = New System.Drawing.Size(232, 104)
        Me.btnDataSelection.TabIndex = 27
        Me.btnDataSelection.Text = "Data Selection"
        '
        'ProgressLabel
        '
        Me.ProgressLabel.Location = New System.Drawing.Point(608, 360)
        Me.ProgressLabel.Name = "ProgressLabel"
        Me.ProgressLabel.Size = New System.Drawing.Size(248, 56)
        Me.ProgressLabel.TabIndex = 28
        Me.ProgressLabel.Text = "Progress..."
        Me.ProgressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ValTolerance
        '
        Me.ValTolerance.LabelText = "DT Tolerance [s]"
        Me.ValTolerance.Location = New System.Drawing.Point(16, 48)
        Me.ValTolerance.Name = "ValTolerance"
        Me.ValTolerance.Size = New System.Drawing.Size(216, 24)
        Me.ValTolerance.TabIndex = 29
        Me.ValTolerance.Value = 600
        '
        'btnBottomColorSettings
        '
        Me.btnBottomColorSettings.Location = New System.Drawing.Point(24, 24)
        Me.btnBottomColorSettings.Name = "btnBottomColorSettings"
        Me.btnBottomColorSettings.Size = New System.Drawing.Size(96, 23)
        Me.btnBottomColorSettings.TabIndex = 30
        Me.btnBottomColorSettings.Text = "Color Settings..."
        '
        'GroupBoxBottom
        '
        Me.GroupBoxBottom.Controls.Add(Me.btnBottomColorSettings)
        Me.GroupBoxBottom.Location = New System.Drawing.Point(608, 56)
        Me.GroupBoxBottom.Name = "GroupBoxBottom"
        Me.GroupBoxBottom.Size = New System.Drawing.Size(248, 64)
        Me.GroupBoxBottom.TabIndex = 31
        Me.GroupBoxBottom.TabStop = False
        Me.GroupBoxBottom.Text = "Bottom (3D only)"
        '
        'chkInterpolateColor
        '
        Me.chkInterpolateColor.Location = New System.Drawing.Point(16, 16)
        Me.chkInterpolateColor.Name = "chkInterpolateColor"
        Me.chkInterpolateColor.Size = New System.Drawing.Size(144, 24)
        Me.chkInterpolateColor.TabIndex = 32
        Me.chkInterpolateColor.Text = "Interpolate Color"
        '
        'GroupOther
        '
        Me.GroupOther.Controls.Add(Me.chkInterpolateColor)
        Me.GroupOther.Controls.Add(Me.ValTolerance)
        Me.GroupOther.Location = New System.Drawing.Point(608, 128)
        Me.GroupOther.Name = "GroupOther"
        Me.GroupOther.Size = New System.Drawing.Size(248, 80)
        Me.GroupOther.TabIndex = 33
        Me.GroupOther.TabStop = False
        Me.GroupOther.Text = "Other Settings"
        '
        'chkPartSizeInPixel
        '
        Me.chkPartSizeInPixel.Checked = True
        Me.chkPartSizeInPixel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPartSizeInPixel.Location = New System.Drawing.Point(24, 16)
        Me.chkPartSizeInPixel.Name = "chkPartSizeInPixel"
        Me.chkPartSizeInPixel.TabIndex = 29
        Me.chkPartSizeInPixel.Text = "Size in Pixel"
        '
        'btnParticleColor
        '
        Me.btnParticleColor.Location = New System.Drawing.Point(24, 48)
        Me.btnParticleColor.Name = "btnParticleColor"
        Me.btnParticleColor.Size = New System.Drawing.Size(96, 23)
        Me.btnParticleColor.TabIndex = 28
        Me.btnParticleColor.Text = "Color Settings..."
        '
        'HDFFile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(866, 456)
        Me.Controls.Add(Me.GroupOther)
        Me.Controls.Add(Me.GroupBoxBottom)
        Me.Controls.Add(Me.ProgressLabel)
        Me.Controls.Add(Me.btnDataSelection)
        Me.Controls.Add(Me.GroupParticle)
        Me.Controls.Add(Me.GroupIsoline)
        Me.Controls.Add(Me.GroupVector)
        Me.Name = "HDFFile"
        Me.Text = "HDF File"
        Me.Controls.SetChildIndex(Me.GroupVector, 0)
        Me.Controls.SetChildIndex(Me.GroupIsoline, 0)
        Me.Controls.SetChildIndex(Me.GroupParticle, 0)
        Me.Controls.SetChildIndex(Me.btnDataSelection, 0)
        Me.Controls.SetChildIndex(Me.ProgressLabel, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxBottom, 0)
        Me.Controls.SetChildIndex(Me.GroupOther, 0)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupVector.ResumeLayout(False)
        Me.GroupIsoline.ResumeLayout(False)
        Me.GroupParticle.ResumeLayout(False)
        Me.GroupBoxBottom.ResumeLayout(False)
        Me.GroupOther.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
