Imports Mohid_Base

''' <summary>
''' Drainage network layer (.dnt): &lt;BeginNode&gt; blocks (ID, COORDINATES x y, GRID_I, GRID_J,
''' BOTTOM_LEVEL) and &lt;BeginReach&gt; blocks (ID, UPSTREAM_NODE, DOWNSTREAM_NODE).
''' DataTableNodes: 0 ID, 1 X, 2 Y, 3 GRID_I, 4 GRID_J, 5 CrossSection (its BottomLevel);
''' DataTableReaches: 0 ID, 1 Upstream Node, 2 Downstream Node.
''' </summary>
Public Class DrainageNet
    Inherits DataItems

    Public DataTableNodes As New DataTable("Nodes")
    Public DataTableReaches As New DataTable("Reaches")

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        ' Columns are added even when LoadFile is False, so an empty network still has the layout
        ' SaveData and Compute rely on.
        Me.DataTableNodes.Columns.Add("ID", GetType(Integer))
        Me.DataTableNodes.Columns.Add("X", GetType(Double))
        Me.DataTableNodes.Columns.Add("Y", GetType(Double))
        Me.DataTableNodes.Columns.Add("GRID_I", GetType(Integer))
        Me.DataTableNodes.Columns.Add("GRID_J", GetType(Integer))
        Me.DataTableNodes.Columns.Add("CrossSection", GetType(CrossSection))
        Me.DataTableReaches.Columns.Add("ID", GetType(Integer))
        Me.DataTableReaches.Columns.Add("Upstream Node", GetType(Integer))
        Me.DataTableReaches.Columns.Add("Downstream Node", GetType(Integer))

        If LoadFile Then
            Dim NetworkFile As New EnterData(FileName)
            Dim BlockFound As Boolean
            Dim ID, GridI, GridJ, UpstreamNode, DownstreamNode As Integer
            Dim Coordinates As String = Nothing
            Dim Values() As String
            Dim Section As CrossSection

            ' Each call takes the next node block from the buffer; the loop ends when no further
            ' block is found. Success depends only on finding at least one node; reaches are
            ' optional.
            NetworkFile.ExtractBlockFromBuffer("<BeginNode>", "<EndNode>", BlockFound)
            Success = BlockFound
            Do While BlockFound
                ' A new CrossSection for every node, so no two rows share one.
                Section = New CrossSection
                NetworkFile.GetDataInteger("ID", ID, 2)
                NetworkFile.GetDataStr("COORDINATES", Coordinates, 2)
                NetworkFile.GetDataInteger("GRID_I", GridI, 2)
                NetworkFile.GetDataInteger("GRID_J", GridJ, 2)
                NetworkFile.GetDataReal("BOTTOM_LEVEL", Section.BottomLevel, 2)
                ' COORDINATES must hold at least two whitespace-separated numbers. Val turns each
                ' one into a Double for the X and Y columns.
                Values = Coordinates.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
                ' Values are passed in column order: ID, X, Y, GRID_I, GRID_J, CrossSection.
                Me.DataTableNodes.Rows.Add(ID, Val(Values(0)), Val(Values(1)), GridI, GridJ, Section)
                NetworkFile.ExtractBlockFromBuffer("<BeginNode>", "<EndNode>", BlockFound)
            Loop

            NetworkFile.ExtractBlockFromBuffer("<BeginReach>", "<EndReach>", BlockFound)
            Do While BlockFound
                NetworkFile.GetDataInteger("ID", ID, 2)
                NetworkFile.GetDataInteger("UPSTREAM_NODE", UpstreamNode, 2)
                NetworkFile.GetDataInteger("DOWNSTREAM_NODE", DownstreamNode, 2)
                Me.DataTableReaches.Rows.Add(ID, UpstreamNode, DownstreamNode)
                NetworkFile.ExtractBlockFromBuffer("<BeginReach>", "<EndReach>", BlockFound)
            Loop

            If Not Success Then
                MsgBox(FileName & " is not a drainage network file.", MsgBoxStyle.Exclamation, "Drainage Network")
                Exit Sub
            End If

            ' Compute with an empty filter takes the aggregate over all rows. The result is
            ' converted to Single here.
            Dim MinX As Single = Me.DataTableNodes.Compute("Min(X)", "")
            Dim MinY As Single = Me.DataTableNodes.Compute("Min(Y)", "")
            ' Width and height are max minus min. For node X values 2, 5 and 9, Left is 2 and
            ' Width is 7.
            Me.myLimits = New RectangleF(MinX, MinY, Me.DataTableNodes.Compute("Max(X)", "") - MinX, Me.DataTableNodes.Compute("Max(Y)", "") - MinY)
            Me.LimitsValid = True
            Me.FillLimitsText()
            ' Row counts come from the tables after both loops, so they include every block read.
            Me.LabelCount.Text = "Nodes: " & Me.DataTableNodes.Rows.Count & "   Reaches: " & Me.DataTableReaches.Rows.Count
        End If
    End Sub

    ''' <summary>
    ''' Writes the nodes and reaches to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Drainage Network") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If

        ' Writes the same block tags and keys the constructor reads, so a saved file loads back in
        ' row order.
        For Each Node As DataRow In Me.DataTableNodes.Rows
            NewFile.WriteDataLine("<BeginNode>")
            NewFile.WriteDataLine("ID", Node(0))
            ' Str adds a leading space to non-negative numbers. The whitespace split on load
            ' ignores it.
            NewFile.WriteDataLine("COORDINATES", Str(Node(1)) & " " & Str(Node(2)))
            NewFile.WriteDataLine("GRID_I", Node(3))
            NewFile.WriteDataLine("GRID_J", Node(4))
            ' Only BottomLevel is written from the node's CrossSection.
            NewFile.WriteDataLine("BOTTOM_LEVEL", CType(Node(5), CrossSection).BottomLevel)
            NewFile.WriteDataLine("<EndNode>")
        Next
        For Each Reach As DataRow In Me.DataTableReaches.Rows
            NewFile.WriteDataLine("<BeginReach>")
            NewFile.WriteDataLine("ID", Reach(0))
            NewFile.WriteDataLine("UPSTREAM_NODE", Reach(1))
            NewFile.WriteDataLine("DOWNSTREAM_NODE", Reach(2))
            NewFile.WriteDataLine("<EndReach>")
        Next
        ' Finish is also called on a file the caller passed in.
        NewFile.Finish()
    End Sub

End Class
