Imports System.Windows.Forms.ListView

Public Class ShapeToXYZ

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - Tools - " & Me.Text

        ' The handlers are wired here; also giving them a Handles clause would run them twice.
        AddHandler btnRun.Click, AddressOf btnRun_Click
        AddHandler chkListShapes.SelectedIndexChanged, AddressOf chkListShapes_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Both column combos get the columns of the selected shapefile.
    ''' </summary>
    Private Sub chkListShapes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ShapeToGridData.FillShapeColumns(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumns)
        ShapeToGridData.FillShapeColumns(Me.Owner, Me.chkListShapes, Me.ComboBoxShapeColumnsText)
    End Sub

    ''' <summary>
    ''' Writes one point a shape (a point itself, the centroid of a line or polygon) with Z from the
    ''' Z column and the name from the text column.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.chkListShapes.SelectedItems.Count <> 1 Then
            MsgBox("Please Select a Shapefile", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        If Me.OutputFile.File = Nothing Then
            MsgBox("Please define the output file.", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        Dim myShapes As Shapefile = CType(Me.Owner, OneDisplay).Item(Me.chkListShapes.SelectedItems(0))
        Dim Stream As New Mohid_Base.OutData(Me.OutputFile.File)
        Dim Invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim Position As Geotools.Geometries.Coordinate
        Dim Row As DataRow
        Dim i As Integer

        Stream.WriteDataLine("<begin_xyz>")
        For i = 0 To myShapes.Geometry.Count - 1
            Position = myShapes.Geometry(i).Centroid.Coordinates(0)
            Row = myShapes.DataTable.Rows(i)
            Stream.WriteDataLine(Position.X.ToString(Invariant) & " " & Position.Y.ToString(Invariant) & " " & _
                CSng(Row(Me.ComboBoxShapeColumns.Text)).ToString(Invariant) & " " & Row(Me.ComboBoxShapeColumnsText.Text).ToString)
        Next
        Stream.WriteDataLine("<end_xyz>")
        Stream.Finish()

        Me.LabelProgress.Text = "Done!"

    End Sub

End Class
