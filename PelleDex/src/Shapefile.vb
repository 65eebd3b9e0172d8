Imports Geotools
Imports Geotools.IO
Imports Geotools.Rendering
Imports Geotools.Projections
Imports Geotools.Geometries
Imports System.ComponentModel

Partial Public Class Shapefile

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent, which sets both the label text and the form caption
        ' appended here.
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        'Add any initialization after the InitializeComponent() call

        AddHandler ComboColorBase.SelectedIndexChanged, AddressOf ComboColorBase_SelectedIndexChanged
        AddHandler btnExportLine.Click, AddressOf btnExport_Click
    End Sub

    ''' <summary>
    ''' Reads the shapefile with its attribute table (shown in DataGrid1); the numeric columns fill
    ''' ComboColorBase, the first of them colours the shapes. A file that is not a shapefile shows a
    ''' message and leaves Success False.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)

        Me.New()
        Me.txtFileName.Text = FileName
        Success = False

        If LoadFile Then
            Try
                myGeometry = Geotools.IO.Shapefile.ReadAll(FileName, ShpHeader, DataTable)
            Catch ex As Exception
                MsgBox("The file " & FileName & " could not be read as a shapefile.", MsgBoxStyle.Exclamation, "Shapefile")
                Exit Sub
            End Try

            Me.DataSet.Tables.Add(Me.DataTable)
            Me.DataGrid1.SetDataBinding(Me.DataSet, Me.DataTable.TableName)

            myLimits = New RectangleF(ShpHeader.Bounds.MinX, ShpHeader.Bounds.MinY, _
                ShpHeader.Bounds.MaxX - ShpHeader.Bounds.MinX, ShpHeader.Bounds.MaxY - ShpHeader.Bounds.MinY)
            LimitsValid = True
            Me.FillLimitsText()

            ' Only lines and polygons can be exported.
            Me.btnExportLine.Enabled = myGeometry.Count > 0 AndAlso Not TypeOf myGeometry(0) Is Geotools.Geometries.Point

            Dim Column As DataColumn
            For Each Column In Me.DataTable.Columns
                If Column.DataType Is GetType(Double) Then ComboColorBase.Items.Add(Column.ColumnName)
            Next
            If ComboColorBase.Items.Count > 0 Then ComboColorBase.SelectedIndex = 0
        End If

        Success = True

    End Sub

    Public ShpHeader As ShapefileHeader
    Private myGeometry As GeometryCollection
    Public DataTable As DataTable
    Private DataSet As New DataSet
    Private myColor() As OpenGLColor
#Region " Get "


    Public ReadOnly Property Geometry() As GeometryCollection
        Get
            Return myGeometry
        End Get
    End Property


    Public ReadOnly Property OpenGLColor() As OpenGLColor()
        Get
            Return myColor
        End Get
    End Property
#End Region

    Private Sub Shapefile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Refreshes the render matrices only when the dialog closes with OK, so cancelling leaves
        ' the rendered view unchanged.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then

            Call UpDateRenderMatrixes()

        End If
    End Sub
    ''' <summary>
    ''' Colour changes refresh the view at once, without waiting for OK.
    ''' </summary>
    Private Sub UpdateColors() Handles Me.EventUpdateColors

        Call UpDateRenderMatrixes()
    End Sub

    ''' <summary>
    ''' One colour a geometry: the value of its row in the ComboColorBase column through the colour
    ''' scale. With no numeric column there is nothing to colour by.
    ''' </summary>
    Private Sub UpDateRenderMatrixes()

        If Me.ComboColorBase.SelectedIndex < 0 Then Exit Sub

        Dim i As Integer
        ReDim myColor(0 To myGeometry.Count - 1)
        For i = 0 To myGeometry.Count - 1
            myColor(i) = DlgColorScale.GetColor(CSng(DataTable.Rows(i).Item(Me.ComboColorBase.Text)))
        Next

    End Sub

    ''' <summary>
    ''' A new colour column puts its minimum and maximum into the colour scale.
    ''' </summary>
    Private Sub ComboColorBase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Column As String = "[" & Me.ComboColorBase.Text & "]"
        DlgColorScale.MinValue.Value = CSng(DataTable.Compute("Min(" & Column & ")", ""))
        DlgColorScale.MaxValue.Value = CSng(DataTable.Compute("Max(" & Column & ")", ""))
        Call UpDateRenderMatrixes()

    End Sub

    ''' <summary>
    ''' Writes every line (or polygon outline) of the shapes as a line file (.lin) or a polygon file
    ''' (.xy), as the type picked in the dialog.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.SaveFileExportLines.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim BeginBlock As String = "<begin_line>"
        Dim EndBlock As String = "<end_line>"
        If Me.SaveFileExportLines.FilterIndex = 2 Then
            BeginBlock = "<beginpolygon>"
            EndBlock = "<endpolygon>"
        End If

        Dim Stream As New Mohid_Base.OutData(Me.SaveFileExportLines.FileName)
        Dim Part As Geometry
        Dim Point As Coordinate
        Dim i, k As Integer
        For i = 0 To myGeometry.Count - 1
            For k = 0 To myGeometry(i).NumGeometries - 1
                Part = myGeometry(i).GetGeometryN(k)
                If TypeOf Part Is Polygon Then Part = CType(Part, Polygon).ExteriorRing
                Stream.WriteDataLine(BeginBlock)
                For Each Point In Part.Coordinates
                    Stream.WriteDataLine(Point.X.ToString(Globalization.CultureInfo.InvariantCulture) & " " & _
                        Point.Y.ToString(Globalization.CultureInfo.InvariantCulture))
                Next
                Stream.WriteDataLine(EndBlock)
            Next
        Next
        Stream.Finish()

    End Sub

End Class
