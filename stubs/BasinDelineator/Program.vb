' Stands in for BasinDelineator, the external program RemoveDepressions starts in the temp folder: reads
' Basin.dat there (TOPOGRAPHIC_FILE, REMOVE_DEPRESSIONS, NEW_TOPOGRAPHY_FILE, SLOPE_DEPRESSIONS), fills the
' depressions of the grid data (priority flood with epsilon: a cell with no lower path to the border is
' raised to its spill level plus SLOPE_DEPRESSIONS a cell of distance) and writes NEW_TOPOGRAPHY_FILE with
' the same lines around the <BeginGridData2D> block.
Imports System.Collections.Generic
Imports System.Globalization
Imports Mohid_Base

Module Program

    Function Main() As Integer
        Dim Basin As New EnterData("Basin.dat")
        Dim TopographicFile As String = "", NewTopographyFile As String = ""
        Dim RemoveDepressions As Boolean, Slope As Double
        Basin.GetDataStr("TOPOGRAPHIC_FILE", TopographicFile)
        Basin.GetDataLog("REMOVE_DEPRESSIONS", RemoveDepressions)
        Basin.GetDataStr("NEW_TOPOGRAPHY_FILE", NewTopographyFile)
        Basin.GetDataReal("SLOPE_DEPRESSIONS", Slope)

        Dim Topography As New EnterData(TopographicFile)
        Dim ILB_IUB As String = "", JLB_JUB As String = "", Found As Boolean
        Topography.GetDataStr("ILB_IUB", ILB_IUB)
        Topography.GetDataStr("JLB_JUB", JLB_JUB)
        Topography.ExtractBlockFromBuffer("<BeginGridData2D>", "<EndGridData2D>", Found)
        If Not Found Then
            Console.Error.WriteLine("No <BeginGridData2D> block in " & TopographicFile)
            Return 1
        End If
        Dim Rows As Integer = CellCount(ILB_IUB), Cols As Integer = CellCount(JLB_JUB)
        Dim Values As New List(Of String)
        For Each Line As String In Topography.BlockLines()
            If Line.Trim() <> "" Then Values.Add(Line.Trim())
        Next
        If Values.Count <> Rows * Cols Then
            Console.Error.WriteLine("Grid data holds " & Values.Count & " values, the grid " & Rows * Cols)
            Return 1
        End If

        Dim Z(Rows - 1, Cols - 1) As Double
        For i As Integer = 0 To Rows - 1
            For j As Integer = 0 To Cols - 1
                Z(i, j) = Double.Parse(Values(i * Cols + j), CultureInfo.InvariantCulture)
            Next
        Next
        Dim Raised(Rows - 1, Cols - 1) As Boolean
        If RemoveDepressions Then FillDepressions(Z, Raised, Slope)

        ' The file's lines are copied; inside the data block a raised cell gets its new value.
        Dim Lines() As String = Topography.FileLines()
        Dim Output As New OutData(NewTopographyFile)
        Dim InBlock As Boolean, Cell As Integer, Count As Integer
        For Each Line As String In Lines
            If Line.Trim() = "<EndGridData2D>" Then InBlock = False
            If InBlock AndAlso Line.Trim() <> "" Then
                If Raised(Cell \ Cols, Cell Mod Cols) Then
                    Line = CSng(Z(Cell \ Cols, Cell Mod Cols)).ToString("R", CultureInfo.InvariantCulture)
                    Count += 1
                End If
                Cell += 1
            End If
            Output.WriteDataLine(Line)
            If Line.Trim() = "<BeginGridData2D>" Then InBlock = True
        Next
        Output.Finish()
        Console.WriteLine("Depressions filled: " & Count & " cells raised, written to " & NewTopographyFile)
        Return 0
    End Function

    ' "LB UB" -> number of cells.
    Private Function CellCount(ByVal Text As String) As Integer
        Dim Parts() As String = Text.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        Return CInt(Parts(1)) - CInt(Parts(0)) + 1
    End Function

    ' Priority flood from the border cells (Barnes et al., 2014, with epsilon): the lowest open cell is
    ' taken first; a neighbour not higher than it is raised to it plus Slope and spreads on at once.
    Private Sub FillDepressions(ByVal Z(,) As Double, ByVal Raised(,) As Boolean, ByVal Slope As Double)
        Dim Rows As Integer = Z.GetLength(0), Cols As Integer = Z.GetLength(1)
        Dim Closed(Rows - 1, Cols - 1) As Boolean
        Dim Open As New SortedSet(Of Tuple(Of Double, Long, Integer, Integer))
        Dim Pit As New Queue(Of Tuple(Of Integer, Integer))
        Dim Order As Long
        For i As Integer = 0 To Rows - 1
            For j As Integer = 0 To Cols - 1
                If i = 0 OrElse j = 0 OrElse i = Rows - 1 OrElse j = Cols - 1 Then
                    Closed(i, j) = True
                    Open.Add(Tuple.Create(Z(i, j), Order, i, j)) : Order += 1
                End If
            Next
        Next
        While Open.Count > 0 OrElse Pit.Count > 0
            Dim ci, cj As Integer
            If Pit.Count > 0 Then
                Dim c = Pit.Dequeue() : ci = c.Item1 : cj = c.Item2
            Else
                Dim c = Open.Min : Open.Remove(c) : ci = c.Item3 : cj = c.Item4
            End If
            For di As Integer = -1 To 1
                For dj As Integer = -1 To 1
                    Dim ni As Integer = ci + di, nj As Integer = cj + dj
                    If ni < 0 OrElse nj < 0 OrElse ni >= Rows OrElse nj >= Cols OrElse Closed(ni, nj) Then Continue For
                    Closed(ni, nj) = True
                    If Z(ni, nj) <= Z(ci, cj) Then
                        If Z(ni, nj) <> Z(ci, cj) + Slope Then Raised(ni, nj) = True
                        Z(ni, nj) = Z(ci, cj) + Slope
                        Pit.Enqueue(Tuple.Create(ni, nj))
                    Else
                        Open.Add(Tuple.Create(Z(ni, nj), Order, ni, nj)) : Order += 1
                    End If
                Next
            Next
        End While
    End Sub

End Module
