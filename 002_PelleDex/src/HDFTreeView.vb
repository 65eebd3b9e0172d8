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
