Option Strict Off
Option Explicit On

Partial Public Class OverlapGridData
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public GridDataName As String

    Public Level As Integer

    ''' <summary>
    ''' Built while GridDataName is still Nothing; setting the name later never updates it.
    ''' </summary>
    Public ListViewItem As New System.Windows.Forms.ListViewItem(GridDataName)

End Class
