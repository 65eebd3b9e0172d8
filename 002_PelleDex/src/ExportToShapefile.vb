Public Class ExportToShapefile

    Inherits GISBaseForm

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent, which sets Me.Text to "Export To Shapefile".
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - Tools - " & Me.Text
    End Sub

End Class
