Imports System.Globalization

''' <summary>
''' A label and a number box. Value is what the box holds; text that is no number leaves the last
''' good value, and the box shows that value again when it loses focus.
''' </summary>
Public Class ReadValue

    Private myValue As Single

    Public Property LabelText() As String
        Get
            Return Me.LabelValue.Text
        End Get
        Set(ByVal Value As String)
            Me.LabelValue.Text = Value
        End Set
    End Property

    Public Property Value() As Single
        Get
            Dim Typed As Single
            If Single.TryParse(Me.TextValue.Text, NumberStyles.Float, CultureInfo.InvariantCulture, Typed) Then
                myValue = Typed
            End If
            Return myValue
        End Get
        Set(ByVal Value As Single)
            myValue = Value
            Me.TextValue.Text = Value.ToString(CultureInfo.InvariantCulture)
        End Set
    End Property

    Private Sub TextValue_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextValue.Validated
        Me.Value = Me.Value
    End Sub

End Class
