Imports Mohid_Base

''' <summary>
''' Grid data layer (.dat): a grid, read by Grid's own code, and one value a cell in the
''' &lt;BeginGridData2D&gt; block (i outer, j inner). Matrix is 0-based, 0..IUB-1, 0..JUB-1.
''' </summary>
Public Class Bathymetry
    Inherits DataItems

    ''' <summary>
    ''' Cell (i, j) sits at 0-based row i and column j, whatever the grid's own lower bounds are.
    ''' Each dimension holds UB - LB + 1 cells, so ILB 1 and IUB 3 give ReDim Matrix(2, ...) and
    ''' rows 0 to 2.
    ''' </summary>
    Public Matrix(,) As Single
    ''' <summary>
    ''' Supplies the bounds, the limits and the XY/IJ conversions that this layer reads through its
    ''' properties, so it has to be set before Matrix is sized.
    ''' </summary>
    Private myGrid As Grid

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Dim GridDataFile As New EnterData(FileName)
            Dim BlockFound As Boolean
            Dim Values() As String
            Dim i, j As Integer

            Me.myGrid = New Grid(FileName, False, Success)
            If Me.myGrid.ReadGrid(GridDataFile) Then
                GridDataFile.ExtractBlockFromBuffer("<BeginGridData2D>", "<EndGridData2D>", BlockFound)
            End If
            Success = BlockFound
            If Not Success Then
                MsgBox(FileName & " is not a grid data file.", MsgBoxStyle.Exclamation, "Grid Data")
                Exit Sub
            End If

            ' All block lines are joined and then split on whitespace, so the file may hold any
            ' number of values per line.
            Values = String.Join(" ", GridDataFile.BlockLines(2)).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            ReDim Me.Matrix(Me.IUB - Me.ILB, Me.JUB - Me.JLB)
            For i = 0 To Me.IUB - Me.ILB
                For j = 0 To Me.JUB - Me.JLB
                    ' Values are read row-major, i outer, at i * (column count) + j. With JLB 1
                    ' and JUB 4 there are 4 columns, so cell (2, 3) reads Values(11).
                    Me.Matrix(i, j) = Val(Values(i * (Me.JUB - Me.JLB + 1) + j))
                Next
            Next
            ' Must run after Matrix is filled, because the label shows Zmin and Zmax, which scan
            ' the matrix.
            Me.ShowGridData()
        End If
    End Sub

    ''' <summary>
    ''' New grid data over FromGrid, every cell Value; SaveData is given the file to write.
    ''' </summary>
    Public Sub New(ByVal FromGrid As Grid, ByVal Value As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        Dim i, j As Integer
        ' Set before the ReDim because IUB, ILB, JUB and JLB all read through myGrid.
        Me.myGrid = FromGrid
        ReDim Me.Matrix(Me.IUB - Me.ILB, Me.JUB - Me.JLB)
        For i = 0 To Me.IUB - Me.ILB
            For j = 0 To Me.JUB - Me.JLB
                Me.Matrix(i, j) = Value
            Next
        Next
        Me.ShowGridData()
    End Sub

    Private Sub ShowGridData()
        Me.myLimits = Me.myGrid.myLimits
        Me.LimitsValid = True
        Me.FillLimitsText()
        ' Zmin and Zmax each scan the whole matrix once.
        Me.LabelGridData.Text = Me.myGrid.LabelGrid.Text & vbCrLf & "Values: " & Me.Zmin & " to " & Me.Zmax
    End Sub

    ''' <summary>
    ''' The file SaveData writes when given no other.
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            Return Me.txtFileName.Text
        End Get
    End Property

    ''' <summary>
    ''' Allows callers to write layer(i, j). The indices are Matrix's 0-based ones, not grid indices
    ''' from ILB or JLB.
    ''' </summary>
    Default Public Property Item(ByVal i As Integer, ByVal j As Integer) As Single
        Get
            Return Me.Matrix(i, j)
        End Get
        Set(ByVal Value As Single)
            Me.Matrix(i, j) = Value
        End Set
    End Property

    Public ReadOnly Property ILB() As Integer
        Get
            Return Me.myGrid.ILB
        End Get
    End Property

    Public ReadOnly Property IUB() As Integer
        Get
            Return Me.myGrid.IUB
        End Get
    End Property

    Public ReadOnly Property JLB() As Integer
        Get
            Return Me.myGrid.JLB
        End Get
    End Property

    Public ReadOnly Property JUB() As Integer
        Get
            Return Me.myGrid.JUB
        End Get
    End Property

    Public ReadOnly Property Zmin() As Single
        Get
            ' Starts at Single.MaxValue, so an empty matrix returns Single.MaxValue. Zmax likewise
            ' returns Single.MinValue.
            Zmin = Single.MaxValue
            For Each Value As Single In Me.Matrix
                Zmin = Math.Min(Zmin, Value)
            Next
        End Get
    End Property

    Public ReadOnly Property Zmax() As Single
        Get
            Zmax = Single.MinValue
            For Each Value As Single In Me.Matrix
                Zmax = Math.Max(Zmax, Value)
            Next
        End Get
    End Property

    Public Function Convert_XY_to_I(ByVal X As Single, ByVal Y As Single) As Integer
        Return Me.myGrid.Convert_XY_to_I(X, Y)
    End Function

    Public Function Convert_XY_to_J(ByVal X As Single, ByVal Y As Single) As Integer
        Return Me.myGrid.Convert_XY_to_J(X, Y)
    End Function

    Public Function Convert_IJ_to_XY(ByVal i As Integer, ByVal j As Integer) As PointF
        Return Me.myGrid.Convert_IJ_to_XY(i, j)
    End Function

    ''' <summary>
    ''' Writes the grid and the values to NewFile or (NewFile Nothing) to FileName.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        Dim i, j As Integer

        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.FileName & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Grid Data") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.FileName)
        End If
        ' The grid is written before the data block, the same order the constructor reads:
        ' ReadGrid first, then the block.
        Me.myGrid.WriteGrid(NewFile)
        NewFile.WriteDataLine("<BeginGridData2D>")
        For i = 0 To Me.IUB - Me.ILB
            For j = 0 To Me.JUB - Me.JLB
                ' One value per line in the same i-outer order. Str adds a leading space to
                ' non-negative numbers, and the whitespace split on load ignores it.
                NewFile.WriteDataLine(Str(Me.Matrix(i, j)))
            Next
        Next
        NewFile.WriteDataLine("<EndGridData2D>")
        ' Finish is also called on a file the caller passed in.
        NewFile.Finish()
    End Sub

End Class
