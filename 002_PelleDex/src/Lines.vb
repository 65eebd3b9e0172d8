Imports Mohid_Base

''' <summary>
''' Line layer (.lin): one polyline a &lt;begin_line&gt; block, x y a line (further columns are
''' ignored).
''' </summary>
Public Class Lines
    Inherits DataItems

    Public Polylines As New ArrayList

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Dim LinesFile As New EnterData(FileName)
            Dim BlockFound As Boolean
            Dim Values() As String
            Dim Points As ArrayList
            Dim NumberOfPoints As Integer

            LinesFile.ExtractBlockFromBuffer("<begin_line>", "<end_line>", BlockFound)
            Success = BlockFound
            Do While BlockFound
                Points = New ArrayList
                For Each Line As String In LinesFile.BlockLines(2)
                    Values = Line.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
                    If Values.Length >= 2 Then Points.Add(New PointF(Val(Values(0)), Val(Values(1))))
                Next
                Me.Polylines.Add(Points.ToArray(GetType(PointF)))
                NumberOfPoints = NumberOfPoints + Points.Count
                LinesFile.ExtractBlockFromBuffer("<begin_line>", "<end_line>", BlockFound)
            Loop

            If Not Success Then
                MsgBox(FileName & " is not a lines file.", MsgBoxStyle.Exclamation, "Lines")
                Exit Sub
            End If

            Me.LimitsValid = NumberOfPoints > 0
            If Me.LimitsValid Then
                Dim MinX, MinY As Single
                Dim MaxX, MaxY As Single
                MinX = Single.MaxValue : MinY = Single.MaxValue
                MaxX = Single.MinValue : MaxY = Single.MinValue
                For Each Polyline As PointF() In Me.Polylines
                    For Each Point As PointF In Polyline
                        MinX = Math.Min(MinX, Point.X) : MaxX = Math.Max(MaxX, Point.X)
                        MinY = Math.Min(MinY, Point.Y) : MaxY = Math.Max(MaxY, Point.Y)
                    Next
                Next
                Me.myLimits = New RectangleF(MinX, MinY, MaxX - MinX, MaxY - MinY)
                Me.FillLimitsText()
            End If
            Me.LabelCount.Text = "Lines: " & Me.Polylines.Count & "   Points: " & NumberOfPoints
        End If
    End Sub

    ''' <summary>
    ''' Writes every polyline as a block, to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Lines") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If

        For Each Polyline As PointF() In Me.Polylines
            NewFile.WriteDataLine("<begin_line>")
            For Each Point As PointF In Polyline
                NewFile.WriteDataLine(Str(Point.X) & " " & Str(Point.Y))
            Next
            NewFile.WriteDataLine("<end_line>")
        Next
        NewFile.Finish()
    End Sub

End Class
