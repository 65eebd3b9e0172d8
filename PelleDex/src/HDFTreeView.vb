''' <summary>
''' Represents HDF5 file contents as Windows Forms tree and list items, and builds the tree by
''' walking an open group. Each node carries an HDFDataItem with the file path, whether it is a
''' group or a dataset, and its parent group path; dataset nodes also get the rank and dimension
''' array. FillSubGroup adds one child node per object in the group, sets image 1 for groups and
''' image 2 for datasets, and recurses into each subgroup. The subgroup is opened by its full path
''' and closed once its whole subtree is filled.
''' </summary>
Public Class HDFTreeNode
    Inherits System.Windows.Forms.TreeNode
    Public HDFDataItem As New HDFDataItem

    Public Sub New()
    End Sub
    Public Sub New(ByVal lFile As String, ByVal lTreeType As HDFDataItem.TreeTypes, ByVal lText As String)
        Text = lText
        HDFDataItem.File = lFile
        HDFDataItem.Type = lTreeType
    End Sub
    Public Sub New(ByVal lFile As String)
        HDFDataItem.File = lFile
    End Sub
    ''' <summary>
    ''' Only the data item and the text are carried over, so the clone has no image indexes and no
    ''' child nodes, even when the source is a group.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim lTreeNode As New HDFTreeNode
        lTreeNode.HDFDataItem = HDFDataItem
        lTreeNode.Text = Text
        Return lTreeNode
    End Function
End Class
Public Class HDFListViewItem
    Inherits System.Windows.Forms.ListViewItem
    Public HDFDataItem As New HDFDataItem
End Class
''' <summary>
''' Fills a tree of HDFTreeNode from an open HDF5 group: shared by SWATResult and Animation.
''' </summary>
Public Module HDFTree

    Public Sub FillSubGroup(ByVal Filename As String, ByVal myHDF As VCHDF, _
        ByVal ParentNode As TreeNode, ByVal ID As Integer, ByVal GroupName As String)

        Dim Status As Integer
        Dim Title As String
        Dim ChildName As String
        Dim NumberOfChildren As Integer
        Dim ItemIndex As Integer
        Dim DataType As Integer
        Dim DataSpace As Integer
        Dim DataSet As Integer
        Dim DataClass As Integer
        Dim ObjectType As Integer
        Dim Size As UInt32
        Dim Dims() As Integer
        Dim MaxDims() As Integer
        Dim Name As String
        Dim rank As Integer
        Dim groupID As Integer
        Dim myChildNode As HDFTreeNode

        Title = ""

        'READ CONTENTS OF GROUP
        Status = myHDF.H5Gget_num_objs_VB(ID, NumberOfChildren)
        ' Objects are visited by index in the order HDF5 reports them; with zero children the loop
        ' is skipped and the parent stays a leaf.
        For ItemIndex = 0 To NumberOfChildren - 1
            myChildNode = New HDFTreeNode(Filename)
            Status = myHDF.H5Gget_objname_by_idx_VB(ID, Convert.ToUInt64(ItemIndex), Title, _
                Convert.ToUInt32(Title.Length))
            ChildName = Title
            myChildNode.Text = Title
            ObjectType = myHDF.H5Gget_objtype_by_idx_VB(ID, Convert.ToUInt64(ItemIndex))
            ' Objects that are neither groups nor datasets still get a node, but with only File
            ' and Text set and the default image index.
            If ObjectType = myHDF.H5G_GROUP_VB Then
                myChildNode.ImageIndex = 1
                myChildNode.SelectedImageIndex = 1
                myChildNode.HDFDataItem.Type = HDFDataItem.TreeTypes.Group
                myChildNode.HDFDataItem.GroupName = GroupName
            ElseIf ObjectType = myHDF.H5G_DATASET_VB Then
                'FILL DATASET ATTRIBUTES
                DataSet = myHDF.H5Dopen_VB(ID, Title)
                DataSpace = myHDF.H5Dget_space_VB(DataSet)
                rank = myHDF.H5Sget_simple_extent_ndims_VB(DataSpace)
                DataType = myHDF.H5Dget_type_VB(DataSet)
                Size = myHDF.H5Tget_size_VB(DataType)
                DataClass = myHDF.H5Tget_class_VB(DataType)
                Status = myHDF.H5Tclose_VB(DataType)
                ' Fresh arrays are needed for each dataset because the node keeps a reference to
                ' Dims; reusing one array would make every dataset node share the last
                ' dimensions read.
                ReDim Dims(6)
                ReDim MaxDims(6)
                ' Seven slots are allocated, and only the first rank entries receive dimension
                ' sizes.
                Status = myHDF.H5Sget_simple_extent_dims_VB(DataSpace, Dims, MaxDims)
                Status = myHDF.H5Sclose_VB(DataSpace)
                ' Both handles are closed before the node is filled, so the node keeps copied
                ' values, not open handles.
                Status = myHDF.H5Dclose_VB(DataSet)
                myChildNode.ImageIndex = 2
                myChildNode.SelectedImageIndex = 2
                myChildNode.HDFDataItem.Rank = rank
                myChildNode.HDFDataItem.Dims = Dims
                myChildNode.HDFDataItem.Type = HDFDataItem.TreeTypes.DataSet
                myChildNode.HDFDataItem.GroupName = GroupName
                myChildNode.HDFDataItem.DataSetName = Title
            End If

            ' The node joins its parent before the recursion below fills it, so subgroups attach
            ' to nodes already in the tree.
            ParentNode.Nodes.Add(myChildNode)


            'GET NAME OF PROPERTY
            If myHDF.H5Gget_objtype_by_idx_VB(ID, Convert.ToUInt64(ItemIndex)) = myHDF.H5G_GROUP_VB Then
                ' The root is special-cased to avoid a double slash: "/" with "Results" gives
                ' "/Results", then "/Results" with "Reach" gives "/Results/Reach".
                If GroupName = "/" Then
                    Name = GroupName & ChildName
                Else
                    Name = GroupName & "/" & ChildName
                End If
                ' Each group handle stays open until every group beneath it is finished, so the
                ' number of open handles grows with nesting depth.
                groupID = myHDF.H5Gopen_VB(ID, Name)
                FillSubGroup(Filename, myHDF, myChildNode, groupID, Name)
                Status = myHDF.H5Gclose_VB(groupID)
            End If
        Next


    End Sub

End Module
