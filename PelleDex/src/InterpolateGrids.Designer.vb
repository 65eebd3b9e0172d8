Partial Public Class InterpolateGrids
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

    Friend WithEvents Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Finish As System.Windows.Forms.DateTimePicker
    Friend WithEvents Father As Global.PelleDex.ReadFile
    Friend WithEvents FatherGrid As Global.PelleDex.ReadFile
    Friend WithEvents SonOutput As Global.PelleDex.ReadFile
    Friend WithEvents SonGrid As Global.PelleDex.ReadFile
    Friend WithEvents GroupMethod As System.Windows.Forms.GroupBox
    Friend WithEvents Bilinear As System.Windows.Forms.RadioButton
    Friend WithEvents Spline2D As System.Windows.Forms.RadioButton
    Friend WithEvents LabelStart As System.Windows.Forms.Label
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Triangulation As System.Windows.Forms.RadioButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Start = New System.Windows.Forms.DateTimePicker
        Me.Finish = New System.Windows.Forms.DateTimePicker
        Me.Father = New Global.PelleDex.ReadFile
        Me.FatherGrid = New Global.PelleDex.ReadFile
        Me.SonOutput = New Global.PelleDex.ReadFile
        Me.SonGrid = New Global.PelleDex.ReadFile
        Me.GroupMethod = New System.Windows.Forms.GroupBox
        Me.Spline2D = New System.Windows.Forms.RadioButton
        Me.Bilinear = New System.Windows.Forms.RadioButton
        Me.LabelStart = New System.Windows.Forms.Label
        Me.LabelEnd = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.Triangulation = New System.Windows.Forms.RadioButton
        Me.GroupMethod.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Start
        '
        Me.Start.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
        Me.Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Start.Location = New System.Drawing.Point(88, 24)
        Me.Start.Name = "Start"
        Me.Start.ShowUpDown = True
        Me.Start.Size = New System.Drawing.Size(136, 20)
        Me.Start.TabIndex = 0
        Me.Start.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'Finish
        '
        Me.Finish.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
        Me.Finish.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Finish.Location = New System.Drawing.Point(88, 56)
        Me.Finish.Name = "Finish"
        Me.Finish.ShowUpDown = True
        Me.Finish.Size = New System.Drawing.Size(136, 20)
        Me.Finish.TabIndex = 1
        Me.Finish.Value = New Date(2004, 1, 1, 0, 0, 0, 0)
        '
        'Father
        '
        Me.Father.File = ""
        Me.Father.FileFilter = "HDF5 files (*.hdf5)|*.hdf5|All files(*.*)|*.*"
        Me.Father.FileID = "Father HDF file"
        Me.HelpProvider.SetHelpKeyword(Me.Father, "How to use Mohid ConvertToHDF5 tool.htm#InterpolateToGrid")
        Me.HelpProvider.SetHelpNavigator(Me.Father, System.Windows.Forms.HelpNavigator.Topic)
        Me.Father.Location = New System.Drawing.Point(16, 16)
        Me.Father.Name = "Father"
        Me.Father.NewFile = False
        Me.Father.NewFileDefaultName = ""
        Me.HelpProvider.SetShowHelp(Me.Father, True)
        Me.Father.Size = New System.Drawing.Size(408, 24)
        Me.Father.TabIndex = 2
        '
        'FatherGrid
        '
        Me.FatherGrid.File = ""
        Me.FatherGrid.FileFilter = "Data files (*.dat)|*.dat|All files(*.*)|*.*"
        Me.FatherGrid.FileID = "Father grid file"
        Me.HelpProvider.SetHelpKeyword(Me.FatherGrid, "How to use Mohid ConvertToHDF5 tool.htm#InterpolateToGrid")
        Me.HelpProvider.SetHelpNavigator(Me.FatherGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.FatherGrid.Location = New System.Drawing.Point(16, 48)
        Me.FatherGrid.Name = "FatherGrid"
        Me.FatherGrid.NewFile = False
        Me.FatherGrid.NewFileDefaultName = ""
        Me.HelpProvider.SetShowHelp(Me.FatherGrid, True)
        Me.FatherGrid.Size = New System.Drawing.Size(408, 24)
        Me.FatherGrid.TabIndex = 3
        '
        'SonOutput
        '
        Me.SonOutput.File = ""
        Me.SonOutput.FileFilter = "HDF5 files (*.hdf5)|*.hdf5|All files(*.*)|*.*"
        Me.SonOutput.FileID = "Son output HDF file"
        Me.HelpProvider.SetHelpKeyword(Me.SonOutput, "How to use Mohid ConvertToHDF5 tool.htm#InterpolateToGrid")
        Me.HelpProvider.SetHelpNavigator(Me.SonOutput, System.Windows.Forms.HelpNavigator.Topic)
        Me.SonOutput.Location = New System.Drawing.Point(16, 80)
        Me.SonOutput.Name = "SonOutput"
        Me.SonOutput.NewFile = True
        Me.SonOutput.NewFileDefaultName = "NewFile"
        Me.HelpProvider.SetShowHelp(Me.SonOutput, True)
        Me.SonOutput.Size = New System.Drawing.Size(408, 24)
        Me.SonOutput.TabIndex = 4
        '
        'SonGrid
        '
        Me.SonGrid.File = ""
        Me.SonGrid.FileFilter = "Data files (*.dat)|*.dat|All files(*.*)|*.*"
        Me.SonGrid.FileID = "Son grid file"
        Me.HelpProvider.SetHelpKeyword(Me.SonGrid, "How to use Mohid ConvertToHDF5 tool.htm#InterpolateToGrid")
        Me.HelpProvider.SetHelpNavigator(Me.SonGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.SonGrid.Location = New System.Drawing.Point(16, 112)
        Me.SonGrid.Name = "SonGrid"
        Me.SonGrid.NewFile = False
        Me.SonGrid.NewFileDefaultName = ""
        Me.HelpProvider.SetShowHelp(Me.SonGrid, True)
        Me.SonGrid.Size = New System.Drawing.Size(408, 24)
        Me.SonGrid.TabIndex = 5
        '
        'GroupMethod
        '
        Me.GroupMethod.Controls.AddRange(New System.Windows.Forms.Control() {Me.Triangulation, Me.Spline2D, Me.Bilinear})
        Me.HelpProvider.SetHelpKeyword(Me.GroupMethod, "How to use Mohid ConvertToHDF5 tool.htm#InterpolationMethods")
        Me.HelpProvider.SetHelpNavigator(Me.GroupMethod, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupMethod.Location = New System.Drawing.Point(16, 152)
        Me.GroupMethod.Name = "GroupMethod"
        Me.HelpProvider.SetShowHelp(Me.GroupMethod, True)
        Me.GroupMethod.Size = New System.Drawing.Size(152, 96)
        Me.GroupMethod.TabIndex = 6
        Me.GroupMethod.TabStop = False
        Me.GroupMethod.Text = "Interpolation method"
        '
        'Spline2D
        '
        Me.Spline2D.Location = New System.Drawing.Point(8, 40)
        Me.Spline2D.Name = "Spline2D"
        Me.Spline2D.TabIndex = 1
        Me.Spline2D.Text = "Spline 2D"
        '
        'Bilinear
        '
        Me.Bilinear.Checked = True
        Me.Bilinear.Location = New System.Drawing.Point(8, 16)
        Me.Bilinear.Name = "Bilinear"
        Me.Bilinear.TabIndex = 0
        Me.Bilinear.TabStop = True
        Me.Bilinear.Text = "Bilinear"
        '
        'LabelStart
        '
        Me.LabelStart.Location = New System.Drawing.Point(8, 24)
        Me.LabelStart.Name = "LabelStart"
        Me.LabelStart.Size = New System.Drawing.Size(56, 23)
        Me.LabelStart.TabIndex = 7
        Me.LabelStart.Text = "Start date"
        Me.LabelStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelEnd
        '
        Me.LabelEnd.Location = New System.Drawing.Point(8, 56)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(56, 23)
        Me.LabelEnd.TabIndex = 8
        Me.LabelEnd.Text = "End date"
        Me.LabelEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelStart, Me.Start, Me.LabelEnd, Me.Finish})
        Me.HelpProvider.SetHelpKeyword(Me.GroupBox1, "How to use Mohid ConvertToHDF5 tool.htm#SelectingPeriods")
        Me.HelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(240, 96)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose period to create new file"
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(128, 256)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.TabIndex = 10
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(208, 256)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.TabIndex = 11
        Me.ButtonCancel.Text = "Cancel"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "C:\Program Files\Microsoft Visual Studio .NET\Common7\IDE\MohidHelp.chm"
        '
        'Triangulation
        '
        Me.Triangulation.Location = New System.Drawing.Point(8, 64)
        Me.Triangulation.Name = "Triangulation"
        Me.Triangulation.TabIndex = 2
        Me.Triangulation.Text = "Triangulation"
        '
        'InterpolateGrids
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(426, 288)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonCancel, Me.ButtonOK, Me.GroupBox1, Me.GroupMethod, Me.SonGrid, Me.SonOutput, Me.FatherGrid, Me.Father})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "How to use Mohid ConvertToHDF5 tool.htm#InterpolateToGrid")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InterpolateGrids"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Interpolate Grids"
        Me.GroupMethod.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
