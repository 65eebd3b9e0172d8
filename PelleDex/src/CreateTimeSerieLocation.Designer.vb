<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateTimeSerieLocation
#Region " Windows Form Designer generated code "

    Inherits PelleDex.GISBaseForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupGridDataFiles As System.Windows.Forms.GroupBox
    Friend WithEvents GroupXYZFiles As System.Windows.Forms.GroupBox
    Friend WithEvents DTOutputTime As PelleDex.ReadValue
    Friend WithEvents MaxBufferSize As PelleDex.ReadValue
    Friend WithEvents chkOpenFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkNameTimeSerie As System.Windows.Forms.CheckBox
    Friend WithEvents Locations As PelleDex.ReadFile
    Friend WithEvents chkIncludeBathymetry As System.Windows.Forms.CheckBox
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents chkGridDataFiles As System.Windows.Forms.ListView
    Friend WithEvents chkXYZFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MinimumDepth As PelleDex.ReadValue
    Friend WithEvents chkFindAlternativeLocations As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CreateTimeSerieLocation))
        Me.GroupGridDataFiles = New System.Windows.Forms.GroupBox
        Me.chkGridDataFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupXYZFiles = New System.Windows.Forms.GroupBox
        Me.chkXYZFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Locations = New PelleDex.ReadFile
        Me.DTOutputTime = New PelleDex.ReadValue
        Me.MaxBufferSize = New PelleDex.ReadValue
        Me.chkOpenFile = New System.Windows.Forms.CheckBox
        Me.chkNameTimeSerie = New System.Windows.Forms.CheckBox
        Me.chkIncludeBathymetry = New System.Windows.Forms.CheckBox
        Me.MinimumDepth = New PelleDex.ReadValue
        Me.chkFindAlternativeLocations = New System.Windows.Forms.CheckBox
        Me.GroupGridDataFiles.SuspendLayout()
        Me.GroupXYZFiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupGridDataFiles
        '
        Me.GroupGridDataFiles.Controls.Add(Me.chkGridDataFiles)
        Me.GroupGridDataFiles.Location = New System.Drawing.Point(8, 48)
        Me.GroupGridDataFiles.Name = "GroupGridDataFiles"
        Me.GroupGridDataFiles.Size = New System.Drawing.Size(344, 104)
        Me.GroupGridDataFiles.TabIndex = 2
        Me.GroupGridDataFiles.TabStop = False
        Me.GroupGridDataFiles.Text = "Grid Data Files"
        '
        'chkGridDataFiles
        '
        Me.chkGridDataFiles.AllowDrop = True
        Me.chkGridDataFiles.CheckBoxes = True
        Me.chkGridDataFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.chkGridDataFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGridDataFiles.FullRowSelect = True
        Me.chkGridDataFiles.GridLines = True
        Me.chkGridDataFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkGridDataFiles.HideSelection = False
        Me.chkGridDataFiles.Location = New System.Drawing.Point(8, 16)
        Me.chkGridDataFiles.Name = "chkGridDataFiles"
        Me.chkGridDataFiles.Size = New System.Drawing.Size(328, 80)
        Me.chkGridDataFiles.SmallImageList = Me.ImageListDisplay
        Me.chkGridDataFiles.TabIndex = 21
        Me.chkGridDataFiles.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 600
        '
        'ImageListDisplay
        '
        Me.ImageListDisplay.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListDisplay.ImageStream = CType(resources.GetObject("ImageListDisplay.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDisplay.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupXYZFiles
        '
        Me.GroupXYZFiles.Controls.Add(Me.chkXYZFiles)
        Me.GroupXYZFiles.Location = New System.Drawing.Point(8, 160)
        Me.GroupXYZFiles.Name = "GroupXYZFiles"
        Me.GroupXYZFiles.Size = New System.Drawing.Size(344, 96)
        Me.GroupXYZFiles.TabIndex = 3
        Me.GroupXYZFiles.TabStop = False
        Me.GroupXYZFiles.Text = "XYZ points files"
        '
        'chkXYZFiles
        '
        Me.chkXYZFiles.AllowDrop = True
        Me.chkXYZFiles.CheckBoxes = True
        Me.chkXYZFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.chkXYZFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkXYZFiles.FullRowSelect = True
        Me.chkXYZFiles.GridLines = True
        Me.chkXYZFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkXYZFiles.HideSelection = False
        Me.chkXYZFiles.Location = New System.Drawing.Point(8, 16)
        Me.chkXYZFiles.Name = "chkXYZFiles"
        Me.chkXYZFiles.Size = New System.Drawing.Size(328, 72)
        Me.chkXYZFiles.SmallImageList = Me.ImageListDisplay
        Me.chkXYZFiles.TabIndex = 22
        Me.chkXYZFiles.View = System.Windows.Forms.View.List
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'Locations
        '
        Me.Locations.File = ""
        Me.Locations.FileFilter = "Data files(*.dat)|*.dat|All files(*.*)|*.*"
        Me.Locations.FileID = "Location file"
        Me.Locations.Location = New System.Drawing.Point(16, 272)
        Me.Locations.Name = "Locations"
        Me.Locations.NewFile = True
        Me.Locations.NewFileDefaultName = "TimeSerieLocation"
        Me.Locations.Size = New System.Drawing.Size(336, 24)
        Me.Locations.TabIndex = 4
        '
        'DTOutputTime
        '
        Me.DTOutputTime.LabelText = "DT Output Time"
        Me.DTOutputTime.Location = New System.Drawing.Point(16, 304)
        Me.DTOutputTime.Name = "DTOutputTime"
        Me.DTOutputTime.Size = New System.Drawing.Size(160, 24)
        Me.DTOutputTime.TabIndex = 5
        Me.DTOutputTime.Value = 60
        '
        'MaxBufferSize
        '
        Me.MaxBufferSize.LabelText = "Buffer size"
        Me.MaxBufferSize.Location = New System.Drawing.Point(200, 304)
        Me.MaxBufferSize.Name = "MaxBufferSize"
        Me.MaxBufferSize.Size = New System.Drawing.Size(152, 24)
        Me.MaxBufferSize.TabIndex = 6
        Me.MaxBufferSize.Value = 10000
        '
        'chkOpenFile
        '
        Me.chkOpenFile.Checked = True
        Me.chkOpenFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpenFile.Location = New System.Drawing.Point(16, 360)
        Me.chkOpenFile.Name = "chkOpenFile"
        Me.chkOpenFile.Size = New System.Drawing.Size(168, 32)
        Me.chkOpenFile.TabIndex = 7
        Me.chkOpenFile.Text = "Open file after being created"
        '
        'chkNameTimeSerie
        '
        Me.chkNameTimeSerie.Checked = True
        Me.chkNameTimeSerie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNameTimeSerie.Location = New System.Drawing.Point(184, 360)
        Me.chkNameTimeSerie.Name = "chkNameTimeSerie"
        Me.chkNameTimeSerie.Size = New System.Drawing.Size(176, 32)
        Me.chkNameTimeSerie.TabIndex = 8
        Me.chkNameTimeSerie.Text = "Automatically name each time serie"
        '
        'chkIncludeBathymetry
        '
        Me.chkIncludeBathymetry.Location = New System.Drawing.Point(16, 392)
        Me.chkIncludeBathymetry.Name = "chkIncludeBathymetry"
        Me.chkIncludeBathymetry.Size = New System.Drawing.Size(152, 24)
        Me.chkIncludeBathymetry.TabIndex = 9
        Me.chkIncludeBathymetry.Text = "Include Grid Data value"
        '
        'MinimumDepth
        '
        Me.MinimumDepth.Enabled = False
        Me.MinimumDepth.LabelText = "Minimum Depth"
        Me.MinimumDepth.Location = New System.Drawing.Point(192, 336)
        Me.MinimumDepth.Name = "MinimumDepth"
        Me.MinimumDepth.Size = New System.Drawing.Size(160, 24)
        Me.MinimumDepth.TabIndex = 10
        Me.MinimumDepth.Value = 0
        '
        'chkFindAlternativeLocations
        '
        Me.chkFindAlternativeLocations.Location = New System.Drawing.Point(16, 336)
        Me.chkFindAlternativeLocations.Name = "chkFindAlternativeLocations"
        Me.chkFindAlternativeLocations.Size = New System.Drawing.Size(160, 24)
        Me.chkFindAlternativeLocations.TabIndex = 11
        Me.chkFindAlternativeLocations.Text = "Find alternative locations"
        '
        'CreateTimeSerieLocation
        '
        Me.AcceptButton = Nothing
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(362, 456)
        Me.Controls.Add(Me.chkFindAlternativeLocations)
        Me.Controls.Add(Me.MinimumDepth)
        Me.Controls.Add(Me.chkIncludeBathymetry)
        Me.Controls.Add(Me.chkNameTimeSerie)
        Me.Controls.Add(Me.chkOpenFile)
        Me.Controls.Add(Me.MaxBufferSize)
        Me.Controls.Add(Me.DTOutputTime)
        Me.Controls.Add(Me.Locations)
        Me.Controls.Add(Me.GroupXYZFiles)
        Me.Controls.Add(Me.GroupGridDataFiles)
        Me.Name = "CreateTimeSerieLocation"
        Me.Text = "Create TimeSeries Location"
        Me.Controls.SetChildIndex(Me.GroupGridDataFiles, 0)
        Me.Controls.SetChildIndex(Me.GroupXYZFiles, 0)
        Me.Controls.SetChildIndex(Me.Locations, 0)
        Me.Controls.SetChildIndex(Me.DTOutputTime, 0)
        Me.Controls.SetChildIndex(Me.MaxBufferSize, 0)
        Me.Controls.SetChildIndex(Me.chkOpenFile, 0)
        Me.Controls.SetChildIndex(Me.chkNameTimeSerie, 0)
        Me.Controls.SetChildIndex(Me.chkIncludeBathymetry, 0)
        Me.Controls.SetChildIndex(Me.MinimumDepth, 0)
        Me.Controls.SetChildIndex(Me.chkFindAlternativeLocations, 0)
        Me.GroupGridDataFiles.ResumeLayout(False)
        Me.GroupXYZFiles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
