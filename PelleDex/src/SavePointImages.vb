Partial Public Class SavePointImages

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Zero or several checked collections both land here; None keeps the modal dialog open.
        If chkListXYZ.CheckedItems.Count <> 1 Then
            MsgBox("Please select one XYZ collection", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Information")
            DialogResult = DialogResult.None
            Exit Sub
        End If


    End Sub
End Class
