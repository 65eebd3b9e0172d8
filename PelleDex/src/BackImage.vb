Imports Mohid_Base

''' <summary>
''' Background image layer (.img): IMAGE_FILE (a relative path is taken from the .img's folder)
''' placed between LOWER_LEFT x y and UPPER_RIGHT x y.
''' </summary>
Public Class BackImage
    Inherits DataItems

    Private myImageFile As String

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Dim ImageFile As New EnterData(FileName)
            Dim LowerLeft As String = Nothing
            Dim UpperRight As String = Nothing
            Dim FoundImage, FoundLowerLeft, FoundUpperRight As Integer
            Dim Values() As String

            ImageFile.GetDataStr("IMAGE_FILE", Me.myImageFile, 1, FoundImage)
            ImageFile.GetDataStr("LOWER_LEFT", LowerLeft, 1, FoundLowerLeft)
            ImageFile.GetDataStr("UPPER_RIGHT", UpperRight, 1, FoundUpperRight)
            If FoundImage = 1 Then Me.myImageFile = IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(FileName)), Me.myImageFile.Trim)
            Success = FoundImage = 1 And FoundLowerLeft = 1 And FoundUpperRight = 1 AndAlso IO.File.Exists(Me.myImageFile)
            If Not Success Then
                MsgBox(FileName & " is not a background image file.", MsgBoxStyle.Exclamation, "Background Image")
                Exit Sub
            End If

            Me.PictureBox1.Image = New Bitmap(Me.myImageFile)
            Values = (LowerLeft & " " & UpperRight).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            Me.myLimits = RectangleF.FromLTRB(Val(Values(0)), Val(Values(1)), Val(Values(2)), Val(Values(3)))
            Me.LimitsValid = True
            Me.FillLimitsText()
            Me.LabelImage.Text = Me.myImageFile & vbCrLf & Me.PictureBox1.Image.Width & " x " & Me.PictureBox1.Image.Height & " pixels"
        End If
    End Sub

    ''' <summary>
    ''' Writes the image's full path and corners to NewFile or (NewFile Nothing) to the layer's own
    ''' file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Background Image") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If
        NewFile.WriteDataLine("IMAGE_FILE", Me.myImageFile)
        NewFile.WriteDataLine("LOWER_LEFT", Str(Me.myLimits.Left) & " " & Str(Me.myLimits.Top))
        NewFile.WriteDataLine("UPPER_RIGHT", Str(Me.myLimits.Right) & " " & Str(Me.myLimits.Bottom))
        NewFile.Finish()
    End Sub

End Class
