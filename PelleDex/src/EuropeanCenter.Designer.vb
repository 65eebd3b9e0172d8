<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EuropeanCenter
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
    Friend WithEvents ECMWFOriginal As PelleDex.ReadFile
    Friend WithEvents ECMWFGrid As PelleDex.ReadFile
    Friend WithEvents ECMWFOutput As PelleDex.ReadFile
    Friend WithEvents GroupSemester As System.Windows.Forms.GroupBox
    Friend WithEvents FirstSemester As System.Windows.Forms.RadioButton
    Friend WithEvents SecondSemester As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ECMWFOriginal = New PelleDex.ReadFile
        Me.ECMWFGrid = New PelleDex.ReadFile
        Me.ECMWFOutput = New PelleDex.ReadFile
        Me.GroupSemester = New System.Windows.Forms.GroupBox
        Me.SecondSemester = New System.Windows.Forms.RadioButton
        Me.FirstSemester = New System.Windows.Forms.RadioButton
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.GroupSemester.SuspendLayout()
        Me.SuspendLayout()
        '
        'ECMWFOriginal
        '
        Me.ECMWFOriginal.File = ""
        Me.ECMWFOriginal.FileFilter = "Data files (*.dat)|*.dat|All files(*.*)|*.*"
        Me.ECMWFOriginal.FileID = "Original ECMWF file"
        Me.HelpProvider.SetHelpKeyword(Me.ECMWFOriginal, "European Centre format.htm#ECMWFOriginalFile")
        Me.HelpProvider.SetHelpNavigator(Me.ECMWFOriginal, System.Windows.Forms.HelpNavigator.Topic)
        Me.ECMWFOriginal.Location = New System.Drawing.Point(16, 16)
        Me.ECMWFOriginal.Name = "ECMWFOriginal"
        Me.ECMWFOriginal.NewFile = False
        Me.ECMWFOriginal.NewFileDefaultName = ""
        Me.HelpProvider.SetShowHelp(Me.ECMWFOriginal, True)
        Me.ECMWFOriginal.Size = New System.Drawing.Size(384, 24)
        Me.ECMWFOriginal.TabIndex = 0
        '
        'ECMWFGrid
        '
        Me.ECMWFGrid.File = ""
        Me.ECMWFGrid.FileFilter = "Data files (*.dat)|*.dat|All files(*.*)|*.*"
        Me.ECMWFGrid.FileID = "ECMWF grid file"
        Me.HelpProvider.SetHelpKeyword(Me.ECMWFGrid, "European Centre format.htm#ECMWFGridFile")
        Me.HelpProvider.SetHelpNavigator(Me.ECMWFGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.ECMWFGrid.Location = New System.Drawing.Point(16, 48)
        Me.ECMWFGrid.Name = "ECMWFGrid"
        Me.ECMWFGrid.NewFile = False
        Me.ECMWFGrid.NewFileDefaultName = ""
        Me.HelpProvider.SetShowHelp(Me.ECMWFGrid, True)
        Me.ECMWFGrid.Size = New System.Drawing.Size(384, 24)
        Me.ECMWFGrid.TabIndex = 1
        '
        'ECMWFOutput
        '
        Me.ECMWFOutput.File = ""
        Me.ECMWFOutput.FileFilter = "HDF5 files (*.hdf5)|*.hdf5|All files(*.*)|*.*"
        Me.ECMWFOutput.FileID = "Output file"
        Me.HelpProvider.SetHelpKeyword(Me.ECMWFOutput, "European Centre format.htm#ECMWFOutputFile")
        Me.HelpProvider.SetHelpNavigator(Me.ECMWFOutput, System.Windows.Forms.HelpNavigator.Topic)
        Me.ECMWFOutput.Location = New System.Drawing.Point(16, 84)
        Me.ECMWFOutput.Name = "ECMWFOutput"
        Me.ECMWFOutput.NewFile = True
        Me.ECMWFOutput.NewFileDefaultName = "NewFile"
        Me.HelpProvider.SetShowHelp(Me.ECMWFOutput, True)
        Me.ECMWFOutput.Size = New System.Drawing.Size(384, 24)
        Me.ECMWFOutput.TabIndex = 2
        '
        'GroupSemester
        '
        Me.GroupSemester.Controls.AddRange(New System.Windows.Forms.Control() {Me.SecondSemester, Me.FirstSemester})
        Me.HelpProvider.SetHelpKeyword(Me.GroupSemester, "European Centre format.htm#SelectingSemesters")
        Me.HelpProvider.SetHelpNavigator(Me.GroupSemester, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupSemester.Location = New System.Drawing.Point(16, 128)
        Me.GroupSemester.Name = "GroupSemester"
        Me.HelpProvider.SetShowHelp(Me.GroupSemester, True)
        Me.GroupSemester.Size = New System.Drawing.Size(376, 48)
        Me.GroupSemester.TabIndex = 3
        Me.GroupSemester.TabStop = False
        Me.GroupSemester.Text = "Select 1994 semester"
        '
        'SecondSemester
        '
        Me.SecondSemester.Location = New System.Drawing.Point(216, 16)
        Me.SecondSemester.Name = "SecondSemester"
        Me.SecondSemester.TabIndex = 1
        Me.SecondSemester.Text = "2nd semester"
        '
        'FirstSemester
        '
        Me.FirstSemester.Location = New System.Drawing.Point(56, 16)
        Me.FirstSemester.Name = "FirstSemester"
        Me.FirstSemester.TabIndex = 0
        Me.FirstSemester.Text = "1st semester"
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.HelpProvider.SetHelpKeyword(Me.ButtonOK, "")
        Me.HelpProvider.SetHelpNavigator(Me.ButtonOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonOK.Location = New System.Drawing.Point(128, 184)
        Me.ButtonOK.Name = "ButtonOK"
        Me.HelpProvider.SetShowHelp(Me.ButtonOK, True)
        Me.ButtonOK.TabIndex = 4
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(208, 184)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "Cancel"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = System.Windows.Forms.Application.StartupPath() & "\MohidHelp.chm"
        '
        'EuropeanCenter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 216)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonCancel, Me.ButtonOK, Me.GroupSemester, Me.ECMWFOutput, Me.ECMWFGrid, Me.ECMWFOriginal})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "European Centre format.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EuropeanCenter"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "European Centre for Medium-Range Weather Forecasts"
        Me.GroupSemester.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
