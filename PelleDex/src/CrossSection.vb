''' <summary>
''' The cross section of a drainage-network node (DataTableNodes column 5).
''' </summary>
Public Class CrossSection

    Public BottomLevel As Single

End Class
