' Stands in for VCHDF, the HDF5 wrapper the program calls (New VCHDF, then its H5*_VB members).
' Hands on to Debian's HDF5 library (libhdf5_serial.so.103, package libhdf5-103-1) by DllImport.
' Handles are Int32 for the callers; this class's own table maps them to the library's 64-bit hid_t.
' Dimensions come back in reversed (Fortran) order, and object names whole whatever size is passed.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Namespace Global

    Public Class VCHDF

        Private Const HDF5 As String = "libhdf5_serial.so.103"

        Public Const H5F_ACC_RDONLY_VB As Integer = 0
        Public Const H5P_DEFAULT_VB As Integer = 0
        Public Const H5S_ALL_VB As Integer = 0
        Public Const H5G_GROUP_VB As Integer = 0
        Public Const H5G_DATASET_VB As Integer = 1
        Public Const H5T_INTEGER_VB As Integer = 0
        Public Const H5T_FLOAT_VB As Integer = 1

        ' Handle 0 stands for H5P_DEFAULT / H5S_ALL (hid_t 0); a negative hid_t (failure) stays -1.
        Private Shared HandleTable As New Dictionary(Of Integer, Long)
        Private Shared NextHandle As Integer = 1
        Private Shared NativeFloat As Integer = 0
        Private Shared NativeInt As Integer = 0

#Region " Library "
        <DllImport(HDF5)> Private Shared Function H5open() As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Fopen(ByVal name As String, ByVal flags As UInteger, ByVal fapl As Long) As Long
        End Function
        <DllImport(HDF5)> Private Shared Function H5Fclose(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Gopen2(ByVal loc As Long, ByVal name As String, ByVal gapl As Long) As Long
        End Function
        <DllImport(HDF5)> Private Shared Function H5Gclose(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Gget_num_objs(ByVal loc As Long, ByRef num As ULong) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Gget_objname_by_idx(ByVal loc As Long, ByVal idx As ULong, ByVal name As IntPtr, ByVal size As UIntPtr) As IntPtr
        End Function
        <DllImport(HDF5)> Private Shared Function H5Gget_objtype_by_idx(ByVal loc As Long, ByVal idx As ULong) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Dopen2(ByVal loc As Long, ByVal name As String, ByVal dapl As Long) As Long
        End Function
        <DllImport(HDF5)> Private Shared Function H5Dclose(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Dget_type(ByVal id As Long) As Long
        End Function
        <DllImport(HDF5)> Private Shared Function H5Dget_space(ByVal id As Long) As Long
        End Function
        <DllImport(HDF5)> Private Shared Function H5Dread(ByVal id As Long, ByVal memType As Long, ByVal memSpace As Long, ByVal fileSpace As Long, ByVal plist As Long, ByVal buf As IntPtr) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Tget_class(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Tget_size(ByVal id As Long) As UIntPtr
        End Function
        <DllImport(HDF5)> Private Shared Function H5Tclose(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Sget_simple_extent_ndims(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Sget_simple_extent_dims(ByVal id As Long, ByVal dims() As ULong, ByVal maxdims() As ULong) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Sselect_all(ByVal id As Long) As Integer
        End Function
        <DllImport(HDF5)> Private Shared Function H5Sclose(ByVal id As Long) As Integer
        End Function
        <DllImport("libdl.so.2")> Private Shared Function dlopen(ByVal file As String, ByVal mode As Integer) As IntPtr
        End Function
        <DllImport("libdl.so.2")> Private Shared Function dlsym(ByVal handle As IntPtr, ByVal name As String) As IntPtr
        End Function
#End Region

#Region " Handle table "
        Private Shared Function Wrap(ByVal hid As Long) As Integer
            If hid < 0 Then Return -1
            Dim h As Integer = NextHandle
            NextHandle += 1
            HandleTable.Add(h, hid)
            Return h
        End Function

        Private Shared Function Hid(ByVal h As Integer) As Long
            Dim value As Long
            If HandleTable.TryGetValue(h, value) Then Return value
            Return h
        End Function

        Private Shared Function Release(ByVal h As Integer, ByVal status As Integer) As Integer
            If status >= 0 Then
                HandleTable.Remove(h)
            End If
            Return status
        End Function

        ' A library global hid_t (such as H5T_NATIVE_FLOAT_g), set by H5open.
        Private Shared Function GlobalType(ByVal symbol As String) As Integer
            H5open()
            Dim library As IntPtr = dlopen(HDF5, 2)
            Return Wrap(Marshal.ReadInt64(dlsym(library, symbol)))
        End Function
#End Region

        Public Function H5open_VB() As Integer
            Return H5open()
        End Function

        Public ReadOnly Property H5T_NATIVE_FLOAT_VB() As Integer
            Get
                If NativeFloat = 0 Then NativeFloat = GlobalType("H5T_NATIVE_FLOAT_g")
                Return NativeFloat
            End Get
        End Property

        Public ReadOnly Property H5T_NATIVE_INT_VB() As Integer
            Get
                If NativeInt = 0 Then NativeInt = GlobalType("H5T_NATIVE_INT_g")
                Return NativeInt
            End Get
        End Property

        Public Function H5Fopen_VB(ByVal name As String, ByVal flags As Integer, ByVal plist As Integer) As Integer
            Return Wrap(H5Fopen(name, CUInt(flags), Hid(plist)))
        End Function

        Public Function H5Fclose_VB(ByVal file As Integer) As Integer
            Return Release(file, H5Fclose(Hid(file)))
        End Function

        Public Function H5Gopen_VB(ByVal loc As Integer, ByVal name As String) As Integer
            Return Wrap(H5Gopen2(Hid(loc), name, 0))
        End Function

        Public Function H5Gclose_VB(ByVal group As Integer) As Integer
            Return Release(group, H5Gclose(Hid(group)))
        End Function

        Public Function H5Gget_num_objs_VB(ByVal loc As Integer, ByRef num As Integer) As Integer
            Dim n As ULong
            Dim status As Integer = H5Gget_num_objs(Hid(loc), n)
            num = CInt(n)
            Return status
        End Function

        ' The whole name is returned in name whatever size is passed; the result is its length.
        Public Function H5Gget_objname_by_idx_VB(ByVal loc As Integer, ByVal idx As ULong, ByRef name As String, ByVal size As UInteger) As Integer
            ' The first call, with a null buffer, asks HDF5 only for the name's length. The second
            ' call fills a buffer of length+1 bytes, leaving room for the terminating null. HDF5
            ' itself copies at most size-1 characters, so this wrapper differs: it ignores size
            ' and never truncates the name.
            Dim length As Long = H5Gget_objname_by_idx(Hid(loc), idx, IntPtr.Zero, UIntPtr.Zero).ToInt64
            If length < 0 Then Return -1
            Dim buffer As IntPtr = Marshal.AllocHGlobal(CInt(length) + 1)
            Try
                H5Gget_objname_by_idx(Hid(loc), idx, buffer, New UIntPtr(CULng(length + 1)))
                name = Marshal.PtrToStringAnsi(buffer)
            Finally
                Marshal.FreeHGlobal(buffer)
            End Try
            Return CInt(length)
        End Function

        Public Function H5Gget_objtype_by_idx_VB(ByVal loc As Integer, ByVal idx As ULong) As Integer
            Return H5Gget_objtype_by_idx(Hid(loc), idx)
        End Function

        Public Function H5Dopen_VB(ByVal loc As Integer, ByVal name As String) As Integer
            Return Wrap(H5Dopen2(Hid(loc), name, 0))
        End Function

        Public Function H5Dclose_VB(ByVal dataset As Integer) As Integer
            Return Release(dataset, H5Dclose(Hid(dataset)))
        End Function

        Public Function H5Dget_type_VB(ByVal dataset As Integer) As Integer
            Return Wrap(H5Dget_type(Hid(dataset)))
        End Function

        Public Function H5Dget_space_VB(ByVal dataset As Integer) As Integer
            Return Wrap(H5Dget_space(Hid(dataset)))
        End Function

        ' Reads the whole selection into a pinned .NET array (Single or Int32, of any rank).
        Public Function H5Dread_VB(ByVal dataset As Integer, ByVal memType As Integer, ByVal memSpace As Integer, ByVal fileSpace As Integer, ByVal plist As Integer, ByVal buf As Array) As Integer
            Dim pin As GCHandle = GCHandle.Alloc(buf, GCHandleType.Pinned)
            Try
                Return H5Dread(Hid(dataset), Hid(memType), Hid(memSpace), Hid(fileSpace), Hid(plist), pin.AddrOfPinnedObject)
            Finally
                pin.Free()
            End Try
        End Function

        Public Function H5Tget_class_VB(ByVal type As Integer) As Integer
            Return H5Tget_class(Hid(type))
        End Function

        Public Function H5Tget_size_VB(ByVal type As Integer) As UInteger
            Return CUInt(H5Tget_size(Hid(type)).ToUInt64)
        End Function

        Public Function H5Tclose_VB(ByVal type As Integer) As Integer
            Return Release(type, H5Tclose(Hid(type)))
        End Function

        Public Function H5Sget_simple_extent_ndims_VB(ByVal space As Integer) As Integer
            Return H5Sget_simple_extent_ndims(Hid(space))
        End Function

        ' Fills dims and maxdims in reversed (Fortran) order: the last C dimension comes first.
        ' An unlimited maximum gives -1. Returns the rank.
        Public Function H5Sget_simple_extent_dims_VB(ByVal space As Integer, ByVal dims() As Integer, ByVal maxdims() As Integer) As Integer
            Dim rank As Integer = H5Sget_simple_extent_ndims(Hid(space))
            If rank < 0 Then Return rank
            Dim cDims(Math.Max(rank, 1) - 1) As ULong
            Dim cMax(Math.Max(rank, 1) - 1) As ULong
            rank = H5Sget_simple_extent_dims(Hid(space), cDims, cMax)
            For i As Integer = 0 To rank - 1
                dims(i) = CInt(cDims(rank - 1 - i))
                If cMax(rank - 1 - i) > Integer.MaxValue Then
                    maxdims(i) = -1
                Else
                    maxdims(i) = CInt(cMax(rank - 1 - i))
                End If
            Next
            Return rank
        End Function

        Public Function H5Sselect_all_VB(ByVal space As Integer) As Integer
            Return H5Sselect_all(Hid(space))
        End Function

        Public Function H5Sclose_VB(ByVal space As Integer) As Integer
            Return Release(space, H5Sclose(Hid(space)))
        End Function

    End Class

End Namespace
