Option Strict Off
Option Explicit On

Partial Class Animation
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGeneralSettings As System.Windows.Forms.MenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabGridX As System.Windows.Forms.TabPage
    Friend WithEvents TabGridY As System.Windows.Forms.TabPage
    Friend WithEvents TabColor As System.Windows.Forms.TabPage
    Friend WithEvents TabContour As System.Windows.Forms.TabPage
    Friend WithEvents TabVectorX As System.Windows.Forms.TabPage
    Friend WithEvents TabVectorY As System.Windows.Forms.TabPage
    Friend WithEvents TabParticX As System.Windows.Forms.TabPage
    Friend WithEvents TabParticY As System.Windows.Forms.TabPage
    Friend WithEvents TabParticC As System.Windows.Forms.TabPage
    Friend WithEvents TabBottom As System.Windows.Forms.TabPage
    Friend WithEvents TabVerticalZ As System.Windows.Forms.TabPage
    Friend WithEvents TabMapping As System.Windows.Forms.TabPage
    Friend WithEvents TabTime As System.Windows.Forms.TabPage
    Friend WithEvents ListGridX As System.Windows.Forms.ListView
    Friend WithEvents ListGridY As System.Windows.Forms.ListView
    Friend WithEvents ListColor As System.Windows.Forms.ListView
    Friend WithEvents ListContour As System.Windows.Forms.ListView
    Friend WithEvents ListVectorX As System.Windows.Forms.ListView
    Friend WithEvents ListVectorY As System.Windows.Forms.ListView
    Friend WithEvents ListParticX As System.Windows.Forms.ListView
    Friend WithEvents ListParticY As System.Windows.Forms.ListView
    Friend WithEvents ListParticC As System.Windows.Forms.ListView
    Friend WithEvents ListBottom As System.Windows.Forms.ListView
    Friend WithEvents ListVerticalZ As System.Windows.Forms.ListView
    Friend WithEvents ListMapping As System.Windows.Forms.ListView
    Friend WithEvents ListTime As System.Windows.Forms.ListView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuData = New System.Windows.Forms.MenuItem
        Me.mnuLoadData = New System.Windows.Forms.MenuItem
        Me.mnuGeneralSettings = New System.Windows.Forms.MenuItem
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabGridX = New System.Windows.Forms.TabPage
        Me.ListGridX = New System.Windows.Forms.ListView
        Me.TabGridY = New System.Windows.Forms.TabPage
        Me.ListGridY = New System.Windows.Forms.ListView
        Me.TabColor = New System.Windows.Forms.TabPage
        Me.ListColor = New System.Windows.Forms.ListView
        Me.TabContour = New System.Windows.Forms.TabPage
        Me.ListContour = New System.Windows.Forms.ListView
        Me.TabVectorX = New System.Windows.Forms.TabPage
        Me.ListVectorX = New System.Windows.Forms.ListView
        Me.TabVectorY = New System.Windows.Forms.TabPage
        Me.ListVectorY = New System.Windows.Forms.ListView
        Me.TabParticX = New System.Windows.Forms.TabPage
        Me.ListParticX = New System.Windows.Forms.ListView
        Me.TabParticY = New System.Windows.Forms.TabPage
        Me.ListParticY = New System.Windows.Forms.ListView
        Me.TabParticC = New System.Windows.Forms.TabPage
        Me.ListParticC = New System.Windows.Forms.ListView
        Me.TabBottom = New System.Windows.Forms.TabPage
        Me.ListBottom = New System.Windows.Forms.ListView
        Me.TabVerticalZ = New System.Windows.Forms.TabPage
        Me.ListVerticalZ = New System.Windows.Forms.ListView
        Me.TabMapping = New System.Windows.Forms.TabPage
        Me.ListMapping = New System.Windows.Forms.ListView
        Me.TabTime = New System.Windows.Forms.TabPage
        Me.ListTime = New System.Windows.Forms.ListView
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuData})
        '
        'mnuData
        '
        Me.mnuData.Index = 0
        Me.mnuData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLoadData, Me.mnuGeneralSettings})
        Me.mnuData.Text = "&Data"
        '
        'mnuLoadData
        '
        Me.mnuLoadData.Index = 0
        Me.mnuLoadData.Text = "&Load Data"
        '
        'mnuGeneralSettings
        '
        Me.mnuGeneralSettings.Index = 1
        Me.mnuGeneralSettings.Text = "&General Settings..."
        '
        'TreeView1
        '
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(8, 8)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(232, 320)
        Me.TreeView1.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(248, 136)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = ">"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(248, 168)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "<"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(568, 336)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabGridX, Me.TabGridY, Me.TabColor, Me.TabContour, Me.TabVectorX, Me.TabVectorY, Me.TabParticX, Me.TabParticY, Me.TabParticC, Me.TabBottom, Me.TabVerticalZ, Me.TabMapping, Me.TabTime})
        Me.TabControl1.Location = New System.Drawing.Point(288, 8)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(360, 320)
        Me.TabControl1.TabIndex = 3
        '
        'TabGridX
        '
        Me.TabGridX.Controls.Add(Me.ListGridX)
        Me.TabGridX.Name = "TabGridX"
        Me.TabGridX.TabIndex = 0
        Me.TabGridX.Text = "Grid X"
        '
        'ListGridX
        '
        Me.ListGridX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListGridX.Name = "ListGridX"
        Me.ListGridX.View = System.Windows.Forms.View.List
        '
        'TabGridY
        '
        Me.TabGridY.Controls.Add(Me.ListGridY)
        Me.TabGridY.Name = "TabGridY"
        Me.TabGridY.TabIndex = 1
        Me.TabGridY.Text = "Grid Y"
        '
        'ListGridY
        '
        Me.ListGridY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListGridY.Name = "ListGridY"
        Me.ListGridY.View = System.Windows.Forms.View.List
        '
        'TabColor
        '
        Me.TabColor.Controls.Add(Me.ListColor)
        Me.TabColor.Name = "TabColor"
        Me.TabColor.TabIndex = 2
        Me.TabColor.Text = "Color"
        '
        'ListColor
        '
        Me.ListColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListColor.Name = "ListColor"
        Me.ListColor.View = System.Windows.Forms.View.List
        '
        'TabContour
        '
        Me.TabContour.Controls.Add(Me.ListContour)
        Me.TabContour.Name = "TabContour"
        Me.TabContour.TabIndex = 3
        Me.TabContour.Text = "Contour"
        '
        'ListContour
        '
        Me.ListContour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListContour.Name = "ListContour"
        Me.ListContour.View = System.Windows.Forms.View.List
        '
        'TabVectorX
        '
        Me.TabVectorX.Controls.Add(Me.ListVectorX)
        Me.TabVectorX.Name = "TabVectorX"
        Me.TabVectorX.TabIndex = 4
        Me.TabVectorX.Text = "Vector X"
        '
        'ListVectorX
        '
        Me.ListVectorX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListVectorX.Name = "ListVectorX"
        Me.ListVectorX.View = System.Windows.Forms.View.List
        '
        'TabVectorY
        '
        Me.TabVectorY.Controls.Add(Me.ListVectorY)
        Me.TabVectorY.Name = "TabVectorY"
        Me.TabVectorY.TabIndex = 5
        Me.TabVectorY.Text = "Vector Y"
        '
        'ListVectorY
        '
        Me.ListVectorY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListVectorY.Name = "ListVectorY"
        Me.ListVectorY.View = System.Windows.Forms.View.List
        '
        'TabParticX
        '
        Me.TabParticX.Controls.Add(Me.ListParticX)
        Me.TabParticX.Name = "TabParticX"
        Me.TabParticX.TabIndex = 6
        Me.TabParticX.Text = "Particle X"
        '
        'ListParticX
        '
        Me.ListParticX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListParticX.Name = "ListParticX"
        Me.ListParticX.View = System.Windows.Forms.View.List
        '
        'TabParticY
        '
        Me.TabParticY.Controls.Add(Me.ListParticY)
        Me.TabParticY.Name = "TabParticY"
        Me.TabParticY.TabIndex = 7
        Me.TabParticY.Text = "Particle Y"
        '
        'ListParticY
        '
        Me.ListParticY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListParticY.Name = "ListParticY"
        Me.ListParticY.View = System.Windows.Forms.View.List
        '
        'TabParticC
        '
        Me.TabParticC.Controls.Add(Me.ListParticC)
        Me.TabParticC.Name = "TabParticC"
        Me.TabParticC.TabIndex = 8
        Me.TabParticC.Text = "Particle Color"
        '
        'ListParticC
        '
        Me.ListParticC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListParticC.Name = "ListParticC"
        Me.ListParticC.View = System.Windows.Forms.View.List
        '
        'TabBottom
        '
        Me.TabBottom.Controls.Add(Me.ListBottom)
        Me.TabBottom.Name = "TabBottom"
        Me.TabBottom.TabIndex = 9
        Me.TabBottom.Text = "Bottom"
        '
        'ListBottom
        '
        Me.ListBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBottom.Name = "ListBottom"
        Me.ListBottom.View = System.Windows.Forms.View.List
        '
        'TabVerticalZ
        '
        Me.TabVerticalZ.Controls.Add(Me.ListVerticalZ)
        Me.TabVerticalZ.Name = "TabVerticalZ"
        Me.TabVerticalZ.TabIndex = 10
        Me.TabVerticalZ.Text = "Vertical Z"
        '
        'ListVerticalZ
        '
        Me.ListVerticalZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListVerticalZ.Name = "ListVerticalZ"
        Me.ListVerticalZ.View = System.Windows.Forms.View.List
        '
        'TabMapping
        '
        Me.TabMapping.Controls.Add(Me.ListMapping)
        Me.TabMapping.Name = "TabMapping"
        Me.TabMapping.TabIndex = 11
        Me.TabMapping.Text = "Mapping"
        '
        'ListMapping
        '
        Me.ListMapping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListMapping.Name = "ListMapping"
        Me.ListMapping.View = System.Windows.Forms.View.List
        '
        'TabTime
        '
        Me.TabTime.Controls.Add(Me.ListTime)
        Me.TabTime.Name = "TabTime"
        Me.TabTime.TabIndex = 12
        Me.TabTime.Text = "Time"
        '
        'ListTime
        '
        Me.ListTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListTime.Name = "ListTime"
        Me.ListTime.View = System.Windows.Forms.View.List
        '
        'Animation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 368)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.TreeView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Animation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Selection"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
