' Stands in for Mohid_Base.GlobalFunctions of the Mohid_Base library: the path and geometry helpers the program calls.
Imports System.Drawing

Namespace Mohid_Base

    Public NotInheritable Class GlobalFunctions

        ' The name after the last "/" or "\" of a path.
        Public Shared Function ExtractNameFromFullPath(ByVal Path As String) As String
            Return Path.Substring(Path.LastIndexOfAny(New Char() {"/"c, "\"c}) + 1)
        End Function

        ' Rotates a local grid point by Angle (degrees, counter-clockwise) and moves it to the origin.
        Public Shared Sub RotateAndTranslatePoint(ByVal OriginX As Double, ByVal OriginY As Double, ByVal Angle As Double, ByRef Point As PointF)
            Dim Radians As Double = Angle * Math.PI / 180
            Dim X As Double = OriginX + Point.X * Math.Cos(Radians) - Point.Y * Math.Sin(Radians)
            Dim Y As Double = OriginY + Point.X * Math.Sin(Radians) + Point.Y * Math.Cos(Radians)
            Point = New PointF(CSng(X), CSng(Y))
        End Sub

    End Class

End Namespace
