Option Explicit On

Partial Public Class frmEmulator
    Inherits System.Windows.Forms.Form

    ' [0,*] = mode
    ' [1,*] = CC
    ' [*,0] = last
    ' [*,1] = saved "actual"
    Private Enum GetAfxFlags
        GetBlocks = 1
        GetTempo = 2
        GetPatch = 4
        GetScene = 8
    End Enum

    Private Structure LabelPair
        Public Label1 As Label
        Public Label2 As Label
    End Structure

    ' This sub handles single patch changes ***and*** Add Patch 2-Button input, when the parameter is on BS1
    Private Sub SendPatch(action As Int32, bytAction1 As Byte, bytAction2 As Byte)
        Dim temp, NewPatch As Byte
        Dim TempBool As Boolean
        Dim bSendMidi As Boolean
        Dim SendNewPatches(8) As Byte
        bSendMidi = False
        Dim bSendUpDown As Boolean = False
        Dim bShowPage As Boolean = False
        ' The top two bits of bytAction2 select the mode (&H40 means Set Bank with a page). The
        ' low 6 bits carry the page or bank value.
        Dim bytAct2 As Byte = CByte(bytAction2 And &H3F)

        ' Possible 2-Button settings of BS1, entered at Add Patch:
        '   NOP 	- No BS1 Function
        '   NUP		- Next Patch
        '   PUP		- Previous Patch
        '   NBNK	- Next Bank
        '   PBNK	- Previous Bank
        '   FBNK	- First Bank
        '   EBNK	- Previous Bank
        If action = 11 Then ' all Set Patch are handled the same
            ' Set Patch swaps the current and previous patch, so pressing it again returns to
            ' where it came from.
            temp = PatchPrev
            PatchPrev = PatchNow
            PatchNow = temp
            Module1.GetPatchOverrides(PatchNow)
            Chan = CByte(Actual(2) And &HF)
            ' With bit 4 of Data(90) set, every saved state is swapped with the current one, so
            ' the returned-to patch gets its old FX, up/down and send states back.
            If Data(cMfcFlags) And 4 Then  ' true for Set Patch (including all 2-button options at Rev 6+)
                ' switch back to previous patch
                For i = 0 To 9
                    TempBool = FxPrev(i)
                    FxPrev(i) = FxNow(i)
                    FxNow(i) = TempBool
                Next
                For i = 0 To 1
                    temp = UpDown(i, 0)
                    UpDown(i, 0) = UpDown(i, 1)
                    UpDown(i, 1) = temp
                Next
                For i = 0 To 35
                    temp = CType(SendToggleNow(i), Byte)
                    SendToggleNow(i) = SendTogglePrev(i)
                    SendTogglePrev(i) = CBool(temp)
                Next
                For i = 0 To 2
                    temp = SendGroupNow(i)
                    SendGroupNow(i) = SendGroupPrev(i)
                    SendGroupPrev(i) = temp
                Next
            Else
                SetDefaultFx(True, True, PatchNow)
                InitUpDown(True)
            End If
            If Data(cMfcFlags) And &H80 Then
                ' Two pedals are swapped, or three when HAS_ONBOARD_PEDAL is set.
                For i = 0 To CInt(IIf(HAS_ONBOARD_PEDAL, 2, 1))
                    temp = PedalPrev(i)
                    PedalPrev(i) = PedalNow(i)
                    PedalNow(i) = temp
                Next
            End If
            If Data(cMfcFlags) And 8 Then ' true for Set Patch
                ' The bank follows the patch: patch 47 is in bank 4.
                BankNow = CByte(PatchNow \ 10)
                ShowBank()
            End If
            bSendMidi = True
            bSendUpDown = True
        Else ' Action is an actual patch (either global or not)
            If action = 12 Then
                ' 2-Button Mode, BS1 at Next, Patch +1
                NewPatch = CByte((PatchNow + 1) Mod 160)
                ' A nonzero Data(104) keeps the patch inside the current bank. The low nibble is
                ' the lowest slot and the high nibble the highest. With &H72 in bank 3, going up
                ' from 37 gives slot 8, which wraps to slot 2, so the patch is 32.
                If Data(cPatchRange) Then ' fix a min and max bank
                    NewPatch = CByte(NewPatch Mod 10)
                    If (NewPatch > (Data(cPatchRange) >> 4)) Or (NewPatch < (Data(cPatchRange) And &HF)) Then NewPatch = CByte(Data(cPatchRange) And &HF)
                    NewPatch = CByte(NewPatch + BankNow * 10)
                Else
                    ' The low nibble of Data(534) is the first allowed bank and the high nibble is
                    ' the last. With &H52, going up from patch 59 gives 60, whose bank 6 is out of
                    ' range, so it wraps to patch 20.
                    If ((NewPatch \ 10) > (Data(dBankRange) >> 4)) Or ((NewPatch \ 10) < (Data(dBankRange) And &HF)) Then NewPatch = CByte((Data(dBankRange) And &HF) * 10)
                    BankNow = CByte(NewPatch \ 10)
                End If
            ElseIf action = 13 Then
                ' 2-Button Mode, BS1 at Prev, Patch -1
                NewPatch = CByte((PatchNow + 159) Mod 160)
                If Data(cPatchRange) Then ' fix a min and max bank
                    NewPatch = CByte(NewPatch Mod 10)
                    ' Going down below the lowest slot wraps to the highest slot. With &H72, going
                    ' down from slot 2 gives 1, which wraps to 7.
                    If (NewPatch > (Data(cPatchRange) >> 4)) Or (NewPatch < (Data(cPatchRange) And &HF)) Then NewPatch = CByte(Data(cPatchRange) >> 4)
                    NewPatch = CByte(NewPatch + BankNow * 10)
                Else
                    ' Going down past the first bank wraps to the last patch of the last bank.
                    ' With &H52, going down from patch 20 gives 19, which wraps to 59.
                    If ((NewPatch \ 10) > (Data(dBankRange) >> 4)) Or ((NewPatch \ 10) < (Data(dBankRange) And &HF)) Then NewPatch = CByte(((Data(dBankRange) >> 4) * 10) + 9)
                    BankNow = CByte(NewPatch \ 10)
                End If
            ElseIf (bytAction2 And &HC0) = 64 Then
                ' action is a Set Bank command with a page
                NewPatch = CByte(action - 1 + ((bytAct2 And &HF) * 10))
            Else
                ' Action is 1-based within the bank, so action 3 in bank 4 selects patch 42.
                NewPatch = CByte(action - 1 + (BankNow * 10))
            End If
            If bPatchSelected = False Then
                ' if this is the first patch change from patch default mode, all FX LEDs are unlocked
                PatchNow = NewPatch
                ' On the first selection there is no earlier patch, so the previous patch equals
                ' the current one.
                PatchPrev = PatchNow
                Module1.GetPatchOverrides(PatchNow)
                Chan = CByte(Actual(2) And &HF)
                SetDefaultFx(True, True, PatchNow)
                InitUpDown(True)
            Else
                ' if FX override is enabled, need to reapply it from flash to the new patch
                For i = 0 To SendNewPatches.Length - 1
                    ' The value 255 marks an FX whose override does not carry over.
                    SendNewPatches(i) = 255 ' 255 = Do not change
                Next
                For i = 0 To 8
                    ' Override values are read from the old patch before GetPatchOverrides reloads
                    ' OvrSummary. Each OvrSummary byte holds two 4-bit values: even i uses the low
                    ' nibble and odd i the high one.
                    If (Actual(13 + (i * 7)) And &H30) = 16 Then    ' 0x1n = Override, no Send Pg Ch
                        If (i Mod 2) = 0 Then ' even numbers are least sig 4 bits
                            SendNewPatches(i) = CByte(Module1.OvrSummary(i \ 2) And &HF)
                        Else
                            SendNewPatches(i) = CByte(Module1.OvrSummary(i \ 2) >> 4)
                        End If
                    End If
                Next
                InitUpDown(False)
                ' A move to another bank, when the bank does not follow the patch, resets to
                ' default states. Otherwise the current states are saved so a return can restore
                ' them.
                If (Data(cMfcFlags) And 8) = 0 And Not (PatchPrev \ 10 = NewPatch \ 10) Then
                    ' for new bank, switch back to default states
                    PatchPrev = NewPatch
                    SetDefaultFx(False, True, NewPatch)
                    InitUpDown(True)
                Else
                    ' for this bank, coming back, so need to save all current states as prev
                    PatchPrev = PatchNow
                    For i = 0 To 9
                        FxPrev(i) = FxNow(i)
                    Next
                    For i = 0 To 2
                        SendGroupPrev(i) = SendGroupNow(i)
                    Next
                    For i = 0 To 35
                        SendTogglePrev(i) = SendToggleNow(i)
                    Next
                End If
                For i = 0 To 2
                    PedalPrev(i) = PedalNow(i)
                Next
                ' This has to be checked before PatchNow is overwritten on the next line.
                If (PatchNow = NewPatch) Then bSendMidi = True
                PatchNow = NewPatch
                Module1.GetPatchOverrides(PatchNow)
                Chan = CByte(Actual(2) And &HF)
                ' This must run after GetPatchOverrides. A slot becomes 1 only if the override
                ' value saved from the old patch equals the new patch's value, so that FX keeps
                ' its state. Otherwise it becomes 0 and is reset below.
                For i = 0 To 8
                    If SendNewPatches(i) = 255 Then
                        SendNewPatches(i) = 0
                    ElseIf (Actual(13 + (i * 7)) And &H10) Then  ' Override? SendPgChan
                        If (i Mod 2) = 0 Then
                            SendNewPatches(i) = CType(IIf(SendNewPatches(i) = (Module1.OvrSummary(i \ 2) And &HF), 1, 0), Byte)
                        Else
                            SendNewPatches(i) = CType(IIf(SendNewPatches(i) = (Module1.OvrSummary(i \ 2) >> 4), 1, 0), Byte)
                        End If
                    Else
                        SendNewPatches(i) = 0   ' Not allowed to be overriden
                    End If
                Next
                ' This is true when the same patch was pressed again or when the new-bank branch
                ' set PatchPrev to the new patch.
                If PatchNow = PatchPrev Then
                    SetDefaultFx(True, False, PatchNow)
                Else
                    For i = 0 To 8
                        If SendNewPatches(i) = 0 Then FxNow(i) = DefaultFxState(CByte(i), PatchNow)
                    Next
                    ' FX 9 (tap tempo) always starts off on a patch change.
                    FxNow(9) = False
                    SetDefaultSendMidi(True, False)
                End If
            End If
        End If
        ' Later calls take the saved-state path instead of the first-selection path.
        bPatchSelected = True
        ' sends patch and updates overrides
        SendPatchMessages(bSendMidi, SendNewPatches, bSendUpDown)
        If bytAction1 >= &HC0 Then
            If (bytAction2 And &HC0) = &H40 Then
                BankNow = CByte(PatchNow \ 10)
            ElseIf Not ((bytAct2 And &H3F) < 56) Then
                If Not ((bytAct2 And &H3F) > 59) Then
                    ShowPage((bytAct2 And &H3F) - 56)
                    bShowPage = True
                ElseIf ((bytAct2 And &H3F) = 60) Then
                    ShowPage(PagePrev)
                    bShowPage = True
                End If
            End If
        End If
        ' tells device to send block states, etc
        bAddSep = False
        If (Data(dAxeFx) And 8) <> 0 Then AddTextRTF("", "Request Axe-FX II Block States")   ' active states only
        If (Data(dAxeFx) And 16) <> 0 Then AddTextRTF("", "Request Axe-FX Patch Name")
        If (Data(cMfcFlags) And 64) Then AddTextRTF("", "Request Axe-FX Scene Name")
        ' Runs only if no page was shown above, the low 3 bits of Data(97) are nonzero and bit 1
        ' of Data(90) is set. The page is (n - 1) And 3, so n = 3 shows page 2 and n = 5 wraps to
        ' page 0.
        If (CInt(Not bShowPage And ((Data(cPatchSettings) And &H7) <> 0)) And (Data(cMfcFlags) And 1)) Then ShowPage(((Data(cPatchSettings) And &H7) - 1) And 3)
        ShowAll()
    End Sub
    ' Sends what a patch change sends, in the order frmPcEvents shows: the patch's program first,
    ' then the four events in the order that Data(457) holds, then the pedal and heel resets.
    Private Sub SendPatchMessages(bSendMidi As Boolean, SendNewPatches() As Byte, bSendUpDown As Boolean)
        Dim i, p, s, flags As Integer
        Dim pnum As Byte = CByte(Data(dProgram + PatchNow) And &H7F) ' bit 7 is FX9's default state
        Dim strPedal As String

        ' FIRST: the patch's program
        If Actual(3) = &H81 Then
            SendLibMsg(pnum + 1)
        ElseIf Actual(3) = &H83 Then
            SendAndShowCC(Actual(4), pnum, "Patch")
        Else
            If Actual(3) < &H80 Then SendAndShowCC(0, Actual(3), "Bank MSB")
            If Actual(4) < &H80 Then SendAndShowCC(32, Actual(4), "Bank LSB")
            SendAndShowPC(pnum)
        End If

        For s = 0 To 3
            Select Case (Data(dPcEvents) >> (2 * s)) And 3
                Case 0 ' Pause
                    If Data(dPcPause) > 0 Then
                        AddTextRTF("", "(Pause " & Plural(Data(dPcPause), "millisecond", "s") & ")")
                        Threading.Thread.Sleep(Data(dPcPause))
                    End If
                Case 1 ' Steppers, then the patch CC/Library/Relay message
                    For i = 0 To DEF_UPDOWN_COUNT - 1
                        If bSendUpDown Or ((Data(cPatchSettings) >> (4 + i)) And 1) Then SendAndShowCC(Data(dUpDown1Cc + 4 * i), UpDown(i, 0), "Stepper " & (i + 1).ToString)
                    Next
                    SendAndShowCC(Actual(5), Actual(6), "Patch CC")
                Case 2 ' Effect resets
                    For i = 0 To 8
                        If HasFx(CByte(i)) And (bSendMidi Or SendNewPatches(i) = 1 Or (Actual(13 + 7 * i) And &H8) <> 0) Then SendFxCc(i)
                    Next
                Case 3 ' Tap FX and tempo
                    If FxNow(9) Then
                        SendFxCc(9)
                    ElseIf HasFx(9) And (Actual(13 + 7 * 9) And &H8) <> 0 Then
                        SendFxCc(9)
                        TapCount = 0
                    End If
            End Select
        Next

        ' LAST: pedal and heel resets
        For p = 0 To IIf(HAS_ONBOARD_PEDAL, 2, 1)
            If Not IsPedalBS2(p) Then
                flags = Actual(119 + 5 * p)
                strPedal = "Pedal " & (p + IIf(HAS_ONBOARD_PEDAL, 0, 1)).ToString
                If IsPedalY(p) Then
                    If flags And &H10 Then
                        SendAndShowCC(Actual(117 + 5 * p), Actual(118 + 5 * p), strPedal & "Y Reset")
                    ElseIf flags And &H20 Then
                        SendAndShowCC(Actual(117 + 5 * p), PedalNow(p), strPedal & "Y")
                    End If
                ElseIf flags And 1 Then
                    SendAndShowCC(Actual(115 + 5 * p), Actual(116 + 5 * p), strPedal & "X Reset")
                    SetHeelFx(p, Actual(116 + 5 * p))
                ElseIf flags And 2 Then
                    SendAndShowCC(Actual(115 + 5 * p), PedalNow(p), strPedal & "X")
                    SetHeelFx(p, PedalNow(p))
                End If
            End If
        Next
        EnablePedals()
    End Sub
    Private Function HasFx(ind As Byte, Optional CheckState As Int32 = 0) As Boolean
        ' CheckState: 0 = any, 1 off, 2 on
        HasFx = False
        If ind <= 13 Then
            If CheckState = 0 Then
                ' Each FX has a 7-byte record starting at Actual(7). Offsets 7 and 10 hold two
                ' strings, and 255 means the string is empty. An index above 13 always returns
                ' False.
                If (Actual(7 + (ind * 7)) <> 255) Or (Actual(10 + (ind * 7)) <> 255) Then HasFx = True
            Else
                ' CheckState 1 or 2 also requires the off or on variant of that string to be
                ' present.
                If (((Actual(7 + (ind * 7)) <> 255) And (Actual(7 + CheckState + (ind * 7)) <> 255)) Or ((Actual(10 + (ind * 7)) <> 255) And (Actual(10 + CheckState + (ind * 7)) <> 255))) Then HasFx = True
            End If
        End If
    End Function
    Private Sub FxPress(ind As Byte)
        Dim group, temp As Int32
        Dim bNewOn As Boolean
        Dim TextToShow As String = ""
        Dim bNoAppend As Boolean = False
        ' An FX counts as momentary here only when both bits &H30 of its override byte are set.
        Dim bIsMomentary As Boolean = ((Actual(13 + (ind * 7)) And &H30) = &H30) ' PC if Override, CC if Momentary

        ' only process FX press if there's at least one string for the FX
        If Not HasFx(ind, 0) Then Exit Sub

        bAddSep = True
        If IsMomentary(ind) = False Then
            ' is not momentary
            If ind = 10 Then
                ' Tap tempo (10) uses FX 9's group.
                group = FxGroup(9)
            Else
                group = FxGroup(ind)
            End If
            If group > 0 Then
                ' turn off other FX with same no-zero group number
                If ind = 10 Then
                    ' Tap tempo turns on only on the press that reaches the required tap count.
                    bNewOn = CBool(TapCount + 1 = (Data(83) And 3))
                Else
                    ' note: an earlier FxPrev override is done on-the-fly elsewhere so that this "OFF" option is not available if Override = FxOff
                    bNewOn = CBool(bIsMomentary) OrElse Not FxNow(CInt(ind))
                End If
                If bNewOn Then
                    For i = 0 To 9
                        ' This skips the pressed FX itself, and FX 9 when tap tempo is pressed.
                        If (i <> ind) And Not (i = 9 And ind = 10) Then
                            If (FxGroup(i) = group) Then
                                If FxNow(i) Then
                                    If i = 9 Then
                                        ' if Tap Tempo is group i, turn off with any other FX and reset tap count (allows turning off with either tap tempo press or other FX press)
                                        If Data(83) And 3 Then
                                            FxNow(9) = False
                                            SendFxCc(9)
                                            TapCount = 0
                                        End If
                                    ElseIf Not IsMomentary(CByte(i)) Then
                                        FxNow(i) = False
                                        SendFxCc(i)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        End If
        If ind = 10 Then
            ' Tap Tempo
            FxNow(10) = True
            SendFxCc(10)
            ' Taps are capped at Data(83) And 3. When that value is 0, taps are never counted.
            If TapCount < (Data(83) And 3) Then
                TapCount += 1
                ' Turn on the Tap FX status if it has reached the number of taps needed
                If TapCount = (Data(83) And 3) Then
                    FxNow(9) = True
                    SendFxCc(9)
                    ' The tap FX name comes from the high nibble of OvrSummary(4) plus 9, indexing
                    ' a table of 5-character names at Data(711). A nibble of 2 reads entry 11, at
                    ' Data(766) to Data(770).
                    temp = CByte(OvrSummary(4) >> 4)
                    temp += 9
                    For j = 0 To 4
                        TextToShow &= Chr(Data(711 + (temp * 5) + j))
                    Next
                    TextToShow = Microsoft.VisualBasic.Right("     " & Trim(TextToShow), 5)
                    ' The LCD line is 16 characters: a 5-character name, a 5-character status,
                    ' then the last 6 characters kept from the old text. Text shorter than 16
                    ' characters makes Substring throw.
                    Me.labLcd1.Text = TextToShow & " ON  " & Me.labLcd1.Text.Substring(10, 6)
                    bNoAppend = True
                End If
            End If
            If bNoAppend = False Then Me.labLcd1.Text = "Tap Tempo " & Me.labLcd1.Text.Substring(10, 6)
        Else
            ' Pressing any other FX restarts the tap count.
            TapCount = 0
            FxNow(CInt(ind)) = CBool(IIf(bIsMomentary, True, Not FxNow(CInt(ind))))
            SendFxCc(ind)
            temp = OvrSummary(CByte(ind >> 1))
            temp = CInt(IIf(ind And 1, temp >> 4, temp And &HF))
            ' A nibble of 0 means no override, so the FX's own entry ind is used. Otherwise the
            ' entry is the nibble plus 9. For example, ind 3 with OvrSummary(1) = &H40 reads entry
            ' 13.
            temp = CInt(IIf(temp = 0, ind, temp + 9))
            For j = 0 To 4
                TextToShow &= Chr(Data(711 + (temp * 5) + j))
            Next
            TextToShow = Microsoft.VisualBasic.Right("     " & Trim(TextToShow), 5)
            Me.labLcd1.Text = TextToShow & IIf(FxNow(CInt(ind)), " ON  ", " OFF ") & Me.labLcd1.Text.Substring(10, 6)
        End If
        ShowFX()
    End Sub

    Private Sub FxRelease(ind As Byte)
        ' only process FX press if there's at least one string for the FX
        If Not HasFx(ind, 0) Then Exit Sub

        If ind = 10 Then
            ' Tap Tempo
            bAddSep = True
            FxNow(10) = False
            SendFxCc(10)
        ElseIf IsMomentary(ind) Then
            bAddSep = True
            ' A momentary FX toggles back on release.
            FxNow(CInt(ind)) = Not FxNow(CInt(ind))
            SendFxCc(ind)
        End If
        ShowAll()
    End Sub
    Public Sub PlaceMe(frm As Form)
        ' called by frmMain for normal and frmFind after Find Control
        ' if this form may move to another monitor ("screen"), it shows not worry about scaling
        Dim CurScr As Screen
        Dim screens = Screen.AllScreens
        Dim DispRect As Rectangle
        For Each CurScr In screens
            ' Only the screen under the mouse pointer is used. If no screen contains the pointer,
            ' the form is not moved.
            If CurScr.Bounds.Contains(System.Windows.Forms.Cursor.Position) = True Then
                If My.Settings.EmulatorSet Then
                    ' best guess, with the assumption that the screen has not changed
                    frm.Top = My.Settings.EmulatorTop
                    frm.Left = My.Settings.EmulatorLeft
                    DispRect = New Rectangle(frm.Left, frm.Top, frm.Width, frm.Height)
                    If CurScr.WorkingArea.Contains(DispRect) = False Then
                        ' The form was previously open on a different monitor, but same screen dimensions, or same screen dimensions
                        If frm.Top + frm.Height > CurScr.WorkingArea.Bottom Then frm.Top = CurScr.WorkingArea.Bottom - frm.Height
                        If frm.Top < CurScr.WorkingArea.Top Then frm.Top = CurScr.WorkingArea.Top
                        If frm.Left + frm.Width > CurScr.WorkingArea.Right Then frm.Left = CurScr.WorkingArea.Right - frm.Width
                        If frm.Left < CurScr.WorkingArea.Left Then frm.Left = CurScr.WorkingArea.Left
                    End If
                Else
                    ' On first use the form is centred in the working area.
                    frm.Top = ((CurScr.WorkingArea.Height - frm.Height) \ 2) + CurScr.WorkingArea.Top
                    frm.Left = ((CurScr.WorkingArea.Width - frm.Width) \ 2) + CurScr.WorkingArea.Left
                    My.Settings.EmulatorSet = True
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub InitUpDown(bInitAll As Boolean)
        If bInitAll = False Then
            ' The last values must be copied to the saved column before they are reloaded from
            ' Data.
            UpDown(0, 1) = UpDown(0, 0)
            UpDown(1, 1) = UpDown(1, 0)
        End If
        UpDown(0, 0) = Data(dUpDown1Start)
        UpDown(1, 0) = Data(542)
        If bInitAll Then
            UpDown(0, 1) = UpDown(0, 0)
            UpDown(1, 1) = UpDown(1, 0)
        End If
    End Sub
    Private Sub ShowRelayStates()
        ' "Relay", four flags and a space make 10 characters, which match the 10 that Substring
        ' skips.
        Me.labLcd1.Text = "Relay" & IIf(RelayState(0), "1", "·") & IIf(RelayState(1), "2", "·") & IIf(RelayState(2), "3", "·") & IIf(RelayState(3), "4", "·") & " " & Me.labLcd1.Text.Substring(10, 6)
    End Sub
    ' this is better than handling 8 different labels right above
    Private Sub labUp1_MouseDown(sender As Object, e As MouseEventArgs) Handles labUp1.MouseDown
        Bs2Action(1, True, True)
    End Sub
    Private Sub labDown1_MouseDown(sender As Object, e As MouseEventArgs) Handles labDown1.MouseDown
        Bs2Action(1, False, True)
    End Sub
    Private Sub labUp2_MouseDown(sender As Object, e As MouseEventArgs) Handles labUp2.MouseDown
        Bs2Action(2, True, True)
    End Sub
    Private Sub labDown2_MouseDown(sender As Object, e As MouseEventArgs) Handles labDown2.MouseDown
        Bs2Action(2, False, True)
    End Sub
    Private Sub labUp1_MouseUp(sender As Object, e As MouseEventArgs) Handles labUp1.MouseUp
        Bs2Action(1, True, False)
    End Sub
    Private Sub labDown1_MouseUp(sender As Object, e As MouseEventArgs) Handles labDown1.MouseUp
        Bs2Action(1, False, False)
    End Sub
    Private Sub labUp2_MouseUp(sender As Object, e As MouseEventArgs) Handles labUp2.MouseUp
        Bs2Action(2, True, False)
    End Sub
    Private Sub labDown2_MouseUp(sender As Object, e As MouseEventArgs) Handles labDown2.MouseUp
        Bs2Action(2, False, False)
    End Sub
    Private Sub Bs2Action(PedalInd As Int32, bIsUp As Boolean, bIsPressed As Boolean)
        ' The mode byte is at Actual(115), plus 5 with an onboard pedal, plus 5 for the second
        ' pedal.
        Select Case Actual(115 + IIf(Module1.HAS_ONBOARD_PEDAL, 5, 0) + IIf(PedalInd = 2, 5, 0))
            Case &H90 : labUp1.Tag = "BS2" & IIf(bIsUp, "+", "-") & "BANK"
            Case &H91 : labUp1.Tag = "BS2" & IIf(bIsUp, "+", "-") & "PATCH"
            Case &H92 : labUp1.Tag = "BS2" & IIf(bIsUp, "+", "-") & "PAGE"
            Case &H93 : labUp1.Tag = "BS2" & IIf(bIsUp, "+", "-") & "UPDOWN1"
            Case &H94 : labUp1.Tag = "BS2" & IIf(bIsUp, "+", "-") & "UPDOWN2"
        End Select
        ' All four labels route through labUp1. A mode other than &H90 to &H94 leaves its previous
        ' Tag unchanged.
        FswChange(labUp1, bIsPressed, 0)
    End Sub
End Class
