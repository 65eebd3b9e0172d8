<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XYZPoint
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

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents LabelCount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxRenderXYZ As System.Windows.Forms.GroupBox
    Friend WithEvents ValRenderSize As PelleDex.ReadValue

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.LabelCount = New System.Windows.Forms.Label()
        Me.GroupBoxRenderXYZ = New System.Windows.Forms.GroupBox()
        Me.ValRenderSize = New PelleDex.ReadValue()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRenderXYZ.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(312, 56)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(336, 256)
        Me.DataGrid1.TabIndex = 20
        '
        'LabelCount
        '
        Me.LabelCount.Location = New System.Drawing.Point(312, 320)
        Me.LabelCount.Name = "LabelCount"
        Me.LabelCount.Size = New System.Drawing.Size(336, 20)
        Me.LabelCount.TabIndex = 21
        '
        'GroupBoxRenderXYZ
        '
        Me.GroupBoxRenderXYZ.Controls.Add(Me.ValRenderSize)
        Me.GroupBoxRenderXYZ.Location = New System.Drawing.Point(8, 248)
        Me.GroupBoxRenderXYZ.Name = "GroupBoxRenderXYZ"
        Me.GroupBoxRenderXYZ.Size = New System.Drawing.Size(296, 56)
        Me.GroupBoxRenderXYZ.TabIndex = 22
        Me.GroupBoxRenderXYZ.TabStop = False
        Me.GroupBoxRenderXYZ.Text = "Rendering"
        '
        'ValRenderSize
        '
        Me.ValRenderSize.LabelText = "Size"
        Me.ValRenderSize.Location = New System.Drawing.Point(8, 20)
        Me.ValRenderSize.Name = "ValRenderSize"
        Me.ValRenderSize.Size = New System.Drawing.Size(128, 24)
        Me.ValRenderSize.TabIndex = 0
        Me.ValRenderSize.Value = 1
        '
        'XYZPoint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 384)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.LabelCount)
        Me.Controls.Add(Me.GroupBoxRenderXYZ)
        Me.Name = "XYZPoint"
        Me.Text = "XYZ Points"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRenderXYZ.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
