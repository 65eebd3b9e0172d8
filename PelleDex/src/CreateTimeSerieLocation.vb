''' <summary>
''' Builds a time serie location file from checked XYZ point files and one checked bathymetry grid
''' chosen on this form. ButtonOK_Click calls ConvertToTimeSeriesLocation, which validates the
''' selections, opens the output and writes the global keys. It then calls OneTimeSerieLocation once
''' per checked XYZ file, all sharing the same open output. OneTimeSerieLocation maps each point to
''' grid cells (i,j) and calls WriteTimeSerieBlock for each accepted cell, using InsideGridBounds to
''' guard grid reads and GetIndex to suffix names of neighbouring cells.
''' </summary>
Public Class CreateTimeSerieLocation
    Inherits PelleDex.GISBaseForm

#Region " Constructors and destructors "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        GISBaseLabel1.Text += " - Tools - " & Me.Text

    End Sub
#End Region

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ConvertToTimeSeriesLocation()
    End Sub

    ''' <summary>
    ''' Writes the time serie location file: the output keys, then the blocks of every checked XYZ
    ''' file over the checked grid data.
    ''' </summary>
    Private Sub ConvertToTimeSeriesLocation()
        Dim MyDisplay As OneDisplay
        Dim TimeSerieLocationFile As Mohid_Base.OutData
        Dim XYZItem As ListViewItem

        ' Exactly one grid must be checked because every XYZ file is located on the same grid,
        ' read from CheckedItems(0) in the loop below.
        If chkGridDataFiles.CheckedItems.Count <> 1 Then
            MsgBox("One Grid Data file must be selected.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        If chkXYZFiles.CheckedItems.Count = 0 Then
            MsgBox("At least one XYZ file must be selected.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        ' VB's = compares Nothing as an empty string, so both an unset and an empty path stop
        ' here.
        If Locations.File = Nothing Then
            MsgBox("Please select the new file path.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        ' The owning form is indexed by each checked list item to obtain the XYZ and bathymetry
        ' objects passed to OneTimeSerieLocation.
        MyDisplay = Me.Owner

        TimeSerieLocationFile = New Mohid_Base.OutData(Locations.File)
        TimeSerieLocationFile.WriteDataLine("DT_OUTPUT_TIME", DTOutputTime.Value)
        TimeSerieLocationFile.WriteDataLine("MAX_BUFFER_SIZE", MaxBufferSize.Value)
        TimeSerieLocationFile.WriteBlankLine()

        ' Each checked XYZ file appends its own section to the same output, in the order the items
        ' are checked in the list.
        For Each XYZItem In chkXYZFiles.CheckedItems
            OneTimeSerieLocation(MyDisplay(XYZItem), TimeSerieLocationFile, MyDisplay(chkGridDataFiles.CheckedItems(0)))
        Next

        ' The output is finished before it is handed to the system viewer, so the opened file
        ' holds every block.
        TimeSerieLocationFile.Finish()

        If chkOpenFile.Checked Then Process.Start("xdg-open", Locations.File)

    End Sub

    Private Sub chkFindAlternativeLocations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFindAlternativeLocations.CheckedChanged
        ' MinimumDepth is read only by the neighbour search, so it is editable only while that
        ' search is on.
        MinimumDepth.Enabled = chkFindAlternativeLocations.Checked
    End Sub

    Private Sub OneTimeSerieLocation(ByVal XYZPoints As PelleDex.XYZPoint, ByVal TimeSerieLocationFile As Mohid_Base.OutData, ByVal Grid As PelleDex.Bathymetry)
        Dim d As Long
        Dim i As Integer
        Dim j As Integer
        Dim BathValue As Single
        Dim j_index As Long
        Dim i_index As Long
        Dim Point As OnePoint
        Dim WriteName As String
        Dim NumberOfCell As Integer

        TimeSerieLocationFile.WriteDataLine("Based on XYZ file", XYZPoints.txtFileName.Text)
        TimeSerieLocationFile.WriteBlankLine()

        ' The same row index d addresses TableVertex, RenderPoints, PointName and the default
        ' indexer of XYZPoints, so they must stay aligned.
        For d = 0 To XYZPoints.TableVertex.Rows.Count - 1
            Point = XYZPoints.RenderPoints(d)
            Try
                i = Grid.Convert_XY_to_I(Point.X, Point.Y)
                j = Grid.Convert_XY_to_J(Point.X, Point.Y)

                ' A zero from the conversion means the point lies outside the grid, so i and j are
                ' one-based; the point is reported and no block is written.
                If i = 0 Or j = 0 Then
                    If XYZPoints.PointName(d) <> "" Then
                        WriteName = XYZPoints.PointName(d)
                    Else
                        WriteName = "-"
                    End If
                    MsgBox("Error converting the point to (i,j) coordinates." & vbCrLf & _
                            "Point X = " & Point.X.ToString & vbCrLf & _
                            "Point Y = " & Point.Y.ToString & vbCrLf & _
                            "Point Z = " & XYZPoints(d).ToString & vbCrLf & _
                            "Name    = " & WriteName & vbCrLf & _
                            "lies outside the bathymetry." & _
                            " Press OK to continue.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Error")

                Else
                    If chkFindAlternativeLocations.Checked Then

                        ' Only when the point's own cell is shallower than MinimumDepth are its
                        ' 3x3 neighbours searched; each neighbour deeper than MinimumDepth gets
                        ' its own block. For example, with MinimumDepth 5, an own cell of 2 and a
                        ' neighbour of 7 at (i+1, j), one block is written at (i+1, j) with the
                        ' suffix "_North".
                        If InsideGridBounds(Grid, i - 1, j - 1) Then
                            If Grid(i - 1, j - 1) < MinimumDepth.Value Then
                                ' NumberOfCell counts from 1 to 9 with i in the outer loop, so 1
                                ' is (i-1, j-1), 5 is the point's own cell and 9 is (i+1, j+1),
                                ' matching the cases in GetIndex.
                                NumberOfCell = 0
                                For i_index = i - 1 To i + 1
                                    For j_index = j - 1 To j + 1
                                        NumberOfCell = NumberOfCell + 1
                                        If InsideGridBounds(Grid, i_index - 1, j_index - 1) Then
                                            BathValue = Grid(i_index - 1, j_index - 1)
                                            If BathValue > MinimumDepth.Value Then
                                                WriteTimeSerieBlock(TimeSerieLocationFile, i_index, j_index, XYZPoints.RenderPoints(d).Name & GetIndex(NumberOfCell), _
                                                Grid.Convert_IJ_to_XY(i_index - 1, j_index - 1), Point, XYZPoints(d), Grid(i_index - 1, j_index - 1))
                                            End If
                                        End If
                                    Next
                                Next
                            Else
                                ' A point whose own cell is deep enough gets a single block at (i,
                                ' j) with its unsuffixed name.
                                If InsideGridBounds(Grid, i - 1, j - 1) Then
                                    WriteTimeSerieBlock(TimeSerieLocationFile, i, j, XYZPoints.RenderPoints(d).Name, _
                                    Grid.Convert_IJ_to_XY(i - 1, j - 1), Point, XYZPoints(d), Grid(i - 1, j - 1))
                                End If
                            End If
                        End If

                    Else
                        If InsideGridBounds(Grid, i - 1, j - 1) Then
                            WriteTimeSerieBlock(TimeSerieLocationFile, i, j, XYZPoints.RenderPoints(d).Name, _
                            Grid.Convert_IJ_to_XY(i - 1, j - 1), Point, XYZPoints(d), Grid(i - 1, j - 1))
                        End If
                    End If
                End If

            Catch ex As Exception
                ' Any exception while handling one point is reported, and the loop carries on with
                ' the next point.
                MsgBox("Error converting the point to (i,j) coordinates. Please check your options. Press OK to continue.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Error")
            End Try

        Next

        ' The blank line separates this XYZ file's blocks from the next file's header.
        TimeSerieLocationFile.WriteBlankLine()
    End Sub

    Private Sub WriteTimeSerieBlock(ByVal TimeSerieLocationFile As Mohid_Base.OutData, _
                ByVal i As Integer, ByVal j As Integer, ByVal Name As String, _
                ByVal CenterCell As System.Drawing.PointF, ByVal OriginalPoint As PelleDex.OnePoint, _
                Optional ByVal Depth As Single = 0, Optional ByVal BathymetryValue As Single = 0)

        ' Blocks are written as key lines between <BeginTimeSerie> and <EndTimeSerie>;
        ' LOCALIZATION_K is always 1.
        TimeSerieLocationFile.WriteDataLine("<BeginTimeSerie>")
        If chkNameTimeSerie.Checked Then
            ' A point without a name falls back to "Station_" plus its depth; Str puts a leading
            ' space before a non-negative value.
            If Name = vbNullString Then
                TimeSerieLocationFile.WriteDataLine("NAME", "Station_" & Str(Depth))
            Else
                TimeSerieLocationFile.WriteDataLine("NAME", Name)
            End If
        End If
        TimeSerieLocationFile.WriteDataLine("LOCALIZATION_I", i)
        TimeSerieLocationFile.WriteDataLine("LOCALIZATION_J", j)
        TimeSerieLocationFile.WriteDataLine("LOCALIZATION_K", 1)
        ' VALUE carries the grid cell's bathymetry, not the XYZ depth, and is written only when
        ' that option is checked.
        If chkIncludeBathymetry.Checked Then TimeSerieLocationFile.WriteDataLine("VALUE", BathymetryValue)
        TimeSerieLocationFile.WriteDataLine("CENTER_CELL_X", CenterCell.X)
        TimeSerieLocationFile.WriteDataLine("CENTER_CELL_Y", CenterCell.Y)
        TimeSerieLocationFile.WriteDataLine("ORIGINAL_X", OriginalPoint.X)
        TimeSerieLocationFile.WriteDataLine("ORIGINAL_Y", OriginalPoint.Y)
        TimeSerieLocationFile.WriteDataLine("<EndTimeSerie>")
        TimeSerieLocationFile.WriteBlankLine()
    End Sub

    Private Function GetIndex(ByVal Index As Integer) As String
        Select Case Index
            Case 1
                GetIndex = "_South_West"
            Case 2
                GetIndex = "_South"
            Case 3
                GetIndex = "_South_East"
            Case 4
                GetIndex = "_West"
            Case 5
                ' Case 5 is the point's own cell, so it adds no suffix and the name stays
                ' unchanged.
                GetIndex = Nothing
            Case 6
                GetIndex = "_East"
            Case 7
                GetIndex = "_North_West"
            Case 8
                GetIndex = "_North"
            Case 9
                GetIndex = "_North_East"
        End Select
    End Function

    ''' <summary>
    ''' Takes zero-based indices and accepts ILB - 1 through IUB - 1. For example, ILB = 1 and IUB = 10
    ''' accept 0 to 9.
    ''' </summary>
    Private Function InsideGridBounds(ByVal Grid As Bathymetry, ByVal i As Integer, ByVal j As Integer) As Boolean
        ' The result starts True, and any failing test below clears it; callers pass one-based
        ' cell indices minus one before reading Grid.
        InsideGridBounds = True

        If i > Grid.IUB - 1 Then
            InsideGridBounds = False
        End If
        If i < Grid.ILB - 1 Then
            InsideGridBounds = False
        End If
        If j < Grid.JLB - 1 Then
            InsideGridBounds = False
        End If
        If j > Grid.JUB - 1 Then
            InsideGridBounds = False
        End If
    End Function

End Class
