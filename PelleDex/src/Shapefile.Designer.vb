Partial Public Class Shapefile
    Inherits DataItems

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents ValRenderSize As ReadValue
    Friend WithEvents chkRenderName As System.Windows.Forms.CheckBox
    Friend WithEvents RadioRenderSizeCoord As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRenderSizePixel As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxRenderXYZ As System.Windows.Forms.GroupBox
    Friend WithEvents btnExportLine As System.Windows.Forms.Button
    Friend WithEvents SaveFileExportLines As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.GroupBoxRenderXYZ = New System.Windows.Forms.GroupBox
        Me.btnSettings = New System.Windows.Forms.Button
        Me.ValRenderSize = New ReadValue
        Me.chkRenderName = New System.Windows.Forms.CheckBox
        Me.RadioRenderSizeCoord = New System.Windows.Forms.RadioButton
        Me.RadioRenderSizePixel = New System.Windows.Forms.RadioButton
        Me.btnExportLine = New System.Windows.Forms.Button
        Me.SaveFileExportLines = New System.Windows.Forms.SaveFileDialog
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRenderXYZ.SuspendLayout()
        Me.SuspendLayout()
        '
        'DlgColorScale
        '
        Me.DlgColorScale.Location = New System.Drawing.Point(44, 58)
        Me.DlgColorScale.Name = "DlgColorScale"
        '
        'DlgColorScaleIndicator
        '
        Me.DlgColorScaleIndicator.Location = New System.Drawing.Point(268, 229)
        Me.DlgColorScaleIndicator.Name = "DlgColorScaleIndicator"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(32, 32)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(546, 35)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 2
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 2
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 1
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 3
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 4
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(312, 56)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(336, 256)
        Me.DataGrid1.TabIndex = 17
        '
        'GroupBoxRenderXYZ
        '
        Me.GroupBoxRenderXYZ.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSettings, Me.ValRenderSize, Me.chkRenderName, Me.RadioRenderSizeCoord, Me.RadioRenderSizePixel})
        Me.GroupBoxRenderXYZ.Location = New System.Drawing.Point(8, 248)
        Me.GroupBoxRenderXYZ.Name = "GroupBoxRenderXYZ"
        Me.GroupBoxRenderXYZ.Size = New System.Drawing.Size(296, 96)
        Me.GroupBoxRenderXYZ.TabIndex = 30
        Me.GroupBoxRenderXYZ.TabStop = False
        Me.GroupBoxRenderXYZ.Text = "Rendering"
        '
        'btnSettings
        '
        Me.btnSettings.Enabled = False
        Me.btnSettings.Location = New System.Drawing.Point(208, 56)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.TabIndex = 29
        Me.btnSettings.Text = "Settings..."
        '
        'ValRenderSize
        '
        Me.ValRenderSize.LabelText = "Size"
        Me.ValRenderSize.Location = New System.Drawing.Point(160, 16)
        Me.ValRenderSize.Name = "ValRenderSize"
        Me.ValRenderSize.Size = New System.Drawing.Size(128, 24)
        Me.ValRenderSize.TabIndex = 28
        Me.ValRenderSize.Value = 1
        '
        'chkRenderName
        '
        Me.chkRenderName.Enabled = False
        Me.chkRenderName.Location = New System.Drawing.Point(8, 64)
        Me.chkRenderName.Name = "chkRenderName"
        Me.chkRenderName.Size = New System.Drawing.Size(120, 24)
        Me.chkRenderName.TabIndex = 24
        Me.chkRenderName.Text = "Show Names"
        '
        'RadioRenderSizeCoord
        '
        Me.RadioRenderSizeCoord.Location = New System.Drawing.Point(8, 40)
        Me.RadioRenderSizeCoord.Name = "RadioRenderSizeCoord"
        Me.RadioRenderSizeCoord.Size = New System.Drawing.Size(120, 24)
        Me.RadioRenderSizeCoord.TabIndex = 23
        Me.RadioRenderSizeCoord.Text = "Size in Coordinates"
        '
        'RadioRenderSizePixel
        '
        Me.RadioRenderSizePixel.Checked = True
        Me.RadioRenderSizePixel.Location = New System.Drawing.Point(8, 16)
        Me.RadioRenderSizePixel.Name = "RadioRenderSizePixel"
        Me.RadioRenderSizePixel.TabIndex = 22
        Me.RadioRenderSizePixel.TabStop = True
        Me.RadioRenderSizePixel.Text = "Size in Pixel"
        '
        'btnExportLine
        '
        Me.btnExportLine.Enabled = False
        Me.btnExportLine.Location = New System.Drawing.Point(568, 320)
        Me.btnExportLine.Name = "btnExportLine"
        Me.btnExportLine.TabIndex = 31
        Me.btnExportLine.Text = "Export..."
        '
        'SaveFileExportLines
        '
        Me.SaveFileExportLines.DefaultExt = "lin"
        Me.SaveFileExportLines.FileName = "ExportShape"
        Me.SaveFileExportLines.Filter = "Line File|*.lin|Polygon File|*.xy"
        Me.SaveFileExportLines.Title = "Export As..."
        '
        'Shapefile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 384)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExportLine, Me.GroupBoxRenderXYZ, Me.DataGrid1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Name = "Shapefile"
        Me.Text = "Shapefile"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRenderXYZ.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
