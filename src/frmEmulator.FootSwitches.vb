' Simulates a MIDI foot controller's switch presses: FswChange reads a switch's tag and label,
' takes its action bytes from Data and dispatches by action type to patch sends, effect and relay
' changes, page and bank navigation, up/down stepper CCs or library message sends. SendLibMsg
' walks one stored library message in TmpLibData, passing raw byte runs to SendMidiBytes and
' acting on two-byte internal commands that follow a 249 marker, or sending a list of further
' library messages after a 253 marker. State such as BankNow, PatchNow, PageNow, FxNow,
' SendToggleNow, SendGroupNow, UpDown and GetAxeFx is shared across these routines and redrawn
' through ShowAll. The remaining routines send pedal reset values, update heel effect state and
' restore default effect and send-MIDI state for a patch.
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class frmEmulator
  Inherits System.Windows.Forms.Form

#Region "Variables"

#Region "Emulator_Arrays"

#End Region

#End Region

#Region "Foot Switch Processing"

  'process switches
  Private Sub FswChange(ByVal lab As Label, ByVal bIsPressed As Boolean, Optional ByVal BankToggle As Integer = 0)

    Dim Pos As Integer = 0
    Dim lpInd As Byte = 0
    Dim fsw As Byte = 0
    Dim Val1, Val2 As Byte
    Dim NewBank As Boolean = False

    ' Action 53 below turns on page-select mode; after that every press picks a page from the
    ' label text, and releases are ignored until a choice is made.
    If bPageSelectMode Then
      'set page state
      If bIsPressed Then
        'page switch pressed
        If lab.Text <> "Exit" Then
          ' InStr gives the 1-based position of the space, which as a 0-based Substring start
          ' skips it: "Page 3" gives Pos 5, then "3", then ShowPage(2).
          Pos = InStr(lab.Text, " ")
          Pos = CInt(lab.Text.Substring(Pos))
          ShowPage(Pos - 1)
        Else
          ShowPage(PageNow)
        End If
        ShowAll()
        bPageSelectMode = False
      End If

    Else
      ' Tags starting "BS2" use fixed action codes with Val2 = 0 instead of reading Data; the
      ' UPDOWN2 cases keep codes 62/61 but set bit 6 of Val1 (126, 125), which selects the second
      ' stepper below.
      If Strings.Left(lab.Tag, 3) = "BS2" Then
        'Check if BS2 Alt Assign
        Select Case lab.Tag
          Case "BS2+BANK"
            fsw = 48 : Val1 = 48 : Val2 = 0 'Bank Up
          Case "BS2-BANK"
            fsw = 49 : Val1 = 49 : Val2 = 0 'Bank Down
          Case "BS2+PATCH"
            fsw = 12 : Val1 = 12 : Val2 = 0 'Patch Up
          Case "BS2-PATCH"
            fsw = 13 : Val1 = 13 : Val2 = 0 'Patch Down
          Case "BS2+PAGE"
            fsw = 54 : Val1 = 54 : Val2 = 0 'Page Up
          Case "BS2-PAGE"
            fsw = 55 : Val1 = 55 : Val2 = 0 'Page Down
          Case "BS2+UPDOWN1"
            fsw = 62 : Val1 = 62 : Val2 = 0 'Up1
          Case "BS2-UPDOWN1"
            fsw = 61 : Val1 = 61 : Val2 = 0 'Down1
          Case "BS2+UPDOWN2"
            fsw = 62 : Val1 = 126 : Val2 = 0 'Up2
          Case "BS2-UPDOWN2"
            fsw = 61 : Val1 = 125 : Val2 = 0 'Down2
        End Select

      Else
        'else Lookup normal FSW Action bytes
        Pos = GetFswIndex(CStr(lab.Tag))
        ' The low 6 bits of the first action byte are the action code; the top two bits (lpInd)
        ' act as toggle, increment or group flags for MIDI sends, and 192 adds a page jump on
        ' control actions.
        fsw = (Data(dFswIndex1 + Pos) And 63)
        lpInd = Data(dFswIndex1 + Pos) And 192
        ' Group labels and "also " second-action labels do nothing here, on press or release.
        If InStr(lab.Text.ToLower, "group") Then Exit Sub
        If Strings.Left(lab.Text, 5) = "also " Then
          MessageBox.Show("Click the first action for both the 1st and also 2nd actions.",
                          My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub
        End If
        ' Below position 36 the second byte comes from the dFswIndex2 table; from 36 up both bytes
        ' come from the first table, e.g. Pos 40 gives Val1 = Data(dFswIndex1 + 4) and Val2 =
        ' Data(dFswIndex1 + 40).
        If (458 + Pos) < 494 Then      '494 is the end of the 2nd byte map
          Val1 = Data(dFswIndex1 + Pos)
          Val2 = Data(dFswIndex2 + Pos)
        Else
          Val1 = Data(dFswIndex1 + Pos - 36)
          Val2 = Data(dFswIndex1 + Pos)
        End If
      End If

      ' A nonzero BankToggle comes from the recursive call for action 50 and forces the action
      ' code to bank up or down.
      If BankToggle Then fsw = CByte(BankToggle)

      Select Case GetFswActionType(fsw)

        Case FswActionType.Patch
          If bIsPressed Then
            ' Action 11 sends only once some patch has been selected.
            If fsw = 11 Then
              If bPatchSelected Then SendPatch(fsw, Val1, Val2)
            Else
              SendPatch(fsw, Val1, Val2)
            End If
          End If

        Case FswActionType.Effect
          ' The low nibble picks the effect, e.g. code 20 gives effect index 4.
          If fsw <= 26 Then
            If bIsPressed Then
              FxPress(fsw And 15)
            Else
              FxRelease(fsw And 15)
            End If

          ElseIf fsw = 27 Then
            ' Code 27 passes Val2 to ShowRelays as a packed byte: high nibble chooses the relays
            ' and low nibble gives their states.
            If bIsPressed Then
              ShowRelays(Val2, True)
              ShowRelayStates()
            Else
              ShowAll()
            End If

          ElseIf fsw >= 28 Then
            If bIsPressed Then
              ' Builds one mask bit plus the inverted current state, e.g. code 30 with relay 2 off
              ' gives &H40 Or &H04 = &H44, turning relay 2 on.
              Dim RelayNum As Byte = fsw - 28
              ShowRelays(CByte(1 << (RelayNum + 4) Or ((IIf(RelayState(RelayNum), 0, 1)) << RelayNum)), True)
              ShowRelayStates()
            Else
              ShowAll()
            End If
          End If

        Case FswActionType.Control
          If bIsPressed Then
            If fsw = 54 Then
              ' Searches forward for the next existing page, wrapping; with PAGE_COUNT 4 and
              ' PageNow 3, j = 1 checks page 0 first. If no other page exists nothing changes.
              For j = 1 To PAGE_COUNT - 1
                If PageExists((PageNow + j) Mod PAGE_COUNT) Then
                  ShowPage((PageNow + j) Mod PAGE_COUNT)
                  ShowAll()
                  Exit For
                End If
              Next
            ElseIf fsw = 55 Then
              ' Adding PAGE_COUNT - 1 modulo PAGE_COUNT steps back one page, so this searches
              ' backward with wrap.
              For j = PAGE_COUNT - 1 To 1 Step -1
                If PageExists((PageNow + j) Mod PAGE_COUNT) Then
                  ShowPage((PageNow + j) Mod PAGE_COUNT)
                  ShowAll()
                  Exit For
                End If
              Next
            ElseIf fsw = 60 Then
              ShowPage(PagePrev)
              ShowAll()
            ElseIf fsw >= 56 And fsw < 60 Then
              ShowPage(fsw - 56)
              ShowAll()
            ElseIf fsw = 53 Then
              ' The top LCD line lists existing page numbers padded to four characters, and each
              ' switch cell up to PAGE_COUNT shows its page, with the current one highlighted; all
              ' other cells read "Exit".
              bPageSelectMode = True
              Dim s As String = ""
              For i = 0 To PAGE_COUNT - 1
                If PageExists(i) = True Then
                  s = s & (i + 1).ToString
                End If
              Next
              labLcd1.Text = "Select page " & s & Space(4 - Len(s))
              labLcd2.Text = " other fsw exit "
              For cellnum = 1 To FSW_PER_PAGE
                If cellnum <= PAGE_COUNT Then
                  If PageExists(cellnum - 1) = True Then
                    If cellnum - 1 = PageNow Then
                      'highlight current page
                      SetFsw(cellnum, "Page " & cellnum.ToString, clrBankOn, "", clrNone, False)
                    Else
                      SetFsw(cellnum, "Page " & cellnum.ToString, clrEffectOn, "", clrNone, False)
                    End If
                  Else
                    SetFsw(cellnum, "Exit", clrNone, "", clrNone, False)
                  End If
                Else
                  SetFsw(cellnum, "Exit", clrNone, "", clrNone, False)
                End If
              Next

            Else
              Select Case fsw
                Case 48
                  ' Wraps within 0 to 15, then keeps within the range in dBankRange (high nibble
                  ' upper, low nibble lower): range &H52 with BankNow 5 gives 6, which is above 5,
                  ' so bank 2.
                  BankNow = (BankNow + 1) Mod 16
                  If BankNow > Data(dBankRange) >> 4 Or BankNow < (Data(dBankRange) And 15) Then BankNow = Data(dBankRange) And 15

                  ' Only a direct bank press clears the toggle flag; the recursive call from
                  ' action 50 leaves it to that case.
                  If BankToggle = 0 Then bBankToggle = False

                  NewBank = True

                Case 49
                  ' Adding 15 modulo 16 steps down one; going below the range wraps to the upper
                  ' bound, e.g. range &H52 from bank 2 gives 1, so bank 5.
                  BankNow = (BankNow + 15) Mod 16
                  If BankNow > Data(dBankRange) >> 4 Or BankNow < (Data(dBankRange) And 15) Then BankNow = Data(dBankRange) >> 4

                  If BankToggle = 0 Then bBankToggle = False

                  NewBank = True

                Case 50
                  ' Alternates on each press: the first press (flag False) runs bank up through a
                  ' recursive call, the next runs bank down.
                  Dim b As Boolean = bBankToggle
                  If bBankToggle Then
                    FswChange(lab, True, 49)
                  Else
                    FswChange(lab, True, 48)
                  End If
                  bBankToggle = Not b

                Case 51
                  If bPatchSelected Then
                    ' Ten patches per bank, so PatchNow 37 puts the bank at 3.
                    BankNow = PatchNow \ 10
                    bBankToggle = False
                  Else
                    MessageBox.Show("No patch yet selected, so there is no current bank.",
                                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                  End If

                Case Else
                  ' Remaining control codes set the bank from their low nibble.
                  BankNow = fsw And 15
                  bBankToggle = False

                  NewBank = True

              End Select

              If NewBank Then        'bank toggled, reset patch to first in bank or set to bank up/down state to select next/prev patch
                ' With a patch selected and bit 1 of cMfcFlags set, the same slot is resent in the
                ' new bank, e.g. PatchNow 37 sends SendPatch(8, 8, 0).
                If bPatchSelected And (Data(cMfcFlags) And &H2) <> 0 Then
                  SendPatch(((PatchNow Mod 10) + 1), (((PatchNow Mod 10) + 1)), 0)        'channel change
                End If
              End If

              ' With both top flag bits set, a control switch also jumps by its second byte: 56 to
              ' 59 to pages 0 to 3, 60 to the previous page.
              If lpInd = 192 Then
                If (Val2 And 63) >= 56 And (Val2 And 63) <= 59 Then
                  ShowPage((Val2 And 63) - 56)
                ElseIf (Val2 And 63) = 60 Then
                  ShowPage(PagePrev)
                End If
              End If
            End If

            ' Skips the redraw in page-select mode so the page menu stays on the switches.
            If Not bPageSelectMode Then ShowAll()
          End If

        Case FswActionType.UpDown

          ' Bit 6 of Val1 picks stepper 0 or 1; each stepper's CC, limits and start value lie four
          ' bytes apart, while its step bytes are adjacent.
          Dim ActionNum As Integer = ((Val1 And &HC0) >> 6) And 1
          ' Acts only when the CC number is at most 129, the two limits differ and the step is
          ' nonzero.
          If Data(dUpDown1Cc + ActionNum * 4) <= 129 And Data(dUpDown1LimitDown + ActionNum * 4) <> Data(dUpDown1LimitUp + ActionNum * 4) And Data(dUpDown1Step + ActionNum) <> 0 Then
            If bIsPressed Then
              ' Down moves toward LimitDown, which may be numerically above LimitUp. At the limit
              ' it wraps to the other limit only if bit 6 + ActionNum of cPatchSettings is set;
              ' otherwise it clamps, e.g. limits 0..127, step 10, value 5 gives 0.
              If fsw = 61 Then
                If UpDown(ActionNum, 0) = Data(dUpDown1LimitDown + ActionNum * 4) Then
                  If (Data(cPatchSettings) >> (6 + ActionNum)) And 1 Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitUp + ActionNum * 4)
                  End If
                ElseIf Data(dUpDown1LimitDown + ActionNum * 4) < Data(dUpDown1LimitUp + ActionNum * 4) Then
                  If UpDown(ActionNum, 0) <= Data(dUpDown1Step + ActionNum) + Data(dUpDown1LimitDown + ActionNum * 4) Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitDown + ActionNum * 4)
                  Else
                    UpDown(ActionNum, 0) -= Data(dUpDown1Step + ActionNum)
                  End If
                ElseIf Data(dUpDown1LimitDown + ActionNum * 4) > Data(dUpDown1LimitUp + ActionNum * 4) Then
                  If UpDown(ActionNum, 0) + Data(dUpDown1Step + ActionNum) >= Data(dUpDown1LimitDown + ActionNum * 4) Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitDown + ActionNum * 4)
                  Else
                    UpDown(ActionNum, 0) += Data(dUpDown1Step + ActionNum)
                  End If
                End If
                ' Replaces the first ten characters of the LCD line and keeps its characters 10 to
                ' 15, so the current text must be at least 16 long.
                labLcd1.Text = "Down" & (ActionNum + 1).ToString & " " & UpDown(ActionNum, 0).ToString("000") & " " & labLcd1.Text.Substring(10, 6)
                SendAndShowCC(Data(dUpDown1Cc + ActionNum * 4), UpDown(ActionNum, 0), "Down " & (ActionNum + 1).ToString)
              Else
                ' Mirror of the down branch: moves toward LimitUp, clamping there, and wraps to
                ' LimitDown only when the same settings bit is set.
                If UpDown(ActionNum, 0) = Data(dUpDown1LimitUp + ActionNum * 4) Then
                  If (Data(cPatchSettings) >> (6 + ActionNum)) And 1 Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitDown + ActionNum * 4)
                  End If
                ElseIf Data(dUpDown1LimitDown + ActionNum * 4) < Data(dUpDown1LimitUp + ActionNum * 4) Then
                  If UpDown(ActionNum, 0) + Data(dUpDown1Step + ActionNum) >= Data(dUpDown1LimitUp + ActionNum * 4) Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitUp + ActionNum * 4)
                  Else
                    UpDown(ActionNum, 0) += Data(dUpDown1Step + ActionNum)
                  End If
                ElseIf Data(dUpDown1LimitDown + ActionNum * 4) > Data(dUpDown1LimitUp + ActionNum * 4) Then
                  If UpDown(ActionNum, 0) <= Data(dUpDown1Step + ActionNum) + Data(dUpDown1LimitUp + ActionNum * 4) Then
                    UpDown(ActionNum, 0) = Data(dUpDown1LimitUp + ActionNum * 4)
                  Else
                    UpDown(ActionNum, 0) -= Data(dUpDown1Step + ActionNum)
                  End If
                End If
                labLcd1.Text = "  Up" & (ActionNum + 1).ToString & " " & UpDown(ActionNum, 0).ToString("000") & " " & labLcd1.Text.Substring(10, 6)
                SendAndShowCC(Data(dUpDown1Cc + ActionNum * 4), UpDown(ActionNum, 0), "Up " & (ActionNum + 1).ToString)
              End If
            Else
              ShowAll()
            End If
          End If

        Case FswActionType.Midi

          Dim bk As Byte
          If bIsPressed Then
            ' A non-group switch flagged &H80 flips its toggle, and every other non-group switch
            ' with the same two action bytes takes the same state so they stay in sync.
            If Not SendIsGroup(Pos) And lpInd = &H80 Then  'toggle state if not a group
              SendToggleNow(Pos) = Not SendToggleNow(Pos)
              For i = 0 To FSW_PER_PAGE * PAGE_COUNT - 1
                If i <> Pos Then
                  If Not SendIsGroup(i) Then
                    If Data(dFswIndex1 + i) = Data(dFswIndex1 + Pos) Then
                      If Data(dFswIndex2 + i) = Data(dFswIndex2 + Pos) Then
                        SendToggleNow(i) = SendToggleNow(Pos)
                      End If
                    End If
                  End If
                End If
              Next
              ' Toggled on sends Val2; toggled off sends the next library number, with 250
              ' wrapping to 1.
              If SendToggleNow(Pos) Then
                bk = Val2
              ElseIf Val2 = 250 Then
                bk = 1
              Else
                bk = Val2 + 1
              End If
            Else
              bk = Val2
            End If
            labLcd1.Text = " Book " & bk.ToString("000") & " " & labLcd1.Text.Substring(10, 6)
            ' A group switch records the sent library number in the group slot given by its top
            ' two bits.
            If SendIsGroup(Pos) Then SendGroupNow(lpInd >> 6) = bk
            SendLibMsg(bk)
          Else
            ' A non-group switch flagged &H40 sends Val2 on press and the next library number on
            ' release, again wrapping 250 to 1.
            If Not SendIsGroup(Pos) And lpInd = &H40 Then  'increment library number if not a group
              If Val2 = 250 Then
                SendLibMsg(1)
              Else
                SendLibMsg(Val2 + 1)
              End If
            End If
            ShowAll()
          End If

      End Select

    End If

  End Sub

  'add text to emalator display
  Private Sub ShowRelays(ByVal states As Byte, Optional bShowSep As Boolean = False)
    ' States pack the change: bits 4 to 7 choose which relays 1 to 4 change, bits 0 to 3 give on
    ' or off, e.g. &H31 turns relay 1 on and relay 2 off.
    Dim strOn As String = ""
    Dim strOff As String = ""
    Dim pOn As String = ""
    Dim pOff As String = ""
    Dim i As Integer

    For i = 0 To 3
      If (states >> (i + 4)) And 1 Then
        If (states >> i) And 1 Then
          If strOn <> "" Then
            strOn &= ", "
            pOn = "s"
          End If
          strOn &= (i + 1).ToString
          RelayState(i) = True
        Else
          If strOff <> "" Then
            strOff &= ", "
            pOff = "s"
          End If
          strOff &= (i + 1).ToString
          RelayState(i) = False
        End If
      End If
    Next i

    If strOn <> "" Then
      ' A separator is asked for only before the first line written.
      bAddSep = bShowSep
      AddTextRTF("", "Relay" & pOn & " ON: " & strOn)
    End If

    If strOff <> "" Then
      bAddSep = bShowSep And strOn = ""
      AddTextRTF("", "Relay" & pOff & " OFF: " & strOff)
    End If

    ShowAll()

  End Sub

  'process commands
  Private Sub SendLibMsg(ByVal ind As Integer, Optional ByVal bInMacro As Boolean = False)
    Dim i, Val1 As Integer
    Dim bInd, lpInd As Byte
    Dim bt As Integer = 0
    Dim msg() As Byte
    Dim StepperNum As Integer
    ReDim msg(8)

    ' Pending request flags are cleared only by the outer call, so macro items add to them and
    ' they are reported once at the end.
    If Not bInMacro Then GetAxeFx = 0

    ' ind is 1-based and must lie within the library count; bit 0 of cMfcFlags must be set, or
    ' nothing is sent.
    If ind >= 1 And ind <= Data(dLibCount) And (Data(cMfcFlags) And 1) Then
      If TmpLibHeader(ind - 1) > 0 Then AddTextRTF("", "Library msg #" & ind.ToString & ":")

      For i = 0 To TmpLibHeader(ind - 1) - 1

        bInd = TmpLibData(ind - 1, i)

        ' 249 marks a command: raw bytes since bt are flushed first, and the next two bytes are a
        ' value and a command code, so bt moves past all three.
        If bInd = 249 Then                    'send midi message
          SendMidiBytes(ind, bt, i - 1)
          bt = i + 3
          If i + 2 <= TmpLibHeader(ind - 1) - 1 Then
            bInd = TmpLibData(ind - 1, i + 1)
            lpInd = TmpLibData(ind - 1, i + 2)
            i += 2
            ' Codes 128 and 129 set stepper 0 or 1: equal limits force the limit, out of range or
            ' zero step fall back to the start value.
            If lpInd >= 128 And lpInd <= 129 Then   'send up down
              StepperNum = lpInd And 1
              UpDown(StepperNum, 0) = bInd
              If Data(dUpDown1LimitDown + StepperNum * 4) = Data(dUpDown1LimitUp + StepperNum * 4) Then
                UpDown(StepperNum, 0) = Data(dUpDown1LimitDown + StepperNum * 4)
              ElseIf Data(dUpDown1LimitDown + StepperNum * 4) < Data(dUpDown1LimitUp + StepperNum * 4) Then
                If UpDown(StepperNum, 0) < Data(dUpDown1LimitDown + StepperNum * 4) Or
                UpDown(StepperNum, 0) > Data(dUpDown1LimitUp + StepperNum * 4) Then
                  UpDown(StepperNum, 0) = Data(dUpDown1Start + StepperNum * 4)
                End If
              Else
                If UpDown(StepperNum, 0) > Data(dUpDown1LimitDown + StepperNum * 4) Or
                UpDown(StepperNum, 0) < Data(dUpDown1LimitUp + StepperNum * 4) Then
                  UpDown(StepperNum, 0) = Data(dUpDown1Start + StepperNum * 4)
                End If
              End If
              If Data(dUpDown1Step + StepperNum) = 0 Then UpDown(StepperNum, 0) = Data(dUpDown1Start + StepperNum * 4)
              AddTextRTF("", "(Set Stepper " & StepperNum.ToString & " to value " & UpDown(StepperNum, 0).ToString & ")")
              ShowAll()

            ElseIf lpInd >= &H84 And lpInd <= &H86 Then      'Send MIDI Red\Green\Yellow Group
              SendGroupNow(lpInd And 3) = bInd
              AddTextRTF("", "(Set Send MIDI " & IIf(lpInd = &H84, "Red", IIf(lpInd = &H85, "Green", "Yellow")) & " group to value " & bInd.ToString & ")")
              ShowAll()

            ElseIf bInd = 0 Then
              ' Bit 4 gives the on/off state and the low nibble the effect, so 3 turns Fx4 off and
              ' 19 turns it on; index 9 is the tap effect.
              If lpInd <= 9 Or (lpInd >= 16 And lpInd <= 25) Then       'turn effect states Fx1-10 on/off
                FxNow(lpInd And 15) = IIf((lpInd >> 4), True, False)
                If (lpInd And 15) = 9 Then
                  AddTextRTF("", "(Set Tap FX " & IIf((lpInd >> 4), "ON)", "OFF)"))
                Else
                  AddTextRTF("", "(Set Fx" & ((lpInd And 15) + 1).ToString & IIf((lpInd >> 4), " ON)", " OFF)"))
                End If
                ShowAll()
              ElseIf lpInd = 10 Then  'all effects off
                ' Clears the first 14 effect flags and the tap count.
                Array.Clear(FxNow, 0, 14)
                TapCount = 0
                AddTextRTF("", "(Set ALL Fx OFF)")
                ShowAll()
              ElseIf lpInd = 26 Then  'previous page
                ShowPage(PagePrev)
                AddTextRTF("", "(Go to previous page)")
              ElseIf lpInd >= 32 And lpInd <= 47 Then    'set bank value
                BankNow = lpInd - 32
                ShowBank()
                AddTextRTF("", "(Set Bank " & BankLetter(BankNow).ToString & ")")
              ElseIf lpInd >= 48 And lpInd <= 51 Then      'set page number
                ' Without a fourth page, type 51 is ignored.
                If PAGE_COUNT < 4 And (lpInd And 3) = 3 Then
                Else
                  ShowPage(lpInd And 3)
                  AddTextRTF("", "(Set Page " & (PageNow + 1).ToString & ")")
                End If
              ElseIf lpInd = 54 Then        'bank down
                ' Same range wrapping as the switch bank actions, though here 54 is down and 55 is
                ' up.
                BankNow = (BankNow + 15) Mod 16
                If BankNow > Data(dBankRange) >> 4 Or BankNow < (Data(dBankRange) And 15) Then BankNow = Data(dBankRange) >> 4
                ShowBank()
                AddTextRTF("", "(Bank Down)")
              ElseIf lpInd = 55 Then        'bank up
                BankNow = (BankNow + 1) Mod 16
                If BankNow > Data(dBankRange) >> 4 Or BankNow < (Data(dBankRange) And 15) Then BankNow = Data(dBankRange) And 15
                bBankToggle = False
                ShowBank()
                AddTextRTF("", "(Bank Up)")
              ElseIf lpInd = 56 Then
                GetAxeFx = GetAxeFx Or 1
              ElseIf lpInd = 57 Then
                GetAxeFx = GetAxeFx Or 4
              ElseIf lpInd = 58 Then
                GetAxeFx = GetAxeFx Or 8
              ElseIf lpInd = 59 Then
                GetAxeFx = GetAxeFx Or 2
              ElseIf lpInd >= 64 And lpInd <= 73 Then    'set patch number
                ' Sets a patch within the current bank: code 67 in bank 3 gives patch 33.
                PatchNow = (lpInd And 15) + BankNow * 10
                ShowPatch()
                AddTextRTF("", "(Set Patch Number " & (lpInd And 15).ToString & ")")
              End If

            ElseIf lpInd = 0 Then       'change all relays to values given by value 1
              ' With command 0 and a nonzero value the value is a packed relay byte, as in
              ' ShowRelays.
              ShowRelays(bInd)
            ElseIf lpInd <= 8 Then
              ' Codes 1 to 8 block the thread for value × code milliseconds, e.g. value 100 and
              ' code 5 pause 500 ms.
              AddTextRTF("", "(Pause " & Plural(CInt(bInd) * lpInd, "millisecond", "s") & ")")
              Thread.Sleep(CInt(bInd) * lpInd)
            End If
          End If

        ElseIf bInd = 253 Then                    'item that says send bytes after this in a macro
          ' 253 ends the raw bytes; each later byte is a library number sent as a macro item,
          ' which cannot expand further macros. bt = -1 skips the final flush.
          SendMidiBytes(ind, bt, i - 1)
          If Not bInMacro Then
            For Val1 = i + 1 To TmpLibHeader(ind - 1) - 1
              SendLibMsg(TmpLibData(ind - 1, Val1), True)
            Next Val1
          End If
          bt = -1
          Exit For
        End If

      Next i

      ' Flushes raw bytes after the last command to the end of the message.
      If bt >= 0 Then SendMidiBytes(ind, bt, TmpLibHeader(ind - 1) - 1)

    End If

    'send any requests for information looped in fron the Axe-Fx
    If Not bInMacro Then
      bAddSep = False
      If (GetAxeFx And 2) Then AddTextRTF("", "Request Axe-FX Global Tempo")
      If (GetAxeFx And 1) Then AddTextRTF("", "Request Axe-FX Block States")
      ' Only one name request is shown, and the patch name takes precedence over the scene name.
      If (GetAxeFx And 4) Then
        AddTextRTF("", "Request Axe-FX Patch Name")
      ElseIf (GetAxeFx And 8) Then
        AddTextRTF("", "Request Axe-FX Scene Name")
      End If
    End If

  End Sub

  Private Sub SendMidiBytes(ByVal ind As Integer, ByVal stt As Integer, ByVal fin As Integer)
    'send midi bytes from a library message
    Dim s As String = ""
    ' An empty range (fin < stt) sends nothing and logs nothing.
    If fin >= stt Then

      Dim msg(fin - stt) As Byte, j As Integer
      For j = stt To fin
        msg(j - stt) = TmpLibData(ind - 1, j)
      Next j

      '*** send the bytes
      SendMidiMessageLong(msg)

    End If
    ' The hex log starts a new line before each F0 and after each F7 that is not last, so F0 01 F7
    ' C0 05 logs two lines.
    For j = stt To fin
      If TmpLibData(ind - 1, j) = &HF0 And j > 0 Then
        If s <> "" Then AddTextRTF(s, "")
        s = ""
      End If
      s &= HexPair(TmpLibData(ind - 1, j))
      If TmpLibData(ind - 1, j) = &HF7 And j < fin Then
        AddTextRTF(s, "")
        s = ""
      End If
    Next j
    If s <> "" Then AddTextRTF(s, "")
  End Sub

  'disable pedal if unchecked by user
  Private Sub chkPedal_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedal0.CheckedChanged, chkPedal1.CheckedChanged, chkPedal2.CheckedChanged
    ' The checkbox Tag holds the pedal index; all pedals are re-enabled first, then a cleared box
    ' sends that pedal's reset.
    Dim PedalInd As Integer = sender.Tag
    EnablePedals()
    If (Not sender.Checked) Then PedalDisable(PedalInd)
  End Sub

  Private Sub PedalDisable(ind As Integer)
    ' Changes made by code send nothing. Actual holds five bytes per pedal from 115: X CC, X
    ' value, Y CC, Y value and flags, with bit &H40 enabling the Y reset and bit 4 the X reset.
    If Not bCodeEvent Then
      If IsPedalY(ind) Then
        'send pedal down disable value Y if indicated
        If Actual(119 + ind * 5) And &H40 Then
          ' Display numbers start at 1 when there is no onboard pedal.
          SendAndShowCC(Actual(117 + ind * 5), Actual(118 + ind * 5), "Pedal " & (ind + IIf(HAS_ONBOARD_PEDAL, 0, 1)).ToString & "Y Reset")
        End If
      Else
        'send pedal toe disable value X if indicated
        If Actual(119 + ind * 5) And 4 Then
          SendAndShowCC(Actual(115 + ind * 5), Actual(116 + ind * 5), "Pedal " & (ind + IIf(HAS_ONBOARD_PEDAL, 0, 1)).ToString & "X Reset")
          SetHeelFx(ind, Actual(116 + ind * 5))
        End If
      End If
    End If
  End Sub

  Private Sub SetHeelFx(ind As Integer, PedalXValue As Byte)
    ' Any nonzero X value turns heel effect 11 + ind on; the CC is sent and the display redrawn
    ' only when the state changes.
    If PedalXValue Then
      If Not FxNow(11 + ind) Then
        FxNow(11 + ind) = True
        SendFxCc(11 + ind)
        ShowHeelFX(ind)
      End If
    Else
      If FxNow(11 + ind) Then
        FxNow(11 + ind) = False
        SendFxCc(11 + ind)
        ShowHeelFX(ind)
      End If
    End If
  End Sub

  Private Sub SetTextFocus()
    ' Any error from setting focus is ignored.
    On Error Resume Next
    rtbMidi.Focus()
    On Error GoTo 0
  End Sub

  Private Sub frmEmulator_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.F1 Then
      'open user guide
      OpenWebPage(Me, "http://www.manuals.example/tb/user_guide_v4p0.pdf")
    End If
  End Sub

#End Region

#Region "Set State & Timers"

  'set fx state
  Private Function DefaultFxState(ByVal FxInd As Byte, ByVal PatchNum As Byte) As Boolean
    ' Tap (9) always defaults off, effect 8 follows the top bit of the patch's program byte, and 0
    ' to 7 follow the bits of the patch's initial effect byte; higher indices return False.
    If FxInd = 9 Then
      DefaultFxState = False
    ElseIf FxInd = 8 Then
      DefaultFxState = Data(dProgram + PatchNum) And &H80
    ElseIf FxInd < 8 Then
      DefaultFxState = (Data(dEffectsInit + PatchNum) >> FxInd) And 1
    End If
  End Function

  Private Sub SetDefaultFx(ByVal bSetNow As Boolean, ByVal bSetPrev As Boolean, ByVal PatchNum As Byte)
    'set requested fx to defaults
    Dim i As Integer
    ' Only effects 0 to 9 are reset, so the heel effects at 11 and up keep their state; send-MIDI
    ' toggles and groups are then cleared for the same Now/Prev choice.
    For i = 0 To 9
      If bSetNow Then FxNow(i) = DefaultFxState(i, PatchNum)
      If bSetPrev Then FxPrev(i) = DefaultFxState(i, PatchNum)
    Next i
    SetDefaultSendMidi(bSetNow, bSetPrev)
  End Sub

  Private Sub SetDefaultSendMidi(ByVal bSetNow As Boolean, ByVal bSetPrev As Boolean)
    Dim i As Integer
    ' Clears all 36 switch toggles and the three group values.
    For i = 0 To 35
      If bSetNow Then SendToggleNow(i) = False
      If bSetPrev Then SendTogglePrev(i) = False
    Next i
    For i = 0 To 2
      If bSetNow Then SendGroupNow(i) = 0
      If bSetPrev Then SendGroupPrev(i) = 0
    Next i
  End Sub

#End Region

End Class
