' Settings form for contour lines that owns a ColorScale dialog, opened modally from the color
' button; once the maximum or minimum input passes validation, its value is copied into the
' dialog's matching MaxValue or MinValue control, so the scale's range follows this form.
Partial Public Class ContourLineSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Created once with the form, so each click reopens the same ColorScale instance.
    ''' </summary>
    Public ColorSettings As New ColorScale()

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        ColorSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Validated fires only after validation succeeds, so a rejected entry never reaches the scale.
    ''' </summary>
    Private Sub ValMaximum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValMaximum.Validated
        ColorSettings.MaxValue.Value = ValMaximum.Value
    End Sub

    Private Sub ValMinimum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValMinimum.Validated
        ColorSettings.MinValue.Value = ValMinimum.Value
    End Sub
End Class
