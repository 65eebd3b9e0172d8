''' <summary>
''' Its constructor's only step is calling InitializeComponent on the new instance.
''' </summary>
Public Class Camera

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
