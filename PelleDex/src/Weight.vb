''' <summary>
''' Signature for any function that maps one Double to another.
''' </summary>
Public Delegate Function weight(ByVal d As Double) As Double
