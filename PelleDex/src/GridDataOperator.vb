Public Class GridDataOperator
    Inherits GISBaseForm


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        AddHandler btnRun.Click, AddressOf btnRun_Click
    End Sub

#End Region


    Private Sub chkMinimum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinimum.CheckedChanged
        'If Checked, MIN can be inserted
        txtMin.Enabled = chkMinimum.Checked
    End Sub

    Private Sub chkMaximum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMaximum.CheckedChanged
        'If Checked, MAX can be inserted
        txtMax.Enabled = chkMaximum.Checked
    End Sub

    ''' <summary>
    ''' Shared by txtMin, txtMax and txtValueEqu only; txtValueCte, txtM and txtB are not checked
    ''' here. A disabled box is not checked: Mono validates every child when the form closes, and
    ''' the empty, disabled Min and Max boxes would keep it from closing.
    ''' </summary>
    Private Sub txtMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMin.Validating, txtMax.Validating, txtValueEqu.Validating
        'Check if inserted value is numeric
        If CType(sender, TextBox).Enabled And Not (IsNumeric(CType(sender, TextBox).Text)) Then
            ErrorProvider1.SetError(CType(sender, Control), "Invalid Numeric Value")
            ' Cancel keeps focus in the box until its text is numeric.
            e.Cancel = True
        Else
            ' An empty message clears the error icon.
            ErrorProvider1.SetError(CType(sender, Control), "")
        End If
    End Sub

    ''' <summary>
    ''' Sets every processed cell of Grid Data 1 by the checked operation and saves Grid Data 1.
    ''' Cells with the fill value, or below Min / above Max when checked, keep their value.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyDisplay As OneDisplay
        Dim GridData1 As Bathymetry
        Dim GridData2 As Bathymetry = Nothing
        Dim i, j As Integer
        Dim Value As Single

        If chkListGridData1.CheckedItems.Count <> 1 Then
            MsgBox("Select ONE Grid Data 1", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        If (Radio2Grids.Checked Or RadioRect.Checked) And chkListGridData2.CheckedItems.Count <> 1 Then
            MsgBox("Select ONE Grid Data 2", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        If (chkMinimum.Checked And Not IsNumeric(txtMin.Text)) Or (chkMaximum.Checked And Not IsNumeric(txtMax.Text)) Or _
           (RadioCte.Checked And Not IsNumeric(txtValueCte.Text)) Or (RadioEqu.Checked And Not IsNumeric(txtValueEqu.Text)) Or _
           (RadioRect.Checked And Not (IsNumeric(txtM.Text) And IsNumeric(txtB.Text))) Then
            MsgBox("Invalid Numeric Value", MsgBoxStyle.Exclamation, "Invalid option")
            Exit Sub
        End If

        MyDisplay = Me.Owner
        GridData1 = MyDisplay(chkListGridData1.CheckedItems(0))
        If Radio2Grids.Checked Or RadioRect.Checked Then
            GridData2 = MyDisplay(chkListGridData2.CheckedItems(0))
            If GridData2.IUB <> GridData1.IUB Or GridData2.JUB <> GridData1.JUB Then
                MsgBox("Grid Data 1 and Grid Data 2 must have the same size", MsgBoxStyle.Exclamation, "Invalid option")
                Exit Sub
            End If
        End If

        LabelProgress.Text = "Processing..."
        LabelProgress.Refresh()

        For i = 0 To GridData1.IUB - GridData1.ILB
            For j = 0 To GridData1.JUB - GridData1.JLB
                Value = GridData1(i, j)

                If chkFill.Checked And (Value = Grid.FillValue Or (Not GridData2 Is Nothing AndAlso GridData2(i, j) = Grid.FillValue)) Then Continue For
                If chkMinimum.Checked AndAlso Value < CSng(txtMin.Text) Then Continue For
                If chkMaximum.Checked AndAlso Value > CSng(txtMax.Text) Then Continue For

                If RadioCte.Checked Then
                    ' Grid Data 1 = constant
                    Value = CSng(txtValueCte.Text)
                ElseIf RadioEqu.Checked Then
                    ' Grid Data 1 = Grid Data 1 (+ - * /) value
                    Select Case ComboBox1.Text
                        Case "+"
                            Value = Value + CSng(txtValueEqu.Text)
                        Case "-"
                            Value = Value - CSng(txtValueEqu.Text)
                        Case "*"
                            Value = Value * CSng(txtValueEqu.Text)
                        Case "/"
                            Value = Value / CSng(txtValueEqu.Text)
                    End Select
                ElseIf Radio2Grids.Checked Then
                    ' Grid Data 1 = Grid Data 1 (+ - * =) Grid Data 2
                    Select Case ComboBox2.Text
                        Case "+"
                            Value = Value + GridData2(i, j)
                        Case "-"
                            Value = Value - GridData2(i, j)
                        Case "*"
                            Value = Value * GridData2(i, j)
                        Case "="
                            Value = GridData2(i, j)
                    End Select
                Else
                    ' Grid Data 1 = M * Grid Data 2 + B
                    Value = CSng(txtM.Text) * GridData2(i, j) + CSng(txtB.Text)
                End If

                GridData1(i, j) = Value
            Next
        Next

        GridData1.SaveData()

        LabelProgress.Text = "Done"

    End Sub

    Private Sub GridDataOperator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start both operator lists on "+" so neither is left blank.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0

        'Add application name to form label 
        With GISBaseLabel1
            ' Appends to the existing label text.
            .Text = .Text & " - Tools - " & Me.Text
        End With


    End Sub


End Class
