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
    ''' The copy gets only the record and text; child nodes, images and other node properties are
    ''' left at their defaults.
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

    Public Sub FillSubGroup(ByVal Filename As String, ByVal HDFFile As VCHDF, _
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
        Dim MaxDims() As Integer
        Dim MaxDims2() As Integer
        Dim Name As String
        Dim rank As Integer
        Dim groupID As Integer
        Dim myChildNode As HDFTreeNode

        Title = ""

        'READ CONTENTS OF GROUP
        Status = HDFFile.H5Gget_num_objs_VB(ID, NumberOfChildren)
        For ItemIndex = 0 To NumberOfChildren - 1
            myChildNode = New HDFTreeNode(Filename)
            Status = HDFFile.H5Gget_objname_by_idx_VB(ID, Convert.ToUInt64(ItemIndex), Title, _
                Convert.ToUInt32(Title.Length))
            ChildName = Title
            myChildNode.Text = Title
            ObjectType = HDFFile.H5Gget_objtype_by_idx_VB(ID, Convert.ToUInt64(ItemIndex))
            If ObjectType = HDFFile.H5G_GROUP_VB Then
                myChildNode.ImageIndex = 1
                myChildNode.SelectedImageIndex = 1
                myChildNode.HDFDataItem.Type = HDFDataItem.TreeTypes.Group
                myChildNode.HDFDataItem.GroupName = GroupName
            ElseIf ObjectType = HDFFile.H5G_DATASET_VB Then
                'FILL DATASET ATTRIBUTES
                DataSet = HDFFile.H5Dopen_VB(ID, Title)
                DataSpace = HDFFile.H5Dget_space_VB(DataSet)
                rank = HDFFile.H5Sget_simple_extent_ndims_VB(DataSpace)
                DataType = HDFFile.H5Dget_type_VB(DataSet)
                Size = HDFFile.H5Tget_size_VB(DataType)
                DataClass = HDFFile.H5Tget_class_VB(DataType)
                ' The type handle is closed once size and class are read; the dataspace stays open
                ' until the dimensions are read.
                Status = HDFFile.H5Tclose_VB(DataType)
                ' Fresh arrays are needed for each dataset because the node keeps a reference to
                ' MaxDims; reusing one array would make every dataset node share the last
                ' dimensions read.
                ReDim MaxDims(6)
                ReDim MaxDims2(6)
                Status = HDFFile.H5Sget_simple_extent_dims_VB(DataSpace, MaxDims, MaxDims2)
                Status = HDFFile.H5Sclose_VB(DataSpace)
                Status = HDFFile.H5Dclose_VB(DataSet)
                myChildNode.ImageIndex = 2
                myChildNode.SelectedImageIndex = 2
                myChildNode.HDFDataItem.Rank = rank
                myChildNode.HDFDataItem.Dims = MaxDims
                myChildNode.HDFDataItem.Type = HDFDataItem.TreeTypes.DataSet
                myChildNode.HDFDataItem.GroupName = GroupName
                myChildNode.HDFDataItem.DataSetName = Title
            End If

            ParentNode.Nodes.Add(myChildNode)


            'GET NAME OF PROPERTY
            If HDFFile.H5Gget_objtype_by_idx_VB(ID, Convert.ToUInt64(ItemIndex)) = HDFFile.H5G_GROUP_VB Then
                If GroupName = "/" Then
                    Name = GroupName & ChildName
                Else
                    Name = GroupName & "/" & ChildName
                End If
                groupID = HDFFile.H5Gopen_VB(ID, Name)
                FillSubGroup(Filename, HDFFile, myChildNode, groupID, Name)
                Status = HDFFile.H5Gclose_VB(groupID)
            End If
        Next


    End Sub

End Module
