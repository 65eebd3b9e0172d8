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
            Me.Polylines = ReadPointBlocks(New EnterData(FileName), "<begin_line>", "<end_line>")
            Success = Me.Polylines.Count > 0
            If Not Success Then
                MsgBox(FileName & " is not a lines file.", MsgBoxStyle.Exclamation, "Lines")
                Exit Sub
            End If
            Me.LabelCount.Text = "Lines: " & Me.Polylines.Count & "   Points: " & SetLimits(Me, Me.Polylines)
        End If
    End Sub

    ''' <summary>
    ''' Writes every polyline as a block, to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        WritePointBlocks(Me, Ask, NewFile, Me.Polylines, "<begin_line>", "<end_line>")
    End Sub

    ''' <summary>
    ''' Every begin/end block of the file as one PointF() of its x y lines (further columns are
    ''' ignored). Lines and Polygons read their files through this.
    ''' </summary>
    Friend Shared Function ReadPointBlocks(ByVal File As EnterData, ByVal BeginMark As String, ByVal EndMark As String) As ArrayList
        Dim Blocks As New ArrayList
        Dim BlockFound As Boolean
        Dim Values() As String
        Dim Points As ArrayList

        File.ExtractBlockFromBuffer(BeginMark, EndMark, BlockFound)
        Do While BlockFound
            Points = New ArrayList
            For Each Line As String In File.BlockLines(2)
                Values = Line.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
                If Values.Length >= 2 Then Points.Add(New PointF(Val(Values(0)), Val(Values(1))))
            Next
            Blocks.Add(Points.ToArray(GetType(PointF)))
            File.ExtractBlockFromBuffer(BeginMark, EndMark, BlockFound)
        Loop
        Return Blocks
    End Function

    ''' <summary>
    ''' Sets the layer's limits from all points of the blocks and returns how many points there are.
    ''' </summary>
    Friend Shared Function SetLimits(ByVal Layer As DataItems, ByVal Blocks As ArrayList) As Integer
        Dim NumberOfPoints As Integer
        Dim MinX, MinY As Single
        Dim MaxX, MaxY As Single
        MinX = Single.MaxValue : MinY = Single.MaxValue
        MaxX = Single.MinValue : MaxY = Single.MinValue
        For Each Block As PointF() In Blocks
            For Each Point As PointF In Block
                MinX = Math.Min(MinX, Point.X) : MaxX = Math.Max(MaxX, Point.X)
                MinY = Math.Min(MinY, Point.Y) : MaxY = Math.Max(MaxY, Point.Y)
                NumberOfPoints = NumberOfPoints + 1
            Next
        Next
        Layer.LimitsValid = NumberOfPoints > 0
        If Layer.LimitsValid Then
            Layer.myLimits = New RectangleF(MinX, MinY, MaxX - MinX, MaxY - MinY)
            Layer.FillLimitsText()
        End If
        Return NumberOfPoints
    End Function

    ''' <summary>
    ''' Writes the blocks to NewFile or (NewFile Nothing) to the layer's own file, asking first when
    ''' Ask.
    ''' </summary>
    Friend Shared Sub WritePointBlocks(ByVal Layer As DataItems, ByVal Ask As Boolean, ByVal NewFile As OutData, ByVal Blocks As ArrayList, ByVal BeginMark As String, ByVal EndMark As String)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Layer.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Layer.Text) <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Layer.txtFileName.Text)
        End If

        For Each Block As PointF() In Blocks
            NewFile.WriteDataLine(BeginMark)
            For Each Point As PointF In Block
                NewFile.WriteDataLine(Str(Point.X) & " " & Str(Point.Y))
            Next
            NewFile.WriteDataLine(EndMark)
        Next
        NewFile.Finish()
    End Sub

End Class
