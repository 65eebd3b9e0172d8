Partial Public Class CreateDischargeLocations
    Inherits PelleDex.GISBaseForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Controls are created first, then the OK click handler is attached.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        AddHandler ButtonOK.Click, AddressOf ButtonOK_Click
    End Sub

#End Region


End Class
