Imports Mohid_Base

''' <summary>
''' Grid layer (.grd): a regular grid (YY and XX distances from ORIGIN, turned by GRID_ANGLE) or a
''' curvilinear one (CornersXY). Cells are 0-based in Mapping and Convert_IJ_to_XY, ConnectionX/Y
''' hold the corners 0..IUB, 0..JUB in map coordinates. Bathymetry reads its grid through ReadGrid.
''' </summary>
Public Class Grid
    Inherits DataItems

    Public Enum CoordTypes
        Geographic = 1
        UTM = 2
    End Enum

    Public ILB, IUB, JLB, JUB As Integer
    Public XX(), YY() As Single
    Public OriginX, OriginY, Angle As Single
    Public CoordType As CoordTypes
    Public Latitude, Longitude As Single
    Public Zone As Integer
    Public IsCurvilinear As Boolean
    Public ConnectionX(,), ConnectionY(,) As Single

    ''' <summary>
    ''' RefineGrid writes this value in the corners of unmapped cells.
    ''' </summary>
    Public Const FillValue As Single = -9.9E+15F

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Success = Me.ReadGrid(New EnterData(FileName))
            If Not Success Then
                MsgBox(FileName & " is not a grid file.", MsgBoxStyle.Exclamation, "Grid")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the grid keys and the YY/XX or CornersXY blocks, works out the corners and limits and
    ''' shows them. False when the file holds no grid.
    ''' </summary>
    Friend Function ReadGrid(ByVal GridFile As EnterData) As Boolean
        Dim Text As String = Nothing
        Dim Found As Integer
        Dim BlockFound As Boolean
        Dim Values() As String
        Dim i, j As Integer

        GridFile.GetDataStr("ILB_IUB", Text, 1, Found)
        If Found = 0 Then Return False
        Values = Text.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
        Me.ILB = Val(Values(0)) : Me.IUB = Val(Values(1))
        GridFile.GetDataStr("JLB_JUB", Text, 1, Found)
        If Found = 0 Then Return False
        Values = Text.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
        Me.JLB = Val(Values(0)) : Me.JUB = Val(Values(1))

        GridFile.GetDataStr("ORIGIN", Text, 1, Found)
        If Found = 1 Then
            Values = Text.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            Me.OriginX = Val(Values(0)) : Me.OriginY = Val(Values(1))
        End If
        GridFile.GetDataReal("GRID_ANGLE", Me.Angle)
        ' A number or the name of the coordinate type
        GridFile.GetDataStr("COORD_TIP", Text, 1, Found)
        If Found = 1 Then Me.CoordType = [Enum].Parse(GetType(CoordTypes), Text.Trim)
        GridFile.GetDataReal("LATITUDE", Me.Latitude)
        GridFile.GetDataReal("LONGITUDE", Me.Longitude)
        GridFile.GetDataInteger("ZONE", Me.Zone)

        ReDim Me.ConnectionX(Me.IUB - Me.ILB + 1, Me.JUB - Me.JLB + 1)
        ReDim Me.ConnectionY(Me.IUB - Me.ILB + 1, Me.JUB - Me.JLB + 1)

        ' A grid without a YY block is curvilinear
        GridFile.ExtractBlockFromBuffer("<BeginYY>", "<EndYY>", BlockFound)
        Me.IsCurvilinear = Not BlockFound
        If Me.IsCurvilinear Then
            GridFile.ExtractBlockFromBuffer("<CornersXY>", "<\CornersXY>", BlockFound)
            If Not BlockFound Then Return False
            ' x y a line, i outer, j inner
            Values = String.Join(" ", GridFile.BlockLines(2)).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            For i = 0 To Me.IUB - Me.ILB + 1
                For j = 0 To Me.JUB - Me.JLB + 1
                    Me.ConnectionX(i, j) = Val(Values(2 * (i * (Me.JUB - Me.JLB + 2) + j)))
                    Me.ConnectionY(i, j) = Val(Values(2 * (i * (Me.JUB - Me.JLB + 2) + j) + 1))
                Next
            Next
        Else
            Values = String.Join(" ", GridFile.BlockLines(2)).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            ReDim Me.YY(Me.IUB - Me.ILB + 1)
            For i = 0 To Me.IUB - Me.ILB + 1
                Me.YY(i) = Val(Values(i))
            Next
            GridFile.ExtractBlockFromBuffer("<BeginXX>", "<EndXX>", BlockFound)
            If Not BlockFound Then Return False
            Values = String.Join(" ", GridFile.BlockLines(2)).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            ReDim Me.XX(Me.JUB - Me.JLB + 1)
            For j = 0 To Me.JUB - Me.JLB + 1
                Me.XX(j) = Val(Values(j))
            Next
            Dim Corner As PointF
            For i = 0 To Me.IUB - Me.ILB + 1
                For j = 0 To Me.JUB - Me.JLB + 1
                    Corner = New PointF(Me.XX(j), Me.YY(i))
                    GlobalFunctions.RotateAndTranslatePoint(Me.OriginX, Me.OriginY, Me.Angle, Corner)
                    Me.ConnectionX(i, j) = Corner.X
                    Me.ConnectionY(i, j) = Corner.Y
                Next
            Next
        End If

        Dim MinX, MinY As Single
        Dim MaxX, MaxY As Single
        MinX = Single.MaxValue : MinY = Single.MaxValue
        MaxX = Single.MinValue : MaxY = Single.MinValue
        For i = 0 To Me.IUB - Me.ILB + 1
            For j = 0 To Me.JUB - Me.JLB + 1
                If Me.Mapping(i, j) Then
                    MinX = Math.Min(MinX, Me.ConnectionX(i, j)) : MaxX = Math.Max(MaxX, Me.ConnectionX(i, j))
                    MinY = Math.Min(MinY, Me.ConnectionY(i, j)) : MaxY = Math.Max(MaxY, Me.ConnectionY(i, j))
                End If
            Next
        Next
        Me.myLimits = New RectangleF(MinX, MinY, MaxX - MinX, MaxY - MinY)
        Me.LimitsValid = True
        Me.FillLimitsText()

        Me.LabelGrid.Text = IIf(Me.IsCurvilinear, "Curvilinear grid", "Regular grid") & vbCrLf & _
                            "Cells (I x J): " & (Me.IUB - Me.ILB + 1) & " x " & (Me.JUB - Me.JLB + 1) & vbCrLf & _
                            "Origin: " & Me.OriginX & "  " & Me.OriginY & vbCrLf & _
                            "Angle: " & Me.Angle & vbCrLf & _
                            "Coordinates: " & Me.CoordType.ToString
        Return True
    End Function

    ''' <summary>
    ''' False for the cell (0-based) whose lower-left corner holds the fill value RefineGrid writes
    ''' for an unmapped cell; True everywhere in a regular grid. Reaches IUB, JUB (the last corners).
    ''' </summary>
    Public ReadOnly Property Mapping(ByVal i As Integer, ByVal j As Integer) As Boolean
        Get
            Return Me.ConnectionX(i, j) <> FillValue
        End Get
    End Property

    ''' <summary>
    ''' Centre of cell (i, j), 0-based.
    ''' </summary>
    Public Function Convert_IJ_to_XY(ByVal i As Integer, ByVal j As Integer) As PointF
        Return New PointF((Me.ConnectionX(i, j) + Me.ConnectionX(i + 1, j) + Me.ConnectionX(i, j + 1) + Me.ConnectionX(i + 1, j + 1)) / 4, _
                          (Me.ConnectionY(i, j) + Me.ConnectionY(i + 1, j) + Me.ConnectionY(i, j + 1) + Me.ConnectionY(i + 1, j + 1)) / 4)
    End Function

    ''' <summary>
    ''' I (1-based) of the cell holding the point, 0 outside the grid.
    ''' </summary>
    Public Function Convert_XY_to_I(ByVal X As Single, ByVal Y As Single) As Integer
        Dim i, j As Integer
        Me.FindCell(X, Y, i, j)
        Return i
    End Function

    ''' <summary>
    ''' J (1-based) of the cell holding the point, 0 outside the grid.
    ''' </summary>
    Public Function Convert_XY_to_J(ByVal X As Single, ByVal Y As Single) As Integer
        Dim i, j As Integer
        Me.FindCell(X, Y, i, j)
        Return j
    End Function

    ''' <summary>
    ''' Finds the cell whose four corners enclose the point (crossing test, lower and left edges
    ''' inside); i and j 1-based, 0 when none does.
    ''' </summary>
    Private Sub FindCell(ByVal X As Single, ByVal Y As Single, ByRef CellI As Integer, ByRef CellJ As Integer)
        Dim i, j, k, l As Integer
        Dim Inside As Boolean
        Dim Px(), Py() As Single

        CellI = 0 : CellJ = 0
        For i = 0 To Me.IUB - Me.ILB
            For j = 0 To Me.JUB - Me.JLB
                Px = New Single() {Me.ConnectionX(i, j), Me.ConnectionX(i, j + 1), Me.ConnectionX(i + 1, j + 1), Me.ConnectionX(i + 1, j)}
                Py = New Single() {Me.ConnectionY(i, j), Me.ConnectionY(i, j + 1), Me.ConnectionY(i + 1, j + 1), Me.ConnectionY(i + 1, j)}
                Inside = False
                For k = 0 To 3
                    l = (k + 3) Mod 4
                    If (Py(k) > Y) <> (Py(l) > Y) AndAlso X < (Px(l) - Px(k)) * (Y - Py(k)) / (Py(l) - Py(k)) + Px(k) Then Inside = Not Inside
                Next
                If Inside Then
                    CellI = i + 1 : CellJ = j + 1
                    Exit Sub
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the grid keys and the YY/XX or CornersXY blocks (no Finish).
    ''' </summary>
    Public Sub WriteGrid(ByVal GridFile As OutData)
        Dim i, j As Integer

        GridFile.WriteDataLine("ILB_IUB", Me.ILB & " " & Me.IUB)
        GridFile.WriteDataLine("JLB_JUB", Me.JLB & " " & Me.JUB)
        GridFile.WriteDataLine("ORIGIN", Str(Me.OriginX) & " " & Str(Me.OriginY))
        GridFile.WriteDataLine("GRID_ANGLE", Me.Angle)
        GridFile.WriteDataLine("COORD_TIP", CInt(Me.CoordType))
        GridFile.WriteDataLine("LATITUDE", Me.Latitude)
        GridFile.WriteDataLine("LONGITUDE", Me.Longitude)
        If Me.CoordType = CoordTypes.UTM Then GridFile.WriteDataLine("ZONE", Me.Zone)
        If Me.IsCurvilinear Then
            GridFile.WriteDataLine("<CornersXY>")
            For i = 0 To Me.IUB - Me.ILB + 1
                For j = 0 To Me.JUB - Me.JLB + 1
                    GridFile.WriteDataLine(Str(Me.ConnectionX(i, j)) & " " & Str(Me.ConnectionY(i, j)))
                Next
            Next
            GridFile.WriteDataLine("<\CornersXY>")
        Else
            GridFile.WriteDataLine("<BeginYY>")
            For i = 0 To Me.IUB - Me.ILB + 1
                GridFile.WriteDataLine(Str(Me.YY(i)))
            Next
            GridFile.WriteDataLine("<EndYY>")
            GridFile.WriteDataLine("<BeginXX>")
            For j = 0 To Me.JUB - Me.JLB + 1
                GridFile.WriteDataLine(Str(Me.XX(j)))
            Next
            GridFile.WriteDataLine("<EndXX>")
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Grid") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If
        Me.WriteGrid(NewFile)
        NewFile.Finish()
    End Sub

End Class
