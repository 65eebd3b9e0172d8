''' <summary>
''' Holds the location of one HDF5 dataset (file path, group and dataset name) and its shape, plus
''' its values once read as Single arrays. Callers set File, GroupName, DataSetName, Rank and Dims
''' first. LoadDataSet then opens the file, group and dataset through a VCHDF wrapper, reads the
''' whole dataspace, and fills whichever of the 1-D, 2-D or 3-D arrays matches Rank. UnLoadDataSet
''' drops all three arrays and clears the loaded flag. Type and NumType are only stored; the loading
''' code decides float versus integer from the file itself.
''' </summary>
Public Class HDFDataItem

    Private myName As String
    Private myGroup As String
    Private myFile As String
    Private myRank As Integer
    ''' <summary>
    ''' Seven slots, but only the first Rank entries are read, innermost dimension first: Dims(0)
    ''' becomes the last array index, so Dims = {4, 3} yields an array sized (2, 3), that is 3 rows
    ''' of 4.
    ''' </summary>
    Private myDims(6) As Integer
    Private myNumType As NumericType
    Private myType As TreeTypes
    ''' <summary>
    ''' Changed only by LoadDataSet, for float or integer data, and by UnLoadDataSet.
    ''' </summary>
    Private IsLoaded As Boolean = False

    Private myArray1D() As Single
    Private myArray2D(,) As Single
    Private myArray3D(,,) As Single

    Public Property Type() As TreeTypes
        Get
            Return myType
        End Get
        Set(ByVal Value As TreeTypes)
            myType = Value
        End Set
    End Property

    Public Property Rank() As Integer
        Get
            Return myRank
        End Get
        Set(ByVal Value As Integer)
            myRank = Value
        End Set
    End Property

    Public Property Dims() As Integer()
        Get
            Return myDims
        End Get
        Set(ByVal Value As Integer())
            ' Stores the caller's array reference, so later changes the caller makes to that array
            ' change this item's shape too.
            myDims = Value
        End Set
    End Property

    Public Property File() As String
        Get
            Return myFile
        End Get
        Set(ByVal Value As String)
            myFile = Value
        End Set
    End Property

    Public Property GroupName() As String
        Get
            Return myGroup
        End Get
        Set(ByVal Value As String)
            myGroup = Value
        End Set
    End Property

    Public Property DataSetName() As String
        Get
            Return myName
        End Get
        Set(ByVal Value As String)
            myName = Value
        End Set
    End Property

    Public Property NumType() As NumericType
        Get
            Return myNumType
        End Get
        Set(ByVal Value As NumericType)
            myNumType = Value
        End Set
    End Property

    Public ReadOnly Property myData1D() As Single()
        Get
            Return myArray1D
        End Get
    End Property

    Public ReadOnly Property myData2D() As Single(,)
        Get
            Return myArray2D
        End Get
    End Property

    Public ReadOnly Property myData3D() As Single(,,)
        Get
            Return myArray3D
        End Get
    End Property

    ''' <summary>
    ''' Declared without As, so the Boolean is returned boxed as Object.
    ''' </summary>
    Public ReadOnly Property Loaded()
        Get
            Return IsLoaded
        End Get
    End Property

    Public Enum TreeTypes As Integer
        File = 0
        Group = 1
        DataSet = 2
    End Enum

    Public Enum NumericType As Integer
        Int = 0
        Float = 1
        DoublePrecision = 2
    End Enum

#Region " ProcedurosSUB "

    ''' <summary>
    ''' Rank and Dims must already match the stored dataset, because the buffers are sized from them
    ''' and the read covers the whole dataspace; only ranks 1 to 3 fill an array.
    ''' </summary>
    Public Sub LoadDataSet()
        Dim FileID As Int32
        Dim GroupId As Int32
        Dim DSId As Int32
        Dim TypeID As Int32
        Dim DataTypeClass As Integer
        Dim status As Integer

        Dim i, j, k As Integer

        ' Handles are opened file, then group, then dataset, and each later call depends on the
        ' one before; they are closed in the reverse order at the end.
        Dim myHDF As New VCHDF
        FileID = myHDF.H5Fopen_VB(Me.myFile, myHDF.H5F_ACC_RDONLY_VB, myHDF.H5P_DEFAULT_VB)
        GroupId = myHDF.H5Gopen_VB(FileID, Me.myGroup)
        DSId = myHDF.H5Dopen_VB(GroupId, Me.myName)

        ' Get DataType Access Property
        TypeID = myHDF.H5Dget_type_VB(DSId)
        ' Get Class type
        DataTypeClass = myHDF.H5Tget_class_VB(TypeID)

        Dim dataIn1D() As Int32
        Dim dataIn1FR() As Single
        Dim dataIn2D(,) As Int32
        Dim dataIn2FR(,) As Single
        Dim dataIn3D(,,) As Int32
        Dim dataIn3FR(,,) As Single

        Dim spaceID As Int32
        spaceID = myHDF.H5Dget_space_VB(DSId)
        ' Reads below pass H5S_ALL for both spaces, so the entire dataset lands in the buffer.
        status = myHDF.H5Sselect_all_VB(spaceID)

        ' Branches on the type class stored in the file, not on NumType.
        Select Case DataTypeClass
            Case myHDF.H5T_FLOAT_VB

                Select Case Me.myRank
                    Case 1

                        ' Upper bound is size minus one, so Dims(0) = 10 gives indices 0 to 9.
                        ReDim dataIn1FR(Me.myDims(0) - 1)
                        ReDim myArray1D(Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_FLOAT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn1FR)
                        ' Local Information
                        myArray1D = dataIn1FR
                        ' Clears only the local variable; the field keeps the array it now shares,
                        ' and the array allocated just above is discarded.
                        Erase dataIn1FR
                    Case 2
                        ' For Dims = {4, 3}, this allocates (2, 3), matching the row-major layout
                        ' of a 3-by-4 dataset.
                        ReDim dataIn2FR(Me.myDims(1) - 1, Me.myDims(0) - 1)
                        ReDim myArray2D(Me.myDims(1) - 1, Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_FLOAT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn2FR)
                        ' Local Information
                        myArray2D = dataIn2FR
                        Erase dataIn2FR
                    Case 3
                        ' Dims(2) is the outermost dimension, Dims(0) the innermost.
                        ReDim dataIn3FR(Me.myDims(2) - 1, Me.myDims(1) - 1, Me.myDims(0) - 1)
                        ReDim myArray3D(Me.myDims(2) - 1, Me.myDims(1) - 1, Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_FLOAT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn3FR)
                        ' Local Information
                        myArray3D = dataIn3FR
                        Erase dataIn3FR
                End Select

                ' Reflects only the status of the last call made before this line.
                IsLoaded = status >= 0
            Case myHDF.H5T_INTEGER_VB

                Select Case Me.myRank
                    Case 1
                        ' Integers are read into an Int32 buffer and widened to Single one element
                        ' at a time; values beyond 16,777,216 in magnitude can round, because
                        ' Single keeps 24 bits of precision.
                        ReDim dataIn1D(Me.myDims(0) - 1)
                        ReDim myArray1D(Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_INT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn1D)
                        ' Local Information
                        For i = 0 To dataIn1D.GetUpperBound(0)
                            myArray1D(i) = dataIn1D(i)
                        Next i
                        Erase dataIn1FR
                    Case 2
                        ReDim dataIn2D(Me.myDims(1) - 1, Me.myDims(0) - 1)
                        ReDim myArray2D(Me.myDims(1) - 1, Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_INT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn2D)
                        ' Local Information
                        For i = 0 To dataIn2D.GetUpperBound(0)
                            For j = 0 To dataIn2D.GetUpperBound(1)
                                myArray2D(i, j) = dataIn2D(i, j)
                            Next
                        Next i
                        Erase dataIn2FR
                    Case 3
                        ReDim dataIn3D(Me.myDims(2) - 1, Me.myDims(1) - 1, Me.myDims(0) - 1)
                        ReDim myArray3D(Me.myDims(2) - 1, Me.myDims(1) - 1, Me.myDims(0) - 1)

                        status = myHDF.H5Dread_VB(DSId, myHDF.H5T_NATIVE_INT_VB, myHDF.H5S_ALL_VB, myHDF.H5S_ALL_VB, myHDF.H5P_DEFAULT_VB, dataIn3D)
                        ' Local Information
                        For i = 0 To dataIn3D.GetUpperBound(0)
                            For j = 0 To dataIn3D.GetUpperBound(1)
                                For k = 0 To dataIn3D.GetUpperBound(2)
                                    myArray3D(i, j, k) = dataIn3D(i, j, k)
                                Next
                            Next
                        Next i
                        Erase dataIn3FR
                End Select

                IsLoaded = status >= 0
            Case Else
                ' Any other type class leaves the arrays and IsLoaded as they were.
                MsgBox("Internal Error", MsgBoxStyle.OkOnly, "Error")
        End Select


        ' Each status overwrites the one before, and none of them is checked.
        status = myHDF.H5Sclose_VB(spaceID)
        status = myHDF.H5Tclose_VB(TypeID)
        status = myHDF.H5Dclose_VB(DSId)
        status = myHDF.H5Gclose_VB(GroupId)
        status = myHDF.H5Fclose_VB(FileID)


    End Sub

    ''' <summary>
    ''' Drops the array references without touching the file. LoadDataSet can be called again
    ''' afterwards to reread the data.
    ''' </summary>
    Public Sub UnLoadDataSet()
        Me.myArray1D = Nothing
        Me.myArray2D = Nothing
        Me.myArray3D = Nothing
        IsLoaded = False
    End Sub

#End Region

End Class
