Imports Geotools
Imports Geotools.IO
Imports Geotools.Rendering
Imports Geotools.Projections
Imports Geotools.Geometries
Imports System.ComponentModel

Partial Public Class Shapefile

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent, which sets both the label text and the form caption
        ' appended here.
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        'Add any initialization after the InitializeComponent() call

        AddHandler ComboColorBase.SelectedIndexChanged, AddressOf ComboColorBase_SelectedIndexChanged
        AddHandler btnExportLine.Click, AddressOf btnExport_Click
    End Sub

    Public ShpHeader As ShapefileHeader
    Private myGeometry As GeometryCollection
    Public DataTable As DataTable
    Private DataSet As New DataSet
    Private myColor() As OpenGLColor
#Region " Get "


    Public ReadOnly Property Geometry() As GeometryCollection
        Get
            Return myGeometry
        End Get
    End Property


    Public ReadOnly Property OpenGLColor() As OpenGLColor()
        Get
            Return myColor
        End Get
    End Property
#End Region

    Private Sub Shapefile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Refreshes the render matrices only when the dialog closes with OK, so cancelling leaves
        ' the rendered view unchanged.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then

            Call UpDateRenderMatrixes()

        End If
    End Sub
    ''' <summary>
    ''' Colour changes refresh the view at once, without waiting for OK.
    ''' </summary>
    Private Sub UpdateColors() Handles Me.EventUpdateColors

        Call UpDateRenderMatrixes()
    End Sub

End Class
