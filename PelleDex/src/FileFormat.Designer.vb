<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FileFormat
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
    Friend WithEvents GroupFileFormat As System.Windows.Forms.GroupBox
    Friend WithEvents MM5 As System.Windows.Forms.RadioButton
    Friend WithEvents EUCenter As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupFileFormat = New System.Windows.Forms.GroupBox
        Me.EUCenter = New System.Windows.Forms.RadioButton
        Me.MM5 = New System.Windows.Forms.RadioButton
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.GroupFileFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupFileFormat
        '
        Me.GroupFileFormat.Controls.AddRange(New System.Windows.Forms.Control() {Me.EUCenter, Me.MM5})
        Me.HelpProvider.SetHelpKeyword(Me.GroupFileFormat, "How to use Mohid ConvertToHDF5 tool.htm#NewFile")
        Me.HelpProvider.SetHelpNavigator(Me.GroupFileFormat, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupFileFormat.Location = New System.Drawing.Point(16, 8)
        Me.GroupFileFormat.Name = "GroupFileFormat"
        Me.HelpProvider.SetShowHelp(Me.GroupFileFormat, True)
        Me.GroupFileFormat.Size = New System.Drawing.Size(280, 64)
        Me.GroupFileFormat.TabIndex = 0
        Me.GroupFileFormat.TabStop = False
        Me.GroupFileFormat.Text = "Select file format"
        '
        'EUCenter
        '
        Me.HelpProvider.SetHelpKeyword(Me.EUCenter, "European Centre format.htm#ECMWFFormat")
        Me.HelpProvider.SetHelpNavigator(Me.EUCenter, System.Windows.Forms.HelpNavigator.Topic)
        Me.EUCenter.Location = New System.Drawing.Point(144, 24)
        Me.EUCenter.Name = "EUCenter"
        Me.HelpProvider.SetShowHelp(Me.EUCenter, True)
        Me.EUCenter.Size = New System.Drawing.Size(120, 24)
        Me.EUCenter.TabIndex = 1
        Me.EUCenter.Text = "ECMWF"
        '
        'MM5
        '
        Me.MM5.Checked = True
        Me.HelpProvider.SetHelpKeyword(Me.MM5, "MM5 Format.htm#MM5Format")
        Me.HelpProvider.SetHelpNavigator(Me.MM5, System.Windows.Forms.HelpNavigator.Topic)
        Me.MM5.Location = New System.Drawing.Point(16, 24)
        Me.MM5.Name = "MM5"
        Me.HelpProvider.SetShowHelp(Me.MM5, True)
        Me.MM5.Size = New System.Drawing.Size(120, 24)
        Me.MM5.TabIndex = 0
        Me.MM5.TabStop = True
        Me.MM5.Text = "MM5"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(72, 80)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "<< Back"
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(152, 80)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 2
        Me.ButtonOK.Text = "Next >>"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "C:\Program Files\Microsoft Visual Studio .NET\Common7\IDE\MohidHelp.chm"
        '
        'FileFormat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 112)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonOK, Me.ButtonCancel, Me.GroupFileFormat})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileFormat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FileFormat"
        Me.GroupFileFormat.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
