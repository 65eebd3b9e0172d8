Imports Mohid_Base

Public Class LegendItems
    Inherits GISBaseForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' Runs after InitializeComponent so Me.Text already holds the designer caption, making the
        ' label read its own text followed by " - Legend Item".
        Me.GISBaseLabel1.Text = Me.GISBaseLabel1.Text & " - " & Me.Text
    End Sub

    ''' <summary>
    ''' These keys must match the ones read back in LoadSettings.
    ''' </summary>
    Public Sub SaveSettings(ByVal OutputFile As Mohid_Base.OutData)
        OutputFile.WriteDataLine("VISIBLE", Me.chkVisible.Checked)
        OutputFile.WriteDataLine("X_ORIGIN", Me.ValX.Value)
        OutputFile.WriteDataLine("Y_ORIGIN", Me.ValY.Value)
        OutputFile.WriteDataLine("HEIGHT", Me.ValHeight.Value)
        OutputFile.WriteDataLine("WIDTH", Me.ValWidth.Value)
    End Sub

    Public Sub LoadSettings(ByVal InputFile As Mohid_Base.EnterData)
        InputFile.GetDataLog("VISIBLE", Me.chkVisible.Checked, 3)
        InputFile.GetDataReal("X_ORIGIN", Me.ValX.Value, 3)
        InputFile.GetDataReal("Y_ORIGIN", Me.ValY.Value, 3)
        InputFile.GetDataReal("HEIGHT", Me.ValHeight.Value, 3)
        InputFile.GetDataReal("WIDTH", Me.ValWidth.Value, 3)
    End Sub

End Class
