''' <summary>
''' Reads each checked XYZ point set from the owning display, sorts its points by distance in the XY
''' plane from the set's first point, and writes the result to the chosen output file as "distance
''' z" lines inside cross-section blocks. SimplePoint holds one point and measures the planar
''' distance, ignoring Z. ConvertToCrosssection drives the work. The quicksort, getpivot, partition
''' and swap routines reorder the ArrayList in place, all comparing against the same origin.
''' </summary>
Public Structure SimplePoint
    Public X As Double
    Public Y As Double
    Public Z As Double
    Public Sub New(ByVal X As Double, ByVal Y As Double, ByVal Z As Double)
        Me.X = X
        Me.Y = Y
        Me.Z = Z
    End Sub

    ''' <summary>
    ''' Z is ignored, so (0,0,9) to (3,4,1) gives 5.
    ''' </summary>
    Function CalcDistance(ByVal P As SimplePoint) As Double
        Return Math.Sqrt(Math.Pow(P.X - Me.X, 2.0) + Math.Pow(P.Y - Me.Y, 2))
    End Function
    Function CalcDistance(ByVal X As Double, ByVal Y As Double) As Double
        Return Math.Sqrt(Math.Pow(X - Me.X, 2.0) + Math.Pow(Y - Me.Y, 2))
    End Function
End Structure

Public Class xyzToRiverProfile

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ConvertToCrosssection()
    End Sub

    ''' <summary>
    ''' Writes one cross section block a checked XYZ file: its points as "distance z" lines,
    ''' the distance taken in the XY plane from the file's first point, nearest first.
    ''' </summary>
    Private Sub ConvertToCrosssection()
        Dim MyDisplay As OneDisplay
        Dim OutFile As Mohid_Base.OutData
        Dim XYZItem As ListViewItem
        Dim XYZPoints As XYZPoint
        Dim Row As DataRow
        Dim Points As ArrayList
        Dim Origin As SimplePoint
        Dim P As SimplePoint

        If chkXYZFiles.CheckedItems.Count = 0 Then
            MsgBox("At least one XYZ file must be selected.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        If Locations.File = Nothing Then
            MsgBox("Please select the new file path.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        MyDisplay = Me.Owner
        OutFile = New Mohid_Base.OutData(Locations.File)

        For Each XYZItem In chkXYZFiles.CheckedItems
            XYZPoints = MyDisplay(XYZItem)
            Points = New ArrayList
            For Each Row In XYZPoints.TableVertex.Rows
                Points.Add(New SimplePoint(Row("X"), Row("Y"), Row("Z")))
            Next

            ' The origin is read before sorting. It is at distance 0, so the first output line
            ' starts with 0.
            Origin = CType(Points(0), SimplePoint)
            ' The right bound is exclusive, so Count is passed rather than Count - 1.
            quicksort(Points, Origin, 0, Points.Count)

            OutFile.WriteDataLine("<BeginCrossSection>")
            For Each P In Points
                OutFile.WriteDataLine(Origin.CalcDistance(P).ToString(Globalization.CultureInfo.InvariantCulture) & " " & P.Z.ToString(Globalization.CultureInfo.InvariantCulture))
            Next
            OutFile.WriteDataLine("<EndCrossSection>")
            OutFile.WriteBlankLine()
        Next

        OutFile.Finish()

    End Sub

    Private Sub quicksort(ByRef a As ArrayList, ByRef origin As SimplePoint, ByVal left As Integer, ByVal right As Integer)
        ' Note, this is an exclusive partition.
        Dim split As Integer
        ' Ranges of zero or one element are already sorted, which ends the recursion.
        If right - left > 1 Then
            split = getpivot(a, left, right)
            split = partition(a, origin, left, right, split)
            ' The pivot now sits at split in its final place, so both halves leave it out.
            quicksort(a, origin, left, split)
            quicksort(a, origin, split + 1, right)
        End If
    End Sub

    Private Function getpivot(ByRef a As Object, ByVal left As Integer, ByVal right As Integer)
        Dim r As Random = New Random()
        ' Random.Next excludes its upper bound. For left=0 and right=5 this gives an index from 0
        ' to 3.
        Return r.Next(left, right - 1)
    End Function

    Private Function partition(ByRef a As ArrayList, ByRef origin As SimplePoint, ByVal left As Integer, ByVal right As Integer, ByRef pivot As Integer)
        ' Squared distances give the same order as real distances without taking a square root.
        Dim P As SimplePoint, pvt As SimplePoint = CType(a(pivot), SimplePoint), d As Double = Math.Pow(pvt.X - origin.X, 2.0) + Math.Pow(pvt.Y - origin.Y, 2.0)
        Dim i, j As Object
        ' The pivot is parked in the last slot while left..right-2 is scanned. Points no farther
        ' than the pivot are moved below i, and the pivot is then swapped into slot i.
        swap(a(right - 1), a(pivot))
        i = left
        For j = left To right - 2
            P = CType(a(j), SimplePoint)
            If Math.Pow(P.X - origin.X, 2.0) + Math.Pow(P.Y - origin.Y, 2.0) <= d Then
                swap(a(i), a(j))
                i += 1
            End If
        Next
        swap(a(right - 1), a(i))
        Return i
    End Function

    ''' <summary>
    ''' When ArrayList items are passed ByRef, VB writes the swapped values back into the list after
    ''' the call.
    ''' </summary>
    Public Sub swap(ByRef v1 As Object, ByRef v2 As Object)
        Dim tmp As Object = v1
        v1 = v2
        v2 = tmp
    End Sub
End Class
