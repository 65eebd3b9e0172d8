''' <summary>
''' Base of the dialogs that save images of the view: OK and Cancel.
''' </summary>
Public Class SaveImage

End Class
