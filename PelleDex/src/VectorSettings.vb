''' <summary>
''' Keeps a ColorScale instance as its colour settings, preset in the constructor to the constant
''' option with a black pick button, and shows it through ShowDialog from ButtonColor. CutMaximum is
''' enabled only while CheckLimitMax is checked.
''' </summary>
Public Class VectorSettings


    Public ColorSettings As New ColorScale
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        ColorSettings.RadioConstant.Checked = True

        ColorSettings.ButtonPickColor.BackColor = Color.Black
    End Sub


    Private Sub CheckLimitMax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLimitMax.CheckedChanged

        If CheckLimitMax.Checked = True Then
            CutMaximum.Enabled = True
        Else
            CutMaximum.Enabled = False
        End If


    End Sub

    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click

        ColorSettings.ShowDialog()

    End Sub
End Class
