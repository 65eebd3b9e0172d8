' Stands in for Mohid_Base.EnterData of the Mohid_Base library: reads a keyword text file ("KEY : value" a
' line) and its blocks. SearchType 1 searches the whole file, 2 the current block, 3 the current block in
' block, 4 the current block in block in block. iFlag is 1 when the key is found, else 0 (value unchanged).
Imports System.Globalization
Imports System.IO

Namespace Mohid_Base

    Public Class EnterData

        Private Lines() As String
        ' Per level (1 buffer block, 2 block in block, 3 one deeper): line index of the begin and end
        ' marks of the current block, -1 when there is none, and its begin mark.
        Private BlockBegin() As Integer = {-1, -1, -1, -1}
        Private BlockEnd() As Integer = {-1, -1, -1, -1}
        Private BlockMark() As String = {Nothing, Nothing, Nothing, Nothing}

        Public Sub New(ByVal FileName As String)
            Lines = File.ReadAllLines(FileName)
            BlockEnd(0) = Lines.Length
            BlockMark(0) = ""
        End Sub

        Public Sub ExtractBlockFromBuffer(ByVal BeginBlock As String, ByVal EndBlock As String, ByRef BlockFound As Boolean)
            BlockFound = ExtractBlock(1, BeginBlock, EndBlock)
        End Sub

        Public Sub ExtractBlockFromBlock(ByVal BeginBlock As String, ByVal EndBlock As String, ByRef BlockFound As Boolean)
            BlockFound = ExtractBlock(2, BeginBlock, EndBlock)
        End Sub

        Public Sub ExtractBlockFromBlockFromBlock(ByVal BeginBlock As String, ByVal EndBlock As String, ByRef BlockFound As Boolean)
            BlockFound = ExtractBlock(3, BeginBlock, EndBlock)
        End Sub

        ' Moves the block of this level to the next block with these marks inside the block one level up
        ' (after the current one when it has the same begin mark). When there is none, the block of this
        ' level is cleared, so the next call starts again from the top. Deeper levels are always cleared.
        Private Function ExtractBlock(ByVal Level As Integer, ByVal BeginBlock As String, ByVal EndBlock As String) As Boolean
            Dim Outer As Integer = Level - 1
            Dim SearchFrom As Integer
            For l As Integer = Level + 1 To 3
                BlockBegin(l) = -1 : BlockEnd(l) = -1 : BlockMark(l) = Nothing
            Next
            If Outer > 0 AndAlso BlockBegin(Outer) < 0 Then
                BlockBegin(Level) = -1 : BlockEnd(Level) = -1 : BlockMark(Level) = Nothing
                Return False
            End If
            If BlockBegin(Level) >= 0 AndAlso BlockMark(Level) = BeginBlock.Trim() Then
                SearchFrom = BlockEnd(Level) + 1
            Else
                SearchFrom = BlockBegin(Outer) + 1
            End If
            For i As Integer = SearchFrom To BlockEnd(Outer) - 1
                If Lines(i).Trim() = BeginBlock.Trim() Then
                    For k As Integer = i + 1 To BlockEnd(Outer) - 1
                        If Lines(k).Trim() = EndBlock.Trim() Then
                            BlockBegin(Level) = i : BlockEnd(Level) = k : BlockMark(Level) = BeginBlock.Trim()
                            Return True
                        End If
                    Next
                    Exit For
                End If
            Next
            BlockBegin(Level) = -1 : BlockEnd(Level) = -1 : BlockMark(Level) = Nothing
            Return False
        End Function

        ' The lines strictly between the begin and end marks of the current block of the search type
        ' (1 all lines); empty when there is no such block.
        Public Function BlockLines(Optional ByVal SearchType As Integer = 2) As String()
            Dim Level As Integer = SearchType - 1
            If Level > 0 AndAlso BlockBegin(Level) < 0 Then Return New String() {}
            Dim Result(BlockEnd(Level) - BlockBegin(Level) - 2) As String
            Array.Copy(Lines, BlockBegin(Level) + 1, Result, 0, Result.Length)
            Return Result
        End Function

        Public Function FileLines() As String()
            Return CType(Lines.Clone(), String())
        End Function

        ' The value text of the first "KEY : value" line of the key in the search range, or Nothing.
        Private Function FindValue(ByVal Key As String, ByVal SearchType As Integer) As String
            Dim Level As Integer = SearchType - 1
            If Level > 0 AndAlso BlockBegin(Level) < 0 Then Return Nothing
            For i As Integer = BlockBegin(Level) + 1 To BlockEnd(Level) - 1
                Dim Colon As Integer = Lines(i).IndexOf(":"c)
                If Colon > 0 AndAlso Lines(i).Substring(0, Colon).Trim() = Key.Trim() Then
                    Return Lines(i).Substring(Colon + 1).Trim()
                End If
            Next
            Return Nothing
        End Function

        Public Sub GetDataStr(ByVal Key As String, ByRef Value As String, Optional ByVal SearchType As Integer = 1, Optional ByRef iFlag As Integer = 0)
            Dim Text As String = FindValue(Key, SearchType)
            iFlag = If(Text Is Nothing, 0, 1)
            If Text IsNot Nothing Then Value = Text
        End Sub

        Public Sub GetDataReal(ByVal Key As String, ByRef Value As Double, Optional ByVal SearchType As Integer = 1, Optional ByRef iFlag As Integer = 0)
            Dim Text As String = FindValue(Key, SearchType)
            iFlag = If(Text Is Nothing, 0, 1)
            If Text IsNot Nothing Then Value = Double.Parse(Text, CultureInfo.InvariantCulture)
        End Sub

        Public Sub GetDataInteger(ByVal Key As String, ByRef Value As Integer, Optional ByVal SearchType As Integer = 1, Optional ByRef iFlag As Integer = 0)
            Dim Text As String = FindValue(Key, SearchType)
            iFlag = If(Text Is Nothing, 0, 1)
            If Text IsNot Nothing Then Value = CInt(Double.Parse(Text, CultureInfo.InvariantCulture))
        End Sub

        ' 1/0 as written by OutData; True/False are read too.
        Public Sub GetDataLog(ByVal Key As String, ByRef Value As Boolean, Optional ByVal SearchType As Integer = 1, Optional ByRef iFlag As Integer = 0)
            Dim Text As String = FindValue(Key, SearchType)
            Dim Flag As Boolean
            iFlag = If(Text Is Nothing, 0, 1)
            If Text Is Nothing Then Exit Sub
            If Boolean.TryParse(Text, Flag) Then
                Value = Flag
            Else
                Value = Double.Parse(Text, CultureInfo.InvariantCulture) <> 0
            End If
        End Sub

        ' "yyyy MM dd HH mm ss" (the seconds may have decimals).
        Public Sub GetDataTime(ByVal Key As String, ByRef Value As Date, Optional ByVal SearchType As Integer = 1, Optional ByRef iFlag As Integer = 0)
            Dim Text As String = FindValue(Key, SearchType)
            iFlag = If(Text Is Nothing, 0, 1)
            If Text Is Nothing Then Exit Sub
            Dim Parts() As String = Text.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim N(5) As Double
            For p As Integer = 0 To 5
                N(p) = Double.Parse(Parts(p), CultureInfo.InvariantCulture)
            Next
            Value = New Date(CInt(N(0)), CInt(N(1)), CInt(N(2)), CInt(N(3)), CInt(N(4)), 0).AddSeconds(N(5))
        End Sub

    End Class

End Namespace
