''' <summary>
''' Declares a class with no members, so it holds no data or behavior.
''' </summary>
Public Class FileFormat


End Class
