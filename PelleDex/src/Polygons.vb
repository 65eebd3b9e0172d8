Imports Mohid_Base

''' <summary>
''' Polygon layer (.xy): one polygon a &lt;beginpolygon&gt; block, x y a line, kept as the file
''' gives it (a closed polygon is not closed again).
''' </summary>
Public Class Polygons
    Inherits DataItems

    Public PolygonList As New ArrayList

    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text

        If LoadFile Then
            Me.PolygonList = Lines.ReadPointBlocks(New EnterData(FileName), "<beginpolygon>", "<endpolygon>")
            Success = Me.PolygonList.Count > 0
            If Not Success Then
                MsgBox(FileName & " is not a polygons file.", MsgBoxStyle.Exclamation, "Polygons")
                Exit Sub
            End If
            Me.LabelCount.Text = "Polygons: " & Me.PolygonList.Count & "   Points: " & Lines.SetLimits(Me, Me.PolygonList)
        End If
    End Sub

    ''' <summary>
    ''' Writes every polygon as a block, to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        Lines.WritePointBlocks(Me, Ask, NewFile, Me.PolygonList, "<beginpolygon>", "<endpolygon>")
    End Sub

End Class
