''' <summary>
''' Removes depressions from one topographic data series by writing a keyword file, Basin.dat, to
''' the temporary directory and then running the external basin delineator program. The constructor
''' adds the form's title to the base label, and clicking Run checks the selection, writes the
''' options and starts the program.
''' </summary>
Public Class RemoveDepressions
    Inherits GISTools



#Region " Windows Form Designer generated code "


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        GISBaseLabel1.Text = GISBaseLabel1.Text + " - " + Me.Text
    End Sub

#End Region

    Private Sub PrepareRun(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click


        ' Exactly one series must be checked, because only the first checked item's file is passed
        ' on.
        If CheckedListBox1.CheckedItems.Count <> 1 Then
            MsgBox("You need to select ONE serie of Topographic Data", MsgBoxStyle.Exclamation, "No Data")
            Exit Sub
        End If

        Dim CurrentItem As DataItems

        Dim DataOut As New Mohid_Base.OutData(PelleDex.lOptions.TempDir + "\Basin.dat")


        LabelProgress.Text = "Writing Data File"
        LabelProgress.Refresh()
        ' Casting Owner to OneDisplay throws unless the form's owner is that display.
        CurrentItem = CType(Me.Owner, PelleDex.OneDisplay).Item(CheckedListBox1.CheckedItems(0))
        DataOut.WriteDataLine("TOPOGRAPHIC_FILE", CurrentItem.txtFileName.Text)
        DataOut.WriteDataLine("REMOVE_DEPRESSIONS", 1)
        DataOut.WriteDataLine("NEW_TOPOGRAPHY_FILE", Me.ReadFile1.File)
        DataOut.WriteDataLine("SLOPE_DEPRESSIONS", Me.ReadValue1.Value)
        DataOut.Finish()
        RunExternalProgram(PelleDex.lOptions.BradavoBasinDelineator)


    End Sub


End Class
