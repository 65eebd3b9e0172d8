Imports System.IO
Imports Mohid_Base


Partial Public Class RefineGrid

    ''' <summary>
    ''' Runs after the designer controls exist, so Label1 can be extended with " - Tools - " and the
    ''' form caption.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.Label1.Text = Me.Label1.Text & " - Tools - " & Me.Text
    End Sub

    ''' <summary>
    ''' Clamps the four index controls to the bounds of the first checked grid and keeps upper-right
    ''' at or above lower-left on each axis; with nothing checked the controls are left alone.
    ''' </summary>
    Private Sub CheckLimits()
        If Me.GridList.CheckedItems.Count > 0 Then 'One grid - Last Grid

            Dim TempGrid As Grid
            Dim MyModuleDisplay As OneDisplay
            ' Owner must be a OneDisplay; its default indexer turns the checked list item into the
            ' Grid whose bounds are used.
            MyModuleDisplay = Owner
            TempGrid = MyModuleDisplay(GridList.CheckedItems.Item(0))

            LowerLeftI.Minimum = TempGrid.ILB
            LowerLeftI.Maximum = TempGrid.IUB
            If LowerLeftI.Value < TempGrid.ILB Then LowerLeftI.Value = LowerLeftI.Minimum
            If LowerLeftI.Value > TempGrid.IUB Then LowerLeftI.Value = LowerLeftI.Maximum

            LowerLeftJ.Minimum = TempGrid.JLB
            LowerLeftJ.Maximum = TempGrid.JUB
            If LowerLeftJ.Value < TempGrid.JLB Then LowerLeftJ.Value = LowerLeftJ.Minimum
            If LowerLeftJ.Value > TempGrid.JUB Then LowerLeftJ.Value = LowerLeftJ.Maximum

            UpperRightI.Minimum = TempGrid.ILB
            UpperRightI.Maximum = TempGrid.IUB
            If UpperRightI.Value < TempGrid.ILB Then UpperRightI.Value = UpperRightI.Minimum
            If UpperRightI.Value > TempGrid.IUB Then UpperRightI.Value = UpperRightI.Maximum
            ' Applied after both controls are clamped, so the block is never empty: lower-left 5
            ' with upper-right 3 raises upper-right to 5.
            If UpperRightI.Value < LowerLeftI.Value Then UpperRightI.Value = LowerLeftI.Value

            UpperRightJ.Minimum = TempGrid.JLB
            UpperRightJ.Maximum = TempGrid.JUB
            If UpperRightJ.Value < TempGrid.JLB Then UpperRightJ.Value = UpperRightJ.Minimum
            If UpperRightJ.Value > TempGrid.JUB Then UpperRightJ.Value = UpperRightJ.Maximum
            If UpperRightJ.Value < LowerLeftJ.Value Then UpperRightJ.Value = LowerLeftJ.Value

        End If

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Refine()
    End Sub

    ''' <summary>
    ''' Value changes made inside CheckLimits raise ValueChanged and call it again; the second pass
    ''' finds every value already in range and changes nothing.
    ''' </summary>
    Private Sub GridList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridList.SelectedIndexChanged, UpperRightJ.ValueChanged, UpperRightI.ValueChanged, LowerLeftJ.ValueChanged, LowerLeftI.ValueChanged
        CheckLimits()
    End Sub

    Private Sub RefineGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckLimits()

    End Sub



    Private Sub Refine()

        If Me.NewGrid.File = Nothing Then
            MsgBox("Please define the refined grid output file. ", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        ' The refinement reads a single source grid, so zero or several checked items stop here
        ' before anything is written.
        If Me.GridList.CheckedItems.Count <> 1 Then
            MsgBox("Only One grid can/must be selected", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        ' Re-clamps the indices so the loops below cannot read past the chosen grid's bounds.
        CheckLimits()

        Dim TempGrid As Grid
        Dim MyModuleDisplay As OneDisplay
        MyModuleDisplay = Owner
        TempGrid = MyModuleDisplay(GridList.CheckedItems.Item(0))

        Dim ILB_i As Int32
        Dim IUB_i As Int32
        Dim JLB_j As Int32
        Dim JUB_j As Int32

        Dim EndSubGrid_i As Int32
        Dim EndSubGrid_j As Int32

        Dim i, j, FI, FJ As Integer

        Dim OutData As OutData

        ILB_i = 1
        ' Fine cells per axis are the coarse cell count times the factor: lower-left 3,
        ' upper-right 4 and factor 2 give IUB_i = 4, so fine indices run 1..4.
        IUB_i = ((UpperRightI.Value - LowerLeftI.Value) + 1) * FactorI.Value

        JLB_j = 1
        JUB_j = ((UpperRightJ.Value - LowerLeftJ.Value) + 1) * FactorJ.Value

        If TempGrid.IsCurvilinear Then

            ' Corner arrays need UB+1 entries per axis because N cells have N+1 corners; index 0
            ' is never filled.
            Dim XX_out(IUB_i + 1, JUB_j + 1) As Single
            Dim YY_out(IUB_i + 1, JUB_j + 1) As Single

            ' Runs one past the upper-right cell so the closing row and column of corners are
            ' produced.
            For j = LowerLeftJ.Value To UpperRightJ.Value + 1
                For i = LowerLeftI.Value To UpperRightI.Value + 1
                    For FJ = 1 To FactorJ.Value
                        For FI = 1 To FactorI.Value

                            EndSubGrid_i = CInt((i - LowerLeftI.Value) * FactorI.Value + FI)
                            EndSubGrid_j = CInt((j - LowerLeftJ.Value) * FactorJ.Value + FJ)

                            ' On that extra coarse row or column only the first sub-step lands
                            ' inside the grid: with lower-left 3, upper-right 4 and factor 2, i =
                            ' 5 gives index 5 for FI = 1 (kept) and 6 for FI = 2 (dropped).
                            If (EndSubGrid_i <= IUB_i + 1) And (EndSubGrid_j <= JUB_j + 1) Then

                                'X Y
                                If TempGrid.Mapping(i - 1, j - 1) AndAlso (FJ = 1 OrElse TempGrid.Mapping(i - 1, j)) AndAlso _
                                   (FI = 1 OrElse TempGrid.Mapping(i, j - 1)) AndAlso (FI = 1 OrElse FJ = 1 OrElse TempGrid.Mapping(i, j)) Then
                                    XX_out(EndSubGrid_i, EndSubGrid_j) = SubGrid(i, j, FI, FJ, TempGrid.ConnectionX, FactorJ.Value, FactorI.Value)
                                    YY_out(EndSubGrid_i, EndSubGrid_j) = SubGrid(i, j, FI, FJ, TempGrid.ConnectionY, FactorJ.Value, FactorI.Value)
                                Else
                                    ' A fine corner takes this fill value when a corner that
                                    ' SubGrid weighs for it is unmapped.
                                    XX_out(EndSubGrid_i, EndSubGrid_j) = Grid.FillValue
                                    YY_out(EndSubGrid_i, EndSubGrid_j) = Grid.FillValue
                                End If

                            End If
                        Next
                    Next
                Next
            Next

            OutData = New OutData(NewGrid.File)

            OutData.WriteBlankLine()
            OutData.WriteDataLine("ILB_IUB", Str(ILB_i) & " " & Str(IUB_i))
            OutData.WriteDataLine("JLB_JUB", Str(JLB_j) & " " & Str(JUB_j))
            ' The curvilinear output stores absolute corner coordinates, so it writes a zero
            ' origin and zero angle.
            OutData.WriteDataLine("ORIGIN", "0    0 ")
            OutData.WriteDataLine("GRID_ANGLE", 0)
            OutData.WriteDataLine("COORD_TIP", TempGrid.CoordType)
            OutData.WriteDataLine("LATITUDE", TempGrid.Latitude)
            OutData.WriteDataLine("LONGITUDE", TempGrid.Longitude)
            If TempGrid.CoordType = Grid.CoordTypes.UTM Then OutData.WriteDataLine("ZONE", Str(TempGrid.Zone))
            OutData.WriteDataLine("<CornersXY>")
            ' Corners are written row by row, J varying fastest, one X Y pair per line.
            For i = ILB_i To IUB_i + 1
                For j = JLB_j To JUB_j + 1
                    OutData.WriteDataLine(Str(XX_out(i, j)) & Space(10) & Str(YY_out(i, j)))
                Next
            Next
            OutData.WriteDataLine("<\CornersXY>")
            OutData.Finish()

        Else

            ' Outside the curvilinear case only two one-dimensional boundary lists are needed, XX
            ' along J and YY along I.
            Dim XX_out(JUB_j + 1) As Single
            Dim YY_out(IUB_i + 1) As Single

            ' Index 1 holds the block's first boundary as 0; the subdivision loops fill indices 2
            ' through UB+1.
            XX_out(JLB_j) = 0
            YY_out(ILB_i) = 0

            Dim RotatedPoint As New PointF

            RotatedPoint.X = TempGrid.XX(LowerLeftJ.Value - 1)
            RotatedPoint.Y = TempGrid.YY(LowerLeftI.Value - 1)

            ' The block's lower-left boundary, moved from grid-local coordinates by the grid's
            ' origin and angle, becomes the new grid's origin, written under ORIGIN.
            Mohid_Base.GlobalFunctions.RotateAndTranslatePoint(TempGrid.OriginX, TempGrid.OriginY, TempGrid.Angle, RotatedPoint)

            'Extract new cell boundary from old grid regarding new refine grid factors

            Dim decI, decJ As Single

            decJ = TempGrid.XX(LowerLeftJ.Value - 1)
            decI = TempGrid.YY(LowerLeftI.Value - 1)

            For j = LowerLeftJ.Value - 1 To UpperRightJ.Value - 1
                For FJ = 1 To FactorJ.Value
                    ' The +1 skips index 1, already set to 0; each coarse cell j adds FactorJ
                    ' evenly spaced boundaries ending at XX(j + 1).
                    EndSubGrid_j = CInt((j - (LowerLeftJ.Value - 1)) * FactorJ.Value + FJ + 1)
                    ' Subtracting decJ moves the block so that its first boundary lands on 0.
                    ' For example, XX = 0, 10, 20, 30 with lower-left J = 2, upper-right J = 3 and
                    ' FactorJ = 2 gives decJ = 10 and XX_out(2..5) = 5, 10, 15, 20.
                    XX_out(EndSubGrid_j) = TempGrid.XX(j) - decJ + (TempGrid.XX(j + 1) - TempGrid.XX(j)) * FJ / CType(FactorJ.Value, Single)
                Next
            Next

            For i = LowerLeftI.Value - 1 To UpperRightI.Value - 1
                For FI = 1 To FactorI.Value
                    EndSubGrid_i = CInt((i - (LowerLeftI.Value - 1)) * FactorI.Value + FI + 1)
                    ' Same subdivision as XX along I, shifted by decI so the first YY boundary is
                    ' 0.
                    YY_out(EndSubGrid_i) = TempGrid.YY(i) - decI + (TempGrid.YY(i + 1) - TempGrid.YY(i)) * FI / CType(FactorI.Value, Single)
                Next
            Next

            OutData = New OutData(NewGrid.File)

            OutData.WriteBlankLine()
            OutData.WriteDataLine("ILB_IUB", Str(ILB_i) & " " & Str(IUB_i))
            OutData.WriteDataLine("JLB_JUB", Str(JLB_j) & " " & Str(JUB_j))
            OutData.WriteDataLine("ORIGIN", Str(RotatedPoint.X) & " " & Str(RotatedPoint.Y))
            ' The source angle is kept because the shifted boundaries remain in the rotated local
            ' frame.
            OutData.WriteDataLine("GRID_ANGLE", TempGrid.Angle)
            OutData.WriteDataLine("COORD_TIP", TempGrid.CoordType)
            OutData.WriteDataLine("LATITUDE", TempGrid.Latitude)
            OutData.WriteDataLine("LONGITUDE", TempGrid.Longitude)
            If TempGrid.CoordType = Grid.CoordTypes.UTM Then OutData.WriteDataLine("ZONE", Str(TempGrid.Zone))
            ' YY is written before XX, each list between its begin and end tags, one value per
            ' line.
            OutData.WriteDataLine("<BeginYY>")
            For i = ILB_i To IUB_i + 1
                OutData.WriteDataLine(Str(YY_out(i)))
            Next
            OutData.WriteDataLine("<EndYY>")
            OutData.WriteDataLine("<BeginXX>")
            For j = JLB_j To JUB_j + 1
                OutData.WriteDataLine(Str(XX_out(j)))
            Next
            OutData.WriteDataLine("<EndXX>")
            OutData.Finish()

        End If

        MsgBox("Refined grid created successfully!", MsgBoxStyle.Information, "Refine grid")

        ' Setting DialogResult closes the form when it was shown as a modal dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Returns one coordinate of fine corner (fi, fj) inside coarse cell (i, j) by blending the
    ''' cell's four corners in SpatialXY, first along J, then along I. fi = fj = 1 returns the
    ''' cell's own lower-left corner unchanged.
    ''' </summary>
    Public Function SubGrid(ByVal i As Integer, ByVal j As Integer, ByVal fi As Integer, ByVal fj As Integer, ByVal SpatialXY(,) As Single, ByVal RefinementJ As Integer, ByVal RefinementI As Integer) As Single

        Dim auxXY_Temp1 As Single
        Dim auxXY_Temp2 As Single
        Dim auxXY_Temp3 As Single
        Dim RefineXY As Single

        If fi = 1 And fj = 1 Then
            Return SpatialXY(i - 1, j - 1)
        Else
            ' Terms of weight 0 are not read: at the corner row or column past the block (fi or fj
            ' = 1) index i or j may lie past the last corner.
            RefineXY = CType(fj - 1, Single) / CType(RefinementJ, Single)
            auxXY_Temp1 = SpatialXY(i - 1, j - 1)
            ' For example, corners (i-1, j-1) = 0, (i-1, j) = 8, (i, j-1) = 2 and (i, j) = 10 with
            ' fj = 3 and RefinementJ = 4 give weight 0.5, so auxXY_Temp1 = 4 and auxXY_Temp2 = 6.
            If fj > 1 Then auxXY_Temp1 = (1.0 - RefineXY) * SpatialXY(i - 1, j - 1) + RefineXY * SpatialXY(i - 1, j)
            If fi = 1 Then Return auxXY_Temp1
            auxXY_Temp2 = SpatialXY(i, j - 1)
            If fj > 1 Then auxXY_Temp2 = (1.0 - RefineXY) * SpatialXY(i, j - 1) + RefineXY * SpatialXY(i, j)
            RefineXY = CType(fi - 1, Single) / CType(RefinementI, Single)
            ' Continuing the example, fi = 2 with RefinementI = 2 gives weight 0.5 and a result of
            ' 5.
            auxXY_Temp3 = (1.0 - RefineXY) * auxXY_Temp1 + RefineXY * auxXY_Temp2
            Return auxXY_Temp3
        End If

    End Function


End Class
