Imports Mohid_Base

''' <summary>
''' Polygon layer (.xy): one polygon a &lt;beginpolygon&gt; block, x y a line, kept as the file
''' gives it (a closed polygon is not closed again).
''' </summary>
Public Class Polygons
    Inherits DataItems

    Public PolygonList As New ArrayList

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Dim PolygonsFile As New EnterData(FileName)
            Dim BlockFound As Boolean
            Dim Values() As String
            Dim Points As ArrayList
            Dim NumberOfPoints As Integer

            PolygonsFile.ExtractBlockFromBuffer("<beginpolygon>", "<endpolygon>", BlockFound)
            Success = BlockFound
            Do While BlockFound
                Points = New ArrayList
                For Each Line As String In PolygonsFile.BlockLines(2)
                    Values = Line.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
                    If Values.Length >= 2 Then Points.Add(New PointF(Val(Values(0)), Val(Values(1))))
                Next
                Me.PolygonList.Add(Points.ToArray(GetType(PointF)))
                NumberOfPoints = NumberOfPoints + Points.Count
                PolygonsFile.ExtractBlockFromBuffer("<beginpolygon>", "<endpolygon>", BlockFound)
            Loop

            If Not Success Then
                MsgBox(FileName & " is not a polygons file.", MsgBoxStyle.Exclamation, "Polygons")
                Exit Sub
            End If

            Me.LimitsValid = NumberOfPoints > 0
            If Me.LimitsValid Then
                Dim MinX, MinY As Single
                Dim MaxX, MaxY As Single
                MinX = Single.MaxValue : MinY = Single.MaxValue
                MaxX = Single.MinValue : MaxY = Single.MinValue
                For Each Polygon As PointF() In Me.PolygonList
                    For Each Point As PointF In Polygon
                        MinX = Math.Min(MinX, Point.X) : MaxX = Math.Max(MaxX, Point.X)
                        MinY = Math.Min(MinY, Point.Y) : MaxY = Math.Max(MaxY, Point.Y)
                    Next
                Next
                Me.myLimits = New RectangleF(MinX, MinY, MaxX - MinX, MaxY - MinY)
                Me.FillLimitsText()
            End If
            Me.LabelCount.Text = "Polygons: " & Me.PolygonList.Count & "   Points: " & NumberOfPoints
        End If
    End Sub

    ''' <summary>
    ''' Writes every polygon as a block, to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Polygons") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If

        For Each Polygon As PointF() In Me.PolygonList
            NewFile.WriteDataLine("<beginpolygon>")
            For Each Point As PointF In Polygon
                NewFile.WriteDataLine(Str(Point.X) & " " & Str(Point.Y))
            Next
            NewFile.WriteDataLine("<endpolygon>")
        Next
        NewFile.Finish()
    End Sub

End Class
