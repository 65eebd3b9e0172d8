' Shows SWAT model results as colors on subbasin polygons, reading a shapefile and the HDF5 file
' of the same name beside it. The loading constructor builds an HDF node tree, finds its /Results
' group and reads each /Time dataset into TimeCollection. Each /Results child is one property,
' whose children hold one 1-D array per instant, indexed by subbasin number. UpDateRenderMatrixes
' turns the selected property and current instant into one color per polygon. The instant is set
' by reading TimeInstant, and colors are also rebuilt on an OK close and on EventUpdateColors.
Imports OpenGL = Tao.OpenGl.Gl
Imports VB = Microsoft.VisualBasic

Public Class SWATResult

    Public ShpHeader As Geotools.IO.ShapefileHeader
    Dim myGeometry As Geotools.Geometries.GeometryCollection
    Public DataTable As DataTable
    Dim DataSet As New DataSet
    ''' <summary>
    ''' One color per geometry, in the same order as myGeometry and the DataTable rows.
    ''' </summary>
    Dim myColor() As OpenGLColor
    ''' <summary>
    ''' Values of the current property at the current instant; element k belongs to subbasin k+1.
    ''' </summary>
    Dim CValues() As Single

    Dim Properties As HDFTreeNode
    Dim Times As HDFTreeNode
    Private TreeView1 As System.Windows.Forms.TreeView
    Public minIndex As Integer
    Public maxIndex As Integer
    ''' <summary>
    ''' Zero-based index of the current instant among a property's child nodes.
    ''' </summary>
    Dim Cindex As Integer
    ''' <summary>
    ''' One-based collection of Single arrays, one per /Time dataset, in the order the group lists
    ''' them.
    ''' </summary>
    Private TimeCollection As New VB.Collection

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'give the name to the Tilte

        Me.GISBaseLabel1.Text += " - " + Me.Text

    End Sub

    ''' <summary>
    ''' The subbasin shapefile (its attribute table with a Subbasin column) and the HDF5 results
    ''' of the same name (.hdf5): one property of /Results per ComboColorBase entry, /Time read.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        ' Success is set to False at each failed step, and each failure leaves the constructor at
        ' once; when LoadFile is False, Success is left as the caller passed it.
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text += " - " + Me.Text

        If LoadFile Then
            Try
                myGeometry = Geotools.IO.Shapefile.ReadAll(FileName, ShpHeader, DataTable)
            Catch ex As Exception
                MsgBox("The file " & FileName & " could not be read as a shapefile.", MsgBoxStyle.Exclamation, "Shapefile")
                Success = False
                Exit Sub
            End Try
            ' The extent comes from the header bounds, for example MinX 10 and MaxX 50 give a
            ' width of 40.
            myLimits = New RectangleF(ShpHeader.Bounds.MinX, ShpHeader.Bounds.MinY, _
                ShpHeader.Bounds.MaxX - ShpHeader.Bounds.MinX, ShpHeader.Bounds.MaxY - ShpHeader.Bounds.MinY)
            LimitsValid = True
            Me.FillLimitsText()
            If Not DataTable.Columns.Contains("Subbasin") Then
                MsgBox("No Subbasin column in " & FileName, MsgBoxStyle.Exclamation, "Error")
                Success = False
                Exit Sub
            End If
            Me.DataGrid1.DataSource = DataTable
            ' This tree view is built here only to hold the node tree that OpenHDFFile fills; its
            ' Nodes(0) is the file root.
            Me.TreeView1 = New System.Windows.Forms.TreeView
            OpenHDFFile(System.IO.Path.ChangeExtension(FileName, ".hdf5"))
            For Each Node As HDFTreeNode In Me.TreeView1.Nodes(0).Nodes
                If Node.Text = "Results" Then
                    Properties = Node
                End If
            Next
            If Properties Is Nothing Then
                MsgBox("No SWAT results (/Results) in " & System.IO.Path.ChangeExtension(FileName, ".hdf5"), MsgBoxStyle.Exclamation, "Error")
                Success = False
                Exit Sub
            End If
            For Each Node As HDFTreeNode In Properties.Nodes
                Me.ComboColorBase.Items.Add(Node.Text)
            Next
            ' Both indexes must be valid before UpDateRenderMatrixes, because it indexes /Results
            ' by SelectedIndex and the property's instants by Cindex.
            Cindex = 0
            Me.ComboColorBase.SelectedIndex = 0
            UpDateRenderMatrixes()
            Success = True
        End If
    End Sub

#Region " Time Conductor Tag "


    Public ReadOnly Property NumberOfInstants()
        Get
            Return TimeCollection.Count
        End Get
    End Property

    ''' <summary>
    ''' The index is one-based and is clamped only from above, so any value past the count gives the
    ''' last instant. Reading this property also makes that instant current and recolors the
    ''' polygons.
    ''' </summary>
    Default Public ReadOnly Property TimeInstant(ByVal IDX As Integer)
        Get

            'Check IDX value should be between 1 and N+1
            Dim myIDX As Integer = Math.Min(IDX, TimeCollection.Count)
            Dim TimeArray() As System.Single
            TimeArray = TimeCollection.Item(myIDX)
            ' The six values are year, month, day, hour, minute and second, each converted from
            ' Single to Integer.
            Dim NewTime As DateTime = New DateTime(TimeArray(0), TimeArray(1), TimeArray(2), _
                TimeArray(3), TimeArray(4), TimeArray(5))
            Cindex = myIDX - 1
            UpDateRenderMatrixes()
            Return NewTime

        End Get
    End Property

#End Region

    Public ReadOnly Property Geometry() As Geotools.Geometries.GeometryCollection
        Get
            Return Me.myGeometry
        End Get
    End Property

    Public ReadOnly Property OpenGLColor() As OpenGLColor()
        Get
            Return myColor
        End Get
    End Property

    Private Sub SWATResult_Closing(ByVal sender As Object, _
           ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Update data only if ok
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The combo's change handler is empty, so a new property choice takes effect only
            ' here, on a time step, or on EventUpdateColors.
            UpDateRenderMatrixes()
        End If
    End Sub

    ''' <summary>
    ''' Needs Properties, myGeometry and DataTable loaded, so it runs only after the loading
    ''' constructor has succeeded.
    ''' </summary>
    Private Sub UpDateRenderMatrixes()

        Dim myProp As HDFTreeNode
        myProp = Properties.Nodes(Me.ComboColorBase.SelectedIndex).Nodes(Cindex)
        myProp.HDFDataItem.LoadDataSet()
        ReDim myColor(0 To myGeometry.Count - 1)
        CValues = myProp.HDFDataItem.myData1D

        Dim SubBasinIndex As Integer
        Dim PolVal As Double
        Dim i As Integer
        For i = 0 To myGeometry.Count - 1

            ' Row i must describe geometry i; its Subbasin number, minus one, picks the value. For
            ' example, Subbasin 3 reads CValues(2).
            SubBasinIndex = CInt(DataTable.Rows(i).Item("Subbasin")) - 1
            PolVal = CValues(SubBasinIndex)
            myColor(i) = DlgColorScale.GetColor(PolVal)

        Next

    End Sub

    Private Sub ComboColorBase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboColorBase.SelectedIndexChanged

    End Sub
    Private Sub OpenHDFFile(ByVal Filename As String)

        'Create HDF class
        Dim myHDF As New VCHDF
        Dim status As Integer
        Dim file_id As Integer
        Dim root_id As Integer
        Dim myRoot As HDFTreeNode

        'Initialize FORTRAN interface.
        With myHDF
            status = .H5open_VB()

            'Open an existing file.
            file_id = .H5Fopen_VB(Filename, .H5F_ACC_RDONLY_VB, _
                .H5P_DEFAULT_VB)

            'Open root group.
            root_id = .H5Gopen_VB(file_id, "/")

            'Create Main Root in screen
            myRoot = New HDFTreeNode(Filename, HDFDataItem.TreeTypes.File, _
                   Mohid_Base.GlobalFunctions.ExtractNameFromFullPath(Filename))
            myRoot.ImageIndex = 0
            myRoot.SelectedImageIndex = 0

            'Add Root group to HDF tree
            Me.TreeView1.Nodes.Add(myRoot)

            'Search all childs
            FillSubGroup(Filename, myHDF, myRoot, root_id, "/")

            'Close root group.
            status = .H5Gclose_VB(root_id)
            myRoot.Expand()
            ' The /Time group is read separately with the file still open, and its datasets fill
            ' TimeCollection.
            ReadOneSubGroup(myHDF, file_id, "/Time", Me.TimeCollection)


            'Close the file.
            .H5Fclose_VB(file_id)
            'End FORTRAN interface.
        End With

    End Sub
    Private Sub ReadOneSubGroup(ByVal myHDF As VCHDF, ByVal file_id As Integer, ByVal GroupName As String, ByRef CurrCollection As VB.Collection)

        'Deal : Add Time values to the collection

        Dim group_id As Integer
        Dim dataset_id As Integer
        Dim datatype As Integer
        Dim dataclass As Integer
        Dim status2 As Integer
        Dim j As Integer
        Dim title As String
        Dim dataspace As Integer
        Dim rank As Integer
        title = ""
        Dim Dims(6) As Integer
        Dim MaxDims(6) As Integer
        Dim size As UInt32

        group_id = myHDF.H5Gopen_VB(file_id, GroupName)
        Dim value() As Single
        Dim value2() As Single
        Dim nInstants As Integer
        status2 = myHDF.H5Gget_num_objs_VB(group_id, nInstants)
        For j = 0 To nInstants - 1
            ' Gets the name of the j-th object so it can be opened by name below.
            status2 = myHDF.H5Gget_objname_by_idx_VB(group_id, Convert.ToUInt64(j), title, Convert.ToUInt32(title.Length))
            'Open the dataset.
            dataset_id = myHDF.H5Dopen_VB(group_id, title)

            'Get datatype and dataspace.
            datatype = myHDF.H5Dget_type_VB(dataset_id)
            size = myHDF.H5Tget_size_VB(datatype)
            dataclass = myHDF.H5Tget_class_VB(datatype)
            dataspace = myHDF.H5Dget_space_VB(dataset_id)
            ' Only Dims(0) is used afterwards, so each time dataset is read as a flat array.
            rank = myHDF.H5Sget_simple_extent_dims_VB(dataspace, Dims, MaxDims) 'metodo retorn rank
            status2 = myHDF.H5Sselect_all_VB(dataspace)


            ReDim value(0 To Dims(0) - 1)
            'Read the data.
            status2 = myHDF.H5Dread_VB(dataset_id, myHDF.H5T_NATIVE_FLOAT_VB, _
            myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, value)
            ' Erase clears only the local variables; the collection keeps the array it was just
            ' given.
            value2 = value
            Erase value
            CurrCollection.Add(value2)
            Erase value2

            ' Each dataset's handles are closed inside the loop, so they do not pile up across the
            ' instants.
            status2 = myHDF.H5Tclose_VB(datatype)
            status2 = myHDF.H5Sclose_VB(dataspace)
            status2 = myHDF.H5Dclose_VB(dataset_id)

        Next
        'Close the group.
        status2 = myHDF.H5Gclose_VB(group_id)

    End Sub

    ''' <summary>
    ''' Rebuilds the colors with the current property and instant whenever the base raises
    ''' EventUpdateColors.
    ''' </summary>
    Private Sub UpdateColors() Handles Me.EventUpdateColors

        UpDateRenderMatrixes()

    End Sub


End Class
