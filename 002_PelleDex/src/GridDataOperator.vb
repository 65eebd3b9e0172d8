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
    ''' here.
    ''' </summary>
    Private Sub txtMin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMin.Validating, txtMax.Validating, txtValueEqu.Validating
        'Check if inserted value is numeric
        If Not (IsNumeric(CType(sender, TextBox).Text)) Then
            ErrorProvider1.SetError(CType(sender, Control), "Invalid Numeric Value")
            ' Cancel keeps focus in the box until its text is numeric.
            e.Cancel = True
        Else
            ' An empty message clears the error icon.
            ErrorProvider1.SetError(CType(sender, Control), "")
        End If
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
