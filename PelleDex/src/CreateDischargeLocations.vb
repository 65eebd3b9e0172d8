' Builds a discharge file from point layers. The OK handler first checks that at least one XYZ
' file and exactly one drainage network are ticked and that an output path is set. It then looks
' up both layers through the owning display and, for each point, finds the nearest network node by
' scanning every node. For each point it writes one discharge block holding the name, the
' coordinates, the node ID and the chosen flow column. The output file is opened once, filled in
' that loop and finished at the end.
Partial Public Class CreateDischargeLocations
    Inherits PelleDex.GISBaseForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        AddHandler ButtonOK.Click, AddressOf ButtonOK_Click
    End Sub

#End Region

    ''' <summary>
    ''' Writes one discharge block a point of the checked XYZ files, each with the ID of the
    ''' drainage network node nearest to the point.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyDisplay As OneDisplay
        Dim DischargeFile As Mohid_Base.OutData
        Dim XYZItem As ListViewItem
        Dim XYZPoints As XYZPoint
        Dim DrainageNetwork As DrainageNet
        Dim Point As OnePoint
        Dim Node As DataRow
        Dim NearestNode As DataRow
        Dim Distance, MinDistance As Double
        Dim d As Integer

        If chkXYZFiles.CheckedItems.Count = 0 Then
            MsgBox("At least one XYZ file must be selected.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        ' Exactly one network is required, because CheckedItems(0) below is the only one used.
        If chkDNTFiles.CheckedItems.Count <> 1 Then
            MsgBox("One Drainage Network file must be selected.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        If Locations.File = Nothing Then
            MsgBox("Please select the new file path.", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        MyDisplay = Me.Owner
        DrainageNetwork = MyDisplay(chkDNTFiles.CheckedItems(0))

        ' Opened only after all checks pass, so an invalid choice leaves no file behind.
        DischargeFile = New Mohid_Base.OutData(Locations.File)

        For Each XYZItem In chkXYZFiles.CheckedItems
            XYZPoints = MyDisplay(XYZItem)
            For d = 0 To XYZPoints.TableVertex.Rows.Count - 1
                Point = XYZPoints.RenderPoints(d)

                ' Nearest node: columns 0 ID, 1 X, 2 Y of the nodes table.
                NearestNode = Nothing
                ' Starting at MaxValue lets the first node win. If the nodes table is empty,
                ' NearestNode stays Nothing and NODE_ID is left out.
                MinDistance = Double.MaxValue
                For Each Node In DrainageNetwork.DataTableNodes.Rows
                    ' Squared distance is enough to rank nodes. For example, a node at (3,4) and a
                    ' point at (0,0) give 25.
                    Distance = (CDbl(Node.Item(1)) - Point.X) ^ 2 + (CDbl(Node.Item(2)) - Point.Y) ^ 2
                    ' A strict comparison keeps the earliest node when distances tie.
                    If Distance < MinDistance Then
                        MinDistance = Distance
                        NearestNode = Node
                    End If
                Next

                DischargeFile.WriteDataLine("<begindischarge>")
                DischargeFile.WriteDataLine("NAME", XYZPoints.PointName(d))
                DischargeFile.WriteDataLine("COORD_X", Point.X)
                DischargeFile.WriteDataLine("COORD_Y", Point.Y)
                If Not NearestNode Is Nothing Then DischargeFile.WriteDataLine("NODE_ID", NearestNode.Item(0))
                DischargeFile.WriteDataLine("FLOW_COLUMN", CInt(ValFlowColumn.Value))
                DischargeFile.WriteDataLine("<enddischarge>")
                DischargeFile.WriteBlankLine()
            Next
        Next

        ' Runs after every block is written.
        DischargeFile.Finish()

        If chkOpenFile.Checked Then Process.Start("xdg-open", Locations.File)

    End Sub


End Class
