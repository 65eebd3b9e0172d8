''' <summary>
''' Base of every layer window: the layer's file, its limits and its colour settings. The derived
''' windows keep their own settings through EventSaveSettings and EventLoadSettings; the colour
''' settings follow them in their own block.
''' </summary>
Public Class DataItems

    Public LimitsValid As Boolean
    Public myLimits As RectangleF

    Public Event EventSaveSettings(ByVal OutData As Mohid_Base.OutData)
    Public Event EventLoadSettings(ByVal EnterData As Mohid_Base.EnterData)
    Public Event EventUpdateColors()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal FileName As String)
        Me.New()
        Me.txtFileName.Text = FileName
    End Sub

    Public Sub FillLimitsText()
        Me.txtXMin.Text = Me.myLimits.Left.ToString
        Me.txtXMax.Text = Me.myLimits.Right.ToString
        Me.txtYMin.Text = Me.myLimits.Top.ToString
        Me.txtYMax.Text = Me.myLimits.Bottom.ToString
    End Sub

    Public Sub SaveSettings(ByVal OutData As Mohid_Base.OutData)
        RaiseEvent EventSaveSettings(OutData)
        OutData.WriteDataLine("<<begin_color_settings>>")
        Me.DlgColorScale.WriteColorSettings(OutData)
        OutData.WriteDataLine("<<end_color_settings>>")
    End Sub

    Public Sub LoadSettings(ByVal EnterData As Mohid_Base.EnterData)
        Dim Found As Boolean
        RaiseEvent EventLoadSettings(EnterData)
        EnterData.ExtractBlockFromBlockFromBlock("<<begin_color_settings>>", "<<end_color_settings>>", Found)
        If Found Then
            Me.DlgColorScale.ReadColorSettings(EnterData, 4)
        End If
    End Sub

    ''' <summary>
    ''' The layer's colours follow DlgColorScale again, as after its OK.
    ''' </summary>
    Public Sub ApplyColorScale()
        RaiseEvent EventUpdateColors()
    End Sub

    Private Sub DlgColorScaleIndicator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DlgColorScaleIndicator.Click
        If Me.DlgColorScale.ShowDialog() = DialogResult.OK Then
            Me.ApplyColorScale()
        End If
    End Sub

End Class
