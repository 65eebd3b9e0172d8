' A ListView row that wraps one loaded data object and forwards every query and action to it by
' checking its runtime type. The loading constructor chooses the class from ObjectTypes and passes
' FileName, LoadFile and the ByRef Success flag through to it. It also picks an icon index, and
' only on success does it record the path, set the display text and check the item. Each property
' and method is a chain of TypeOf tests, so an object whose type a chain does not list is skipped
' without error. Clone gives the new row the same wrapped object, not a separate copy.
Imports System.Windows.Forms
Imports System.Windows.Forms.TreeNode


Public Class myDataItem


    Inherits ListViewItem

    ''' <summary>
    ''' Full path given to the loading constructor, stored only when Success comes back True; it
    ''' stays Nothing for items made with the parameterless constructor or from a failed load.
    ''' </summary>
    Private myFullName As String
    ''' <summary>
    ''' The wrapped data object, held as Object; every member below dispatches on its runtime type.
    ''' </summary>
    Private myObject As Object
    ''' <summary>
    ''' Chosen by the caller of the loading constructor to pick the class to build, and produced
    ''' again by ItemType from the object's actual type.
    ''' </summary>
    Public Enum ObjectTypes
        XYZPoints
        Lines
        Polygons
        Grid
        DataGrid
        BackGroundImage
        DrainageNetwork
        Animation
        ShapeFile
    End Enum

    ''' <summary>
    ''' Replacing the object here also changes what ItemType, Limits, Zmin and the save and show
    ''' methods act on, because they all test myObject each time they are called.
    ''' </summary>
    Property ItemData() As Object
        Get
            Return Me.myObject
        End Get
        Set(ByVal Value As Object)
            Me.myObject = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored path as Object; it is Nothing until a load has succeeded.
    ''' </summary>
    ReadOnly Property ItemFile() As Object
        Get
            Return Me.myFullName
        End Get
    End Property

    ''' <summary>
    ''' The first matching test wins; if myObject is Nothing or of an unlisted type the getter falls
    ''' off the end and yields the enum's default value 0, which is XYZPoints.
    ''' </summary>
    ReadOnly Property ItemType() As ObjectTypes
        Get
            If TypeOf myObject Is XYZPoint Then
                Return ObjectTypes.XYZPoints
            End If
            If TypeOf myObject Is Polygons Then
                Return ObjectTypes.Polygons
            End If
            If TypeOf myObject Is Lines Then
                Return ObjectTypes.Lines
            End If
            If TypeOf myObject Is Grid Then
                Return ObjectTypes.Grid
            End If
            If TypeOf myObject Is Bathymetry Then
                Return ObjectTypes.DataGrid
            End If
            If TypeOf myObject Is BackImage Then
                Return ObjectTypes.BackGroundImage
            End If
            If TypeOf myObject Is DrainageNet Then
                Return ObjectTypes.DrainageNetwork
            End If
            If TypeOf myObject Is HDFFile Then
                Return ObjectTypes.Animation
            End If
            If TypeOf myObject Is Shapefile Then
                Return ObjectTypes.ShapeFile
            End If

        End Get
    End Property


    ''' <summary>
    ''' XYZPoint, Lines and HDFFile report their own LimitsValid, the other listed types always
    ''' count as valid, and Nothing or an unlisted type falls through to False.
    ''' </summary>
    ReadOnly Property ValidLimit() As Boolean
        Get
            If TypeOf myObject Is XYZPoint Then
                Return DirectCast(myObject, XYZPoint).LimitsValid
            End If
            If TypeOf myObject Is Polygons Then
                Return True
            End If
            If TypeOf myObject Is Lines Then
                Return DirectCast(myObject, Lines).LimitsValid
            End If
            If TypeOf myObject Is Bathymetry Then
                Return True
            End If
            If TypeOf myObject Is Grid Then
                Return True
            End If
            If TypeOf myObject Is BackImage Then
                Return True
            End If
            If TypeOf myObject Is DrainageNet Then
                Return True
            End If
            If TypeOf myObject Is HDFFile Then
                Return DirectCast(myObject, HDFFile).LimitsValid
            End If
            If TypeOf myObject Is Shapefile Then
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Nothing or an unlisted type yields an empty RectangleF.
    ''' </summary>
    ReadOnly Property Limits() As System.Drawing.RectangleF
        Get
            If TypeOf myObject Is XYZPoint Then
                Return DirectCast(myObject, XYZPoint).myLimits
            End If
            If TypeOf myObject Is Polygons Then
                Return DirectCast(myObject, Polygons).myLimits
            End If
            If TypeOf myObject Is Lines Then
                Return DirectCast(myObject, Lines).myLimits
            End If
            If TypeOf myObject Is Bathymetry Then
                Return DirectCast(myObject, Bathymetry).myLimits
            End If
            If TypeOf myObject Is Grid Then
                Return DirectCast(myObject, Grid).myLimits
            End If
            If TypeOf myObject Is BackImage Then
                Return DirectCast(myObject, BackImage).myLimits
            End If
            If TypeOf myObject Is DrainageNet Then
                Return DirectCast(myObject, DrainageNet).myLimits
            End If
            If TypeOf myObject Is HDFFile Then
                Return DirectCast(myObject, HDFFile).myLimits
            End If
            If TypeOf myObject Is Shapefile Then
                Return DirectCast(myObject, Shapefile).myLimits
            End If
        End Get
    End Property


    ''' <summary>
    ''' Only XYZPoint, Bathymetry and HDFFile carry a Z range here; every other object, and Nothing,
    ''' yields 0.
    ''' </summary>
    ReadOnly Property Zmin() As Single
        Get
            If TypeOf myObject Is XYZPoint Then
                Return DirectCast(myObject, XYZPoint).Zmin
            End If
            If TypeOf myObject Is Bathymetry Then
                Return DirectCast(myObject, Bathymetry).Zmin
            End If
            If TypeOf myObject Is HDFFile Then
                Return DirectCast(myObject, HDFFile).Zmin
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same three types as Zmin, and the same fallback to 0.
    ''' </summary>
    ReadOnly Property Zmax() As Single
        Get
            If TypeOf myObject Is XYZPoint Then
                Return DirectCast(myObject, XYZPoint).Zmax
            End If
            If TypeOf myObject Is Bathymetry Then
                Return DirectCast(myObject, Bathymetry).Zmax
            End If
            If TypeOf myObject Is HDFFile Then
                Return DirectCast(myObject, HDFFile).Zmax
            End If
        End Get
    End Property

    ''' <summary>
    ''' Clone builds its copy through this parameterless constructor.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        ' New rows start checked in the list view, just as the loading constructor checks a row
        ' when its file loads.
        Me.Checked = True
    End Sub

    ''' <summary>
    ''' Success is never set here, only passed by reference into the chosen class's constructor, so
    ''' its value on return comes from that class; an ObjectType matching no case leaves both
    ''' myObject and Success untouched.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByVal ObjectType As ObjectTypes, ByRef Success As Boolean)

        MyBase.New()

        Select Case ObjectType
            ' Each case builds one class and sets a fixed icon index, for example
            ' ObjectTypes.Polygons builds Polygons with ImageIndex 2; the indices used are 0
            ' through 7.
            Case ObjectTypes.BackGroundImage
                Me.myObject = New BackImage(FileName, LoadFile, Success)
                Me.ImageIndex = 5
            Case ObjectTypes.DataGrid
                Me.myObject = New Bathymetry(FileName, LoadFile, Success)
                Me.ImageIndex = 4
            Case ObjectTypes.DrainageNetwork
                Me.myObject = New DrainageNet(FileName, LoadFile, Success)
                Me.ImageIndex = 6
            Case ObjectTypes.Grid
                Me.myObject = New Grid(FileName, LoadFile, Success)
                Me.ImageIndex = 3
            Case ObjectTypes.Lines
                Me.myObject = New Lines(FileName, LoadFile, Success)
                Me.ImageIndex = 0
            Case ObjectTypes.Polygons
                Me.myObject = New Polygons(FileName, LoadFile, Success)
                Me.ImageIndex = 2
            Case ObjectTypes.XYZPoints
                Me.myObject = New XYZPoint(FileName, LoadFile, Success)
                Me.ImageIndex = 1
            Case ObjectTypes.Animation
                Me.myObject = New HDFFile(FileName, LoadFile, Success)
                Me.ImageIndex = 7
            ' This case sets no ImageIndex, so a shapefile row keeps the item's default index.
            Case ObjectTypes.ShapeFile
                Me.myObject = New Shapefile(FileName, LoadFile, Success)
        End Select

        ' On failure the constructed object is still kept in myObject, but the row gets no text or
        ' path and stays unchecked.
        If Success Then
            Me.myFullName = FileName
            ' The row displays the text derived from FileName by ExtractNameFromFullPath, while
            ' the full path stays in myFullName for ItemFile and Clone.
            Me.Text = Mohid_Base.GlobalFunctions.ExtractNameFromFullPath(FileName)
            Me.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Forwards Ask and NewFile to seven of the types; HDFFile and Shapefile objects are passed
    ''' over and nothing is saved for them.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As Mohid_Base.OutData = Nothing)

        If TypeOf myObject Is XYZPoint Then
            CType(Me.myObject, XYZPoint).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is Polygons Then
            CType(Me.myObject, Polygons).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is Lines Then
            CType(Me.myObject, Lines).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is Bathymetry Then
            CType(Me.myObject, Bathymetry).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is Grid Then
            CType(Me.myObject, Grid).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is BackImage Then
            CType(Me.myObject, BackImage).SaveData(Ask, NewFile)
        End If
        If TypeOf myObject Is DrainageNet Then
            CType(Me.myObject, DrainageNet).SaveData(Ask, NewFile)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the save methods, this chain covers all nine types and calls the wrapped object's own
    ''' ShowDialog.
    ''' </summary>
    Public Sub ShowMyProperties()

        If TypeOf myObject Is XYZPoint Then
            CType(Me.myObject, XYZPoint).ShowDialog()
        End If
        If TypeOf myObject Is Polygons Then
            CType(Me.myObject, Polygons).ShowDialog()
        End If
        If TypeOf myObject Is Lines Then
            CType(Me.myObject, Lines).ShowDialog()
        End If
        If TypeOf myObject Is Bathymetry Then
            CType(Me.myObject, Bathymetry).ShowDialog()
        End If
        If TypeOf myObject Is Grid Then
            CType(Me.myObject, Grid).ShowDialog()
        End If
        If TypeOf myObject Is BackImage Then
            CType(Me.myObject, BackImage).ShowDialog()
        End If
        If TypeOf myObject Is DrainageNet Then
            CType(Me.myObject, DrainageNet).ShowDialog()
        End If
        If TypeOf myObject Is HDFFile Then
            CType(Me.myObject, HDFFile).ShowDialog()
        End If
        If TypeOf myObject Is Shapefile Then
            CType(Me.myObject, Shapefile).ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Writes settings only for XYZPoint, Polygons, Lines, Bathymetry, Grid, DrainageNet and
    ''' HDFFile; BackImage and Shapefile rows write nothing.
    ''' </summary>
    Public Sub SaveSettings(ByVal Outdata As Mohid_Base.OutData)

        If TypeOf myObject Is XYZPoint Then
            CType(Me.myObject, XYZPoint).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is Polygons Then
            CType(Me.myObject, Polygons).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is Lines Then
            CType(Me.myObject, Lines).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is Bathymetry Then
            CType(Me.myObject, Bathymetry).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is Grid Then
            CType(Me.myObject, Grid).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is DrainageNet Then
            CType(Me.myObject, DrainageNet).SaveSettings(Outdata)
        End If
        If TypeOf myObject Is HDFFile Then
            CType(Me.myObject, HDFFile).SaveSettings(Outdata)
        End If
    End Sub

    ''' <summary>
    ''' Reads settings for exactly the same seven types that SaveSettings writes, so when a type is
    ''' added to one list it must be added to the other to keep saved settings readable.
    ''' </summary>
    Public Sub LoadSettings(ByVal Enterdata As Mohid_Base.EnterData)

        If TypeOf myObject Is XYZPoint Then
            CType(Me.myObject, XYZPoint).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is Polygons Then
            CType(Me.myObject, Polygons).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is Lines Then
            CType(Me.myObject, Lines).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is Bathymetry Then
            CType(Me.myObject, Bathymetry).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is Grid Then
            CType(Me.myObject, Grid).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is DrainageNet Then
            CType(Me.myObject, DrainageNet).LoadSettings(Enterdata)
        End If
        If TypeOf myObject Is HDFFile Then
            CType(Me.myObject, HDFFile).LoadSettings(Enterdata)
        End If
    End Sub

    Public Overrides Function Clone() As Object

        ' The parameterless constructor checks the copy, but Checked is then overwritten below
        ' with this row's state.
        Dim myTmp As myDataItem
        ' Mono's ListViewItem.Clone makes a plain ListViewItem, so the copy is made here.
        myTmp = New myDataItem
        myTmp.Text = Me.Text
        myTmp.ImageIndex = Me.ImageIndex
        myTmp.Checked = Me.Checked
        myTmp.myFullName = Me.myFullName
        ' Only the reference is copied, so both rows share one data object and a change made
        ' through either row shows in the other.
        myTmp.myObject = Me.myObject
        Return myTmp

    End Function

    ''' <summary>
    ''' Drops only the reference to the wrapped object; afterwards ItemType reports XYZPoints,
    ''' ValidLimit gives False, Limits is empty and the save, show and settings calls do nothing.
    ''' </summary>
    Public Sub Dispose()
        Me.myObject = Nothing
    End Sub

End Class
