Partial Public Class SaveFlightImages

    ''' <summary>
    ''' Adds the step count and display-only option to the SaveImage form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
