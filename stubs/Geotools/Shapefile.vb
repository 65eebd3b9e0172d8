' Stands in for the Geotools shapefile reader/writer (namespace Geotools.IO), handing on to
' NetTopologySuite.IO.Esri.Shapefile: the .shp/.shx geometries and the .dbf attribute table.
Imports Geotools.Geometries
Imports NetTopologySuite.IO.Esri
Imports NetTopologySuite.IO.Esri.Dbf
Imports NetTopologySuite.IO.Esri.Dbf.Fields

Namespace Geotools.IO

    Public Class ShapefileHeader
        Private myBounds As Envelope

        Friend Sub New(ByVal Bounds As Envelope)
            myBounds = Bounds
        End Sub

        ''' <summary>The bounding box the .shp header holds.</summary>
        Public ReadOnly Property Bounds() As Envelope
            Get
                Return myBounds
            End Get
        End Property
    End Class

    Public Class Shapefile

        ''' <summary>
        ''' Reads every shape of FileName (.shp beside its .shx and .dbf). Row i of Table belongs to geometry i;
        ''' one column a .dbf field, of its name: numbers as Double, the others as String, empty values
        ''' as DBNull.
        ''' </summary>
        Public Shared Function ReadAll(ByVal FileName As String, ByRef Header As ShapefileHeader, ByRef Table As DataTable) As GeometryCollection
            Dim Shapes As New List(Of Geometry)
            Using Reader As NetTopologySuite.IO.Esri.Shapefiles.Readers.ShapefileReader = NetTopologySuite.IO.Esri.Shapefile.OpenRead(FileName)
                Header = New ShapefileHeader(New Envelope(Reader.BoundingBox))
                Table = New DataTable(System.IO.Path.GetFileNameWithoutExtension(FileName))
                For Each Field As DbfField In Reader.Fields
                    Table.Columns.Add(Field.Name, ColumnType(Field.FieldType))
                Next
                While Reader.Read()
                    Shapes.Add(Geometry.Wrap(Reader.Geometry))
                    Dim Row As DataRow = Table.NewRow()
                    For i As Integer = 0 To Reader.Fields.Count - 1
                        Row(i) = If(Reader.Fields(i).Value, DBNull.Value)
                    Next
                    Table.Rows.Add(Row)
                End While
            End Using
            Return New GeometryCollection(Shapes.ToArray())
        End Function

        Private Shared Function ColumnType(ByVal FieldType As DbfType) As Type
            Select Case FieldType
                Case DbfType.Numeric, DbfType.Float
                    Return GetType(Double)
                Case Else
                    Return GetType(String)
            End Select
        End Function

        ''' <summary>
        ''' Writes FileName (.shp, .shx, .dbf) with one shape a geometry, of the kind of the first one. Each
        ''' column of Table becomes a .dbf field (of its type; the name cut to the 10 characters dBASE keeps);
        ''' row i gives the values of geometry i.
        ''' </summary>
        Public Shared Sub WriteAll(ByVal FileName As String, ByVal Geometries() As Geometry, ByVal Table As DataTable)
            Dim Fields As New List(Of DbfField)
            For Each Column As DataColumn In Table.Columns
                Fields.Add(DbfField.Create(Left(Column.ColumnName, 10), Column.DataType))
            Next
            Dim Options As New NetTopologySuite.IO.Esri.Shapefiles.Writers.ShapefileWriterOptions(NetTopologySuite.IO.Esri.Shapefile.GetShapeType(Geometries(0).Inner), Fields.ToArray())
            Using Writer As NetTopologySuite.IO.Esri.Shapefiles.Writers.ShapefileWriter = NetTopologySuite.IO.Esri.Shapefile.OpenWrite(FileName, Options)
                For i As Integer = 0 To Geometries.Length - 1
                    Writer.Geometry = Geometries(i).Inner
                    For c As Integer = 0 To Table.Columns.Count - 1
                        Dim Value As Object = Table.Rows(i)(c)
                        Writer.Fields(c).Value = If(IsDBNull(Value), Nothing, Value)
                    Next
                    Writer.Write()
                Next
            End Using
        End Sub

    End Class

End Namespace
