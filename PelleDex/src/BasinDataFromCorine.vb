' Builds grid data files for overland Manning coefficients and imperviousness from land-cover
' codes stored in a shapefile's attribute column. A run first reads the input file into two lists
' of code/value pairs. Then, for each checked output, it creates a new grid filled with a default
' value and writes each pair's value into the polygons whose code matches. The shapefile and
' column selection handlers fill the code column combo and a table of that column's distinct
' codes. Both lists are cleared and reread on every run.
Imports Mohid_Base

Partial Public Class BasinDataFromCorine
    Inherits GISBaseForm
    ''' <summary>
    ''' Holds boxed CorinePair structures, filled by ReadInputFile and consumed by
    ''' ProcessOneGridData.
    ''' </summary>
    Dim ManningValues As New ArrayList
    Dim ImperiousnessValues As New ArrayList

    ''' <summary>
    ''' One land-cover code and the value assigned to it. The same structure is used for both the
    ''' Manning and imperviousness lists.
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

        ' Exactly one grid is required because ProcessOneGridData uses only SelectedItems(0) of
        ' the grid list.
        If Me.chkListGrids.SelectedIndices.Count <> 1 Then
            MsgBox("Please Select a Grid", MsgBoxStyle.Information, "Information")

            Exit Sub
        End If

        ReadInputFile()
        ' ReadInputFile has already shown a message for a missing path, so the run simply stops
        ' here.
        If ReadFileGeral.File.Length = 0 Then Exit Sub

        If chkOverLand.Checked Then
            LabelProgress.Text = "Processing Overland Mannings"

            LabelProgress.Refresh()

            ' Lets the label repaint before the long polygon loop blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            ProcessOneGridData(OutputFileManning, ValDefaultManning.Value, ManningValues)

        End If

        If chkImper.Checked Then
            LabelProgress.Text = "Processing Imperviousness"

            LabelProgress.Refresh()

            System.Windows.Forms.Application.DoEvents()

            ProcessOneGridData(OutputFileImper, ValDefaultImper.Value, ImperiousnessValues)
        End If

        LabelProgress.Text = "Done!"

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub ReadInputFile()

        ' Both lists are cleared first so that changes to the input file between runs do not
        ' accumulate duplicate pairs.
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

            ' One structure variable is reused for every block: the code is read once, and Value
            ' is overwritten by each of the two reads.
            MyEnterData.GetDataInteger("CODE", CorinePair.Code, 2)

            MyEnterData.GetDataReal("MANNING_N", CorinePair.Value, 2, iFlag)

            If iFlag = 1 Then
                ' Adding a structure stores a boxed copy, so overwriting Value for imperviousness
                ' does not change the entry already stored here.
                ManningValues.Add(CorinePair)
            End If

            MyEnterData.GetDataReal("IMPERVIOUSNESS", CorinePair.Value, 2, iFlag)

            ' A pair is stored only when the read reports a flag of 1, so one block can end up in
            ' both lists, one list or neither.
            If iFlag = 1 Then
                ImperiousnessValues.Add(CorinePair)
            End If

            MyEnterData.ExtractBlockFromBuffer("<BeginCorineCode>", "<EndCorineCode>", BlockFound)

        End While

    End Sub
    ''' <summary>
    ''' The code column combo gets the columns of the selected shapefile.
    ''' </summary>
    Private Sub chkListShapes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ShapeToGridData.FillShapeColumns(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumns)
    End Sub

    ''' <summary>
    ''' DataTable1 gets one row a distinct code of the chosen column.
    ''' </summary>
    Private Sub ComboBoxShapeColumns_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ShapeToGridData.FillShapeValues(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumns, Me.DataTable1)
    End Sub

    ''' <summary>
    ''' Writes grid data over the selected grid: DefaultValue everywhere, then in each polygon the
    ''' value of the CorinePair whose code is the polygon's code (codes not in Values keep the default).
    ''' </summary>
    Private Sub ProcessOneGridData(ByVal OutputFile As ReadFile, ByVal DefaultValue As Single, ByVal Values As ArrayList)

        ' This check is repeated for each output, so a missing shapefile shows the message once
        ' per checked option.
        If Me.chkListShapes.SelectedItems.Count <> 1 Then
            MsgBox("Please Select a Shapefile", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        Dim myDisplay As OneDisplay = Me.Owner
        Dim myShapes As Shapefile = myDisplay(Me.chkListShapes.SelectedItems(0))
        ' Every cell of the new grid starts at DefaultValue, so codes with no matching pair keep
        ' it.
        Dim NewGridData As New Bathymetry(CType(myDisplay(Me.chkListGrids.SelectedItems(0)), Grid), DefaultValue)
        Dim CenterX(,), CenterY(,) As Single
        Dim Pair As CorinePair
        Dim i, k As Integer

        ' Cell centers are computed once and reused for every polygon part.
        ShapeToGridData.CellCenters(NewGridData, CenterX, CenterY)

        Me.ProgressBar1.Maximum = myShapes.Geometry.Count
        For i = 0 To myShapes.Geometry.Count - 1
            For Each Pair In Values
                ' Attribute row i is assumed to describe geometry i. The column text must convert
                ' to an integer.
                If Pair.Code = CInt(myShapes.DataTable.Rows(i).Item(Me.ComboBoxShapeColumns.Text)) Then
                    ' Multi-part geometries are filled one part at a time.
                    For k = 0 To myShapes.Geometry(i).NumGeometries - 1
                        ShapeToGridData.FindGridPointsInPolygon(myShapes.Geometry(i).GetGeometryN(k), CenterX, CenterY, NewGridData, Pair.Value)
                    Next
                End If
            Next
            Me.ProgressBar1.Value = i + 1
        Next

        ' The file is written once, after all polygons are processed.
        NewGridData.SaveData(False, New OutData(OutputFile.File))

    End Sub

    Private Sub chkOverLand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverLand.CheckedChanged
        ' Unchecking the option disables its output path and default value.
        OutputFileManning.Enabled = chkOverLand.Checked

        ValDefaultManning.Enabled = chkOverLand.Checked
    End Sub
    Private Sub chkImper_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImper.CheckedChanged
        OutputFileImper.Enabled = chkImper.Checked

        ValDefaultImper.Enabled = chkImper.Checked

    End Sub

End Class
