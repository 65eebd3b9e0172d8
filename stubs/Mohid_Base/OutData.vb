' Stands in for Mohid_Base.OutData of the Mohid_Base library: writes a keyword text file,
' one "KEY : value" a line (Boolean as 1/0, Date as "yyyy MM dd HH mm ss", numbers in invariant culture).
Imports System.Globalization
Imports System.IO

Namespace Mohid_Base

    Public Class OutData

        Private Writer As StreamWriter

        Public Sub New(ByVal FileName As String)
            Writer = New StreamWriter(FileName, False)
        End Sub

        ' Writes the line as it is (block marks, data lines, comments).
        Public Sub WriteDataLine(ByVal Line As String)
            Writer.WriteLine(Line)
        End Sub

        Public Sub WriteDataLine(ByVal Key As String, ByVal Value As Object)
            Writer.WriteLine(Key & " : " & FormatValue(Value))
        End Sub

        Public Sub WriteBlankLine()
            Writer.WriteLine()
        End Sub

        Public Sub Finish()
            Writer.Close()
        End Sub

        Private Shared Function FormatValue(ByVal Value As Object) As String
            If Value Is Nothing Then Return ""
            If TypeOf Value Is Boolean Then Return If(CBool(Value), "1", "0")
            If TypeOf Value Is Date Then Return CDate(Value).ToString("yyyy MM dd HH mm ss", CultureInfo.InvariantCulture)
            If TypeOf Value Is [Enum] Then Return Convert.ToInt64(Value).ToString(CultureInfo.InvariantCulture)
            If TypeOf Value Is Single Then Return CSng(Value).ToString("R", CultureInfo.InvariantCulture)
            If TypeOf Value Is Double Then Return CDbl(Value).ToString("R", CultureInfo.InvariantCulture)
            If TypeOf Value Is IFormattable Then Return CType(Value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Return Value.ToString()
        End Function

    End Class

End Namespace
