''' <summary>
''' Colour settings of a layer: one constant colour, or a ramp from blue at MinValue to red at
''' MaxValue (values outside are clamped to the ends).
''' </summary>
Public Class ColorScale

    ''' <summary>
    ''' Alpha is 1 in both modes. A constant colour ignores Value.
    ''' </summary>
    Public Function GetColor(ByVal Value As Single) As OpenGLColor
        Dim Color As OpenGLColor
        Dim Fraction As Single
        Dim Min As Single = Me.MinValue.Value
        Dim Max As Single = Me.MaxValue.Value

        Color.A = 1
        If Me.RadioConstant.Checked Then
            ' Divides by 255 to turn the 0-255 byte channels into the 0-1 range OpenGL uses.
            Color.R = Me.ButtonPickColor.BackColor.R / 255.0!
            Color.G = Me.ButtonPickColor.BackColor.G / 255.0!
            Color.B = Me.ButtonPickColor.BackColor.B / 255.0!
            Return Color
        End If

        ' When Max is not above Min, Fraction stays 0 and every value comes out pure blue. With
        ' Min 0 and Max 10, Value 2.5 gives Fraction 0.25, so R is 0.25, G is 0 and B is 0.75.
        ' Value 15 gives 1.5, which is clamped to 1 (pure red).
        If Max > Min Then
            Fraction = (Value - Min) / (Max - Min)
        End If
        Fraction = Math.Max(0.0!, Math.Min(1.0!, Fraction))
        Color.R = Fraction
        Color.B = 1 - Fraction
        Return Color
    End Function

    Public Sub WriteColorSettings(ByVal OutData As Mohid_Base.OutData)
        OutData.WriteDataLine("CONSTANT_COLOR", Me.RadioConstant.Checked)
        OutData.WriteDataLine("COLOR_RED", CInt(Me.ButtonPickColor.BackColor.R))
        OutData.WriteDataLine("COLOR_GREEN", CInt(Me.ButtonPickColor.BackColor.G))
        OutData.WriteDataLine("COLOR_BLUE", CInt(Me.ButtonPickColor.BackColor.B))
        OutData.WriteDataLine("MIN_VALUE", Me.MinValue.Value)
        OutData.WriteDataLine("MAX_VALUE", Me.MaxValue.Value)
    End Sub

    Public Sub ReadColorSettings(ByVal EnterData As Mohid_Base.EnterData, ByVal SearchType As Integer)
        ' Starts from the current settings, so they are the defaults passed to each read.
        Dim Constant As Boolean = Me.RadioConstant.Checked
        Dim Red As Integer = Me.ButtonPickColor.BackColor.R
        Dim Green As Integer = Me.ButtonPickColor.BackColor.G
        Dim Blue As Integer = Me.ButtonPickColor.BackColor.B

        EnterData.GetDataLog("CONSTANT_COLOR", Constant, SearchType)
        EnterData.GetDataInteger("COLOR_RED", Red, SearchType)
        EnterData.GetDataInteger("COLOR_GREEN", Green, SearchType)
        EnterData.GetDataInteger("COLOR_BLUE", Blue, SearchType)
        EnterData.GetDataReal("MIN_VALUE", Me.MinValue.Value, SearchType)
        EnterData.GetDataReal("MAX_VALUE", Me.MaxValue.Value, SearchType)

        Me.RadioConstant.Checked = Constant
        ' Both radio buttons are set explicitly so that exactly one mode is on.
        Me.RadioScale.Checked = Not Constant
        Me.ButtonPickColor.BackColor = Drawing.Color.FromArgb(Red, Green, Blue)
    End Sub

    Private Sub ButtonPickColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPickColor.Click
        Me.ColorDialog1.Color = Me.ButtonPickColor.BackColor
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            Me.ButtonPickColor.BackColor = Me.ColorDialog1.Color
        End If
    End Sub

End Class
