''' <summary>
''' Any method taking a sender object and AnimatorEventArgs can be attached as a handler.
''' </summary>
Public Delegate Sub AnimatorEventHandler(ByVal sender As Object, ByVal e As AnimatorEventArgs)

''' <summary>
''' The arguments of an AnimatorEventHandler.
''' </summary>
Public Class AnimatorEventArgs
    Inherits EventArgs
End Class
