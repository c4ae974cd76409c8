''' <summary>
''' Builds a library command as hex text and inserts it at the caret of frmLibrary.txtMessage. The
''' Load handler fills the option lists, and their item order fixes the indices that butOK_Click
''' turns into byte values. The selected tab of tabMain picks the command: every tab but Macro emits
''' an F9 command, and Macro emits FD. Option-button handlers enable only the controls of the chosen
''' option, and the tab handler swaps the placement hint. The form closes after inserting unless the
''' relay command would change nothing.
''' </summary>
Public Class frmLibCmdMac

    Private Sub frmLibCmdMac_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim OnOff As String = ""
        Icon = frmMain.Icon

        'Library Commands - Effect LEDs
        For etype As Integer = 0 To 1
            ' The OFF pass runs first, so indices 0–9 are OFF entries (Tap FX at 9) and 10–19 are
            ' ON entries (Tap FX at 19); butOK_Click depends on this layout.
            OnOff = IIf(etype = 0, " OFF", " ON")
            For i As Integer = 1 To 9
                lstEffect.Items.Add("Fx" & i.ToString & OnOff)
            Next
            lstEffect.Items.Add("Tap FX" & OnOff)

        Next
        ' ALL OFF becomes index 20, and butOK_Click recognises it only by being the last item.
        lstEffect.Items.Add("ALL OFF")
        lstEffect.SelectedIndex = 0
        lstUpDown.Items.Add("Stepper 1")
        lstUpDown.Items.Add("Stepper 2")
        lstUpDown.SelectedIndex = 0
        lstSendMIDI.Items.Add("Red Group")
        lstSendMIDI.Items.Add("Green Group")
        lstSendMIDI.Items.Add("Yellow Group")
        lstSendMIDI.SelectedIndex = 0

        'Library Commands - Patch/Bank
        For bank As Integer = 0 To 15
            ' Indices 0–15 are banks, and the two entries added below sit at 16 (Down) and 17
            ' (Up), matching the ranges tested in butOK_Click.
            lstBank.Items.Add("Bank " & BankLetter(bank))
        Next
        lstBank.Items.Add("Bank Down")
        lstBank.Items.Add("Bank Up")
        lstBank.SelectedIndex = 0

        For patch As Integer = 0 To 9
            lstPatch.Items.Add("Patch " & patch.ToString)
        Next

        lstPatch.SelectedIndex = 0

        'Library Commands - Page
        For i As Integer = 1 To PAGE_COUNT
            lstPage.Items.Add("Page " & i.ToString)
        Next
        ' Pages fill indices 0 to PAGE_COUNT-1, so Previous Page lands at index PAGE_COUNT, which
        ' butOK_Click checks for.
        lstPage.Items.Add("Previous Page")
        lstPage.SelectedIndex = 0

        ' The scene option is usable only when the low three bits of Data(dAxeFx) equal 3.
        optAxeFxScene.Enabled = (Data(dAxeFx) And 7) = 3

        LoadRelayList(lstRelay1)
        LoadRelayList(lstRelay2)
        LoadRelayList(lstRelay3)
        LoadRelayList(lstRelay4)

    End Sub
    Private Sub spnFix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles spnUpDown.KeyDown, spnMacro.KeyDown, spnPause.KeyDown, spnSendMidi.KeyDown

        ' Suppressing the key press keeps Enter from being passed on to the spin control.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

    End Sub

    Private Sub spnFix_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles spnUpDown.KeyUp, spnMacro.KeyUp, spnPause.KeyUp, spnSendMidi.KeyUp

        If IsNumeric(e.KeyValue) Then sender.Focus()

    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click

        Dim pause As Byte = 0
        Dim relays As Byte = 0
        Dim cancelNow As Boolean = False

        Select Case tabMain.SelectedIndex
            Case 0 ' Pause Options
                ' The delay is split into a byte value and a multiplier that stays small enough
                ' for Value \ pause to fit in a byte. For example, 600 gives pause = 600 \ 256 + 1
                ' = 3 and a first byte of 600 \ 3 = 200, producing F9 C8 03.
                pause = spnPause.Value \ 256 + 1
                frmLibrary.txtMessage.SelectedText = " F9 " & HexPair(spnPause.Value \ pause) & HexPair(pause)

            Case 1 ' FX States
                If optFxLed19.Checked Then
                    ' The last item, ALL OFF, has its own code, 0A.
                    If lstEffect.SelectedIndex = lstEffect.Items.Count - 1 Then
                        frmLibrary.txtMessage.SelectedText = " F9 00 0A"
                    Else
                        ' The low digit gives the effect and 16 marks ON. For example, index 3
                        ' (Fx4 OFF) gives 03, and index 13 (Fx4 ON) gives 13 Mod 10 = 3, Or 16,
                        ' which is 0x13.
                        frmLibrary.txtMessage.SelectedText = " F9 00 " & _
                            HexPair(lstEffect.SelectedIndex Mod 10 Or IIf(lstEffect.SelectedIndex > 9, 16, 0))
                    End If
                ElseIf optFxLedUpDown.Checked Then
                    ' Stepper 1 and Stepper 2 map to 80 and 81, after the spinner value byte.
                    frmLibrary.txtMessage.SelectedText = " F9 " & _
                         HexPair(spnUpDown.Value) & HexPair(lstUpDown.SelectedIndex + &H80)
                ElseIf optFxLedSendMIDI.Checked Then
                    ' The Red, Green and Yellow groups map to 84, 85 and 86.
                    frmLibrary.txtMessage.SelectedText = " F9 " & HexPair(spnSendMidi.Value) & HexPair(lstSendMIDI.SelectedIndex + &H84)
                End If

            Case 2 ' PB
                If optSetBank.Checked Then
                    ' Banks give 20–2F; for example, bank 5 gives 25. Index 16 plus &H26 gives 36
                    ' (Down), and index 17 gives 37 (Up).
                    If lstBank.SelectedIndex <= 15 Then
                        frmLibrary.txtMessage.SelectedText = " F9 00 " & HexPair(lstBank.SelectedIndex Or &H20)
                    ElseIf lstBank.SelectedIndex <= 17 Then
                        ' Bank down or up
                        frmLibrary.txtMessage.SelectedText = " F9 00 " & HexPair(lstBank.SelectedIndex + &H26)
                    End If
                ElseIf optSetPatch.Checked Then
                    ' Patches 0–9 give 40–49.
                    frmLibrary.txtMessage.SelectedText = " F9 00 " & HexPair(lstPatch.SelectedIndex Or &H40)
                End If

            Case 3 ' Relays
                ' Each relay sets a high-nibble bit when its choice is not index 0 and the
                ' matching low-nibble bit when it is index 2. Relay 1 uses 10/01 and relay 4 uses
                ' 80/08. For example, relay 1 at index 2 plus relay 3 at index 1 gives 0x51.
                If lstRelay1.SelectedIndex <> 0 Then relays = &H10
                If lstRelay1.SelectedIndex = 2 Then relays = relays Or &H1
                If lstRelay2.SelectedIndex <> 0 Then relays = relays Or &H20
                If lstRelay2.SelectedIndex = 2 Then relays = relays Or &H2
                If lstRelay3.SelectedIndex <> 0 Then relays = relays Or &H40
                If lstRelay3.SelectedIndex = 2 Then relays = relays Or &H4
                If lstRelay4.SelectedIndex <> 0 Then relays = relays Or &H80
                If lstRelay4.SelectedIndex = 2 Then relays = relays Or &H8

                ' If every relay is at index 0 the byte is zero, and cancelNow keeps the dialog
                ' open.
                If relays = 0 Then
                    MessageBox.Show("This command would do nothing." & vbLf & "Set one or more relays to ON or OFF.", _
                                    My.Application.Info.ProductName, _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                    cancelNow = True
                Else
                    frmLibrary.txtMessage.SelectedText = " F9 " & HexPair(relays) & "00 "
                End If
            Case 4 ' Page
                ' Previous Page gives 1A; otherwise the page index is ORed into 30, so Page 1
                ' gives 30.
                If lstPage.SelectedIndex = PAGE_COUNT Then frmLibrary.txtMessage.SelectedText = " F9 00 1A " _
                    Else frmLibrary.txtMessage.SelectedText = " F9 00 " & HexPair(&H30 Or lstPage.SelectedIndex)
            Case 5 ' AxeFx
                ' Each Axe-Fx choice is a fixed code from 38 to 3B.
                If optAxeFxBlocks.Checked Then
                    frmLibrary.txtMessage.SelectedText = " F9 00 38 "
                ElseIf optAxeFxPatch.Checked Then
                    frmLibrary.txtMessage.SelectedText = " F9 00 39 "
                ElseIf optAxeFxScene.Checked Then
                    frmLibrary.txtMessage.SelectedText = " F9 00 3A "
                ElseIf optAxeFxTempo.Checked Then
                    frmLibrary.txtMessage.SelectedText = " F9 00 3B "
                End If

            Case 6 ' Macro
                ' The macro number follows FD directly.
                frmLibrary.txtMessage.SelectedText = " FD " & HexPair(spnMacro.Value)
        End Select

        ' Tabs that insert text close the form, and the empty relay case stays open for
        ' correction.
        If Not cancelNow Then Close()


    End Sub
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        ' The hint changes only when the tab caption is exactly "Macro".
        If tabMain.SelectedTab.Text <> "Macro" Then labInfo.Text = "Library commands must NOT be placed inside MIDI messages.  They must be before, between or after MIDI messages." _
        Else labInfo.Text = "A macro can be an entire library book message, or placed at the END of library book messages."
    End Sub
    Private Sub spnPause_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnPause.ValueChanged
        ' Uses the singular only for a value of exactly 1.
        If sender.Value = 1 Then labMSec.Text = "millisecond" Else labMSec.Text = "milliseconds"
    End Sub
    Private Sub optFxLed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optFxLedUpDown.CheckedChanged, optFxLed19.CheckedChanged, optFxLedSendMIDI.CheckedChanged
        EnableFxLeds()
    End Sub
    ''' <summary>
    ''' Shared by all three FX option handlers, so only the controls of the checked option are
    ''' enabled.
    ''' </summary>
    Private Sub EnableFxLeds()
        lstEffect.Enabled = optFxLed19.Checked
        lstUpDown.Enabled = optFxLedUpDown.Checked
        spnUpDown.Enabled = optFxLedUpDown.Checked
        lstSendMIDI.Enabled = optFxLedSendMIDI.Checked
        spnSendMidi.Enabled = optFxLedSendMIDI.Checked
    End Sub

    Private Sub optSetBank_CheckedChanged(sender As Object, e As EventArgs) Handles optSetBank.CheckedChanged
        ' Checked is read late-bound from sender, so the bank list follows the option's state.
        lstBank.Enabled = sender.Checked
    End Sub

    Private Sub optSetPatch_CheckedChanged(sender As Object, e As EventArgs) Handles optSetPatch.CheckedChanged
        lstPatch.Enabled = sender.Checked
    End Sub

End Class
