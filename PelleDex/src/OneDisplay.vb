Partial Public Class OneDisplay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OneDisplay))
		Me.ListDisplay = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
		Me.DisplayListMenuProperties = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuSep1 = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuZoomToSelected = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuZoomToChecked = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuSep2 = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuMergeColorScales = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuSep3 = New System.Windows.Forms.MenuItem
		Me.DisplayListMenuRemove = New System.Windows.Forms.MenuItem
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.StatusBarCoordinates = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarCurrentAction = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarTime = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarMemUsage = New System.Windows.Forms.StatusBarPanel
		Me.OpenFileGeneral = New System.Windows.Forms.OpenFileDialog
		Me.OpenGLView = New Tao.Platform.Windows.SimpleOpenGlControl
		Me.OpenGLViewMenu = New System.Windows.Forms.ContextMenu
		Me.mnuUndoMovepoint = New System.Windows.Forms.MenuItem
		Me.MenuItem26 = New System.Windows.Forms.MenuItem
		Me.mnuSetVP_1 = New System.Windows.Forms.MenuItem
		Me.mnuSetVP_2 = New System.Windows.Forms.MenuItem
		Me.MenuItem31 = New System.Windows.Forms.MenuItem
		Me.mnuRestVP_1 = New System.Windows.Forms.MenuItem
		Me.mnuRestVP_2 = New System.Windows.Forms.MenuItem
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.FontDialog1 = New System.Windows.Forms.FontDialog
		Me.FontDialog2 = New System.Windows.Forms.FontDialog
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.SaveFileAsDialog = New System.Windows.Forms.SaveFileDialog
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.ScrollXRot = New System.Windows.Forms.VScrollBar
		Me.ScrollYPan = New System.Windows.Forms.VScrollBar
		Me.ScrollYRot = New System.Windows.Forms.HScrollBar
		Me.ScrollXPan = New System.Windows.Forms.HScrollBar
		Me.ScrollZoom = New System.Windows.Forms.HScrollBar
		Me.Splitter2 = New System.Windows.Forms.Splitter
		Me.PanelLeft = New System.Windows.Forms.Panel
		Me.PanelAnimatorIDX = New System.Windows.Forms.Panel
		Me.LabelMaxIDX = New System.Windows.Forms.Label
		Me.LabelMinIDX = New System.Windows.Forms.Label
		Me.txtActualIdx = New System.Windows.Forms.TextBox
		Me.txtEndIdx = New System.Windows.Forms.TextBox
		Me.txtStartIdx = New System.Windows.Forms.TextBox
		Me.btnFindIDXs = New System.Windows.Forms.Button
		Me.btnSaveAnimationIdx = New System.Windows.Forms.Button
		Me.txtDTFramesIDX = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtStepIndex = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.btnRenderAllIdx = New System.Windows.Forms.Button
		Me.btnForwIdx = New System.Windows.Forms.Button
		Me.btnBackIdx = New System.Windows.Forms.Button
		Me.btnRewindIdx = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.PanelAnimator = New System.Windows.Forms.Panel
		Me.btnFindDates = New System.Windows.Forms.Button
		Me.btnSaveAnimation = New System.Windows.Forms.Button
		Me.txtDTFrames = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtDT = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.btnRenderAll = New System.Windows.Forms.Button
		Me.btnForw = New System.Windows.Forms.Button
		Me.btnBack = New System.Windows.Forms.Button
		Me.btnRewind = New System.Windows.Forms.Button
		Me.ActualDate = New System.Windows.Forms.DateTimePicker
		Me.Label4 = New System.Windows.Forms.Label
		Me.EndDate = New System.Windows.Forms.DateTimePicker
		Me.StartDate = New System.Windows.Forms.DateTimePicker
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.MenuEditLegendItem = New System.Windows.Forms.MenuItem
		CType(Me.StatusBarCoordinates, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarCurrentAction, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarTime, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarMemUsage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel2.SuspendLayout()
		Me.PanelLeft.SuspendLayout()
		Me.PanelAnimatorIDX.SuspendLayout()
		Me.PanelAnimator.SuspendLayout()
		Me.SuspendLayout()
		'
		'ListDisplay
		'
		Me.ListDisplay.AllowDrop = True
		Me.ListDisplay.BackColor = System.Drawing.SystemColors.Info
		Me.ListDisplay.CheckBoxes = True
		Me.ListDisplay.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
		Me.ListDisplay.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListDisplay.FullRowSelect = True
		Me.ListDisplay.GridLines = True
		Me.ListDisplay.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListDisplay.HideSelection = False
		Me.ListDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.ListDisplay.Location = New System.Drawing.Point(0, 0)
		Me.ListDisplay.Name = "ListDisplay"
		Me.ListDisplay.Size = New System.Drawing.Size(192, 259)
		Me.ListDisplay.SmallImageList = Me.ImageListDisplay
		Me.ListDisplay.TabIndex = 20
		Me.ListDisplay.View = System.Windows.Forms.View.Details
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
		'DisplayListMenuProperties
		'
		Me.DisplayListMenuProperties.Index = -1
		Me.DisplayListMenuProperties.Text = "Properties"
		'
		'DisplayListMenuSep1
		'
		Me.DisplayListMenuSep1.Index = -1
		Me.DisplayListMenuSep1.Text = "-"
		'
		'DisplayListMenuZoomToSelected
		'
		Me.DisplayListMenuZoomToSelected.Index = -1
		Me.DisplayListMenuZoomToSelected.Text = "Zoom to Selected"
		'
		'DisplayListMenuZoomToChecked
		'
		Me.DisplayListMenuZoomToChecked.Index = -1
		Me.DisplayListMenuZoomToChecked.Text = "Zoom to Checked"
		'
		'DisplayListMenuSep2
		'
		Me.DisplayListMenuSep2.Index = -1
		Me.DisplayListMenuSep2.Text = "-"
		'
		'DisplayListMenuMergeColorScales
		'
		Me.DisplayListMenuMergeColorScales.Index = -1
		Me.DisplayListMenuMergeColorScales.Text = "Merge Color Scales"
		'
		'DisplayListMenuSep3
		'
		Me.DisplayListMenuSep3.Index = -1
		Me.DisplayListMenuSep3.Text = "-"
		'
		'DisplayListMenuRemove
		'
		Me.DisplayListMenuRemove.Index = -1
		Me.DisplayListMenuRemove.Text = "Remove"
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(192, 0)
		Me.Splitter1.MinExtra = 192
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(4, 387)
		Me.Splitter1.TabIndex = 21
		Me.Splitter1.TabStop = False
		'
		'StatusBar1
		'
		Me.StatusBar1.Location = New System.Drawing.Point(0, 467)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarCoordinates, Me.StatusBarCurrentAction, Me.StatusBarTime, Me.StatusBarMemUsage})
		Me.StatusBar1.ShowPanels = True
		Me.StatusBar1.Size = New System.Drawing.Size(624, 22)
		Me.StatusBar1.TabIndex = 23
		'
		'StatusBarCoordinates
		'
		Me.StatusBarCoordinates.Text = "Coordinates"
		Me.StatusBarCoordinates.ToolTipText = "Mouse Coordinates"
		Me.StatusBarCoordinates.Width = 200
		'
		'StatusBarCurrentAction
		'
		Me.StatusBarCurrentAction.Text = "Normal"
		Me.StatusBarCurrentAction.ToolTipText = "Action to Perform"
		Me.StatusBarCurrentAction.Width = 300
		'
		'StatusBarTime
		'
		Me.StatusBarTime.ToolTipText = "Current Instant"
		Me.StatusBarTime.Width = 200
		'
		'StatusBarMemUsage
		'
		Me.StatusBarMemUsage.Alignment = System.Windows.Forms.HorizontalAlignment.Right
		Me.StatusBarMemUsage.Width = 200
		'
		'OpenFileGeneral
		'
		Me.OpenFileGeneral.DefaultExt = "dat"
		Me.OpenFileGeneral.Filter = "XYZ Points|*.xyz|Polygons|*.xy|Lines|*.lin|Grid|*.grd|Grid Data Files|*.dat|Back" & _
		"ground Image|*.img|Drainage Network|*.dnt|HDF Files|*.hdf5|ESRI ShapeFile|*.shp|" & _
		"River Cross Sections|*.rcs|Time Series|*.s*|SWAT Results|*.shp*|All Files|*.*"
		Me.OpenFileGeneral.Multiselect = True
		Me.OpenFileGeneral.Title = "Open..."
		'
		'OpenGLView
		'
		Me.OpenGLView.AccumBits = CType(0, Byte)
		Me.OpenGLView.AutoCheckErrors = False
		Me.OpenGLView.AutoFinish = False
		Me.OpenGLView.AutoMakeCurrent = True
		Me.OpenGLView.AutoSwapBuffers = True
		Me.OpenGLView.BackColor = System.Drawing.Color.Black
		Me.OpenGLView.BackgroundImage = CType(resources.GetObject("OpenGLView.BackgroundImage"), System.Drawing.Image)
		Me.OpenGLView.ColorBits = CType(32, Byte)
		Me.OpenGLView.ContextMenu = Me.OpenGLViewMenu
		Me.OpenGLView.DepthBits = CType(24, Byte)
		Me.OpenGLView.Dock = System.Windows.Forms.DockStyle.Fill
		Me.OpenGLView.Location = New System.Drawing.Point(196, 0)
		Me.OpenGLView.Name = "OpenGLView"
		Me.OpenGLView.Size = New System.Drawing.Size(428, 387)
		Me.OpenGLView.StencilBits = CType(0, Byte)
		Me.OpenGLView.TabIndex = 0
		'
		'OpenGLViewMenu
		'
		Me.OpenGLViewMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndoMovepoint, Me.MenuEditLegendItem, Me.MenuItem26, Me.MenuItem31})
		'
		'mnuUndoMovepoint
		'
		Me.mnuUndoMovepoint.Index = 0
		Me.mnuUndoMovepoint.Text = "Undo Move Point"
		'
		'MenuItem26
		'
		Me.MenuItem26.Index = 2
		Me.MenuItem26.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetVP_1, Me.mnuSetVP_2})
		Me.MenuItem26.Text = "Set Viewport"
		'
		'mnuSetVP_1
		'
		Me.mnuSetVP_1.Index = 0
		Me.mnuSetVP_1.Text = "1"
		'
		'mnuSetVP_2
		'
		Me.mnuSetVP_2.Index = 1
		Me.mnuSetVP_2.Text = "2"
		'
		'MenuItem31
		'
		Me.MenuItem31.Index = 3
		Me.MenuItem31.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRestVP_1, Me.mnuRestVP_2})
		Me.MenuItem31.Text = "Restore Viewport"
		'
		'mnuRestVP_1
		'
		Me.mnuRestVP_1.Index = 0
		Me.mnuRestVP_1.Text = "1"
		'
		'mnuRestVP_2
		'
		Me.mnuRestVP_2.Index = 1
		Me.mnuRestVP_2.Text = "2"
		'
		'SaveFileDialog1
		'
		Me.SaveFileDialog1.FileName = "Image"
		Me.SaveFileDialog1.Filter = "JPG files|*.jpg|Bitmap Files|*.bmp"
		Me.SaveFileDialog1.Title = "Select File"
		'
		'FontDialog1
		'
		Me.FontDialog1.ShowColor = True
		'
		'Timer2
		'
		Me.Timer2.Enabled = True
		Me.Timer2.Interval = 500
		'
		'SaveFileAsDialog
		'
		Me.SaveFileAsDialog.Filter = "XYZ Points|*.xyz|Polygons|*.xy|Lines|*.lin|Grid|*.grd|Grid Data Files|*.dat|Back" & _
		"ground Image|*.img|Drainage Network|*.dnt|HDF Files|*.hdf5|ESRI ShapeFile|*.shp|" & _
		"All Files|*.*"
		Me.SaveFileAsDialog.Title = "Save file as..."
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Panel2.Controls.Add(Me.ScrollXRot)
		Me.Panel2.Controls.Add(Me.ScrollYPan)
		Me.Panel2.Controls.Add(Me.ScrollYRot)
		Me.Panel2.Controls.Add(Me.ScrollXPan)
		Me.Panel2.Controls.Add(Me.ScrollZoom)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel2.Location = New System.Drawing.Point(192, 387)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(432, 80)
		Me.Panel2.TabIndex = 1
		Me.Panel2.Visible = False
		'
		'ScrollXRot
		'
		Me.ScrollXRot.Location = New System.Drawing.Point(152, 8)
		Me.ScrollXRot.Maximum = 360
		Me.ScrollXRot.Name = "ScrollXRot"
		Me.ScrollXRot.Size = New System.Drawing.Size(17, 64)
		Me.ScrollXRot.TabIndex = 12
		'
		'ScrollYPan
		'
		Me.ScrollYPan.Location = New System.Drawing.Point(128, 8)
		Me.ScrollYPan.Name = "ScrollYPan"
		Me.ScrollYPan.Size = New System.Drawing.Size(17, 64)
		Me.ScrollYPan.TabIndex = 11
		'
		'ScrollYRot
		'
		Me.ScrollYRot.Location = New System.Drawing.Point(16, 56)
		Me.ScrollYRot.Maximum = 360
		Me.ScrollYRot.Name = "ScrollYRot"
		Me.ScrollYRot.Size = New System.Drawing.Size(96, 17)
		Me.ScrollYRot.TabIndex = 10
		'
		'ScrollXPan
		'
		Me.ScrollXPan.Location = New System.Drawing.Point(16, 32)
		Me.ScrollXPan.Name = "ScrollXPan"
		Me.ScrollXPan.Size = New System.Drawing.Size(96, 17)
		Me.ScrollXPan.TabIndex = 9
		'
		'ScrollZoom
		'
		Me.ScrollZoom.Location = New System.Drawing.Point(16, 8)
		Me.ScrollZoom.Name = "ScrollZoom"
		Me.ScrollZoom.Size = New System.Drawing.Size(96, 17)
		Me.ScrollZoom.TabIndex = 8
		'
		'Splitter2
		'
		Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Splitter2.Location = New System.Drawing.Point(196, 384)
		Me.Splitter2.Name = "Splitter2"
		Me.Splitter2.Size = New System.Drawing.Size(428, 3)
		Me.Splitter2.TabIndex = 24
		Me.Splitter2.TabStop = False
		Me.Splitter2.Visible = False
		'
		'PanelLeft
		'
		Me.PanelLeft.Controls.Add(Me.PanelAnimatorIDX)
		Me.PanelLeft.Controls.Add(Me.ListDisplay)
		Me.PanelLeft.Controls.Add(Me.PanelAnimator)
		Me.PanelLeft.Dock = System.Windows.Forms.DockStyle.Left
		Me.PanelLeft.Location = New System.Drawing.Point(0, 0)
		Me.PanelLeft.Name = "PanelLeft"
		Me.PanelLeft.Size = New System.Drawing.Size(192, 467)
		Me.PanelLeft.TabIndex = 25
		'
		'PanelAnimatorIDX
		'
		Me.PanelAnimatorIDX.Controls.Add(Me.LabelMaxIDX)
		Me.PanelAnimatorIDX.Controls.Add(Me.LabelMinIDX)
		Me.PanelAnimatorIDX.Controls.Add(Me.txtActualIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.txtEndIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.txtStartIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnFindIDXs)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnSaveAnimationIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.txtDTFramesIDX)
		Me.PanelAnimatorIDX.Controls.Add(Me.Label1)
		Me.PanelAnimatorIDX.Controls.Add(Me.txtStepIndex)
		Me.PanelAnimatorIDX.Controls.Add(Me.Label7)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnRenderAllIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnForwIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnBackIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.btnRewindIdx)
		Me.PanelAnimatorIDX.Controls.Add(Me.Label8)
		Me.PanelAnimatorIDX.Controls.Add(Me.Label9)
		Me.PanelAnimatorIDX.Controls.Add(Me.Label10)
		Me.PanelAnimatorIDX.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelAnimatorIDX.Location = New System.Drawing.Point(0, 51)
		Me.PanelAnimatorIDX.Name = "PanelAnimatorIDX"
		Me.PanelAnimatorIDX.Size = New System.Drawing.Size(192, 208)
		Me.PanelAnimatorIDX.TabIndex = 23
		Me.PanelAnimatorIDX.Visible = False
		'
		'LabelMaxIDX
		'
		Me.LabelMaxIDX.Location = New System.Drawing.Point(144, 32)
		Me.LabelMaxIDX.Name = "LabelMaxIDX"
		Me.LabelMaxIDX.Size = New System.Drawing.Size(40, 23)
		Me.LabelMaxIDX.TabIndex = 57
		Me.LabelMaxIDX.Text = "1"
		Me.LabelMaxIDX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelMinIDX
		'
		Me.LabelMinIDX.Location = New System.Drawing.Point(144, 8)
		Me.LabelMinIDX.Name = "LabelMinIDX"
		Me.LabelMinIDX.Size = New System.Drawing.Size(40, 23)
		Me.LabelMinIDX.TabIndex = 56
		Me.LabelMinIDX.Text = "1"
		Me.LabelMinIDX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtActualIdx
		'
		Me.txtActualIdx.Location = New System.Drawing.Point(72, 64)
		Me.txtActualIdx.Name = "txtActualIdx"
		Me.txtActualIdx.Size = New System.Drawing.Size(48, 20)
		Me.txtActualIdx.TabIndex = 55
		Me.txtActualIdx.Text = "1"
		Me.txtActualIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtEndIdx
		'
		Me.txtEndIdx.Location = New System.Drawing.Point(72, 32)
		Me.txtEndIdx.Name = "txtEndIdx"
		Me.txtEndIdx.Size = New System.Drawing.Size(48, 20)
		Me.txtEndIdx.TabIndex = 54
		Me.txtEndIdx.Text = "1"
		Me.txtEndIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtStartIdx
		'
		Me.txtStartIdx.Location = New System.Drawing.Point(72, 8)
		Me.txtStartIdx.Name = "txtStartIdx"
		Me.txtStartIdx.Size = New System.Drawing.Size(48, 20)
		Me.txtStartIdx.TabIndex = 53
		Me.txtStartIdx.Text = "1"
		Me.txtStartIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'btnFindIDXs
		'
		Me.btnFindIDXs.Location = New System.Drawing.Point(48, 112)
		Me.btnFindIDXs.Name = "btnFindIDXs"
		Me.btnFindIDXs.Size = New System.Drawing.Size(32, 24)
		Me.btnFindIDXs.TabIndex = 52
		Me.btnFindIDXs.Text = "FI"
		'
		'btnSaveAnimationIdx
		'
		Me.btnSaveAnimationIdx.Location = New System.Drawing.Point(112, 112)
		Me.btnSaveAnimationIdx.Name = "btnSaveAnimationIdx"
		Me.btnSaveAnimationIdx.Size = New System.Drawing.Size(72, 23)
		Me.btnSaveAnimationIdx.TabIndex = 51
		Me.btnSaveAnimationIdx.Text = "Save All..."
		'
		'txtDTFramesIDX
		'
		Me.txtDTFramesIDX.Location = New System.Drawing.Point(128, 176)
		Me.txtDTFramesIDX.Name = "txtDTFramesIDX"
		Me.txtDTFramesIDX.Size = New System.Drawing.Size(48, 20)
		Me.txtDTFramesIDX.TabIndex = 50
		Me.txtDTFramesIDX.Text = "250"
		Me.txtDTFramesIDX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(4, 176)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(128, 20)
		Me.Label1.TabIndex = 49
		Me.Label1.Text = "Display Frames for (ms)"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtStepIndex
		'
		Me.txtStepIndex.Location = New System.Drawing.Point(128, 152)
		Me.txtStepIndex.Name = "txtStepIndex"
		Me.txtStepIndex.Size = New System.Drawing.Size(48, 20)
		Me.txtStepIndex.TabIndex = 48
		Me.txtStepIndex.Text = "1"
		Me.txtStepIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(4, 152)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(84, 20)
		Me.Label7.TabIndex = 47
		Me.Label7.Text = "Step"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnRenderAllIdx
		'
		Me.btnRenderAllIdx.Location = New System.Drawing.Point(112, 88)
		Me.btnRenderAllIdx.Name = "btnRenderAllIdx"
		Me.btnRenderAllIdx.Size = New System.Drawing.Size(72, 23)
		Me.btnRenderAllIdx.TabIndex = 46
		Me.btnRenderAllIdx.Text = "Render All"
		'
		'btnForwIdx
		'
		Me.btnForwIdx.Location = New System.Drawing.Point(48, 88)
		Me.btnForwIdx.Name = "btnForwIdx"
		Me.btnForwIdx.Size = New System.Drawing.Size(32, 23)
		Me.btnForwIdx.TabIndex = 45
		Me.btnForwIdx.Text = "->"
		'
		'btnBackIdx
		'
		Me.btnBackIdx.Location = New System.Drawing.Point(8, 88)
		Me.btnBackIdx.Name = "btnBackIdx"
		Me.btnBackIdx.Size = New System.Drawing.Size(32, 23)
		Me.btnBackIdx.TabIndex = 44
		Me.btnBackIdx.Text = "<-"
		'
		'btnRewindIdx
		'
		Me.btnRewindIdx.Location = New System.Drawing.Point(8, 112)
		Me.btnRewindIdx.Name = "btnRewindIdx"
		Me.btnRewindIdx.Size = New System.Drawing.Size(32, 23)
		Me.btnRewindIdx.TabIndex = 43
		Me.btnRewindIdx.Text = "Rev."
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(8, 64)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(40, 20)
		Me.Label8.TabIndex = 41
		Me.Label8.Text = "Actual"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(8, 32)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(40, 20)
		Me.Label9.TabIndex = 38
		Me.Label9.Text = "End"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(8, 8)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(40, 20)
		Me.Label10.TabIndex = 37
		Me.Label10.Text = "Start"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PanelAnimator
		'
		Me.PanelAnimator.Controls.Add(Me.btnFindDates)
		Me.PanelAnimator.Controls.Add(Me.btnSaveAnimation)
		Me.PanelAnimator.Controls.Add(Me.txtDTFrames)
		Me.PanelAnimator.Controls.Add(Me.Label6)
		Me.PanelAnimator.Controls.Add(Me.txtDT)
		Me.PanelAnimator.Controls.Add(Me.Label5)
		Me.PanelAnimator.Controls.Add(Me.btnRenderAll)
		Me.PanelAnimator.Controls.Add(Me.btnForw)
		Me.PanelAnimator.Controls.Add(Me.btnBack)
		Me.PanelAnimator.Controls.Add(Me.btnRewind)
		Me.PanelAnimator.Controls.Add(Me.ActualDate)
		Me.PanelAnimator.Controls.Add(Me.Label4)
		Me.PanelAnimator.Controls.Add(Me.EndDate)
		Me.PanelAnimator.Controls.Add(Me.StartDate)
		Me.PanelAnimator.Controls.Add(Me.Label3)
		Me.PanelAnimator.Controls.Add(Me.Label2)
		Me.PanelAnimator.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelAnimator.Location = New System.Drawing.Point(0, 259)
		Me.PanelAnimator.Name = "PanelAnimator"
		Me.PanelAnimator.Size = New System.Drawing.Size(192, 208)
		Me.PanelAnimator.TabIndex = 22
		Me.PanelAnimator.Visible = False
		'
		'btnFindDates
		'
		Me.btnFindDates.Location = New System.Drawing.Point(48, 112)
		Me.btnFindDates.Name = "btnFindDates"
		Me.btnFindDates.Size = New System.Drawing.Size(32, 24)
		Me.btnFindDates.TabIndex = 52
		Me.btnFindDates.Text = "FD"
		'
		'btnSaveAnimation
		'
		Me.btnSaveAnimation.Location = New System.Drawing.Point(112, 112)
		Me.btnSaveAnimation.Name = "btnSaveAnimation"
		Me.btnSaveAnimation.Size = New System.Drawing.Size(72, 23)
		Me.btnSaveAnimation.TabIndex = 51
		Me.btnSaveAnimation.Text = "Save All..."
		'
		'txtDTFrames
		'
		Me.txtDTFrames.Location = New System.Drawing.Point(128, 176)
		Me.txtDTFrames.Name = "txtDTFrames"
		Me.txtDTFrames.Size = New System.Drawing.Size(48, 20)
		Me.txtDTFrames.TabIndex = 50
		Me.txtDTFrames.Text = "250"
		Me.txtDTFrames.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(4, 176)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(128, 20)
		Me.Label6.TabIndex = 49
		Me.Label6.Text = "Display Frames for (ms)"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtDT
		'
		Me.txtDT.Location = New System.Drawing.Point(128, 152)
		Me.txtDT.Name = "txtDT"
		Me.txtDT.Size = New System.Drawing.Size(48, 20)
		Me.txtDT.TabIndex = 48
		Me.txtDT.Text = "3600"
		Me.txtDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(4, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(84, 20)
		Me.Label5.TabIndex = 47
		Me.Label5.Text = "DT (s) Animator"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnRenderAll
		'
		Me.btnRenderAll.Location = New System.Drawing.Point(112, 88)
		Me.btnRenderAll.Name = "btnRenderAll"
		Me.btnRenderAll.Size = New System.Drawing.Size(72, 23)
		Me.btnRenderAll.TabIndex = 46
		Me.btnRenderAll.Text = "Render All"
		'
		'btnForw
		'
		Me.btnForw.Location = New System.Drawing.Point(48, 88)
		Me.btnForw.Name = "btnForw"
		Me.btnForw.Size = New System.Drawing.Size(32, 23)
		Me.btnForw.TabIndex = 45
		Me.btnForw.Text = "->"
		'
		'btnBack
		'
		Me.btnBack.Location = New System.Drawing.Point(8, 88)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.Size = New System.Drawing.Size(32, 23)
		Me.btnBack.TabIndex = 44
		Me.btnBack.Text = "<-"
		'
		'btnRewind
		'
		Me.btnRewind.Location = New System.Drawing.Point(8, 112)
		Me.btnRewind.Name = "btnRewind"
		Me.btnRewind.Size = New System.Drawing.Size(32, 23)
		Me.btnRewind.TabIndex = 43
		Me.btnRewind.Text = "Rev."
		'
		'ActualDate
		'
		Me.ActualDate.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
		Me.ActualDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.ActualDate.Location = New System.Drawing.Point(48, 64)
		Me.ActualDate.Name = "ActualDate"
		Me.ActualDate.ShowUpDown = True
		Me.ActualDate.Size = New System.Drawing.Size(136, 20)
		Me.ActualDate.TabIndex = 42
		Me.ActualDate.Value = New Date(2002, 10, 31, 13, 0, 0, 0)
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(8, 64)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(40, 20)
		Me.Label4.TabIndex = 41
		Me.Label4.Text = "Actual"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'EndDate
		'
		Me.EndDate.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
		Me.EndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.EndDate.Location = New System.Drawing.Point(48, 32)
		Me.EndDate.Name = "EndDate"
		Me.EndDate.ShowUpDown = True
		Me.EndDate.Size = New System.Drawing.Size(136, 20)
		Me.EndDate.TabIndex = 40
		Me.EndDate.Value = New Date(2002, 10, 31, 13, 0, 0, 0)
		'
		'StartDate
		'
		Me.StartDate.CustomFormat = "dd-MMM-yyyy HH:mm:ss"
		Me.StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.StartDate.Location = New System.Drawing.Point(48, 8)
		Me.StartDate.Name = "StartDate"
		Me.StartDate.ShowUpDown = True
		Me.StartDate.Size = New System.Drawing.Size(136, 20)
		Me.StartDate.TabIndex = 39
		Me.StartDate.Value = New Date(2002, 10, 31, 12, 0, 0, 0)
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 32)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(40, 20)
		Me.Label3.TabIndex = 38
		Me.Label3.Text = "End"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(40, 20)
		Me.Label2.TabIndex = 37
		Me.Label2.Text = "Start"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'MenuEditLegendItem
		'
		Me.MenuEditLegendItem.Index = 1
		Me.MenuEditLegendItem.Text = "Edit Legend Item"
		'
		'OneDisplay
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(624, 489)
		Me.ControlBox = False
		Me.Controls.Add(Me.Splitter2)
		Me.Controls.Add(Me.OpenGLView)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.PanelLeft)
		Me.Controls.Add(Me.StatusBar1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "OneDisplay"
		Me.ShowInTaskbar = False
		Me.Text = "OneDisplay"
		CType(Me.StatusBarCoordinates, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarCurrentAction, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarTime, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarMemUsage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel2.ResumeLayout(False)
		Me.PanelLeft.ResumeLayout(False)
		Me.PanelAnimatorIDX.ResumeLayout(False)
		Me.PanelAnimator.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

    ''' <summary>
    ''' The one legend item of the display; its settings go into the project file.
    ''' </summary>
    Friend Legend As New LegendItems

    ''' <summary>
    ''' Viewports 1 and 2: ScrollXPan, ScrollYPan, ScrollZoom, ScrollXRot and ScrollYRot as they were
    ''' kept. Nothing until kept.
    ''' </summary>
    Private Viewports(2)() As Integer

    ''' <summary>
    ''' The point last moved and where it stood before. Nothing in this version moves points, so it
    ''' stays Nothing and Undo Move Point does nothing.
    ''' </summary>
    Private MovedPoint As DataRow
    Private MovedPointOrigin As PointF

    ''' <summary>
    ''' The map area the view shows, set by Zoom to Selected and Zoom to Checked (ViewAreaSet).
    ''' </summary>
    Friend ViewArea As RectangleF
    Private ViewAreaSet As Boolean

    ''' <summary>
    ''' Render All plays the index animator when True, else the date animator.
    ''' </summary>
    Private AnimateByIndex As Boolean

    ''' <summary>
    ''' Builds the list's context menu here from the designer's menu items, which have Index -1 and
    ''' no parent; the array order is the menu order. Panel2 is hidden in the designer and only
    ''' becomes visible at this point.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.ListDisplay.ContextMenu = New ContextMenu(New MenuItem() {Me.DisplayListMenuProperties, Me.DisplayListMenuSep1, _
            Me.DisplayListMenuZoomToSelected, Me.DisplayListMenuZoomToChecked, Me.DisplayListMenuSep2, _
            Me.DisplayListMenuMergeColorScales, Me.DisplayListMenuSep3, Me.DisplayListMenuRemove})
        ' The scroll bars of Panel2 move the view (pan, zoom, rotation).
        Me.Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' The layer a list item (a myDataItem) holds.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal ListItem As ListViewItem) As Object
        Get
            ' Every entry of ListDisplay is expected to be a myDataItem. Any other ListViewItem
            ' fails the CType with an InvalidCastException.
            Return CType(ListItem, myDataItem).ItemData
        End Get
    End Property

#Region " Layers "

    ''' <summary>
    ''' Opens each file as a checked layer. FilterIndex is the 1-based index of OpenFileGeneral's
    ''' filter; with All Files the kind comes from the extension. A file that fails adds nothing.
    ''' </summary>
    Public Sub OpenFiles(ByVal FileNames() As String, ByVal FilterIndex As Integer)
        ' In the order of OpenFileGeneral's filter
        Dim Kinds() As myDataItem.ObjectTypes = {myDataItem.ObjectTypes.XYZPoints, myDataItem.ObjectTypes.Polygons, _
            myDataItem.ObjectTypes.Lines, myDataItem.ObjectTypes.Grid, myDataItem.ObjectTypes.DataGrid, _
            myDataItem.ObjectTypes.BackGroundImage, myDataItem.ObjectTypes.DrainageNetwork, _
            myDataItem.ObjectTypes.Animation, myDataItem.ObjectTypes.ShapeFile}
        ' Each position matches the same position in Kinds and in the first nine entries of
        ' OpenFileGeneral's filter. A new kind must be added to all three in the same place.
        Dim Extensions() As String = {".xyz", ".xy", ".lin", ".grd", ".dat", ".img", ".dnt", ".hdf5", ".shp"}
        Dim FileName As String
        Dim FileKind As Integer
        Dim Success As Boolean
        Dim NewItem As myDataItem
        Dim Result As SWATResult

        ' Success is reset for each file, so a failure on one file neither adds that file nor
        ' blocks the files after it.
        For Each FileName In FileNames
            Success = False
            FileKind = FilterIndex
            ' With All Files, the lower-cased extension picks the kind: "Data.GRD" gives ".grd" at
            ' index 3, so FileKind is 4 and the kind is Grid. An unknown extension gives IndexOf
            ' -1, so FileKind is 0 and the file falls to the message below.
            If FileKind = 13 Then 'All Files
                FileKind = Array.IndexOf(Extensions, LCase(System.IO.Path.GetExtension(FileName))) + 1
            End If
            ' A SWAT result is built by SWATResult itself and wrapped in a plain myDataItem, so
            ' the item's text comes from the file name. With All Files this branch is never
            ' reached, because ".shp" maps to 9.
            If FileKind = 12 Then 'SWAT Results
                Result = New SWATResult(FileName, True, Success)
                If Success Then
                    NewItem = New myDataItem
                    NewItem.ItemData = Result
                    NewItem.Text = Mohid_Base.GlobalFunctions.ExtractNameFromFullPath(FileName)
                    Me.ListDisplay.Items.Add(NewItem)
                End If
            ElseIf FileKind >= 1 And FileKind <= Kinds.Length Then
                NewItem = New myDataItem(FileName, True, Kinds(FileKind - 1), Success)
                If Success Then
                    Me.ListDisplay.Items.Add(NewItem)
                End If
            Else
                MsgBox("No layer opens this kind of file: " & FileName, MsgBoxStyle.Exclamation, "Open")
            End If
        Next

        ' Run once after the whole batch, so the animator panels appear as soon as any opened
        ' layer has time instants.
        Call ShowAnimators()
    End Sub

    ''' <summary>
    ''' Writes the layer, whole, into a new file.
    ''' </summary>
    Public Sub SaveLayerAs(ByVal DisplayItem As myDataItem, ByVal FileName As String)
        ' Or evaluates every TypeOf test. The order does not matter here, because each test is a
        ' plain type check on the same ItemData.
        If TypeOf DisplayItem.ItemData Is HDFFile Or TypeOf DisplayItem.ItemData Is Shapefile Or TypeOf DisplayItem.ItemData Is SWATResult Then
            MsgBox("This kind of layer is not saved as a new file: " & DisplayItem.Text, MsgBoxStyle.Exclamation, "Save Layer As")
            Exit Sub
        End If
        DisplayItem.SaveData(False, New Mohid_Base.OutData(FileName))
    End Sub

    ''' <summary>
    ''' A SWAT result opens its own dialog. Every other layer goes through myDataItem's properties.
    ''' </summary>
    Public Sub ShowProperties(ByVal DisplayItem As myDataItem)
        If TypeOf DisplayItem.ItemData Is SWATResult Then
            CType(DisplayItem.ItemData, SWATResult).ShowDialog()
        Else
            DisplayItem.ShowMyProperties()
        End If
        ' An HDF result steps once its properties give it time instants.
        Call ShowAnimators()
    End Sub

    ''' <summary>
    ''' The item leaves the list before it is disposed, so the list never holds a disposed item.
    ''' ShowAnimators then hides the panels if this was the last time layer.
    ''' </summary>
    Public Sub RemoveLayer(ByVal DisplayItem As myDataItem)
        Me.ListDisplay.Items.Remove(DisplayItem)
        DisplayItem.Dispose()
        Call ShowAnimators()
    End Sub

    ''' <summary>
    ''' Fills a tool's list with clones of the display's layers of one kind.
    ''' </summary>
    Public Sub FillList(ByVal List As ListView, ByVal Kind As myDataItem.ObjectTypes)
        ' Clones are added because a ListViewItem can belong to only one ListView at a time.
        ' Adding the display's own items to the tool's list would throw.
        Dim DisplayItem As myDataItem
        For Each DisplayItem In Me.ListDisplay.Items
            ' A SWAT result is no myDataItem kind: its ItemType reads as the default, XYZPoints.
            If DisplayItem.ItemType = Kind And Not TypeOf DisplayItem.ItemData Is SWATResult Then
                List.Items.Add(CType(DisplayItem.Clone(), myDataItem))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Acts only on the first selected item, even when several rows are selected.
    ''' </summary>
    Private Sub DisplayListMenuProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayListMenuProperties.Click
        If Me.ListDisplay.SelectedItems.Count > 0 Then
            Me.ShowProperties(Me.ListDisplay.SelectedItems(0))
        End If
    End Sub

    ''' <summary>
    ''' The selected layers that carry a value range (XYZ points, grid data, HDF results with colour
    ''' data) get one colour scale, from the lowest Zmin to the highest Zmax, and recolour.
    ''' </summary>
    Private Sub DisplayListMenuMergeColorScales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayListMenuMergeColorScales.Click
        ' Layers collects the ItemData objects, not the list items, because the colour scale
        ' dialog and ApplyColorScale live on the layer. Each entry is later read as DataItems.
        Dim Layers As New ArrayList
        Dim DisplayItem As myDataItem
        Dim Layer As DataItems
        Dim Min, Max As Single
        For Each DisplayItem In Me.ListDisplay.SelectedItems
            If DisplayItem.ValidLimit And (TypeOf DisplayItem.ItemData Is XYZPoint Or TypeOf DisplayItem.ItemData Is Bathymetry _
                Or (TypeOf DisplayItem.ItemData Is HDFFile AndAlso CType(DisplayItem.ItemData, HDFFile).HaveColor)) Then
                ' The Count = 0 test seeds Min and Max from the first qualifying layer. For
                ' example, Zmin/Zmax of -3/10 and 0/25 give one scale from -3 to 25. Layers that
                ' are not selected keep their own scales.
                If Layers.Count = 0 Or DisplayItem.Zmin < Min Then Min = DisplayItem.Zmin
                If Layers.Count = 0 Or DisplayItem.Zmax > Max Then Max = DisplayItem.Zmax
                Layers.Add(DisplayItem.ItemData)
            End If
        Next
        ' With no qualifying layer the loop does nothing, and only the view is redrawn.
        For Each Layer In Layers
            Layer.DlgColorScale.MinValue.Value = Min
            Layer.DlgColorScale.MaxValue.Value = Max
            Layer.ApplyColorScale()
        Next
        Me.OpenGLView.Invalidate()
    End Sub

    ''' <summary>
    ''' Like Properties and Remove, this uses only the first selected layer.
    ''' </summary>
    Private Sub DisplayListMenuZoomToSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayListMenuZoomToSelected.Click
        If Me.ListDisplay.SelectedItems.Count > 0 Then
            Me.ZoomTo(New myDataItem() {Me.ListDisplay.SelectedItems(0)})
        End If
    End Sub

    Private Sub DisplayListMenuZoomToChecked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayListMenuZoomToChecked.Click
        Me.ZoomTo(Me.ListDisplay.CheckedItems)
    End Sub

    ''' <summary>
    ''' The view shows the union of the limits of the layers whose limits are valid; with none it
    ''' stays as it is.
    ''' </summary>
    Private Sub ZoomTo(ByVal Layers As IEnumerable)
        ' Found marks whether ViewArea has been seeded. The first valid layer replaces the old
        ' area and later ones widen it. For example, (0,0,10,10) joined with (5,5,10,10) gives
        ' (0,0,15,15).
        Dim DisplayItem As myDataItem
        Dim Found As Boolean = False
        For Each DisplayItem In Layers
            If DisplayItem.ValidLimit Then
                If Found Then
                    Me.ViewArea = RectangleF.Union(Me.ViewArea, DisplayItem.Limits)
                Else
                    Me.ViewArea = DisplayItem.Limits
                End If
                Found = True
            End If
        Next
        ' ViewAreaSet turns on the coordinate readout in OpenGLView_MouseMove.
        If Found Then
            Me.ViewAreaSet = True
            Me.OpenGLView.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The Coordinates panel shows the map x and y under the mouse: the view spans ViewArea, y
    ''' upward. Before any zoom the panel stays as it is.
    ''' </summary>
    Private Sub OpenGLView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OpenGLView.MouseMove
        ' ViewArea has no meaning until a zoom has run, so the panel keeps its last text.
        If Not Me.ViewAreaSet Then Exit Sub
        ' VB's / is floating division, so e.X / Width is a fraction from 0 to 1. With ViewArea
        ' (100,200,50,40), a 500x400 view and the mouse at (250,100), X = 100 + 0.5*50 = 125 and Y
        ' = 240 - 0.25*40 = 230. Screen y runs down, so it is subtracted from Bottom.
        Dim X As Single = Me.ViewArea.Left + e.X / Me.OpenGLView.Width * Me.ViewArea.Width
        Dim Y As Single = Me.ViewArea.Bottom - e.Y / Me.OpenGLView.Height * Me.ViewArea.Height
        Me.StatusBarCoordinates.Text = "X = " & Format(X, "0.00") & "  Y = " & Format(Y, "0.00")
    End Sub

    ''' <summary>
    ''' Removal goes through RemoveLayer, so the layer is disposed and the animator panels are
    ''' rechecked.
    ''' </summary>
    Private Sub DisplayListMenuRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayListMenuRemove.Click
        If Me.ListDisplay.SelectedItems.Count > 0 Then
            Me.RemoveLayer(Me.ListDisplay.SelectedItems(0))
        End If
    End Sub

#End Region

#Region " Project "

    ''' <summary>
    ''' The legend block, then one block a layer: FILENAME, TYPE and CHECKED, and the layer's
    ''' settings one block in. SWAT results have no TYPE and are not kept.
    ''' </summary>
    Public Sub SaveProject(ByVal FileName As String)
        ' Layers are written in list order. OpenProject reads the same tags in the same order, so
        ' any change to a tag name or nesting must be made in both methods.
        Dim ProjectFile As New Mohid_Base.OutData(FileName)
        Dim DisplayItem As myDataItem

        ProjectFile.WriteDataLine("<begin_legend>")
        ProjectFile.WriteDataLine("<<begin_legend_settings>>")
        Me.Legend.SaveSettings(ProjectFile)
        ProjectFile.WriteDataLine("<<end_legend_settings>>")
        ProjectFile.WriteDataLine("<end_legend>")

        For Each DisplayItem In Me.ListDisplay.Items
            If Not TypeOf DisplayItem.ItemData Is SWATResult Then
                ProjectFile.WriteDataLine("<begin_item>")
                ProjectFile.WriteDataLine("FILENAME", DisplayItem.ItemFile)
                ' The type is written as the integer value of ObjectTypes. Reordering that
                ' enumeration would change what older project files open as.
                ProjectFile.WriteDataLine("TYPE", CInt(DisplayItem.ItemType))
                ProjectFile.WriteDataLine("CHECKED", DisplayItem.Checked)
                ProjectFile.WriteDataLine("<<begin_item_settings>>")
                DisplayItem.SaveSettings(ProjectFile)
                ProjectFile.WriteDataLine("<<end_item_settings>>")
                ProjectFile.WriteDataLine("<end_item>")
            End If
        Next
        ' Finish is called only after every block has been written.
        ProjectFile.Finish()
    End Sub

    ''' <summary>
    ''' Replaces the display's layers with the project's. A layer whose file fails is left out.
    ''' </summary>
    Public Sub OpenProject(ByVal FileName As String)
        ' The project is read with the same block tags that SaveProject writes.
        Dim ProjectFile As New Mohid_Base.EnterData(FileName)
        Dim BlockFound As Boolean
        Dim LayerFile As String
        Dim LayerType As Integer
        Dim LayerChecked As Boolean
        Dim Success As Boolean
        Dim NewItem As myDataItem

        ' The old layers are cleared before the new file is read. A project that yields no layers
        ' therefore leaves an empty list.
        Me.ListDisplay.Items.Clear()

        ' The legend block is optional. Without it, the legend keeps its current settings.
        ProjectFile.ExtractBlockFromBuffer("<begin_legend>", "<end_legend>", BlockFound)
        If BlockFound Then
            ProjectFile.ExtractBlockFromBlock("<<begin_legend_settings>>", "<<end_legend_settings>>", BlockFound)
            Me.Legend.LoadSettings(ProjectFile)
        End If

        ' The loop ends only when no further item block is found, so it relies on each call moving
        ' on to the next <begin_item> block.
        Do
            ProjectFile.ExtractBlockFromBuffer("<begin_item>", "<end_item>", BlockFound)
            If Not BlockFound Then Exit Do
            ' These defaults stand when a keyword is missing: an empty path (which fails
            ' File.Exists), type 0, and checked.
            LayerFile = ""
            LayerType = 0
            LayerChecked = True
            ProjectFile.GetDataStr("FILENAME", LayerFile, 2)
            ProjectFile.GetDataInteger("TYPE", LayerType, 2)
            ProjectFile.GetDataLog("CHECKED", LayerChecked, 2)
            Success = False
            ' A missing file leaves Success False, so the block is skipped and NewItem from an
            ' earlier pass is not reused.
            If System.IO.File.Exists(LayerFile) Then
                NewItem = New myDataItem(LayerFile, True, LayerType, Success)
            End If
            If Success Then
                ProjectFile.ExtractBlockFromBlock("<<begin_item_settings>>", "<<end_item_settings>>", BlockFound)
                NewItem.LoadSettings(ProjectFile)
                NewItem.Checked = LayerChecked
                Me.ListDisplay.Items.Add(NewItem)
            End If
        Loop

        Call ShowAnimators()
    End Sub

#End Region

#Region " Animator "

    ''' <summary>
    ''' The layers that step in time: HDF results with time instants and SWAT results.
    ''' </summary>
    Private Function TimeLayers() As ArrayList
        ' Built fresh on each call from the current list, so it reflects every open, remove and
        ' properties change without any cached state.
        Dim Layers As New ArrayList
        Dim DisplayItem As myDataItem
        For Each DisplayItem In Me.ListDisplay.Items
            If (TypeOf DisplayItem.ItemData Is HDFFile AndAlso CType(DisplayItem.ItemData, HDFFile).HaveTime) Or TypeOf DisplayItem.ItemData Is SWATResult Then
                Layers.Add(DisplayItem.ItemData)
            End If
        Next
        Return Layers
    End Function

    ''' <summary>
    ''' Both animator panels are shown or hidden together, and only when at least one layer steps in
    ''' time.
    ''' </summary>
    Private Sub ShowAnimators()
        Dim HaveTime As Boolean = Me.TimeLayers.Count > 0
        Me.PanelAnimator.Visible = HaveTime
        Me.PanelAnimatorIDX.Visible = HaveTime
    End Sub

    ''' <summary>
    ''' The last instant of the layer at or before ActualTime (the first when ActualTime is earlier).
    ''' </summary>
    Private Function InstantIndex(ByVal Layer As Object, ByVal ActualTime As Date) As Integer
        ' Instants are numbered from 1. With instants 12:00, 13:00 and 14:00 and ActualTime 13:30,
        ' the index moves to 2 (13:00 is not later) and stops before 3 (14:00 is later), so it
        ' returns 2. Layer is Object, so NumberOfInstants and TimeInstant are late-bound.
        Dim Idx As Integer = 1
        While Idx < Layer.NumberOfInstants AndAlso CDate(Layer.TimeInstant(Idx + 1)) <= ActualTime
            Idx = Idx + 1
        End While
        Return Idx
    End Function

    ''' <summary>
    ''' Shows ActualDate: a SWAT result recolours for its instant at that date (HDF results are read
    ''' by date by the renderer).
    ''' </summary>
    Private Sub ShowDate()
        ' Only SWAT results are stepped here. HDF layers in TimeLayers are passed over.
        Dim Layer As Object
        Dim Instant As Date
        For Each Layer In Me.TimeLayers
            If TypeOf Layer Is SWATResult AndAlso Layer.NumberOfInstants > 0 Then
                ' Reading the instant recolours the subbasins
                Instant = Layer.TimeInstant(Me.InstantIndex(Layer, Me.ActualDate.Value))
            End If
        Next
        ' Uses the same pattern as the date pickers' CustomFormat, so the status bar matches the
        ' pickers.
        Me.StatusBarTime.Text = Format(Me.ActualDate.Value, "dd-MMM-yyyy HH:mm:ss")
        Me.OpenGLView.Invalidate()
    End Sub

    ''' <summary>
    ''' Shows instant txtActualIdx of every time layer; the status bar shows the first one's date.
    ''' </summary>
    Private Sub ShowIndex()
        ' The same index is asked of every time layer. The status bar shows the date of the first
        ' layer that has instants.
        Dim Layer As Object
        Dim Instant As Date
        Dim First As Boolean = True
        For Each Layer In Me.TimeLayers
            If Layer.NumberOfInstants > 0 Then
                ' CInt reads the text box as it stands, so txtActualIdx must hold a whole number.
                Instant = Layer.TimeInstant(CInt(Me.txtActualIdx.Text))
                If First Then
                    Me.StatusBarTime.Text = Format(Instant, "dd-MMM-yyyy HH:mm:ss")
                    First = False
                End If
            End If
        Next
        Me.OpenGLView.Invalidate()
    End Sub

    ''' <summary>
    ''' Start and end dates: the first and last instants over the time layers.
    ''' </summary>
    Friend Sub FindDates()
        ' Found makes the first layer with instants replace both pickers, whatever they held
        ' before. Later layers only widen the range: layers spanning 12:00–18:00 and 15:00–23:00
        ' give Start 12:00 and End 23:00.
        Dim Layer As Object
        Dim Found As Boolean = False
        Dim FirstInstant, LastInstant As Date
        For Each Layer In Me.TimeLayers
            If Layer.NumberOfInstants > 0 Then
                FirstInstant = Layer.TimeInstant(1)
                LastInstant = Layer.TimeInstant(Layer.NumberOfInstants)
                If Not Found Or FirstInstant < Me.StartDate.Value Then Me.StartDate.Value = FirstInstant
                If Not Found Or LastInstant > Me.EndDate.Value Then Me.EndDate.Value = LastInstant
                Found = True
            End If
        Next
        ' Rewinds only when a range was found, so with no instants the pickers and the view stay
        ' as they are.
        If Found Then Me.RewindDate()
    End Sub

    ''' <summary>
    ''' The date animation starts from StartDate, and RenderAll and SaveAnimation both begin here.
    ''' </summary>
    Friend Sub RewindDate()
        Me.ActualDate.Value = Me.StartDate.Value
        Call ShowDate()
    End Sub

    ''' <summary>
    ''' Moves ActualDate txtDT seconds forward or back. A step that would leave Start..End is not
    ''' taken: returns False and the date stays.
    ''' </summary>
    Friend Function StepDate(ByVal Forward As Boolean) As Boolean
        ' Val reads the leading number of txtDT, so "3600" moves one hour per step.
        Dim NewDate As Date
        If Forward Then
            NewDate = Me.ActualDate.Value.AddSeconds(Val(Me.txtDT.Text))
        Else
            NewDate = Me.ActualDate.Value.AddSeconds(-Val(Me.txtDT.Text))
        End If
        ' With Start 12:00, End 13:00 and DT 3600, a step forward from 12:00 reaches 13:00 and is
        ' taken. The next step would reach 14:00, so it returns False, which is what stops Timer1
        ' and SaveAnimation.
        If NewDate > Me.EndDate.Value Or NewDate < Me.StartDate.Value Then
            Return False
        End If
        Me.ActualDate.Value = NewDate
        Call ShowDate()
        Return True
    End Function

    ''' <summary>
    ''' Index range: 1 to the largest number of instants of the time layers.
    ''' </summary>
    Friend Sub FindIndexes()
        ' The range covers the layer with the most instants: layers with 24 and 48 instants give
        ' 1..48.
        Dim Layer As Object
        Dim MaxIndex As Integer = 0
        For Each Layer In Me.TimeLayers
            MaxIndex = Math.Max(MaxIndex, CInt(Layer.NumberOfInstants))
        Next
        If MaxIndex > 0 Then
            Me.LabelMinIDX.Text = "1"
            Me.LabelMaxIDX.Text = MaxIndex.ToString
            Me.txtStartIdx.Text = "1"
            Me.txtEndIdx.Text = MaxIndex.ToString
            Me.RewindIndex()
        End If
    End Sub

    ''' <summary>
    ''' The index animation starts from txtStartIdx, which may have been narrowed by hand from
    ''' FindIndexes' range.
    ''' </summary>
    Friend Sub RewindIndex()
        Me.txtActualIdx.Text = Me.txtStartIdx.Text
        Call ShowIndex()
    End Sub

    ''' <summary>
    ''' Moves txtActualIdx txtStepIndex forward or back; a step that would leave Start..End is not
    ''' taken (returns False).
    ''' </summary>
    Friend Function StepIndex(ByVal Forward As Boolean) As Boolean
        ' With Actual 5, Step 2 and End 6, a step forward would give 7, which is past End, so the
        ' index stays 5 and the method returns False.
        Dim NewIndex As Integer
        If Forward Then
            NewIndex = CInt(Me.txtActualIdx.Text) + CInt(Me.txtStepIndex.Text)
        Else
            NewIndex = CInt(Me.txtActualIdx.Text) - CInt(Me.txtStepIndex.Text)
        End If
        If NewIndex > CInt(Me.txtEndIdx.Text) Or NewIndex < CInt(Me.txtStartIdx.Text) Then
            Return False
        End If
        Me.txtActualIdx.Text = NewIndex.ToString
        Call ShowIndex()
        Return True
    End Function

    ''' <summary>
    ''' Plays the animation from its start, one step every txtDTFrames (txtDTFramesIDX) ms.
    ''' </summary>
    Friend Sub RenderAll(ByVal ByIndex As Boolean)
        ' AnimateByIndex tells Timer1_Tick which animator to step. The rewind shows the first
        ' frame before the first tick.
        Me.AnimateByIndex = ByIndex
        If ByIndex Then
            Me.RewindIndex()
            Me.Timer1.Interval = CInt(Me.txtDTFramesIDX.Text)
        Else
            Me.RewindDate()
            Me.Timer1.Interval = CInt(Me.txtDTFrames.Text)
        End If
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each tick takes one forward step. The timer stops itself on the first step that would leave
    ''' Start..End.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Moved As Boolean
        If Me.AnimateByIndex Then
            Moved = Me.StepIndex(True)
        Else
            Moved = Me.StepDate(True)
        End If
        If Not Moved Then Me.Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Writes one image of the view a step, from the start to the end: FileName with _0001, _0002...
    ''' before its extension (.bmp a bitmap, else JPEG). Returns the number of images.
    ''' </summary>
    Friend Function SaveAnimation(ByVal FileName As String, ByVal ByIndex As Boolean) As Integer
        ' The frame is written before stepping, so the start is saved even if no step is possible.
        ' With the 12:00–13:00, 3600 s example, this writes two images and returns 2.
        Dim Frame As Integer = 0
        Dim Moved As Boolean = True
        If ByIndex Then
            Me.RewindIndex()
        Else
            Me.RewindDate()
        End If
        While Moved
            Frame = Frame + 1
            ' ChangeExtension with Nothing drops the extension and then puts it back after the
            ' number, so "Image.jpg" becomes "Image_0001.jpg", "Image_0002.jpg" and so on.
            Call SaveView(System.IO.Path.ChangeExtension(FileName, Nothing) & "_" & Format(Frame, "0000") & System.IO.Path.GetExtension(FileName))
            If ByIndex Then
                Moved = Me.StepIndex(True)
            Else
                Moved = Me.StepDate(True)
            End If
        End While
        Return Frame
    End Function

    ''' <summary>
    ''' The view (the renderer's stand-in) as an image.
    ''' </summary>
    Private Sub SaveView(ByVal FileName As String)
        ' The bitmap is the size of the control, so DrawToBitmap captures the whole view at one
        ' pixel per pixel.
        Dim View As New Bitmap(Me.OpenGLView.Width, Me.OpenGLView.Height)
        Me.OpenGLView.DrawToBitmap(View, New Rectangle(0, 0, View.Width, View.Height))
        ' Only a ".bmp" extension, compared in lower case, gives a bitmap. Any other extension, or
        ' none, is saved as JPEG.
        If LCase(System.IO.Path.GetExtension(FileName)) = ".bmp" Then
            View.Save(FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        Else
            View.Save(FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        ' The bitmap is released once written, because SaveAnimation creates one for every frame.
        View.Dispose()
    End Sub

    Private Sub btnFindDates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDates.Click
        Me.FindDates()
    End Sub

    Private Sub btnRewind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRewind.Click
        Me.RewindDate()
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.StepDate(False)
    End Sub

    Private Sub btnForw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForw.Click
        Me.StepDate(True)
    End Sub

    Private Sub btnRenderAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRenderAll.Click
        Me.RenderAll(False)
    End Sub

    ''' <summary>
    ''' The frames are named after the file chosen in SaveFileDialog1, whose filter offers JPG and
    ''' BMP.
    ''' </summary>
    Private Sub btnSaveAnimation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAnimation.Click
        If Me.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.SaveAnimation(Me.SaveFileDialog1.FileName, False)
        End If
    End Sub

    Private Sub btnFindIDXs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindIDXs.Click
        Me.FindIndexes()
    End Sub

    Private Sub btnRewindIdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRewindIdx.Click
        Me.RewindIndex()
    End Sub

    Private Sub btnBackIdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackIdx.Click
        Me.StepIndex(False)
    End Sub

    Private Sub btnForwIdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForwIdx.Click
        Me.StepIndex(True)
    End Sub

    Private Sub btnRenderAllIdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRenderAllIdx.Click
        Me.RenderAll(True)
    End Sub

    Private Sub btnSaveAnimationIdx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAnimationIdx.Click
        If Me.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.SaveAnimation(Me.SaveFileDialog1.FileName, True)
        End If
    End Sub

#End Region

#Region " View menu "

    ''' <summary>
    ''' Keeps the view's pan, zoom and rotation as viewport 1 or 2.
    ''' </summary>
    Friend Sub SetViewport(ByVal Number As Integer)
        ' The array order (XPan, YPan, Zoom, XRot, YRot) must match the indices that
        ' RestoreViewport reads. Only slots 1 and 2 of Viewports are used.
        Me.Viewports(Number) = New Integer() {Me.ScrollXPan.Value, Me.ScrollYPan.Value, Me.ScrollZoom.Value, _
            Me.ScrollXRot.Value, Me.ScrollYRot.Value}
    End Sub

    ''' <summary>
    ''' Puts back viewport 1 or 2, when it was kept.
    ''' </summary>
    Friend Sub RestoreViewport(ByVal Number As Integer)
        ' A viewport that was never kept is Nothing, so restoring it changes nothing.
        If Me.Viewports(Number) Is Nothing Then Exit Sub
        Me.ScrollXPan.Value = Me.Viewports(Number)(0)
        Me.ScrollYPan.Value = Me.Viewports(Number)(1)
        Me.ScrollZoom.Value = Me.Viewports(Number)(2)
        Me.ScrollXRot.Value = Me.Viewports(Number)(3)
        Me.ScrollYRot.Value = Me.Viewports(Number)(4)
        Me.OpenGLView.Invalidate()
    End Sub

    Private Sub mnuSetVP_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetVP_1.Click
        Me.SetViewport(1)
    End Sub

    Private Sub mnuSetVP_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetVP_2.Click
        Me.SetViewport(2)
    End Sub

    Private Sub mnuRestVP_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestVP_1.Click
        Me.RestoreViewport(1)
    End Sub

    Private Sub mnuRestVP_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestVP_2.Click
        Me.RestoreViewport(2)
    End Sub

    ''' <summary>
    ''' The point goes back to the coordinates it had before the move. Clearing MovedPoint
    ''' afterwards allows only one undo per move.
    ''' </summary>
    Private Sub mnuUndoMovepoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndoMovepoint.Click
        If Not Me.MovedPoint Is Nothing Then
            Me.MovedPoint("X") = Me.MovedPointOrigin.X
            Me.MovedPoint("Y") = Me.MovedPointOrigin.Y
            Me.MovedPoint = Nothing
            Me.OpenGLView.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Edits the form's single legend item, whose settings SaveProject writes.
    ''' </summary>
    Private Sub MenuEditLegendItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuEditLegendItem.Click
        Me.Legend.ShowDialog()
    End Sub

#End Region

End Class
