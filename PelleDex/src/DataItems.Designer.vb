<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataItems
    Inherits PelleDex.GISBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
            If DlgColorScale IsNot Nothing Then
                DlgColorScale.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxLimits As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX As System.Windows.Forms.Label
    Friend WithEvents LabelY As System.Windows.Forms.Label
    Friend WithEvents txtXMin As System.Windows.Forms.TextBox
    Friend WithEvents txtXMax As System.Windows.Forms.TextBox
    Friend WithEvents txtYMin As System.Windows.Forms.TextBox
    Friend WithEvents txtYMax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxColor As System.Windows.Forms.GroupBox
    Friend WithEvents LabelColorBase As System.Windows.Forms.Label
    Friend WithEvents ComboColorBase As System.Windows.Forms.ComboBox
    Friend WithEvents DlgColorScaleIndicator As System.Windows.Forms.Button
    Friend WithEvents DlgColorScale As PelleDex.ColorScale

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelFileName = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.GroupBoxLimits = New System.Windows.Forms.GroupBox()
        Me.LabelX = New System.Windows.Forms.Label()
        Me.LabelY = New System.Windows.Forms.Label()
        Me.txtXMin = New System.Windows.Forms.TextBox()
        Me.txtXMax = New System.Windows.Forms.TextBox()
        Me.txtYMin = New System.Windows.Forms.TextBox()
        Me.txtYMax = New System.Windows.Forms.TextBox()
        Me.GroupBoxColor = New System.Windows.Forms.GroupBox()
        Me.LabelColorBase = New System.Windows.Forms.Label()
        Me.ComboColorBase = New System.Windows.Forms.ComboBox()
        Me.DlgColorScaleIndicator = New System.Windows.Forms.Button()
        Me.DlgColorScale = New PelleDex.ColorScale()
        Me.GroupBoxLimits.SuspendLayout()
        Me.GroupBoxColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelFileName
        '
        Me.LabelFileName.Location = New System.Drawing.Point(8, 48)
        Me.LabelFileName.Name = "LabelFileName"
        Me.LabelFileName.Size = New System.Drawing.Size(40, 20)
        Me.LabelFileName.TabIndex = 13
        Me.LabelFileName.Text = "File"
        Me.LabelFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(48, 48)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(256, 20)
        Me.txtFileName.TabIndex = 14
        '
        'GroupBoxLimits
        '
        Me.GroupBoxLimits.Controls.Add(Me.LabelX)
        Me.GroupBoxLimits.Controls.Add(Me.txtXMin)
        Me.GroupBoxLimits.Controls.Add(Me.txtXMax)
        Me.GroupBoxLimits.Controls.Add(Me.LabelY)
        Me.GroupBoxLimits.Controls.Add(Me.txtYMin)
        Me.GroupBoxLimits.Controls.Add(Me.txtYMax)
        Me.GroupBoxLimits.Location = New System.Drawing.Point(8, 72)
        Me.GroupBoxLimits.Name = "GroupBoxLimits"
        Me.GroupBoxLimits.Size = New System.Drawing.Size(296, 72)
        Me.GroupBoxLimits.TabIndex = 15
        Me.GroupBoxLimits.TabStop = False
        Me.GroupBoxLimits.Text = "Limits (Min - Max)"
        '
        'LabelX
        '
        Me.LabelX.Location = New System.Drawing.Point(8, 16)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.Size = New System.Drawing.Size(24, 20)
        Me.LabelX.TabIndex = 0
        Me.LabelX.Text = "X"
        '
        'txtXMin
        '
        Me.txtXMin.Location = New System.Drawing.Point(32, 16)
        Me.txtXMin.Name = "txtXMin"
        Me.txtXMin.ReadOnly = True
        Me.txtXMin.Size = New System.Drawing.Size(124, 20)
        Me.txtXMin.TabIndex = 1
        '
        'txtXMax
        '
        Me.txtXMax.Location = New System.Drawing.Point(164, 16)
        Me.txtXMax.Name = "txtXMax"
        Me.txtXMax.ReadOnly = True
        Me.txtXMax.Size = New System.Drawing.Size(124, 20)
        Me.txtXMax.TabIndex = 2
        '
        'LabelY
        '
        Me.LabelY.Location = New System.Drawing.Point(8, 44)
        Me.LabelY.Name = "LabelY"
        Me.LabelY.Size = New System.Drawing.Size(24, 20)
        Me.LabelY.TabIndex = 3
        Me.LabelY.Text = "Y"
        '
        'txtYMin
        '
        Me.txtYMin.Location = New System.Drawing.Point(32, 44)
        Me.txtYMin.Name = "txtYMin"
        Me.txtYMin.ReadOnly = True
        Me.txtYMin.Size = New System.Drawing.Size(124, 20)
        Me.txtYMin.TabIndex = 4
        '
        'txtYMax
        '
        Me.txtYMax.Location = New System.Drawing.Point(164, 44)
        Me.txtYMax.Name = "txtYMax"
        Me.txtYMax.ReadOnly = True
        Me.txtYMax.Size = New System.Drawing.Size(124, 20)
        Me.txtYMax.TabIndex = 5
        '
        'GroupBoxColor
        '
        Me.GroupBoxColor.Controls.Add(Me.LabelColorBase)
        Me.GroupBoxColor.Controls.Add(Me.ComboColorBase)
        Me.GroupBoxColor.Location = New System.Drawing.Point(8, 152)
        Me.GroupBoxColor.Name = "GroupBoxColor"
        Me.GroupBoxColor.Size = New System.Drawing.Size(296, 88)
        Me.GroupBoxColor.TabIndex = 16
        Me.GroupBoxColor.TabStop = False
        Me.GroupBoxColor.Text = "Color"
        '
        'LabelColorBase
        '
        Me.LabelColorBase.Location = New System.Drawing.Point(8, 24)
        Me.LabelColorBase.Name = "LabelColorBase"
        Me.LabelColorBase.Size = New System.Drawing.Size(56, 21)
        Me.LabelColorBase.TabIndex = 0
        Me.LabelColorBase.Text = "Color by"
        '
        'ComboColorBase
        '
        Me.ComboColorBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboColorBase.Location = New System.Drawing.Point(64, 24)
        Me.ComboColorBase.Name = "ComboColorBase"
        Me.ComboColorBase.Size = New System.Drawing.Size(224, 21)
        Me.ComboColorBase.TabIndex = 1
        '
        'DlgColorScaleIndicator
        '
        Me.DlgColorScaleIndicator.Location = New System.Drawing.Point(268, 216)
        Me.DlgColorScaleIndicator.Name = "DlgColorScaleIndicator"
        Me.DlgColorScaleIndicator.Size = New System.Drawing.Size(32, 20)
        Me.DlgColorScaleIndicator.TabIndex = 17
        Me.DlgColorScaleIndicator.Text = "..."
        '
        'DlgColorScale
        '
        Me.DlgColorScale.Name = "DlgColorScale"
        '
        'DataItems
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 384)
        Me.Controls.Add(Me.DlgColorScaleIndicator)
        Me.Controls.Add(Me.LabelFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.GroupBoxLimits)
        Me.Controls.Add(Me.GroupBoxColor)
        Me.Name = "DataItems"
        Me.Text = "DataItems"
        Me.GroupBoxLimits.ResumeLayout(False)
        Me.GroupBoxLimits.PerformLayout()
        Me.GroupBoxColor.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
