''' <summary>
''' Colored line segment of set width, with 2D endpoints and a separate Z for each end.
''' </summary>
Public Structure OneLine
    Public ID As Integer
    Public Color As OpenGLColor
    Public LineWidth As Single
    Public StartPoint, EndPoint As PointF
    Public StartZ, EndZ As Single
End Structure
