<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadFile
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelFile As System.Windows.Forms.Label
    Friend WithEvents TextFile As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelFile = New System.Windows.Forms.Label()
        Me.TextFile = New System.Windows.Forms.TextBox()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelFile
        '
        Me.LabelFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelFile.Location = New System.Drawing.Point(0, 0)
        Me.LabelFile.Name = "LabelFile"
        Me.LabelFile.Size = New System.Drawing.Size(120, 24)
        Me.LabelFile.TabIndex = 2
        Me.LabelFile.Text = "File"
        Me.LabelFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextFile
        '
        Me.TextFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextFile.Location = New System.Drawing.Point(120, 0)
        Me.TextFile.Name = "TextFile"
        Me.TextFile.Size = New System.Drawing.Size(232, 20)
        Me.TextFile.TabIndex = 0
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonBrowse.Location = New System.Drawing.Point(352, 0)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(32, 24)
        Me.ButtonBrowse.TabIndex = 1
        Me.ButtonBrowse.Text = "..."
        '
        'ReadFile
        '
        Me.Controls.Add(Me.TextFile)
        Me.Controls.Add(Me.ButtonBrowse)
        Me.Controls.Add(Me.LabelFile)
        Me.Name = "ReadFile"
        Me.Size = New System.Drawing.Size(384, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
