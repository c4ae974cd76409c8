''' <summary>
''' Edits the shared FswSetRelays value for four relays, one list per relay. Load decodes the value
''' into each list's selection, and OK encodes the selections back into it. Bits 16, 32, 64 and 128
''' mark relays 1 to 4 as set, and bits 1, 2, 4 and 8 give each set relay's state.
''' </summary>
Public Class frmFswRelays

    Private Sub frmFswRelays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = frmMain.Icon
        LoadRelayList(lstFswRelay1)
        LoadRelayList(lstFswRelay2)
        LoadRelayList(lstFswRelay3)
        LoadRelayList(lstFswRelay4)

        'set relay combos according to FswSetRelays from footswitch selection
        If FswSetRelays <> 0 Then
            ' A clear flag bit selects index 0; otherwise the state bit picks index 1 or 2. For
            ' example, FswSetRelays = 17 (16 + 1) puts relay 1 at index 2.
            If (FswSetRelays And 16) = 0 Then
                lstFswRelay1.SelectedIndex = 0
            ElseIf (FswSetRelays And 1) = 0 Then
                lstFswRelay1.SelectedIndex = 1
            Else
                lstFswRelay1.SelectedIndex = 2
            End If


            If (FswSetRelays And 32) = 0 Then
                lstFswRelay2.SelectedIndex = 0
            ElseIf (FswSetRelays And 2) = 0 Then
                lstFswRelay2.SelectedIndex = 1
            Else
                lstFswRelay2.SelectedIndex = 2
            End If

            If (FswSetRelays And 64) = 0 Then
                lstFswRelay3.SelectedIndex = 0
            ElseIf (FswSetRelays And 4) = 0 Then
                lstFswRelay3.SelectedIndex = 1
            Else
                lstFswRelay3.SelectedIndex = 2
            End If

            If (FswSetRelays And 128) = 0 Then
                lstFswRelay4.SelectedIndex = 0
            ElseIf (FswSetRelays And 8) = 0 Then
                lstFswRelay4.SelectedIndex = 1
            Else
                lstFswRelay4.SelectedIndex = 2
            End If

            ' The value is cleared after decoding, so closing with Cancel leaves FswSetRelays at
            ' zero rather than at the value it had on entry.
            FswSetRelays = 0

        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        ' Encoding starts from zero so only the current selections count. For example, relay 2 at
        ' index 2 with the rest at 0 gives 32 Or 2 = 34.
        FswSetRelays = 0
        'set bits in FswSetRelays according to settings in form
        'upper 4 bits act as flags for set relays listing. lower 4bits give state
        If lstFswRelay1.SelectedIndex <> 0 Then
            FswSetRelays = FswSetRelays Or 16
            If lstFswRelay1.SelectedIndex = 2 Then FswSetRelays = FswSetRelays Or 1
        End If
        If lstFswRelay2.SelectedIndex <> 0 Then
            FswSetRelays = FswSetRelays Or 32
            If lstFswRelay2.SelectedIndex = 2 Then FswSetRelays = FswSetRelays Or 2
        End If
        If lstFswRelay3.SelectedIndex <> 0 Then
            FswSetRelays = FswSetRelays Or 64
            If lstFswRelay3.SelectedIndex = 2 Then FswSetRelays = FswSetRelays Or 4
        End If
        If lstFswRelay4.SelectedIndex <> 0 Then
            FswSetRelays = FswSetRelays Or 128
            If lstFswRelay4.SelectedIndex = 2 Then FswSetRelays = FswSetRelays Or 8
        End If

        Me.Close()
    End Sub

    Private Sub lstFswRelays_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFswRelay1.SelectedIndexChanged, lstFswRelay2.SelectedIndexChanged, lstFswRelay3.SelectedIndexChanged, lstFswRelay4.SelectedIndexChanged
        ' OK stays disabled unless some relay is at index 1 or 2, so OK never stores zero.
        butOK.Enabled = (lstFswRelay1.SelectedIndex > 0) Or (lstFswRelay2.SelectedIndex > 0) Or (lstFswRelay3.SelectedIndex > 0) Or (lstFswRelay4.SelectedIndex > 0)
    End Sub
End Class
