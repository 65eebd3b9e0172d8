''' <summary>
''' A label, a path box and a browse button. Browse asks with a save dialog when NewFile (offering
''' NewFileDefaultName), else with an open dialog; both use FileFilter.
''' </summary>
Public Class ReadFile

    Public Property File() As String
        Get
            Return Me.TextFile.Text
        End Get
        Set(ByVal Value As String)
            Me.TextFile.Text = Value
        End Set
    End Property

    Public Property FileID() As String
        Get
            Return Me.LabelFile.Text
        End Get
        Set(ByVal Value As String)
            Me.LabelFile.Text = Value
        End Set
    End Property

    Public Property FileFilter() As String

    Public Property NewFile() As Boolean

    Public Property NewFileDefaultName() As String

    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        Dim Dialog As FileDialog
        If Me.NewFile Then
            Dialog = New SaveFileDialog
            Dialog.FileName = Me.NewFileDefaultName
        Else
            Dialog = New OpenFileDialog
        End If
        Dialog.Filter = Me.FileFilter
        Dialog.Title = Me.FileID
        If Dialog.ShowDialog() = DialogResult.OK Then
            Me.File = Dialog.FileName
        End If
        Dialog.Dispose()
    End Sub

End Class
