' Particle settings form that owns one ColorScale dialog and opens it modally from the color
' button; no range values are pushed into it here.
Partial Public Class ParticleSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' The same instance is reused on every click.
    ''' </summary>
    Public ColorSettings As New ColorScale()

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        ColorSettings.ShowDialog()
    End Sub
End Class
