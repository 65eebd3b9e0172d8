Imports System.Windows.Forms.ListView

Public Class ShapeToXYZ

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - Tools - " & Me.Text

        ' The handlers are wired here; also giving them a Handles clause would run them twice.
        AddHandler btnRun.Click, AddressOf btnRun_Click
        AddHandler chkListShapes.SelectedIndexChanged, AddressOf chkListShapes_SelectedIndexChanged
    End Sub

End Class
