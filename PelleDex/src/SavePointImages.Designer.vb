Partial Public Class SavePointImages
    Inherits PelleDex.SaveImage
    Friend WithEvents chkListXYZ As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OffSetValue As PelleDex.ReadValue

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SavePointImages))
        Me.chkListXYZ = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.OffSetValue = New PelleDex.ReadValue
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkListXYZ
        '
        Me.chkListXYZ.AllowDrop = True
        Me.chkListXYZ.CheckBoxes = True
        Me.chkListXYZ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.chkListXYZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListXYZ.FullRowSelect = True
        Me.chkListXYZ.GridLines = True
        Me.chkListXYZ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.chkListXYZ.HideSelection = False
        Me.chkListXYZ.Location = New System.Drawing.Point(8, 24)
        Me.chkListXYZ.Name = "chkListXYZ"
        Me.chkListXYZ.Size = New System.Drawing.Size(256, 96)
        Me.chkListXYZ.TabIndex = 25
        Me.chkListXYZ.View = System.Windows.Forms.View.List
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 600
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkListXYZ)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 128)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "XYZ Points"
        '
        'OffSetValue
        '
        Me.OffSetValue.LabelText = "Offset"
        Me.OffSetValue.Location = New System.Drawing.Point(112, 212)
        Me.OffSetValue.Name = "OffSetValue"
        Me.OffSetValue.Size = New System.Drawing.Size(168, 24)
        Me.OffSetValue.TabIndex = 27
        Me.OffSetValue.Value = 1
        '
        'SavePointImages
        '
        Me.AcceptButton = Nothing
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(298, 416)
        Me.Controls.Add(Me.OffSetValue)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SavePointImages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save Point Images"
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.OffSetValue, 0)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
