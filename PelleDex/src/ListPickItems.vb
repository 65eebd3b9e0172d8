''' <summary>
''' Enter and Escape both press ButtonOK, so either returns DialogResult.OK.
''' </summary>
Public Class ListPickItems
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
