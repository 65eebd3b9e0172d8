<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridDataOperator
    Inherits PelleDex.GISBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBoxGridData As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents GroupBoxContrains As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxOperation As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkFill As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinimum As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximum As System.Windows.Forms.CheckBox
    Friend WithEvents txtMin As System.Windows.Forms.TextBox
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtValueEqu As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioEqu As System.Windows.Forms.RadioButton
    Friend WithEvents RadioCte As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValueCte As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkListGridData1 As System.Windows.Forms.ListView
    Friend WithEvents Radio2Grids As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListGridData2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageListDisplay As System.Windows.Forms.ImageList
    Friend WithEvents RadioRect As System.Windows.Forms.RadioButton
    Friend WithEvents txtM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtB As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GridDataOperator))
        Me.GroupBoxGridData = New System.Windows.Forms.GroupBox()
        Me.chkListGridData1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ImageListDisplay = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRun = New System.Windows.Forms.Button()
        Me.LabelProgress = New System.Windows.Forms.Label()
        Me.GroupBoxContrains = New System.Windows.Forms.GroupBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.chkMaximum = New System.Windows.Forms.CheckBox()
        Me.chkMinimum = New System.Windows.Forms.CheckBox()
        Me.chkFill = New System.Windows.Forms.CheckBox()
        Me.GroupBoxOperation = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Radio2Grids = New System.Windows.Forms.RadioButton()
        Me.RadioCte = New System.Windows.Forms.RadioButton()
        Me.txtValueCte = New System.Windows.Forms.TextBox()
        Me.RadioEqu = New System.Windows.Forms.RadioButton()
        Me.txtValueEqu = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkListGridData2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.RadioRect = New System.Windows.Forms.RadioButton()
        Me.txtM = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtB = New System.Windows.Forms.TextBox()
        Me.GroupBoxGridData.SuspendLayout()
        Me.GroupBoxContrains.SuspendLayout()
        Me.GroupBoxOperation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxGridData
        '
        Me.GroupBoxGridData.Controls.Add(Me.chkListGridData1)
        Me.GroupBoxGridData.Location = New System.Drawing.Point(8, 48)
        Me.GroupBoxGridData.Name = "GroupBoxGridData"
        Me.GroupBoxGridData.Size = New System.Drawing.Size(320, 128)
        Me.GroupBoxGridData.TabIndex = 21
        Me.GroupBoxGridData.TabStop = False
        Me.GroupBoxGridData.Text = "Grid Data 1"
        '
        'chkListGridData1
        '
        Me.chkListGridData1.AllowDrop = True
        Me.chkListGridData1.CheckBoxes = True
        Me.chkListGridData1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.chkListGridData1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListGridData1.FullRowSelect = True
        Me.chkListGridData1.GridLines = True
        Me.chkListGridData1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListGridData1.HideSelection = False
        Me.chkListGridData1.Location = New System.Drawing.Point(12, 16)
        Me.chkListGridData1.Name = "chkListGridData1"
        Me.chkListGridData1.Size = New System.Drawing.Size(300, 104)
        Me.chkListGridData1.SmallImageList = Me.ImageListDisplay
        Me.chkListGridData1.TabIndex = 24
        Me.chkListGridData1.View = System.Windows.Forms.View.List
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
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(24, 344)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.TabIndex = 26
        Me.btnRun.Text = "Run..."
        '
        'LabelProgress
        '
        Me.LabelProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelProgress.Location = New System.Drawing.Point(104, 344)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(216, 23)
        Me.LabelProgress.TabIndex = 25
        Me.LabelProgress.Text = "Status"
        Me.LabelProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxContrains
        '
        Me.GroupBoxContrains.Controls.Add(Me.txtMax)
        Me.GroupBoxContrains.Controls.Add(Me.txtMin)
        Me.GroupBoxContrains.Controls.Add(Me.chkMaximum)
        Me.GroupBoxContrains.Controls.Add(Me.chkMinimum)
        Me.GroupBoxContrains.Controls.Add(Me.chkFill)
        Me.GroupBoxContrains.Location = New System.Drawing.Point(336, 200)
        Me.GroupBoxContrains.Name = "GroupBoxContrains"
        Me.GroupBoxContrains.Size = New System.Drawing.Size(312, 128)
        Me.GroupBoxContrains.TabIndex = 22
        Me.GroupBoxContrains.TabStop = False
        Me.GroupBoxContrains.Text = "Constrains"
        '
        'txtMax
        '
        Me.txtMax.Enabled = False
        Me.txtMax.Location = New System.Drawing.Point(256, 72)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(40, 20)
        Me.txtMax.TabIndex = 4
        Me.txtMax.Text = ""
        Me.txtMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMin
        '
        Me.txtMin.Enabled = False
        Me.txtMin.Location = New System.Drawing.Point(256, 48)
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(40, 20)
        Me.txtMin.TabIndex = 3
        Me.txtMin.Text = ""
        Me.txtMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMaximum
        '
        Me.chkMaximum.Location = New System.Drawing.Point(16, 72)
        Me.chkMaximum.Name = "chkMaximum"
        Me.chkMaximum.Size = New System.Drawing.Size(128, 24)
        Me.chkMaximum.TabIndex = 2
        Me.chkMaximum.Text = "Don't Process Above "
        '
        'chkMinimum
        '
        Me.chkMinimum.Location = New System.Drawing.Point(16, 48)
        Me.chkMinimum.Name = "chkMinimum"
        Me.chkMinimum.Size = New System.Drawing.Size(128, 24)
        Me.chkMinimum.TabIndex = 1
        Me.chkMinimum.Text = "Don't Process Below"
        '
        'chkFill
        '
        Me.chkFill.Checked = True
        Me.chkFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFill.Location = New System.Drawing.Point(8, 16)
        Me.chkFill.Name = "chkFill"
        Me.chkFill.Size = New System.Drawing.Size(216, 24)
        Me.chkFill.TabIndex = 0
        Me.chkFill.Text = "Don't Process Values with Fill Value"
        '
        'GroupBoxOperation
        '
        Me.GroupBoxOperation.Controls.Add(Me.txtB)
        Me.GroupBoxOperation.Controls.Add(Me.Label6)
        Me.GroupBoxOperation.Controls.Add(Me.Label5)
        Me.GroupBoxOperation.Controls.Add(Me.Label4)
        Me.GroupBoxOperation.Controls.Add(Me.txtM)
        Me.GroupBoxOperation.Controls.Add(Me.RadioRect)
        Me.GroupBoxOperation.Controls.Add(Me.ComboBox2)
        Me.GroupBoxOperation.Controls.Add(Me.Label3)
        Me.GroupBoxOperation.Controls.Add(Me.Label1)
        Me.GroupBoxOperation.Controls.Add(Me.Radio2Grids)
        Me.GroupBoxOperation.Controls.Add(Me.RadioCte)
        Me.GroupBoxOperation.Controls.Add(Me.txtValueCte)
        Me.GroupBoxOperation.Controls.Add(Me.RadioEqu)
        Me.GroupBoxOperation.Controls.Add(Me.txtValueEqu)
        Me.GroupBoxOperation.Controls.Add(Me.ComboBox1)
        Me.GroupBoxOperation.Controls.Add(Me.Label2)
        Me.GroupBoxOperation.Location = New System.Drawing.Point(336, 48)
        Me.GroupBoxOperation.Name = "GroupBoxOperation"
        Me.GroupBoxOperation.Size = New System.Drawing.Size(312, 144)
        Me.GroupBoxOperation.TabIndex = 23
        Me.GroupBoxOperation.TabStop = False
        Me.GroupBoxOperation.Text = "Operation"
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"+", "-", "*", "="})
        Me.ComboBox2.Location = New System.Drawing.Point(168, 80)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox2.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(104, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Grid Data 1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(232, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Grid Data 2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Radio2Grids
        '
        Me.Radio2Grids.Location = New System.Drawing.Point(8, 80)
        Me.Radio2Grids.Name = "Radio2Grids"
        Me.Radio2Grids.Size = New System.Drawing.Size(96, 24)
        Me.Radio2Grids.TabIndex = 7
        Me.Radio2Grids.Text = "Grid Data 1 = "
        '
        'RadioCte
        '
        Me.RadioCte.Checked = True
        Me.RadioCte.Location = New System.Drawing.Point(8, 16)
        Me.RadioCte.Name = "RadioCte"
        Me.RadioCte.Size = New System.Drawing.Size(96, 24)
        Me.RadioCte.TabIndex = 6
        Me.RadioCte.TabStop = True
        Me.RadioCte.Text = "Grid Data 1 = "
        '
        'txtValueCte
        '
        Me.txtValueCte.Location = New System.Drawing.Point(256, 16)
        Me.txtValueCte.Name = "txtValueCte"
        Me.txtValueCte.Size = New System.Drawing.Size(40, 20)
        Me.txtValueCte.TabIndex = 5
        Me.txtValueCte.Text = "0"
        Me.txtValueCte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioEqu
        '
        Me.RadioEqu.Location = New System.Drawing.Point(8, 48)
        Me.RadioEqu.Name = "RadioEqu"
        Me.RadioEqu.Size = New System.Drawing.Size(96, 24)
        Me.RadioEqu.TabIndex = 4
        Me.RadioEqu.Text = "Grid Data 1 = "
        '
        'txtValueEqu
        '
        Me.txtValueEqu.Location = New System.Drawing.Point(256, 48)
        Me.txtValueEqu.Name = "txtValueEqu"
        Me.txtValueEqu.Size = New System.Drawing.Size(40, 20)
        Me.txtValueEqu.TabIndex = 2
        Me.txtValueEqu.Text = "0"
        Me.txtValueEqu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"+", "-", "*", "/"})
        Me.ComboBox1.Location = New System.Drawing.Point(168, 48)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(104, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Grid Data 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkListGridData2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 128)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grid Data 2"
        '
        'chkListGridData2
        '
        Me.chkListGridData2.AllowDrop = True
        Me.chkListGridData2.CheckBoxes = True
        Me.chkListGridData2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.chkListGridData2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListGridData2.FullRowSelect = True
        Me.chkListGridData2.GridLines = True
        Me.chkListGridData2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListGridData2.HideSelection = False
        Me.chkListGridData2.Location = New System.Drawing.Point(12, 16)
        Me.chkListGridData2.Name = "chkListGridData2"
        Me.chkListGridData2.Size = New System.Drawing.Size(300, 104)
        Me.chkListGridData2.SmallImageList = Me.ImageListDisplay
        Me.chkListGridData2.TabIndex = 24
        Me.chkListGridData2.View = System.Windows.Forms.View.List
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 600
        '
        'RadioRect
        '
        Me.RadioRect.Location = New System.Drawing.Point(8, 112)
        Me.RadioRect.Name = "RadioRect"
        Me.RadioRect.Size = New System.Drawing.Size(96, 24)
        Me.RadioRect.TabIndex = 11
        Me.RadioRect.Text = "Grid Data 1 = "
        '
        'txtM
        '
        Me.txtM.Location = New System.Drawing.Point(104, 112)
        Me.txtM.Name = "txtM"
        Me.txtM.Size = New System.Drawing.Size(40, 20)
        Me.txtM.TabIndex = 12
        Me.txtM.Text = "0"
        Me.txtM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(152, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "*"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(168, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Grid Data 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(240, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "+"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtB
        '
        Me.txtB.Location = New System.Drawing.Point(256, 112)
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(40, 20)
        Me.txtB.TabIndex = 16
        Me.txtB.Text = "0"
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridDataOperator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 400)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxOperation)
        Me.Controls.Add(Me.GroupBoxContrains)
        Me.Controls.Add(Me.GroupBoxGridData)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.LabelProgress)
        Me.Name = "GridDataOperator"
        Me.Text = "Grid Data Operator"
        Me.Controls.SetChildIndex(Me.LabelProgress, 0)
        Me.Controls.SetChildIndex(Me.btnRun, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxGridData, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxContrains, 0)
        Me.Controls.SetChildIndex(Me.GroupBoxOperation, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.GroupBoxGridData.ResumeLayout(False)
        Me.GroupBoxContrains.ResumeLayout(False)
        Me.GroupBoxOperation.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
