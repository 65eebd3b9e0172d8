''' <summary>
''' Edits the settings for an ECMWF conversion: an original ECMWF file, an ECMWF grid file, an
''' output HDF5 file and a choice between two semester options. SaveData writes them as one keyword
''' block through Mohid_Base.OutData. ReadData reads the same keywords back through
''' Mohid_Base.EnterData and sets the semester choice from the stored field count. SaveData and
''' CheckOptions stop at the first unset path.
''' </summary>
Public Class EuropeanCenter

    Public Sub SaveData(ByVal File As Mohid_Base.OutData)

        ' The checks stop at the first missing path, so only one message shows and nothing is
        ' written.
        If ECMWFOriginal.File = Nothing Then
            MsgBox("Please define original ECMWF file.", , "Missing file")
            Exit Sub
        End If

        If ECMWFGrid.File = Nothing Then
            MsgBox("Please define name of ECMWF grid file.", , "Missing file")
            Exit Sub
        End If

        If ECMWFOutput.File = Nothing Then
            MsgBox("Please define output HDF5 file.", , "Missing file")
            Exit Sub
        End If

        ' The blank lines and begin and end markers wrap the keywords in one block.
        With File
            .WriteBlankLine()
            .WriteDataLine("<begin_file>")
            .WriteDataLine("ACTION ", "CONVERT EU CENTER FORMAT")
            .WriteDataLine("FILENAME ", ECMWFOriginal.File)
            .WriteDataLine("EUCENTER_GRID_FILENAME ", ECMWFGrid.File)
            .WriteDataLine("OUTPUTFILENAME ", ECMWFOutput.File)
            ' The semester choice is stored only as this count: 1281 for FirstSemester and 1274
            ' otherwise.
            If FirstSemester.Checked = True Then .WriteDataLine("NUMBER_OF_FIELDS ", "1281") Else .WriteDataLine("NUMBER_OF_FIELDS ", "1274")
            .WriteDataLine("<end_file>")
            .WriteBlankLine()
        End With

    End Sub

    Public Sub ReadData(ByVal File As Mohid_Base.EnterData)

        Dim NumberOfFields As Integer

        With File
            .GetDataStr("FILENAME", ECMWFOriginal.File)
            .GetDataStr("EUCENTER_GRID_FILENAME", ECMWFGrid.File)
            .GetDataStr("OUTPUTFILENAME", ECMWFOutput.File)
            .GetDataInteger("NUMBER_OF_FIELDS", NumberOfFields)
        End With

        ' Only 1281 selects FirstSemester, and every other value, including 1274, selects
        ' SecondSemester.
        Select Case NumberOfFields
            Case 1281
                FirstSemester.Checked = True 'There were 13 fictives waves to extract (maybe this is already wrong because the real number should be 255+5)
            Case Else
                SecondSemester.Checked = True 'There were only 6 fictives waves to extract (maybe this is already wrong because the real number should be 255)
        End Select

    End Sub

    Private Sub CheckOptions()

        If ECMWFOriginal.File = Nothing Then
            MsgBox("Please define original ECMWF file.", , "Missing file")
            ' Setting the form's DialogResult to Cancel marks the OK click as cancelled.
            DialogResult = DialogResult.Cancel
            Exit Sub
        End If

        If ECMWFGrid.File = Nothing Then
            MsgBox("Please define name of ECMWF grid file.", , "Missing file")
            DialogResult = DialogResult.Cancel
            Exit Sub
        End If

        If ECMWFOutput.File = Nothing Then
            MsgBox("Please define output HDF5 file.", , "Missing file")
            DialogResult = DialogResult.Cancel
            Exit Sub
        End If

    End Sub
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' All validation for the OK button happens in CheckOptions.
        Call CheckOptions()

    End Sub

End Class
