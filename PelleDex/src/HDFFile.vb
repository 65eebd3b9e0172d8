' Turns the datasets chosen in an HDF Animation dialog into per-step render data and hands it out
' step by step. When the form closes with OK, or when project settings load, a fixed sequence
' fills a set of 1-based Collections. Mapping matrixes come first because the colour and contour
' steps read them through Mapping. Colours, dates, vectors, contours and particles follow, and for
' 3D data bottom depth comes before bottom colour, then vertical coordinates. The public
' properties pick an entry by step number or by date through CurrentIndex, and clamp indexes past
' the end to the last entry. SaveSettings and LoadSettings write and read the display options in
' one key order that both must keep.
Option Strict Off
Option Explicit On 
Imports Mohid_Base
Imports System.ComponentModel
''' <summary>
''' HDFData holds the dataset lists (ListColor, ListVectorX, ListGridX and the rest) that every
''' Calculate method walks; neither constructor sets it unless the file constructor gets LoadFile
''' True.
''' </summary>
Public Class HDFFile
    Inherits DataItems
    'HDFFile inherits from DataItems because it has 
    ' the same GUI as every other item, but only shows 
    ' some items
    Friend HDFData As Animation

    ''' <summary>
    ''' Four colour scales, each shown as a dialog by its own button and saved in its own block of
    ''' the project file; GetColor turns vector modulus, isoline level, particle colour value and
    ''' bottom depth into an OpenGLColor.
    ''' </summary>
    Private VectorColorSettings As New ColorScale
    Private IsolineColorSettings As New ColorScale
    Private ParticleColorSettings As New ColorScale
    Private BottomColorSettings As New ColorScale

    ''' <summary>
    ''' Each Collection here is 1-based and holds one entry per dataset in its list, in list order,
    ''' so entry N is step N; every Calculate method empties its collection before refilling it.
    ''' </summary>
    Private ColorMatrixes2D As New Collection
    Private MappingMatrixes2D As New Collection
    Private ConnectionZ2D As New Collection

    ''' <summary>
    ''' Filled only when HDFData.ReadyToRender3D; BottomColorMatrixes is built entry by entry from
    ''' BottomMatrixes2D, so after a build the two have equal counts.
    ''' </summary>
    Private BottomMatrixes2D As New Collection
    Private BottomColorMatrixes As New Collection

    ''' <summary>
    ''' Dates holds the Date of each time dataset and is what CurrentIndex searches when a caller
    ''' indexes by date; Vectores holds one OneVector array per step.
    ''' </summary>
    Private Dates As New Collection
    Private Vectores As New Collection

    Private ContourLines2D As New Collection

    Private Particles2D As New Collection

    ''' <summary>
    ''' Smallest and largest colour value over mapped cells, set by CalculateColorMatrixes; they
    ''' keep their previous values when no cell is mapped.
    ''' </summary>
    Private myZmin As Single
    Private myZmax As Single

    ''' <summary>
    ''' Designer constructor: adds the single colour-base entry and gives vector colouring a
    ''' constant black colour with a maximum of 999.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        Me.ComboColorBase.Items.Add("Color Data")
        Me.ComboColorBase.SelectedIndex = 0

        Me.VectorColorSettings.MaxValue.Value = 999
        Me.VectorColorSettings.RadioConstant.Checked = True
        Me.VectorColorSettings.ButtonPickColor.BackColor = Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' A new Animation opens FileName only when LoadFile is True, and Success is passed through so
    ''' the caller learns whether loading worked; the vector colour settings keep their defaults
    ''' here.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        Me.ComboColorBase.Items.Add("Color Data")
        Me.ComboColorBase.SelectedIndex = 0

        If LoadFile Then
            HDFData = New Animation(FileName, LoadFile, Success)
        End If
    End Sub
    ''' <summary>
    ''' CutMaximum can be edited only while the limit box is ticked, which matches CalculateVectores
    ''' reading CutMaximum only in that case.
    ''' </summary>
    Private Sub CheckLimitMax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLimitMax.CheckedChanged
        If CheckLimitMax.Checked = True Then
            CutMaximum.Enabled = True
        Else
            CutMaximum.Enabled = False
        End If
    End Sub

    Private Sub btnColorVector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColorVector.Click
        Me.VectorColorSettings.ShowDialog()
    End Sub
    Private Sub btnColorIsoline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColorIsoline.Click
        Me.IsolineColorSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the isoline colour scale's MinValue and MaxValue equal to the contour range that
    ''' CalculateContourLines walks.
    ''' </summary>
    Private Sub ValMaximum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValMaximum.Validated
        Me.IsolineColorSettings.MaxValue.Value = Me.ValMaximum.Value
    End Sub
    Private Sub ValMinimum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValMinimum.Validated
        Me.IsolineColorSettings.MinValue.Value = Me.ValMinimum.Value
    End Sub

    Private Sub btnParticleColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParticleColor.Click
        Me.ParticleColorSettings.ShowDialog()
    End Sub

    Private Sub btnBottomColorSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBottomColorSettings.Click
        Me.BottomColorSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' After the data dialog closes, the option groups are set to match the lists now chosen, and
    ''' the map limits are taken from the data only when it can render; nothing is calculated until
    ''' the form closes with OK.
    ''' </summary>
    Private Sub btnDataSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDataSelection.Click
        Me.HDFData.ShowDialog()
        Call EnableDisableGroups()
        If HDFData.ReadyToRender Then
            LimitsValid = True
            myLimits = HDFData.Limits
            FillLimitsText()
        Else
            LimitsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Render data is rebuilt only on OK; any other close leaves the collections from the last
    ''' build in place.
    ''' </summary>
    Private Sub HDFFile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If MyBase.DialogResult = Windows.Forms.DialogResult.OK Then
            Call UpDateRenderStuff()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: mapping comes first because CalculateColorMatrixes and CalculateContourLines
    ''' read it through Mapping, and bottom depth comes before bottom colour, which iterates
    ''' BottomMatrixes2D. LoadSettings repeats this sequence, so a change here belongs there too.
    ''' </summary>
    Private Sub UpDateRenderStuff()
        If HDFData.ReadyToRender = True Then
            'GENERATES CONNECTIONS
            Call CalculateMappingMatrixes()
            'GENERATES COLORS
            Call CalculateColorMatrixes()
            'GENERATES TIME STRINGS
            Call CalculateTimeStrings()
            'CALCULATES VECTORES
            Call CalculateVectores()
            'CALCULATES CONTOUR LINES
            Call CalculateContourLines()
            'CALCULATES PARTICLES
            Call CalculateParticles()
            If HDFData.ReadyToRender3D = True Then
                'CALCULATES BOTTOM
                'GENERATES CONNECTIONS ZM
                Call CalculateBottomMatrixes()
                Call CalculateBottomColor()
                Call CalculateConnectionZMatrixes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One OneVector array per pair of X and Y velocity datasets, paired by position in the two
    ''' lists. Count is the step number used to fetch that step's grid.
    ''' </summary>
    Private Sub CalculateVectores()
        Dim Count As Integer = 1
        While Vectores.Count > 0
            Me.Vectores.Remove(1)
        End While
        Dim cursorX As IEnumerator = Me.HDFData.ListVectorX.Items.GetEnumerator
        Dim cursorY As IEnumerator = Me.HDFData.ListVectorY.Items.GetEnumerator
        Dim Ok As Boolean = True
        Dim Vec() As OneVector
        Dim CountVec As Integer
        Dim MaxX1 As Integer, MaxY1, MaxX2, MaxY2 As Integer
        Dim I, J As Integer
        Dim Modulus(,) As Single
        Dim XVel(,) As Single, YVel(,) As Single
        Dim CX(,) As Single, CY(,) As Single
        ' And, unlike AndAlso, advances both cursors on every test, and the loop ends with the
        ' shorter list; rank 2 data is used as read, rank 3 data is cut to the layer GetSlice
        ' picks.
        While cursorX.MoveNext And cursorY.MoveNext
            Me.ProgressLabel.Text = "Calculating Vectors " & CType(cursorX.Current, HDFListViewItem).HDFDataItem.GroupName _
                                    & CType(cursorX.Current, HDFListViewItem).HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            ' CX and CY are indexed at I + 1 and J + 1 below, so each grid must reach one past the
            ' velocity data in both directions, the corner-grid layout CalculateMappingMatrixes
            ' also assumes.
            CX = Me.ConnectionX(False, Nothing, Count)
            CY = Me.ConnectionY(False, Nothing, Count)
            Select Case CType(cursorX.Current, HDFListViewItem).HDFDataItem.Rank
                Case 2
                    MaxX1 = CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData2D.GetUpperBound(0)
                    MaxY1 = CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData2D.GetUpperBound(1)
                    XVel = CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData2D
                Case 3
                    MaxX1 = CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData3D.GetUpperBound(0)
                    MaxY1 = CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData3D.GetUpperBound(1)
                    XVel = Me.HDFData.GetSlice(CType(cursorX.Current, HDFListViewItem).HDFDataItem.myData3D)
            End Select
            Select Case CType(cursorY.Current, HDFListViewItem).HDFDataItem.Rank
                Case 2
                    MaxX2 = CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData2D.GetUpperBound(0)
                    MaxY2 = CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData2D.GetUpperBound(1)
                    YVel = CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData2D
                Case 3
                    MaxX2 = CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData3D.GetUpperBound(0)
                    MaxY2 = CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData3D.GetUpperBound(1)
                    YVel = Me.HDFData.GetSlice(CType(cursorY.Current, HDFListViewItem).HDFDataItem.myData3D)
            End Select
            ' Mismatched X and Y sizes stop the whole calculation with a message; steps already
            ' added stay in Vectores.
            If Not (MaxX1 = MaxX2) Or Not (MaxY1 = MaxY2) Then
                MsgBox("Inconsistent Vector Fields", vbOKOnly + vbExclamation, "Error")
                Exit Sub
            End If
            ReDim Modulus(MaxX1, MaxY1)

            ' Two passes over the same sampled cells: the first counts the vectors that pass the
            ' filter so Vec can be sized exactly, and the second fills it. Both must use the same
            ' filter and steps, or Vec overflows or keeps empty slots. Dimension 0 advances by
            ' YStep and dimension 1 by XStep, so YStep 2 and XStep 3 sample cells (0,0), (0,3),
            ' and so on, then (2,0).
            CountVec = 0
            For I = 0 To MaxX1 Step CInt(YStep.Value)
                For J = 0 To MaxY1 Step CInt(XStep.Value)
                    Modulus(I, J) = CSng(Math.Sqrt((XVel(I, J)) ^ 2 + (YVel(I, J)) ^ 2))
                    ' With the limit ticked, a vector is kept only when its modulus is strictly
                    ' below CutMaximum.
                    If CheckLimitMax.Checked Then
                        If Modulus(I, J) < CutMaximum.Value And Modulus(I, J) > 0 Then
                            CountVec = CountVec + 1
                        End If
                    Else
                        ' Vectors of zero length are left out on both branches, so the division at
                        ' the angle step never has a zero modulus.
                        If Modulus(I, J) > 0 Then
                            CountVec = CountVec + 1
                        End If
                    End If
                Next
            Next
            ' When no vector passes, CountVec is 0 and ReDim Vec(-1) gives an empty array, so the
            ' step still gets an entry in Vectores.
            ReDim Vec(CountVec - 1)
            CountVec = 0
            For I = 0 To MaxX1 Step CInt(YStep.Value)
                For J = 0 To MaxY1 Step CInt(XStep.Value)
                    Ok = False
                    If CheckLimitMax.Checked Then
                        If Modulus(I, J) < CutMaximum.Value And Modulus(I, J) > 0 Then
                            Ok = True
                        End If
                    Else
                        If Modulus(I, J) > 0 Then
                            Ok = True
                        End If
                    End If

                    If Ok Then
                        Vec(CountVec).Color = Me.VectorColorSettings.GetColor(Modulus(I, J))
                        ' The vector sits at the mean of its cell's four corners; averaging the
                        ' two edge midpoints gives the same point as (a + b + c + d) / 4.
                        Vec(CountVec).Position.X = ((CX(I, J) + CX(I + 1, J)) / 2 + (CX(I, J + 1) + CX(I + 1, J + 1)) / 2) / 2
                        Vec(CountVec).Position.Y = ((CY(I, J) + CY(I + 1, J)) / 2 + (CY(I, J + 1) + CY(I + 1, J + 1)) / 2) / 2


                        Dim radians As Single
                        Dim ang As Single

                        ' Asin returns only -90 to 90 degrees, so the sign of XVel picks the
                        ' quadrant. X = -1, Y = 1 gives 45, then 180 - 45 = 135. X = -1, Y = -1
                        ' gives -45, then 180 + 45 = 225. X = 1, Y = -1 gives -45, then 360 - 45 =
                        ' 315. Results fall in 0 to 360.
                        radians = CSng(Math.Asin(YVel(I, J) / Modulus(I, J)))
                        ang = radians * 180 / Math.PI

                        If ang >= 0 And XVel(I, J) >= 0 Then
                            ang = ang
                        ElseIf ang >= 0 And XVel(I, J) <= 0 Then
                            ang = 180 - ang
                        ElseIf ang <= 0 And XVel(I, J) <= 0 Then
                            ang = 180 - ang
                        ElseIf ang <= 0 And XVel(I, J) >= 0 Then
                            ang = 360 + ang
                        End If
                        Vec(CountVec).Rotation = ang
                        ' Length grows with the modulus: modulus 2, GeneralScale 10 and ScaleX 0.5
                        ' give ScaleX 10.
                        Vec(CountVec).ScaleX = Modulus(I, J) * Me.GeneralScale.Value * Me.ScaleX.Value
                        Vec(CountVec).ScaleY = Modulus(I, J) * Me.GeneralScale.Value * Me.ScaleY.Value
                        CountVec = CountVec + 1
                    End If
                Next
            Next
            ' Vec is stored by reference, and the next ReDim allocates a new array, so later steps
            ' do not overwrite stored ones.
            Me.Vectores.Add(Vec)
            Vec = Nothing
            Modulus = Nothing
            XVel = Nothing
            YVel = Nothing
            CX = Nothing
            CY = Nothing
            Count = Count + 1
        End While

    End Sub

    ''' <summary>
    ''' One OnePoint array per triple of X, Y and colour datasets taken in list order; all three are
    ''' 1D and are copied point by point. The loop ends with the shortest list.
    ''' </summary>
    Private Sub CalculateParticles()
        While Me.Particles2D.Count > 0
            Me.Particles2D.Remove(1)
        End While
        Dim CursorX As IEnumerator
        Dim CursorY As IEnumerator
        Dim CursorC As IEnumerator
        CursorX = Me.HDFData.ListParticX.Items.GetEnumerator
        CursorY = Me.HDFData.ListParticY.Items.GetEnumerator
        CursorC = Me.HDFData.ListParticC.Items.GetEnumerator
        Dim MaxX1 As Integer, MaxX2 As Integer, MaxX3 As Integer
        Dim XVel() As Single
        Dim YVel() As Single
        Dim CVel() As Single
        Dim Point() As OnePoint
        Dim I As Integer
        While CursorX.MoveNext And CursorY.MoveNext And CursorC.MoveNext
            Me.ProgressLabel.Text = "Calculating Particle " & CType(CursorX.Current, HDFListViewItem).HDFDataItem.GroupName _
                                    & CType(CursorX.Current, HDFListViewItem).HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            MaxX1 = CType(CursorX.Current, HDFListViewItem).HDFDataItem.myData1D.GetUpperBound(0)
            XVel = CType(CursorX.Current, HDFListViewItem).HDFDataItem.myData1D
            MaxX2 = CType(CursorY.Current, HDFListViewItem).HDFDataItem.myData1D.GetUpperBound(0)
            YVel = CType(CursorY.Current, HDFListViewItem).HDFDataItem.myData1D
            MaxX3 = CType(CursorC.Current, HDFListViewItem).HDFDataItem.myData1D.GetUpperBound(0)
            CVel = CType(CursorC.Current, HDFListViewItem).HDFDataItem.myData1D
            ' All three arrays must share one upper bound; otherwise the calculation stops with a
            ' message and keeps the steps already added.
            If Not (MaxX1 = MaxX2) Or Not (MaxX1 = MaxX3) Then
                MsgBox("Inconsistent Particle Data", vbOKOnly + vbExclamation, "Error")
                Exit Sub
            End If
            ReDim Point(MaxX1)
            For I = 0 To MaxX1
                Point(I).X = XVel(I)
                Point(I).Y = YVel(I)
                Point(I).Color = Me.ParticleColorSettings.GetColor(CVel(I))
                ' Every point gets the same render size, ValSize.
                Point(I).RenderSize = Me.ValSize.Value
            Next
            Me.Particles2D.Add(Point)
        End While

    End Sub

    ''' <summary>
    ''' The 2D field of one dataset: 3D data gives the layer GetSlice picks.
    ''' </summary>
    Private Function Field2D(ByVal Item As HDFListViewItem) As Single(,)
        If Item.HDFDataItem.Rank = 3 Then
            Return Me.HDFData.GetSlice(Item.HDFDataItem.myData3D)
        End If
        Return Item.HDFDataItem.myData2D
    End Function

    ''' <summary>
    ''' One matrix per mapping dataset (WaterPoints2D, or OpenPoints per instant); a cell is mapped
    ''' when its value is 1. Without mapping data one matrix, all True, over the first grid.
    ''' </summary>
    Private Sub CalculateMappingMatrixes()
        While Me.MappingMatrixes2D.Count > 0
            Me.MappingMatrixes2D.Remove(1)
        End While
        Dim Data(,) As Single
        Dim Map(,) As Boolean
        Dim I, J As Integer
        For Each Item As HDFListViewItem In Me.HDFData.ListMapping.Items
            Me.ProgressLabel.Text = "Calculating Mapping " & Item.HDFDataItem.GroupName & Item.HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            Data = Field2D(Item)
            ' Map has the bounds of the mapping data, and the colour and contour steps index it
            ' with their own data bounds, so those datasets must be no larger than the mapping
            ' data.
            ReDim Map(Data.GetUpperBound(0), Data.GetUpperBound(1))
            For I = 0 To Data.GetUpperBound(0)
                For J = 0 To Data.GetUpperBound(1)
                    ' Exact comparison: only a stored value of exactly 1 marks a cell mapped, so
                    ' 0, 2 or 0.999 do not.
                    Map(I, J) = (Data(I, J) = 1)
                Next
            Next
            Me.MappingMatrixes2D.Add(Map)
        Next
        ' With no mapping datasets, a single all-True matrix is built so Mapping always has an
        ' entry 1 to fall back on. The corner grid is one larger than the cells: ConnectionX upper
        ' bounds 10 and 20 give a map of 0..9 by 0..19, that is 10 by 20 cells.
        If Me.MappingMatrixes2D.Count = 0 Then
            Data = Me.ConnectionX(False, Nothing, 1)
            ReDim Map(Data.GetUpperBound(0) - 1, Data.GetUpperBound(1) - 1)
            For I = 0 To Data.GetUpperBound(0) - 1
                For J = 0 To Data.GetUpperBound(1) - 1
                    Map(I, J) = True
                Next
            Next
            Me.MappingMatrixes2D.Add(Map)
        End If
    End Sub

    ''' <summary>
    ''' One colour matrix per colour dataset. myZmin and myZmax span the mapped cells of all steps.
    ''' </summary>
    Private Sub CalculateColorMatrixes()
        While Me.ColorMatrixes2D.Count > 0
            Me.ColorMatrixes2D.Remove(1)
        End While
        ' Count is the step whose mapping matrix masks the Z range; with one mapping matrix,
        ' Mapping falls back to it for every step.
        Dim Count As Integer = 1
        Dim First As Boolean = True
        Dim Data(,) As Single
        Dim Map(,) As Boolean
        Dim Colors(,) As OpenGLColor
        Dim I, J As Integer
        For Each Item As HDFListViewItem In Me.HDFData.ListColor.Items
            Me.ProgressLabel.Text = "Calculating Colors " & Item.HDFDataItem.GroupName & Item.HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            Data = Field2D(Item)
            Map = Me.Mapping(False, Nothing, Count)
            ReDim Colors(Data.GetUpperBound(0), Data.GetUpperBound(1))
            For I = 0 To Data.GetUpperBound(0)
                For J = 0 To Data.GetUpperBound(1)
                    ' Every cell gets a colour, mapped or not; the mask only limits which cells
                    ' widen Zmin and Zmax.
                    Colors(I, J) = Me.DlgColorScale.GetColor(Data(I, J))
                    If Map(I, J) Then
                        ' First lets the first mapped value seed both ends. First is not reset per
                        ' dataset, so the range spans all steps: mapped values 3 and 7 in one step
                        ' and -2 in the next give Zmin -2 and Zmax 7.
                        If First Or Data(I, J) < myZmin Then myZmin = Data(I, J)
                        If First Or Data(I, J) > myZmax Then myZmax = Data(I, J)
                        First = False
                    End If
                Next
            Next
            Me.ColorMatrixes2D.Add(Colors)
            Count = Count + 1
        Next
    End Sub

    ''' <summary>
    ''' A new colour scale recolours the colour data already calculated.
    ''' </summary>
    Private Sub UpdateColors() Handles MyBase.EventUpdateColors
        ' HaveColor keeps a colour-scale change before any build from doing anything; once built,
        ' recolouring uses the current HDFData lists and mapping matrixes.
        If Me.HaveColor Then Call CalculateColorMatrixes()
    End Sub

    ''' <summary>
    ''' One date per time dataset: year, month, day, hour, minute and second.
    ''' </summary>
    Private Sub CalculateTimeStrings()
        While Me.Dates.Count > 0
            Me.Dates.Remove(1)
        End While
        Dim T() As Single
        For Each Item As HDFListViewItem In Me.HDFData.ListTime.Items
            T = Item.HDFDataItem.myData1D
            ' Needs at least six values per dataset. T(0) to T(4) pass through CInt, which rounds
            ' (4.6 becomes 5), into a Date with zero seconds; T(5) is added by AddSeconds so a
            ' fraction such as 30.5 is kept.
            Me.Dates.Add(New Date(CInt(T(0)), CInt(T(1)), CInt(T(2)), CInt(T(3)), CInt(T(4)), 0).AddSeconds(T(5)))
        Next
    End Sub

    ''' <summary>
    ''' Contour lines per contour dataset, by marching squares over the cell centres, from
    ''' ValMinimum to ValMaximum by ValStep. A square is used only when its four cells are mapped.
    ''' </summary>
    Private Sub CalculateContourLines()
        While Me.ContourLines2D.Count > 0
            Me.ContourLines2D.Remove(1)
        End While
        ' Count is the step whose mapping and grid the contours of this dataset use.
        Dim Count As Integer = 1
        Dim Data(,) As Single
        Dim Map(,) As Boolean
        Dim CX(,) As Single, CY(,) As Single
        Dim Centre(,) As PointF
        Dim Segments As ArrayList
        Dim Line As OneLine
        Dim Level As Single
        Dim Factor As Single
        Dim I, J, K, N, L As Integer
        Dim V(3) As Single
        Dim P(3) As PointF
        Dim Cut(3) As PointF
        Dim Ends(3) As Integer
        For Each Item As HDFListViewItem In Me.HDFData.ListContour.Items
            Me.ProgressLabel.Text = "Calculating Contour Lines " & Item.HDFDataItem.GroupName & Item.HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            Data = Field2D(Item)
            Map = Me.Mapping(False, Nothing, Count)
            CX = Me.ConnectionX(False, Nothing, Count)
            CY = Me.ConnectionY(False, Nothing, Count)
            ' Contours run through cell centres, each the mean of its cell's four grid corners, so
            ' the centre mesh has the data's own bounds.
            ReDim Centre(Data.GetUpperBound(0), Data.GetUpperBound(1))
            For I = 0 To Data.GetUpperBound(0)
                For J = 0 To Data.GetUpperBound(1)
                    Centre(I, J).X = (CX(I, J) + CX(I + 1, J) + CX(I, J + 1) + CX(I + 1, J + 1)) / 4
                    Centre(I, J).Y = (CY(I, J) + CY(I + 1, J) + CY(I, J + 1) + CY(I + 1, J + 1)) / 4
                Next
            Next
            ' All levels of one dataset go into one Segments list, so a step's entry mixes levels;
            ' each segment keeps its level in StartZ and EndZ and the level number in ID.
            Segments = New ArrayList
            L = 0
            ' Level is recomputed from L instead of summed, so rounding error does not build up:
            ' ValMinimum 0, ValMaximum 1 and ValStep 0.25 give levels 0, 0.25, 0.5, 0.75 and 1
            ' with IDs 0 to 4.
            Level = Me.ValMinimum.Value
            While Level <= Me.ValMaximum.Value
                ' Line is filled field by field without New, so it is a value type; each
                ' Segments.Add stores a boxed copy, which lets one variable serve every segment.
                Line.ID = L
                Line.Color = Me.IsolineColorSettings.GetColor(Level)
                Line.LineWidth = Me.ValLineWidth.Value
                Line.StartZ = Level
                Line.EndZ = Level
                ' A square joins four neighbouring cell centres, so both loops stop one short of
                ' the upper bound.
                For I = 0 To Data.GetUpperBound(0) - 1
                    For J = 0 To Data.GetUpperBound(1) - 1
                        If Map(I, J) And Map(I + 1, J) And Map(I + 1, J + 1) And Map(I, J + 1) Then
                            ' The square's corners in turn; edge K runs from corner K to corner K + 1.
                            V(0) = Data(I, J) : P(0) = Centre(I, J)
                            V(1) = Data(I + 1, J) : P(1) = Centre(I + 1, J)
                            V(2) = Data(I + 1, J + 1) : P(2) = Centre(I + 1, J + 1)
                            V(3) = Data(I, J + 1) : P(3) = Centre(I, J + 1)
                            N = 0
                            For K = 0 To 3
                                ' An edge is cut when its two corners fall on different sides of
                                ' Level, a value equal to Level counting as above; differing sides
                                ' also mean the two values differ, so Factor never divides by
                                ' zero.
                                If (V(K) >= Level) <> (V((K + 1) Mod 4) >= Level) Then
                                    ' Linear interpolation along the edge: V(K) = 2, V(K + 1) = 6
                                    ' and Level 3 give Factor 0.25, a cut a quarter of the way
                                    ' from corner K.
                                    Factor = (Level - V(K)) / (V((K + 1) Mod 4) - V(K))
                                    Cut(K).X = P(K).X + Factor * (P((K + 1) Mod 4).X - P(K).X)
                                    Cut(K).Y = P(K).Y + Factor * (P((K + 1) Mod 4).Y - P(K).Y)
                                    Ends(N) = K
                                    N = N + 1
                                End If
                            Next
                            ' Going round the square the side changes an even number of times, so
                            ' N is 0, 2 or 4; 0 draws nothing and 2 joins the two cuts.
                            If N = 2 Then
                                Line.StartPoint = Cut(Ends(0))
                                Line.EndPoint = Cut(Ends(1))
                                Segments.Add(Line)
                            ElseIf N = 4 Then
                                ' Saddle: the mean of the corners decides which corners are cut off.
                                If ((V(0) + V(1) + V(2) + V(3)) / 4 >= Level) = (V(0) >= Level) Then
                                    Line.StartPoint = Cut(0) : Line.EndPoint = Cut(1) : Segments.Add(Line)
                                    Line.StartPoint = Cut(2) : Line.EndPoint = Cut(3) : Segments.Add(Line)
                                Else
                                    Line.StartPoint = Cut(3) : Line.EndPoint = Cut(0) : Segments.Add(Line)
                                    Line.StartPoint = Cut(1) : Line.EndPoint = Cut(2) : Segments.Add(Line)
                                End If
                            End If
                        End If
                    Next
                Next
                L = L + 1
                Level = Me.ValMinimum.Value + L * Me.ValStep.Value
            End While
            ' ToArray with the element type yields a typed OneLine array; an empty Segments still
            ' gives the step an empty array.
            Me.ContourLines2D.Add(CType(Segments.ToArray(GetType(OneLine)), OneLine()))
            Count = Count + 1
        Next
    End Sub

    ''' <summary>
    ''' Bottom Z per bottom dataset.
    ''' </summary>
    Private Sub CalculateBottomMatrixes()
        While Me.BottomMatrixes2D.Count > 0
            Me.BottomMatrixes2D.Remove(1)
        End While
        For Each Item As HDFListViewItem In Me.HDFData.ListBottom.Items
            Me.ProgressLabel.Text = "Calculating Bottom " & Item.HDFDataItem.GroupName & Item.HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            ' CalculateBottomColor reads these matrixes, so this must run before it.
            Me.BottomMatrixes2D.Add(Field2D(Item))
        Next
    End Sub

    ''' <summary>
    ''' One colour matrix per bottom matrix, from the bottom colour settings.
    ''' </summary>
    Private Sub CalculateBottomColor()
        While Me.BottomColorMatrixes.Count > 0
            Me.BottomColorMatrixes.Remove(1)
        End While
        Dim Colors(,) As OpenGLColor
        Dim I, J As Integer
        ' Walks BottomMatrixes2D in order, so colour entry N matches bottom entry N.
        For Each Bottom As Single(,) In Me.BottomMatrixes2D
            ReDim Colors(Bottom.GetUpperBound(0), Bottom.GetUpperBound(1))
            For I = 0 To Bottom.GetUpperBound(0)
                For J = 0 To Bottom.GetUpperBound(1)
                    Colors(I, J) = Me.BottomColorSettings.GetColor(Bottom(I, J))
                Next
            Next
            Me.BottomColorMatrixes.Add(Colors)
        Next
    End Sub

    ''' <summary>
    ''' The vertical coordinate of the chosen layer (GetSlice), one per vertical dataset.
    ''' </summary>
    Private Sub CalculateConnectionZMatrixes()
        While Me.ConnectionZ2D.Count > 0
            Me.ConnectionZ2D.Remove(1)
        End While
        For Each Item As HDFListViewItem In Me.HDFData.ListVerticalZ.Items
            Me.ProgressLabel.Text = "Calculating Vertical Connections " & Item.HDFDataItem.GroupName & Item.HDFDataItem.DataSetName
            ProgressLabel.Refresh()
            Me.ConnectionZ2D.Add(Field2D(Item))
        Next
    End Sub

    ''' <summary>
    ''' The 1-based step to show. By index it is Index itself; by date the last step whose date is
    ''' not after ActualTime, or 0 before the first date.
    ''' </summary>
    Private Function CurrentIndex(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As Integer
        ' By step the value is passed through unchecked; the properties that call this clamp it.
        If Not IndexByDate Then Return Index
        Dim i As Integer
        CurrentIndex = 0
        ' Every date is scanned and the last index whose date is not after ActualTime wins; with
        ' steps one hour apart, a time halfway between steps 2 and 3 gives 2.
        For i = 1 To Me.Dates.Count
            If CDate(Me.Dates.Item(i)) <= ActualTime Then CurrentIndex = i
        Next
    End Function

    Default Public Overloads ReadOnly Property Mapping(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal index As Integer) As Boolean(,)
        Get
            Dim i As Integer
            i = Me.CurrentIndex(IndexByDate, ActualTime, index)
            ' An index of 0 or past the end falls back to the first matrix, which
            ' CalculateMappingMatrixes always provides after a build.
            If (i > 0) And (i <= Me.MappingMatrixes2D.Count) Then
                Return Me.MappingMatrixes2D.Item(i)
            Else
                Return Me.MappingMatrixes2D.Item(1)
            End If
        End Get

    End Property

    Public ReadOnly Property ColorMatrix2D(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As OpenGLColor(,)
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            ' Id 0, a time before the first date, leaves the property returning Nothing; an Id
            ' past the end is clamped to the last entry, so with 5 matrices a request for step 8
            ' returns matrix 5. The properties below follow the same rule.
            If Id > 0 Then Return ColorMatrixes2D.Item(System.Math.Min(Id, ColorMatrixes2D.Count))
        End Get
    End Property

    Public ReadOnly Property ContourMatrix2D(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As OneLine()
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            If Id > 0 Then Return ContourLines2D.Item(System.Math.Min(Id, ContourLines2D.Count))
        End Get
    End Property


    Public ReadOnly Property VectorField(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As OneVector()
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            If Id > 0 Then Return Vectores.Item(System.Math.Min(Id, Vectores.Count))
        End Get
    End Property

    Public ReadOnly Property ParticleField(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As OnePoint()
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            If Id > 0 Then Return Particles2D.Item(System.Math.Min(Id, Particles2D.Count))
        End Get
    End Property


    Public ReadOnly Property BottomZ(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As Single(,)
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            If Id > 0 Then Return Me.BottomMatrixes2D.Item(System.Math.Min(Id, BottomMatrixes2D.Count))
        End Get
    End Property
    Public ReadOnly Property BottomColor(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As OpenGLColor(,)
        Get
            Dim Id As Integer
            Id = Me.CurrentIndex(IndexByDate, ActualTime, Index)
            If Id > 0 Then Return Me.BottomColorMatrixes.Item(System.Math.Min(Id, Me.BottomColorMatrixes.Count))
        End Get
    End Property

    Public ReadOnly Property ConnectionZ(ByVal idx As Integer) As Single(,)
        Get
            Dim i As Integer
            ' Clamped to the vertical list count. There is no lower bound.
            i = System.Math.Min(idx, Me.HDFData.ListVerticalZ.Items.Count)
            Return Me.ConnectionZ2D.Item(i)
        End Get
    End Property

    Public ReadOnly Property TimeInstant(ByVal idx As Integer) As Date
        Get
            Dim i As Integer
            ' An idx past the end returns the last date.
            i = System.Math.Min(idx, Me.Dates.Count)
            Return CDate(Me.Dates.Item(i))
        End Get

    End Property

    Public ReadOnly Property Zmin() As Single
        Get
            Return myZmin
        End Get
    End Property

    Public ReadOnly Property Zmax() As Single
        Get
            Return myZmax
        End Get
    End Property

    Public ReadOnly Property HaveVector() As Boolean
        Get
            If Vectores.Count = 0 Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property HaveColor() As Boolean
        Get
            If ColorMatrixes2D.Count = 0 Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property HaveContour() As Boolean
        Get
            If ContourLines2D.Count = 0 Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property HaveTime() As Boolean
        Get
            Return Dates.Count > 0
        End Get
    End Property

    Public ReadOnly Property HaveParticle() As Boolean
        Get
            If Particles2D.Count = 0 Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public ReadOnly Property NumberOfInstants() As Integer
        Get
            Dim number As Integer = 0
            ' The largest count among colour, mapping, particle, vector and contour steps; dates,
            ' bottom and vertical data are not counted. After a build mapping has at least 1
            ' entry, so 1 mapping, 24 colour and 0 vector entries give 24.
            number = Math.Max(number, Me.ColorMatrixes2D.Count)
            number = Math.Max(number, Me.MappingMatrixes2D.Count)
            number = Math.Max(number, Me.Particles2D.Count)
            number = Math.Max(number, Me.Vectores.Count)
            number = Math.Max(number, Me.ContourLines2D.Count)
            Return number
        End Get
    End Property

    Public ReadOnly Property ConnectionX(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As Single(,)
        Get
            Dim id As Integer
            id = CurrentIndex(IndexByDate, ActualTime, Index)
            ' id is 1-based while ListView items are 0-based, hence id - 1; out-of-range ids,
            ' including 0, use the first grid.
            If id > 0 And id <= Me.HDFData.ListGridX.Items.Count Then
                Return CType(Me.HDFData.ListGridX.Items(id - 1), HDFListViewItem).HDFDataItem.myData2D
            Else
                Return CType(Me.HDFData.ListGridX.Items(0), HDFListViewItem).HDFDataItem.myData2D
            End If
        End Get
    End Property
    Public ReadOnly Property ConnectionY(ByVal IndexByDate As Boolean, ByVal ActualTime As Date, ByVal Index As Integer) As Single(,)
        Get
            Dim id As Integer
            id = CurrentIndex(IndexByDate, ActualTime, Index)
            If id > 0 And id <= Me.HDFData.ListGridY.Items.Count Then
                Return CType(Me.HDFData.ListGridY.Items(id - 1), HDFListViewItem).HDFDataItem.myData2D
            Else
                Return CType(Me.HDFData.ListGridY.Items(0), HDFListViewItem).HDFDataItem.myData2D
            End If
        End Get
    End Property

    Public ReadOnly Property ParticleSizeInPixels() As Boolean
        Get
            Return Me.chkPartSizeInPixel.Checked
        End Get
    End Property

    Private Sub SaveSettings(ByVal ProjectFile As OutData) Handles MyBase.EventSaveSettings
        ' SLICE is written first and always; LoadSettings reads the keys in this same order, so
        ' the two must change together.
        ProjectFile.WriteDataLine("SLICE", CSng(HDFData.GeneralSettings.NumericUpDown1.Value))

        ProjectFile.WriteDataLine("HAVE_COLOR", Me.HaveColor)
        ' Each HAVE_ flag is followed by its options and colour block only when true, and
        ' LoadSettings reads them on the same flag; the block marker strings must match those in
        ' LoadSettings exactly.
        If Me.HaveColor Then
            ProjectFile.WriteDataLine("INTERPOLATE_COLOR", Me.chkInterpolateColor.Checked)
            ProjectFile.WriteDataLine("<<begin_color_color_settings>>")
            Me.DlgColorScale.WriteColorSettings(ProjectFile)
            ProjectFile.WriteDataLine("<<end_color_color_settings>>")
        End If

        ProjectFile.WriteDataLine("HAVE_VECTOR", Me.HaveVector)
        If Me.HaveVector Then
            ProjectFile.WriteDataLine("VT_X", Me.XStep.Value)
            ProjectFile.WriteDataLine("VT_Y", Me.YStep.Value)
            ProjectFile.WriteDataLine("VT_CHECKLIMIT", Me.CheckLimitMax.Checked)
            ProjectFile.WriteDataLine("VT_LIMIT_MAX", Me.CutMaximum.Value)
            ProjectFile.WriteDataLine("VT_SCALE", Me.GeneralScale.Value)
            ProjectFile.WriteDataLine("VT_SCALE_X", Me.ScaleX.Value)
            ProjectFile.WriteDataLine("VT_SCALE_Y", Me.ScaleY.Value)
            ProjectFile.WriteDataLine("<<begin_vector_color_settings>>")
            Me.VectorColorSettings.WriteColorSettings(ProjectFile)
            ProjectFile.WriteDataLine("<<end_vector_color_settings>>")
        End If

        ProjectFile.WriteDataLine("HAVE_CONTOUR", Me.HaveContour)
        If Me.HaveContour Then
            ProjectFile.WriteDataLine("CL_MINIMUM", Me.ValMinimum.Value)
            ProjectFile.WriteDataLine("CL_MAXIMUM", Me.ValMaximum.Value)
            ProjectFile.WriteDataLine("CL_STEP", Me.ValStep.Value)
            ProjectFile.WriteDataLine("CL_LINE_WIDTH", Me.ValLineWidth.Value)
            ProjectFile.WriteDataLine("<<begin_contour_color_settings>>")
            Me.IsolineColorSettings.WriteColorSettings(ProjectFile)
            ProjectFile.WriteDataLine("<<end_contour_color_settings>>")
        End If


        ProjectFile.WriteDataLine("HAVE_PARTICLE", Me.HaveParticle)
        If Me.HaveParticle Then
            ProjectFile.WriteDataLine("PT_RENDER_SIZE", Me.ValSize.Value)
            ProjectFile.WriteDataLine("<<begin_particle_color_settings>>")
            Me.ParticleColorSettings.WriteColorSettings(ProjectFile)
            ProjectFile.WriteDataLine("<<end_particle_color_settings>>")
        End If

        ' The bottom colour block is written even without 3D data and is read back on every load.
        ProjectFile.WriteDataLine("<<begin_bottom_color_settings>>")
        Me.BottomColorSettings.WriteColorSettings(ProjectFile)
        ProjectFile.WriteDataLine("<<end_bottom_color_settings>>")

        ' The chosen dataset lists go last, so LoadSettings restores the options before it reloads
        ' the data.
        Me.HDFData.WriteItemsInListBoxes(ProjectFile)
    End Sub

    Private Sub LoadSettings(ByVal ProjectFile As EnterData) Handles MyBase.EventLoadSettings
        Dim HaveData As Boolean
        Dim HaveBlock As Boolean
        Dim ItemFound As Integer

        ' When SLICE is absent, ItemFound stays 0 and the slice falls back to layer 1.
        ProjectFile.GetDataInteger("SLICE", Me.HDFData.GeneralSettings.NumericUpDown1.Value, 3, ItemFound)
        If ItemFound = 0 Then
            Me.HDFData.GeneralSettings.NumericUpDown1.Value = 1
        End If


        ProjectFile.GetDataLog("HAVE_COLOR", HaveData, 3)
        If HaveData Then
            ProjectFile.GetDataLog("INTERPOLATE_COLOR", Me.chkInterpolateColor.Checked, 3)
            ' Each block is extracted before its colour scale reads from it.
            Call ProjectFile.ExtractBlockFromBlockFromBlock("<<begin_color_color_settings>>", "<<end_color_color_settings>>", HaveBlock)
            Me.DlgColorScale.ReadColorSettings(ProjectFile, 4)
        End If 'Have color Block

        ProjectFile.GetDataLog("HAVE_VECTOR", HaveData, 3)
        If HaveData Then
            ProjectFile.GetDataReal("VT_X", Me.XStep.Value, 3)
            ProjectFile.GetDataReal("VT_Y", Me.YStep.Value, 3)
            ProjectFile.GetDataLog("VT_CHECKLIMIT", Me.CheckLimitMax.Checked, 3)
            ProjectFile.GetDataReal("VT_LIMIT_MAX", Me.CutMaximum.Value, 3)
            ProjectFile.GetDataReal("VT_SCALE", Me.GeneralScale.Value, 3)
            ProjectFile.GetDataReal("VT_SCALE_X", Me.ScaleX.Value, 3)
            ProjectFile.GetDataReal("VT_SCALE_Y", Me.ScaleY.Value, 3)
            Call ProjectFile.ExtractBlockFromBlockFromBlock("<<begin_vector_color_settings>>", "<<end_vector_color_settings>>", HaveBlock)
            Me.VectorColorSettings.ReadColorSettings(ProjectFile, 4)
        End If  'Have Vectore Block

        ProjectFile.GetDataLog("HAVE_CONTOUR", HaveData, 3)
        If HaveData Then
            ProjectFile.GetDataReal("CL_MINIMUM", Me.ValMinimum.Value, 3)
            ProjectFile.GetDataReal("CL_MAXIMUM", Me.ValMaximum.Value, 3)
            ProjectFile.GetDataReal("CL_STEP", Me.ValStep.Value, 3)
            ProjectFile.GetDataReal("CL_LINE_WIDTH", Me.ValLineWidth.Value, 3)
            Call ProjectFile.ExtractBlockFromBlockFromBlock("<<begin_contour_color_settings>>", "<<end_contour_color_settings>>", HaveBlock)
            Me.IsolineColorSettings.ReadColorSettings(ProjectFile, 4)
        End If  'Have contour Block

        ProjectFile.GetDataLog("HAVE_PARTICLE", HaveData, 3)
        If HaveData Then
            ProjectFile.GetDataReal("PT_RENDER_SIZE", Me.ValSize.Value, 3)
            Call ProjectFile.ExtractBlockFromBlockFromBlock("<<begin_particle_color_settings>>", "<<end_particle_color_settings>>", HaveBlock)
            Me.ParticleColorSettings.ReadColorSettings(ProjectFile, 4)
        End If  'Have Particle Block

        Call ProjectFile.ExtractBlockFromBlockFromBlock("<<begin_bottom_color_settings>>", "<<end_bottom_color_settings>>", HaveBlock)
        Me.BottomColorSettings.ReadColorSettings(ProjectFile, 4)

        ' The lists are restored, the data reloaded and the options checked before any
        ' calculation, since every Calculate step reads the lists and data HDFData holds.
        Me.HDFData.ReadItemsInListBoxes(ProjectFile, 4)
        HDFData.mnuLoadData_Click(Nothing, Nothing)
        HDFData.VerifyOptions()
        ' Same build sequence as UpDateRenderStuff, run without a dialog result; LimitsValid and
        ' the map limits are set first, as in btnDataSelection_Click.
        If HDFData.ReadyToRender = True Then
            LimitsValid = True
            myLimits = HDFData.Limits
            FillLimitsText()

            'GENERATES CONNECTIONS
            Call CalculateMappingMatrixes()
            'GENERATES COLORS
            Call CalculateColorMatrixes()
            'GENERATES TIME STRINGS
            Call CalculateTimeStrings()
            'CALCULATES VECTORES
            Call CalculateVectores()
            'CALCULATES CONTOUR LINES
            Call CalculateContourLines()
            'CALCULATES PARTICLES
            Call CalculateParticles()
            If HDFData.ReadyToRender3D = True Then
                'CALCULATES BOTTOM
                'GENERATES CONNECTIONS ZM
                Call CalculateBottomMatrixes()
                Call CalculateBottomColor()
                Call CalculateConnectionZMatrixes()
            End If
        Else
            LimitsValid = False
        End If
        ' Runs on both branches so the groups reflect the loaded lists.
        EnableDisableGroups()
    End Sub

    ''' <summary>
    ''' A group is enabled only when the data can render and every list its display needs is
    ''' non-empty: vectors need X and Y, particles X, Y and colour. The bottom group checks
    ''' ReadyToRender3D instead of ReadyToRender.
    ''' </summary>
    Private Sub EnableDisableGroups()
        Dim enableColor As Boolean = False
        Dim enableContour As Boolean = False
        Dim enableVector As Boolean = False
        Dim enableParticle As Boolean = False

        If Me.HDFData.ReadyToRender Then
            If Me.HDFData.ListColor.Items.Count > 0 Then
                enableColor = True
            End If
            If Me.HDFData.ListContour.Items.Count > 0 Then
                enableContour = True
            End If
            If Me.HDFData.ListParticX.Items.Count > 0 And Me.HDFData.ListParticY.Items.Count > 0 And _
                Me.HDFData.ListParticC.Items.Count > 0 Then
                enableParticle = True
            End If
            If Me.HDFData.ListVectorX.Items.Count > 0 And Me.HDFData.ListVectorY.Items.Count > 0 Then
                enableVector = True
            End If
        End If

        Me.GroupBoxColor.Enabled = enableColor
        Me.GroupIsoline.Enabled = enableContour
        Me.GroupParticle.Enabled = enableParticle
        Me.GroupVector.Enabled = enableVector
        If Me.HDFData.ReadyToRender3D And Me.HDFData.ListBottom.Items.Count > 0 Then
            Me.GroupBoxBottom.Enabled = True
        Else
            Me.GroupBoxBottom.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the groups before the form is shown; HDFData must already exist here, since
    ''' EnableDisableGroups reads it.
    ''' </summary>
    Private Sub HDFFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnableDisableGroups()
    End Sub
End Class
