' Loads a set of on/off output options from the per-user settings store under
' "PelleDex"/"GeneralSettings", shows them as check boxes and radio buttons, and writes them back
' when OK is clicked. The constructor and ButtonOK_Click use the same keys and the same "1"/"0"
' encoding, so a change to one must be matched in the other. The grid and mapping options each own
' a group box of radio buttons. The two CheckedChanged handlers enable that group box only while
' its check box is ticked.
Option Strict Off
Option Explicit On

Public Class GeneralSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Dim result As String

        ' A missing key defaults to "1", so a first run starts with every option on; any stored
        ' value other than "1" counts as off.
        result = GetSetting("PelleDex", "GeneralSettings", "AddGrid", "1")
        If result = "1" Then
            Me.CheckAddGrid.Checked = True
            ' The radio choice is read only when the grid option is on; otherwise the radios keep
            ' the state InitializeComponent gave them.
            result = GetSetting("PelleDex", "GeneralSettings", "ConnectionX", "1")
            If result = "1" Then
                Me.RadioConnection.Checked = True
            Else
                ' Any value but "1", such as "0", selects RadioLatLong.
                Me.RadioLatLong.Checked = True
            End If
        Else
            Me.CheckAddGrid.Checked = False
        End If

        ' Same two-level pattern as the grid option: WaterPoints is read only when AddMapping is
        ' "1".
        result = GetSetting("PelleDex", "GeneralSettings", "AddMapping", "1")
        If result = "1" Then
            Me.CheckAddMapping.Checked = True
            result = GetSetting("PelleDex", "GeneralSettings", "WaterPoints", "1")
            If result = "1" Then
                Me.RadioWaterPoints.Checked = True
            Else
                Me.RadioOpenPoints.Checked = True
            End If
        Else
            Me.CheckAddMapping.Checked = False
        End If

        ' AddTime and AddBottom have no sub-options, so each maps straight to its check box.
        result = GetSetting("PelleDex", "GeneralSettings", "AddTime", "1")
        If result = "1" Then
            Me.CheckAddTime.Checked = True
        Else
            Me.CheckAddTime.Checked = False
        End If
        result = GetSetting("PelleDex", "GeneralSettings", "AddBottom", "1")
        If result = "1" Then
            Me.CheckAddBottom.Checked = True
        Else
            Me.CheckAddBottom.Checked = False
        End If
    End Sub

    Private Sub CheckAddGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAddGrid.CheckedChanged
        ' Setting Checked in the constructor raises this handler only when the loaded value
        ' differs from the designer's value.
        If Me.CheckAddGrid.Checked Then
            Me.GroupGrid.Enabled = True
        Else
            Me.GroupGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckAddMapping_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAddMapping.CheckedChanged
        If Me.CheckAddMapping.Checked Then
            Me.GroupMapping.Enabled = True
        Else
            Me.GroupMapping.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the keys the constructor reads, always as "1" or "0".
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If Me.CheckAddGrid.Checked Then
            SaveSetting("PelleDex", "GeneralSettings", "AddGrid", "1")
            ' ConnectionX is written only while the grid is on, so turning the grid off keeps the
            ' last stored choice, which the constructor restores once the grid is on again.
            If Me.RadioConnection.Checked Then
                SaveSetting("PelleDex", "GeneralSettings", "ConnectionX", "1")
            Else
                SaveSetting("PelleDex", "GeneralSettings", "ConnectionX", "0")
            End If
        Else
            SaveSetting("PelleDex", "GeneralSettings", "AddGrid", "0")
        End If

        If Me.CheckAddMapping.Checked Then
            SaveSetting("PelleDex", "GeneralSettings", "AddMapping", "1")
            ' WaterPoints follows the same rule: it is saved only while mapping is on.
            If Me.RadioWaterPoints.Checked Then
                SaveSetting("PelleDex", "GeneralSettings", "WaterPoints", "1")
            Else
                SaveSetting("PelleDex", "GeneralSettings", "WaterPoints", "0")
            End If
        Else
            SaveSetting("PelleDex", "GeneralSettings", "AddMapping", "0")
        End If

        If Me.CheckAddTime.Checked Then
            SaveSetting("PelleDex", "GeneralSettings", "AddTime", "1")
        Else
            SaveSetting("PelleDex", "GeneralSettings", "AddTime", "0")
        End If

        If Me.CheckAddBottom.Checked Then
            SaveSetting("PelleDex", "GeneralSettings", "AddBottom", "1")
        Else
            SaveSetting("PelleDex", "GeneralSettings", "AddBottom", "0")
        End If
    End Sub

End Class
