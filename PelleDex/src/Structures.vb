''' <summary>
''' Plain value types with public fields and no methods, grouping indices, colors, points, text
''' settings, polygons and placed vectors.
''' </summary>
Public Structure PickItem
    Public CollectionID, ItemID, VertexID, I, J As Integer
End Structure

''' <summary>
''' Each channel is a Single, and nothing here limits its range.
''' </summary>
Public Structure OpenGLColor
    Public R, G, B, A As Single
End Structure

Public Structure OnePoint
    Public ID As Integer
    Public X As Single
    Public Y As Single
    Public Color As OpenGLColor
    Public RenderSize As Single
    Public Name As String
End Structure

Public Structure TextFormat
    Public ListBase As Integer
    Public Color As OpenGLColor
    Public Size As Single
End Structure

''' <summary>
''' Copying a OnePolygon copies only the references to its arrays, so the copy and the original
''' share the same ID, Points and Corners contents.
''' </summary>
Public Structure OnePolygon
    Public ID() As Integer
    Public Points() As PointF
    Public Corners() As Integer
    Public Color As OpenGLColor
    Public RenderPoints As Boolean
    Public PolygonID As Integer
End Structure

Public Structure OneVector
    Public Position As PointF
    Public Color As OpenGLColor
    Public Rotation As Single
    Public ScaleX As Single
    Public ScaleY As Single
End Structure
