Public Class GISBaseForm

    ''' <summary>
    ''' The link covers all 19 characters of the label text; update the length if the text changes.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.LinkLabel1.Links.Add(0, 19, "www.userhub.example")

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the stored address through the desktop's opener.
        System.Diagnostics.Process.Start("xdg-open", e.Link.LinkData.ToString)
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub
End Class
