Imports Mohid_Base

Partial Public Class BasinDataFromCorine
    Inherits GISBaseForm
    Dim ManningValues As New ArrayList
    Dim ImperiousnessValues As New ArrayList

    ''' <summary>
    ''' One lookup entry: a land-cover code and the value read for it. As a Structure it is copied
    ''' when added to an ArrayList.
    ''' </summary>
    Structure CorinePair
        Dim Code As Integer
        Dim Value As Single
    End Structure

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        GISBaseLabel1.Text = GISBaseLabel1.Text & " - Tools - " & Me.Text
        AddHandler chkListShapes.SelectedIndexChanged, AddressOf chkListShapes_SelectedIndexChanged
        AddHandler ComboBoxShapeColumns.SelectedIndexChanged, AddressOf ComboBoxShapeColumns_SelectedIndexChanged
    End Sub

    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click

        ' MultiSelect is off, so this rejects a run with no grid selected.
        If Me.chkListGrids.SelectedIndices.Count <> 1 Then
            MsgBox("Please Select a Grid", 64, "Information")

            Exit Sub
        End If

        ReadInputFile()

        If chkOverLand.Checked Then
            LabelProgress.Text = "Processing Overland Mannings"

            LabelProgress.Refresh()

            ' Lets the status text show before the long grid write blocks the form.
            System.Windows.Forms.Application.DoEvents()

            ProcessOneGridData_2(OutputFileManning, ValDefaultManning.Value, ManningValues)

        End If

        If chkImper.Checked Then
            LabelProgress.Text = "Processing Imperviousness"

            LabelProgress.Refresh()

            System.Windows.Forms.Application.DoEvents()

            ProcessOneGridData_2(OutputFileImper, ValDefaultImper.Value, ImperiousnessValues)
        End If

        LabelProgress.Text = "Done!"

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub ReadInputFile()

        ' Cleared first so repeated runs do not keep entries from an earlier read.
        ManningValues.Clear()

        ImperiousnessValues.Clear()

        Dim MyEnterData As EnterData
        Dim CorinePair As CorinePair
        Dim BlockFound As Boolean, iFlag As Integer

        If ReadFileGeral.File.Length = 0 Then
            MsgBox("Input file is missing", MsgBoxStyle.Information, "Information")

            Exit Sub
        End If

        MyEnterData = New EnterData(ReadFileGeral.File)

        MyEnterData.ExtractBlockFromBuffer("<BeginCorineCode>", "<EndCorineCode>", BlockFound)

        While BlockFound

            MyEnterData.GetDataInteger("CODE", CorinePair.Code, 2)

            MyEnterData.GetDataReal("MANNING_N", CorinePair.Value, 2, iFlag)

            ' Only codes whose value was read are added. Other codes are absent from the list and
            ' get the default value.
            If iFlag = 1 Then
                ManningValues.Add(CorinePair)
            End If

            ' The Manning pair was already copied into its list, so overwriting Value here does
            ' not change it.
            MyEnterData.GetDataReal("IMPERVIOUSNESS", CorinePair.Value, 2, iFlag)

            If iFlag = 1 Then
                ImperiousnessValues.Add(CorinePair)
            End If

            MyEnterData.ExtractBlockFromBuffer("<BeginCorineCode>", "<EndCorineCode>", BlockFound)

        End While

    End Sub
    Private Sub chkOverLand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverLand.CheckedChanged
        OutputFileManning.Enabled = chkOverLand.Checked

        ValDefaultManning.Enabled = chkOverLand.Checked
    End Sub
    Private Sub chkImper_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImper.CheckedChanged
        OutputFileImper.Enabled = chkImper.Checked

        ValDefaultImper.Enabled = chkImper.Checked

    End Sub

End Class
