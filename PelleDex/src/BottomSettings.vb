''' <summary>
''' Keeps one ColorScale instance for the control's lifetime and opens it modally whenever the color
''' settings button is clicked.
''' </summary>
Public Class BottomSettings

#Region "Fields"

    ''' <summary>
    ''' Created once and reused, so each click reopens the same instance.
    ''' </summary>
    Public ColorSettings As New ColorScale

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnColorSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorSettings.Click

        'Open Color Dialog to change color scale
        ColorSettings.ShowDialog()

    End Sub

End Class
