Imports Mohid_Base

''' <summary>
''' Point layer (.xyz): the points of every &lt;begin_xyz&gt; block of the file, one row of
''' TableVertex a point (x y z [name]).
''' </summary>
Public Class XYZPoint
    Inherits DataItems

    ''' <summary>
    ''' One row a point, with columns X, Y and Z as Double and Name as String added in the
    ''' constructor. A row's index is the point number that Item, PointName and RenderPoints take.
    ''' The grid is bound to this table, so the rows added while loading show in it.
    ''' </summary>
    Public TableVertex As New DataTable("Points")

    ''' <summary>
    ''' Success is written only when LoadFile is True. It is True when the first begin_xyz block is
    ''' found, even if none of its lines gives a point. With LoadFile False the table stays empty
    ''' and Success keeps the caller's value.
    ''' </summary>
    Public Sub New(ByVal FileName As String, ByVal LoadFile As Boolean, ByRef Success As Boolean)
        MyBase.New(FileName)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
        Me.TableVertex.Columns.Add("X", GetType(Double))
        Me.TableVertex.Columns.Add("Y", GetType(Double))
        Me.TableVertex.Columns.Add("Z", GetType(Double))
        Me.TableVertex.Columns.Add("Name", GetType(String))
        Me.DataGrid1.DataSource = Me.TableVertex

        If LoadFile Then
            Dim PointsFile As New EnterData(FileName)
            Dim BlockFound As Boolean
            Dim Values() As String

            ' Only this first search goes into Success, since each later call overwrites
            ' BlockFound and ends the loop once no further block is found.
            PointsFile.ExtractBlockFromBuffer("<begin_xyz>", "<end_xyz>", BlockFound)
            Success = BlockFound
            Do While BlockFound
                For Each Line As String In PointsFile.BlockLines(2)
                    ' x y z, and the rest of the line is the point's name
                    Values = Line.Split(New Char() {}, 4, StringSplitOptions.RemoveEmptyEntries)
                    ' Lines with fewer than three tokens are skipped without a message. Val gives
                    ' 0 for a token that is not a number and reads only its leading number, so
                    ' "1.5m" gives 1.5.
                    If Values.Length >= 3 Then
                        ' The name is "" when absent. Because the split stops at four entries, a
                        ' line such as "1 2 6.5 Well A" keeps "Well A" whole.
                        Me.TableVertex.Rows.Add(Val(Values(0)), Val(Values(1)), Val(Values(2)), If(Values.Length > 3, Values(3).Trim, ""))
                    End If
                Next
                PointsFile.ExtractBlockFromBuffer("<begin_xyz>", "<end_xyz>", BlockFound)
            Loop

            ' A file with no block returns here, so LimitsValid, the limits and the count label
            ' are left unset.
            If Not Success Then
                MsgBox(FileName & " is not an XYZ points file.", MsgBoxStyle.Exclamation, "XYZ Points")
                Exit Sub
            End If

            Me.LimitsValid = Me.TableVertex.Rows.Count > 0
            If Me.LimitsValid Then
                Dim MinX As Single = Me.TableVertex.Compute("Min(X)", "")
                Dim MinY As Single = Me.TableVertex.Compute("Min(Y)", "")
                ' The limits span the X and Y extremes of all points. For X from 1 to 4 and Y from
                ' 2 to 5 the rectangle is left 1, top 2, width 3, height 3.
                Me.myLimits = New RectangleF(MinX, MinY, Me.TableVertex.Compute("Max(X)", "") - MinX, Me.TableVertex.Compute("Max(Y)", "") - MinY)
                Me.FillLimitsText()
            End If
            Me.LabelCount.Text = "Points: " & Me.TableVertex.Rows.Count
        End If
    End Sub

    ''' <summary>
    ''' Z of point d.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal d As Integer) As Single
        Get
            ' As the default property it is what Me(d) reads in RenderPoints; the Double Z is
            ' narrowed to Single.
            Return Me.TableVertex.Rows(d)("Z")
        End Get
    End Property

    Public ReadOnly Property PointName(ByVal d As Integer) As String
        Get
            Return Me.TableVertex.Rows(d)("Name")
        End Get
    End Property

    Public ReadOnly Property Zmin() As Single
        Get
            ' Computed over all rows on every call, so nothing is cached between reads.
            Return Me.TableVertex.Compute("Min(Z)", "")
        End Get
    End Property

    Public ReadOnly Property Zmax() As Single
        Get
            Return Me.TableVertex.Compute("Max(Z)", "")
        End Get
    End Property

    ''' <summary>
    ''' One point a row, coloured by its Z through the colour scale, in the window's render size.
    ''' </summary>
    Public Function RenderPoints() As OnePoint()
        Dim Points(Me.TableVertex.Rows.Count - 1) As OnePoint
        Dim d As Integer

        For d = 0 To Points.Length - 1
            Points(d).ID = d
            Points(d).X = Me.TableVertex.Rows(d)("X")
            Points(d).Y = Me.TableVertex.Rows(d)("Y")
            ' GetColor places Z on the layer's colour scale, so a changed scale range shows only
            ' when this is called again.
            Points(d).Color = Me.DlgColorScale.GetColor(Me(d))
            Points(d).RenderSize = Me.ValRenderSize.Value
            Points(d).Name = Me.PointName(d)
        Next
        Return Points
    End Function

    ''' <summary>
    ''' Writes all points in one block, to NewFile or (NewFile Nothing) to the layer's own file.
    ''' </summary>
    Public Sub SaveData(Optional ByVal Ask As Boolean = True, Optional ByVal NewFile As OutData = Nothing)
        ' With no target file the layer writes back to the file in txtFileName, asking first when
        ' Ask is True; any answer but Yes writes nothing. A passed NewFile is written without
        ' asking.
        If NewFile Is Nothing Then
            If Ask Then
                If MsgBox("Save " & Me.txtFileName.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "XYZ Points") <> MsgBoxResult.Yes Then Exit Sub
            End If
            NewFile = New OutData(Me.txtFileName.Text)
        End If

        NewFile.WriteDataLine("<begin_xyz>")
        For Each Row As DataRow In Me.TableVertex.Rows
            ' Str writes the numbers with a point as decimal sign, which Val in the constructor
            ' reads back. The name comes last, so spaces in it survive a reload.
            NewFile.WriteDataLine(Str(Row("X")) & " " & Str(Row("Y")) & " " & Str(Row("Z")) & " " & Row("Name"))
        Next
        NewFile.WriteDataLine("<end_xyz>")
        NewFile.Finish()
    End Sub

    Private Sub XYZPoint_SaveSettings(ByVal ProjectFile As OutData) Handles MyBase.EventSaveSettings
        ProjectFile.WriteDataLine("RENDER_SIZE", Me.ValRenderSize.Value)
    End Sub

    Private Sub XYZPoint_LoadSettings(ByVal ProjectFile As EnterData) Handles MyBase.EventLoadSettings
        ' Reads back the RENDER_SIZE key that XYZPoint_SaveSettings writes into the project file.
        ProjectFile.GetDataReal("RENDER_SIZE", Me.ValRenderSize.Value, 3)
    End Sub

End Class
