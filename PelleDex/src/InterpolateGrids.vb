' Gathers the settings for a grid interpolation action and moves them to and from a keyword-based
' data file. SaveData writes one begin/end block holding four file names, an interpolation code
' and the start and end times. ReadData reads the same keywords back into the form controls, so
' the keywords and the code mapping must stay in step in both methods.
Partial Public Class InterpolateGrids

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public StartDate As Date, EndDate As Date
    ''' <summary>
    ''' Each file field is checked in turn, and the first missing one shows a message and returns
    ''' before anything is written, so no partial block is written. In Visual Basic, comparing a
    ''' string to Nothing with = is also true when the string is empty, so blank fields count as
    ''' missing.
    ''' </summary>
    Sub SaveData(ByVal File As Mohid_Base.OutData)

        If (Father.File = Nothing) Then

            MsgBox("Please define father file containing original information.", , "Missing file")

            Exit Sub

        ElseIf (FatherGrid.File = Nothing) Then

            MsgBox("Please define father grid file.", , "Missing file")

            Exit Sub

        ElseIf (SonOutput.File = Nothing) Then

            MsgBox("Please define output HDF5 file.", , "Missing file")

            Exit Sub

        ElseIf (SonGrid.File = Nothing) Then

            MsgBox("Please define son grid file.", , "Missing file")

            Exit Sub

        End If

        File.WriteBlankLine()
        File.WriteDataLine("<begin_file>")
        File.WriteDataLine("ACTION ", "INTERPOLATE GRIDS")
        File.WriteDataLine("FATHER_FILENAME ", Father.File)
        File.WriteDataLine("FATHER_GRID_FILENAME ", FatherGrid.File)
        File.WriteDataLine("OUTPUTFILENAME ", SonOutput.File)
        File.WriteDataLine("NEW_GRID_FILENAME ", SonGrid.File)

        ' Bilinear writes 1, Spline2D writes 2, and any other state writes 3.
        If Bilinear.Checked = True Then
            File.WriteDataLine("TYPE_OF_INTERPOLATION ", "1")
        ElseIf Spline2D.Checked = True Then
            File.WriteDataLine("TYPE_OF_INTERPOLATION ", "2")
        Else
            File.WriteDataLine("TYPE_OF_INTERPOLATION ", "3")
        End If

        File.WriteDataLine("START ", Start.Value)
        File.WriteDataLine("END ", Finish.Value)

        File.WriteDataLine("<end_file>")
        File.WriteBlankLine()

    End Sub

    Sub ReadData(ByVal File As Mohid_Base.EnterData)

        Dim TypeOfInterpolation As Integer

        File.GetDataStr("FATHER_FILENAME", Father.File)
        File.GetDataStr("FATHER_GRID_FILENAME", FatherGrid.File)
        File.GetDataStr("OUTPUTFILENAME", SonOutput.File)
        File.GetDataStr("NEW_GRID_FILENAME", SonGrid.File)
        File.GetDataStr("TYPE_OF_INTERPOLATION", TypeOfInterpolation)

        ' Codes 1 and 2 select their matching options, and any other value selects Triangulation,
        ' which mirrors the codes SaveData writes.
        If TypeOfInterpolation = 1 Then
            Bilinear.Checked = True
        ElseIf TypeOfInterpolation = 2 Then
            Spline2D.Checked = True
        Else
            Triangulation.Checked = True
        End If
        File.GetDataTime("START", Start.Value)
        File.GetDataTime("END", Finish.Value)

    End Sub

End Class
