Option Strict Off
Option Explicit On
Imports Mohid_Base

''' <summary>
''' Data-selection window over one HDF5 result, shown by HDFFile as HDFData: the file's tree and
''' the lists of datasets HDFFile turns into drawing data. The user moves datasets (or whole groups)
''' from the tree into the list of the open tab; Load Data reads every listed dataset.
''' Arrays keep the dataset's own index order: myData2D(i, j), myData3D(i, j, k).
''' </summary>
Public Class Animation

    Public GeneralSettings As New GeneralSettings

    Private IsReady As Boolean = False
    Private IsReady3D As Boolean = False

    ''' <summary>
    ''' Keys of the lists in the project file, in the order of AllLists and of the tabs.
    ''' </summary>
    Private ListKeys() As String = {"GRID_X", "GRID_Y", "COLOR", "CONTOUR", "VECTOR_X", "VECTOR_Y", _
        "PARTICLE_X", "PARTICLE_Y", "PARTICLE_C", "BOTTOM", "VERTICAL_Z", "MAPPING", "TIME"}

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Text = Me.Text & " - " & GlobalFunctions.ExtractNameFromFullPath(FileName)
        If LoadFile Then
            Success = OpenHDFFile(FileName)
        End If
    End Sub

    ''' <summary>
    ''' Fills TreeView1 with the whole file. A file HDF5 cannot open gives a message and False.
    ''' </summary>
    Private Function OpenHDFFile(ByVal FileName As String) As Boolean
        Dim myHDF As New VCHDF
        Dim status As Integer
        Dim file_id As Integer
        Dim root_id As Integer
        Dim myRoot As HDFTreeNode

        status = myHDF.H5open_VB()
        file_id = myHDF.H5Fopen_VB(FileName, myHDF.H5F_ACC_RDONLY_VB, myHDF.H5P_DEFAULT_VB)
        If file_id < 0 Then
            MsgBox("Not an HDF5 file: " & FileName, MsgBoxStyle.Exclamation, "Error")
            Return False
        End If
        root_id = myHDF.H5Gopen_VB(file_id, "/")
        myRoot = New HDFTreeNode(FileName, HDFDataItem.TreeTypes.File, GlobalFunctions.ExtractNameFromFullPath(FileName))
        Me.TreeView1.Nodes.Add(myRoot)
        FillSubGroup(FileName, myHDF, myRoot, root_id, "/")
        status = myHDF.H5Gclose_VB(root_id)
        status = myHDF.H5Fclose_VB(file_id)
        myRoot.Expand()
        Return True
    End Function

    Private ReadOnly Property AllLists() As ListView()
        Get
            Return New ListView() {Me.ListGridX, Me.ListGridY, Me.ListColor, Me.ListContour, Me.ListVectorX, _
                Me.ListVectorY, Me.ListParticX, Me.ListParticY, Me.ListParticC, Me.ListBottom, Me.ListVerticalZ, _
                Me.ListMapping, Me.ListTime}
        End Get
    End Property

    Public ReadOnly Property ReadyToRender() As Boolean
        Get
            Return IsReady
        End Get
    End Property

    Public ReadOnly Property ReadyToRender3D() As Boolean
        Get
            Return IsReady3D
        End Get
    End Property

    ''' <summary>
    ''' The extent of the corners of the first grid (ListGridX / ListGridY, loaded).
    ''' </summary>
    Public ReadOnly Property Limits() As RectangleF
        Get
            Dim X(,) As Single = CType(Me.ListGridX.Items(0), HDFListViewItem).HDFDataItem.myData2D
            Dim Y(,) As Single = CType(Me.ListGridY.Items(0), HDFListViewItem).HDFDataItem.myData2D
            Dim xMin As Single = Single.MaxValue, xMax As Single = Single.MinValue
            Dim yMin As Single = Single.MaxValue, yMax As Single = Single.MinValue
            For Each Value As Single In X
                xMin = Math.Min(xMin, Value)
                xMax = Math.Max(xMax, Value)
            Next
            For Each Value As Single In Y
                yMin = Math.Min(yMin, Value)
                yMax = Math.Max(yMax, Value)
            Next
            Return New RectangleF(xMin, yMin, xMax - xMin, yMax - yMin)
        End Get
    End Property

    ''' <summary>
    ''' The layer NumericUpDown1 (1-based) of the last index: Slice(i, j) = data(i, j, layer - 1).
    ''' </summary>
    Public Function GetSlice(ByVal data(,,) As Single) As Single(,)
        Dim Layer As Integer = CInt(Me.GeneralSettings.NumericUpDown1.Value) - 1
        Dim Slice(data.GetUpperBound(0), data.GetUpperBound(1)) As Single
        Dim i, j As Integer
        For i = 0 To data.GetUpperBound(0)
            For j = 0 To data.GetUpperBound(1)
                Slice(i, j) = data(i, j, Layer)
            Next
        Next
        Return Slice
    End Function

    ''' <summary>
    ''' Ready when a grid pair is chosen and loaded; 3D as well when vertical data is loaded too.
    ''' </summary>
    Public Sub VerifyOptions()
        IsReady = False
        IsReady3D = False
        If Me.ListGridX.Items.Count = 0 Or Me.ListGridY.Items.Count = 0 Then
            MsgBox("No grid selected: choose the grid X and Y datasets.", MsgBoxStyle.Exclamation, "Data Selection")
            Exit Sub
        End If
        If Not (CType(Me.ListGridX.Items(0), HDFListViewItem).HDFDataItem.Loaded And _
                CType(Me.ListGridY.Items(0), HDFListViewItem).HDFDataItem.Loaded) Then
            MsgBox("The grid is not loaded: use Data - Load Data.", MsgBoxStyle.Exclamation, "Data Selection")
            Exit Sub
        End If
        IsReady = True
        If Me.ListVerticalZ.Items.Count > 0 Then
            IsReady3D = CType(Me.ListVerticalZ.Items(0), HDFListViewItem).HDFDataItem.Loaded
        End If
    End Sub

    ''' <summary>
    ''' Adds what the General Settings choose to the lists still empty, then loads every listed
    ''' dataset. 3D data sets the layer range of NumericUpDown1 (1 to the fewest layers).
    ''' </summary>
    Public Sub mnuLoadData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadData.Click
        With Me.GeneralSettings
            If .CheckAddGrid.Checked Then
                If .RadioConnection.Checked Then
                    QuickAdd(Me.ListGridX, "/Grid/ConnectionX")
                    QuickAdd(Me.ListGridY, "/Grid/ConnectionY")
                Else
                    QuickAdd(Me.ListGridX, "/Grid/Longitude")
                    QuickAdd(Me.ListGridY, "/Grid/Latitude")
                End If
            End If
            If .CheckAddMapping.Checked Then
                If .RadioWaterPoints.Checked Then
                    QuickAdd(Me.ListMapping, "/Grid/WaterPoints2D")
                Else
                    QuickAdd(Me.ListMapping, "/Grid/OpenPoints")
                End If
            End If
            If .CheckAddTime.Checked Then
                QuickAdd(Me.ListTime, "/Time")
            End If
            If .CheckAddBottom.Checked Then
                QuickAdd(Me.ListVerticalZ, "/Grid/VerticalZ")
                QuickAdd(Me.ListBottom, "/Grid/Bathymetry")
            End If
        End With

        Dim Layers As Integer = 0
        For Each List As ListView In Me.AllLists
            For Each Item As HDFListViewItem In List.Items
                Item.HDFDataItem.LoadDataSet()
                If Item.HDFDataItem.Rank = 3 Then
                    If Layers = 0 Or Item.HDFDataItem.myData3D.GetUpperBound(2) + 1 < Layers Then
                        Layers = Item.HDFDataItem.myData3D.GetUpperBound(2) + 1
                    End If
                End If
            Next
        Next
        If Layers > 0 Then
            Me.GeneralSettings.NumericUpDown1.Minimum = 1
            Me.GeneralSettings.NumericUpDown1.Maximum = Layers
            Me.GeneralSettings.NumericUpDown1.Enabled = True
        End If
    End Sub

    Private Sub QuickAdd(ByVal List As ListView, ByVal Path As String)
        Dim Node As HDFTreeNode = FindNode(Me.TreeView1.Nodes(0).Nodes, Path)
        If List.Items.Count = 0 And Not Node Is Nothing Then
            AddNode(List, Node)
        End If
    End Sub

    Private Function NodePath(ByVal Node As HDFTreeNode) As String
        If Node.HDFDataItem.GroupName = "/" Then
            Return "/" & Node.Text
        End If
        Return Node.HDFDataItem.GroupName & "/" & Node.Text
    End Function

    Private Function FindNode(ByVal Nodes As TreeNodeCollection, ByVal Path As String) As HDFTreeNode
        For Each Node As HDFTreeNode In Nodes
            If NodePath(Node) = Path Then
                Return Node
            End If
            If Path.StartsWith(NodePath(Node) & "/") Then
                Return FindNode(Node.Nodes, Path)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A dataset becomes one list item (sharing the node's HDFDataItem); a group or the file adds
    ''' every dataset under it, in the file's order.
    ''' </summary>
    Private Sub AddNode(ByVal List As ListView, ByVal Node As HDFTreeNode)
        Dim Item As HDFListViewItem
        If Node.HDFDataItem.Type = HDFDataItem.TreeTypes.DataSet Then
            Item = New HDFListViewItem
            Item.HDFDataItem = Node.HDFDataItem
            Item.Text = NodePath(Node)
            List.Items.Add(Item)
        Else
            For Each Child As HDFTreeNode In Node.Nodes
                AddNode(List, Child)
            Next
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click, TreeView1.DoubleClick
        If Not Me.TreeView1.SelectedNode Is Nothing Then
            AddNode(Me.AllLists(Me.TabControl1.SelectedIndex), Me.TreeView1.SelectedNode)
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim List As ListView = Me.AllLists(Me.TabControl1.SelectedIndex)
        While List.SelectedItems.Count > 0
            List.Items.Remove(List.SelectedItems(0))
        End While
    End Sub

    Private Sub mnuGeneralSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeneralSettings.Click
        Me.GeneralSettings.ShowDialog()
    End Sub

    Private Sub Animation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call VerifyOptions()
    End Sub

    ''' <summary>
    ''' One line "KEY : /group/dataset" per listed dataset, in a block of its own.
    ''' </summary>
    Public Sub WriteItemsInListBoxes(ByVal OutData As OutData)
        Dim l As Integer
        OutData.WriteDataLine("<<begin_data_lists>>")
        For l = 0 To Me.ListKeys.GetUpperBound(0)
            For Each Item As HDFListViewItem In Me.AllLists(l).Items
                OutData.WriteDataLine(Me.ListKeys(l), Item.Text)
            Next
        Next
        OutData.WriteDataLine("<<end_data_lists>>")
    End Sub

    ''' <summary>
    ''' Reads the block WriteItemsInListBoxes wrote (a block in block in block: SearchType 4) back
    ''' into the lists, each path found in the file's tree.
    ''' </summary>
    Public Sub ReadItemsInListBoxes(ByVal EnterData As EnterData, ByVal SearchType As Integer)
        Dim Found As Boolean
        Dim Colon As Integer
        Dim l As Integer
        Dim Node As HDFTreeNode
        For Each List As ListView In Me.AllLists
            List.Items.Clear()
        Next
        Call EnterData.ExtractBlockFromBlockFromBlock("<<begin_data_lists>>", "<<end_data_lists>>", Found)
        For Each Line As String In EnterData.BlockLines(SearchType)
            Colon = Line.IndexOf(":")
            If Colon > 0 Then
                l = Array.IndexOf(Me.ListKeys, Line.Substring(0, Colon).Trim)
                Node = FindNode(Me.TreeView1.Nodes(0).Nodes, Line.Substring(Colon + 1).Trim)
                If l >= 0 And Not Node Is Nothing Then
                    AddNode(Me.AllLists(l), Node)
                End If
            End If
        Next
    End Sub

End Class
