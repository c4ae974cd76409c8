' Drives an on-screen emulator of a foot controller from the loaded configuration bytes in Data,
' and picks the MIDI output device. Me_Load sets up the runtime state arrays and the pedal and
' switch layout, then calls InitFsw before ShowPage. InitFsw writes each switch label's Tag, and
' ShowPage relies on those Tags: it passes each visible "a"/"b" label pair to ShowAssignment.
' ShowAssignment resolves a Tag back to a Data offset through GetFswIndex, using the shared
' PageNow. The chosen device name is saved on close and matched again on the next load.
Imports System.ComponentModel

Partial Public Class frmEmulator

   Inherits System.Windows.Forms.Form

#Region " Form-Specific Events "

   Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load

      ' Stays True until the end of setup, marking every control change made below as coming from
      ' code rather than the user.
      bCodeEvent = True

      Me.Icon = frmMain.Icon
      Me.Text = Me.Text & ": " & strModel

      Me.DoubleBuffered = True

      LoadMidiDeviceNames(cmbMidiOutDevices)

      Dim i As Int32
      Dim j As Int32
      ' Setting SelectedIndex raises SelectedIndexChanged, which closes and reopens the MIDI
      ' output, so a match also opens that device.
      For i = 0 To cmbMidiOutDevices.Items.Count - 1
         If cmbMidiOutDevices.Items(i) = My.Settings.LastMidiOut Then
            cmbMidiOutDevices.SelectedIndex = i
            Exit For
         End If
      Next
      ' A For loop that ends without Exit For leaves i one past the last index, so i = Count means
      ' the saved name was not found; the first entry is then used.
      If i = cmbMidiOutDevices.Items.Count Then
         cmbMidiOutDevices.SelectedIndex = 0
      End If

      ' Actual starts as a copy of the first 130 configuration bytes.
      For i = 0 To 129
         Actual(i) = Data(i)
      Next

      For i = 0 To 13
         FxNow(i) = False
         FxPrev(i) = False
      Next
      For i = 0 To 2
         ' Pedal bytes are five apart, so pedals 0, 1 and 2 read Data(116), Data(121) and
         ' Data(126).
         PedalNow(i) = Data(116 + i * 5)
         PedalPrev(i) = PedalNow(i)
      Next

      For i = 0 To 35
         ' Bit 7 of a switch's byte in the block at 567 puts the switch in a group. Otherwise it
         ' is a toggle only when its type byte is exactly &HBF.
         If Data(567 + i) And &H80 Then
            SendIsGroup(i) = True
            SendIsToggle(i) = False
         Else
            SendIsGroup(i) = False
            SendIsToggle(i) = (Data(dFswIndex1 + i) = &HBF)
         End If
         SendToggleNow(i) = False
         SendTogglePrev(i) = False
      Next
      For i = 0 To 2
         SendGroupNow(i) = 0
         SendGroupPrev(i) = 0
      Next

      InitUpDown(True)

      For i = 0 To 3
         RelayState(i) = False
      Next

      ' A page counts as existing when at least one of its switch type bytes is nonzero; all-zero
      ' pages stay False.
      For i = 0 To PAGE_COUNT - 1
         PageExists(i) = False
         For j = 0 To FSW_PER_PAGE - 1
            If Data(dFswIndex1 + i * FSW_PER_PAGE + j) Then
               PageExists(i) = True
               Exit For
            End If
         Next
      Next

      ' Four page names of five bytes each start at ePageNames; a name counts as set if any byte
      ' is not a space (32).
      For i = 0 To 3
         HasPageName(i) = False
         For j = 0 To 4
            If Data(ePageNames + j + i * 5) <> 32 Then
               HasPageName(i) = True
               Exit For
            End If
         Next
      Next

      ' Bit 4 of Data(83) is the same bit ShowPage tests for page 0, and the low nibble of
      ' Data(545) is page 0's bank nibble. This gives BankNow its page-0 value here, because
      ' ShowPage(0) skips the bank update while PageNow is already 0.
      If Data(83) And &H10 Then
         BankNow = (Data(545) And &HF)
      End If

      For i = 0 To 2
         IsPedalBS2(i) = False
      Next
      ' Without the onboard pedal, the form narrows by the gap between two pedal scrollbars, pedal
      ' 2's controls are hidden, and pedals 0 and 1 are relabelled 1 and 2. Pedals 0 and 1 are
      ' checked at bytes 115 and 120.
      If Not HAS_ONBOARD_PEDAL Then
         Me.Width = Me.Width - (scrPedal2.Left - scrPedal1.Left)
         chkPedal2.Visible = False
         labPedal2XY.Visible = False
         labHeel2.Visible = False
         scrPedal2.Visible = False
         labPedal2.Visible = False
         labHeel02.Visible = False
         chkPedal0.Text = "1"
         labHeel0.Text = "1"
         chkPedal1.Text = "2"
         labHeel1.Text = "2"
         If PedalIsBS2(Data(115)) Then
            IsPedalBS2(0) = True
            labPedal0XY.Visible = False
            labHeel00.Text = "BS-2"
            labHeel0.Visible = False
            scrPedal0.Visible = False
            ' A BS-2 pedal hides its scrollbar and heel label and shows up/down labels
            ' right-aligned to where the scrollbar was.
            labUp1.Left = scrPedal0.Left + scrPedal0.Width - labUp1.Width
            labDown1.Left = labUp1.Left
            labUp1.Visible = True
            labDown1.Visible = True
         End If
         If PedalIsBS2(Data(120)) Then
            IsPedalBS2(1) = True
            labPedal1XY.Visible = False
            labHeel01.Text = "BS-2"
            labHeel1.Visible = False
            scrPedal1.Visible = False
            labUp2.Left = scrPedal1.Left + scrPedal1.Width - labUp2.Width
            labDown2.Left = labUp2.Left
            labUp2.Visible = True
            labDown2.Visible = True
         End If
      Else
         ' With the onboard pedal, only pedals 1 and 2 (bytes 120 and 125) are checked for BS-2;
         ' pedal 0 never is.
         If PedalIsBS2(Data(120)) Then
            IsPedalBS2(1) = True
            labPedal1XY.Visible = False
            labHeel01.Text = "BS-2"
            labHeel1.Visible = False
            scrPedal1.Visible = False
            labUp1.Left = scrPedal1.Left + scrPedal1.Width - labUp1.Width
            labDown1.Left = labUp1.Left
            labUp1.Visible = True
            labDown1.Visible = True
         End If
         If PedalIsBS2(Data(125)) Then
            IsPedalBS2(2) = True
            labPedal2XY.Visible = False
            labHeel02.Text = "BS-2"
            labHeel2.Visible = False
            scrPedal2.Visible = False
            labUp2.Left = scrPedal2.Left + scrPedal2.Width - labUp2.Width
            labDown2.Left = labUp2.Left
            labUp2.Visible = True
            labDown2.Visible = True
         End If
      End If

      ' InitFsw must run before ShowPage, because ShowAssignment reads the Tags it sets and
      ' ShowPage skips the labels it hides.
      InitFsw()

      ShowPage(0)
      ShowAll()

      For i = 0 To 2
         IsPedalY(i) = False
      Next
      EnablePedals()


      PlaceMe(Me)
      Me.Activate()

      ' The argument puts the high nibble of Data(851) in the low four bits and keeps the high
      ' nibble of Data(854) in the upper four bits.
      SendLibMsg(((Data(851) And &HF0) >> 4) Or (Data(854) And &HF0), False)

      bCodeEvent = False
      bEmulatorLoaded = True

   End Sub


   ''' <summary>
   ''' Gives each switch label a Tag naming its physical switch ("1".."12" or "Pedal") and hides the
   ''' positions the model lacks; unknown models get all twelve. Each "b" label gets the same Tag
   ''' prefixed with "-", which GetFswIndex maps to the second assignment block, and starts hidden
   ''' until ShowAssignment shows it.
   ''' </summary>
   Private Sub InitFsw()

      Select Case strModel
         Case "TB-5"
            labFsw01a.Visible = False
            labFsw02a.Tag = "1"
            labFsw03a.Tag = "2"
            labFsw04a.Tag = "3"
            labFsw05a.Visible = False
            labFsw06a.Visible = False
            labFsw07a.Visible = False
            labFsw08a.Tag = "4"
            labFsw09a.Visible = False
            labFsw10a.Tag = "5"
            labFsw11a.Visible = False
            labFsw12a.Visible = False
         Case "TB-6P"
            labFsw01a.Visible = False
            labFsw02a.Tag = "1"
            labFsw03a.Tag = "2"
            labFsw04a.Tag = "3"
            labFsw05a.Visible = False
            labFsw06a.Visible = False
            labFsw07a.Visible = False
            labFsw08a.Tag = "4"
            labFsw09a.Visible = False
            labFsw10a.Tag = "5"
            labFsw11a.Tag = "Pedal"
            labFsw12a.Visible = False
         Case "TB-8"
            labFsw01a.Visible = False
            labFsw02a.Tag = "1"
            labFsw03a.Tag = "2"
            labFsw04a.Tag = "3"
            labFsw05a.Tag = "4"
            labFsw06a.Visible = False
            labFsw07a.Visible = False
            labFsw08a.Tag = "5"
            labFsw09a.Tag = "6"
            labFsw10a.Tag = "7"
            labFsw11a.Tag = "8"
            labFsw12a.Visible = False
         Case "TB-11P"
            labFsw01a.Tag = "1"
            labFsw02a.Tag = "2"
            labFsw03a.Tag = "3"
            labFsw04a.Tag = "4"
            labFsw05a.Tag = "5"
            labFsw06a.Visible = False
            labFsw07a.Tag = "6"
            labFsw08a.Tag = "7"
            labFsw09a.Tag = "8"
            labFsw10a.Tag = "9"
            labFsw11a.Tag = "10"
            labFsw12a.Tag = "Pedal"
         Case Else
            labFsw01a.Visible = True
            labFsw01a.Tag = "1"
            labFsw02a.Tag = "2"
            labFsw03a.Tag = "3"
            labFsw04a.Tag = "4"
            labFsw05a.Tag = "5"
            labFsw06a.Tag = "6"
            labFsw07a.Tag = "7"
            labFsw08a.Tag = "8"
            labFsw09a.Tag = "9"
            labFsw10a.Tag = "10"
            labFsw11a.Tag = "11"
            labFsw12a.Tag = "12"
      End Select
      labFsw01b.Visible = False
      labFsw02b.Visible = False
      labFsw03b.Visible = False
      labFsw04b.Visible = False
      labFsw05b.Visible = False
      labFsw06b.Visible = False
      labFsw07b.Visible = False
      labFsw08b.Visible = False
      labFsw09b.Visible = False
      labFsw10b.Visible = False
      labFsw11b.Visible = False
      labFsw12b.Visible = False
      labFsw01b.Tag = "-" & labFsw01a.Tag
      labFsw02b.Tag = "-" & labFsw02a.Tag
      labFsw03b.Tag = "-" & labFsw03a.Tag
      labFsw04b.Tag = "-" & labFsw04a.Tag
      labFsw05b.Tag = "-" & labFsw05a.Tag
      labFsw06b.Tag = "-" & labFsw06a.Tag
      labFsw07b.Tag = "-" & labFsw07a.Tag
      labFsw08b.Tag = "-" & labFsw08a.Tag
      labFsw09b.Tag = "-" & labFsw09a.Tag
      labFsw10b.Tag = "-" & labFsw10a.Tag
      labFsw11b.Tag = "-" & labFsw11a.Tag
      labFsw12b.Tag = "-" & labFsw12a.Tag

   End Sub


   ''' <summary>
   ''' Changing page records the previous page and, if the page's flag bit in Data(83) is set, loads
   ''' its bank. Pages 0-3 use bits 4-7, and each uses one nibble of Data(545) or Data(546).
   ''' Example: page 3 tests bit 7, reads Data(546) shifted right by 4, and so takes the high
   ''' nibble.
   ''' </summary>
   Private Sub ShowPage(ByVal pagenum As Int32)

      If pagenum <> PageNow Then
         PagePrev = PageNow
         PageNow = pagenum
         If (Data(83) >> ((pagenum + 4) And 7)) And 1 Then
            BankNow = (Data(545 + IIf(pagenum >= 2, 1, 0)) >> (If(pagenum Mod 2 = 1, 4, 0) And 7)) And &HF
            bBankToggle = False
         End If
      End If

      ' Labels hidden by InitFsw are skipped, so a switch the model lacks is never passed to
      ' GetFswIndex.
      If labFsw01a.Visible Then ShowAssignment(labFsw01a, labFsw01b)
      If labFsw02a.Visible Then ShowAssignment(labFsw02a, labFsw02b)
      If labFsw03a.Visible Then ShowAssignment(labFsw03a, labFsw03b)
      If labFsw04a.Visible Then ShowAssignment(labFsw04a, labFsw04b)
      If labFsw05a.Visible Then ShowAssignment(labFsw05a, labFsw05b)
      If labFsw06a.Visible Then ShowAssignment(labFsw06a, labFsw06b)
      If labFsw07a.Visible Then ShowAssignment(labFsw07a, labFsw07b)
      If labFsw08a.Visible Then ShowAssignment(labFsw08a, labFsw08b)
      If labFsw09a.Visible Then ShowAssignment(labFsw09a, labFsw09b)
      If labFsw10a.Visible Then ShowAssignment(labFsw10a, labFsw10b)
      If labFsw11a.Visible Then ShowAssignment(labFsw11a, labFsw11b)
      If labFsw12a.Visible Then ShowAssignment(labFsw12a, labFsw12b)

      labPage.Text = "Page " & (PageNow + 1).ToString

   End Sub


   ''' <summary>
   ''' Splits the switch's type byte and data byte each into a low 6-bit code and a top-2-bit
   ''' modifier. The type code chooses the text and colour of lab1; lab2 is hidden first and shown
   ''' only when a secondary action or group applies.
   ''' </summary>
   Private Sub ShowAssignment(ByVal lab1 As Label, ByVal lab2 As Label)

      Dim FASTBNKS As Boolean = Data(cMfcFlags) And &H1

      Dim FunCodeSw As Int32 = GetFswIndex(lab1.Tag)
      Dim iSwTypeAfx As Int32 = Data(dFswIndex1 + FunCodeSw) And &H3F
      Dim iSwTypeO As Int32 = Data(dFswIndex1 + FunCodeSw) And &HC0
      Dim iSwDataAfx As Int32 = Data(dFswIndex2 + FunCodeSw) And &H3F
      Dim iSwTypeQnPh As Int32 = Data(dFswIndex2 + FunCodeSw) And &HC0
      Dim bAlTogether As Boolean = False

      lab2.Visible = False

      Select Case GetFswActionType(iSwTypeAfx)

         Case FswActionType.None
            lab1.Text = "none"
            lab1.BackColor = clrNone

         Case FswActionType.Patch
            Select Case iSwTypeAfx
               ' Codes up to 10 display one less, so code 1 is "Patch 0" and code 10 is "Patch 9".
               Case Is <= 10
                  lab1.Text = "Patch " & (iSwTypeAfx - 1).ToString
               Case 11
                  lab1.Text = "Backtrack"
               Case 12
                  lab1.Text = "Patch Up"
               Case 13
                  lab1.Text = "Patch Down"
            End Select
            lab1.BackColor = clrPatchOff

            ' Secondary text appears only when bit 0 of the flags byte is set. A data-byte
            ' modifier of &H40 or &H80 takes precedence over the type modifier's "also"/"or"/"and"
            ' cases.
            If FASTBNKS Then
               If iSwTypeQnPh = &H40 Then
                  lab1.Text = "Patch " & BankLetter(iSwDataAfx And &HF) & (iSwTypeAfx - 1).ToString
                  If iSwTypeO = &HC0 Then
                     lab2.Text = "also Bank " & BankLetter(iSwDataAfx And &HF)
                     lab2.Visible = True
                     bAlTogether = True
                  End If
               ElseIf iSwTypeQnPh = &H80 Then
                  lab2.Text = "Patch " & (iSwDataAfx - 1).ToString
                  lab2.Visible = True
               ElseIf iSwTypeO = &HC0 Then
                  lab2.Text = "also " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
                  bAlTogether = True
               ElseIf iSwTypeO = &H40 Then
                  lab2.Text = "or " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
               ElseIf iSwTypeO = &H80 Then
                  lab2.Text = "and " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
               End If
               ' An "also" secondary keeps the neutral colour. Otherwise the colour follows the
               ' secondary code: 53-60 as a page action, below 53 as a bank action, and above 60
               ' left unchanged.
               If bAlTogether Then
                  lab2.BackColor = clrNone
               ElseIf lab2.Visible Then
                  Select Case GetFswActionType(iSwDataAfx)
                     Case FswActionType.Patch
                        lab2.BackColor = clrPatchOff
                     Case FswActionType.Control
                        If iSwDataAfx >= 53 And iSwDataAfx <= 60 Then
                           lab2.BackColor = clrPage
                        ElseIf iSwDataAfx < 53 Then
                           lab2.BackColor = clrBankOff
                        End If
                  End Select
               End If
            End If

         Case FswActionType.Effect
            ' For effect codes up to 24, the group is the low 3 bits of a byte seven apart per
            ' effect. Example: code 3 shows "Effect 4" and reads Data(13 + 3*7) = Data(34); zero
            ' means no group is shown.
            If iSwTypeAfx = 26 Then
               lab1.Text = "Tap"
               If Data(76) And &H7 Then
                  lab2.Text = "(TapFX Group " & (Data(76) And &H7).ToString & ")"
                  lab2.BackColor = clrNone
                  lab2.Visible = True
               End If
            ElseIf iSwTypeAfx <= 24 Then
               lab1.Text = "Effect " & ((iSwTypeAfx And &HF) + 1).ToString
               If Data(13 + (iSwTypeAfx And &HF) * 7) And &H7 Then
                  lab2.Text = "(Group " & (Data(13 + (iSwTypeAfx And &HF) * 7) And &H7).ToString & ")"
                  lab2.BackColor = clrNone
                  lab2.Visible = True
               End If
            ElseIf iSwTypeAfx = 27 Then
               lab1.Text = "Relays " & RelayString(Data(dFswIndex2 + FunCodeSw))
            ElseIf iSwTypeAfx >= 28 Then
               lab1.Text = "Relay " & ((iSwTypeAfx And &H3) + 1).ToString
            End If
            lab1.BackColor = clrEffectOff

         Case FswActionType.Control
            lab1.Text = ControlDesc(iSwTypeAfx)
            ' Control codes of 53 and above get the page colour; in this branch there is no upper
            ' limit, unlike the 53-60 range used for lab2.
            If iSwTypeAfx >= 53 Then
               lab1.BackColor = clrPage
            Else
               lab1.BackColor = clrBankOff
            End If
            If FASTBNKS Then
               If iSwTypeO = &H40 Then
                  lab2.Text = "or " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
               ElseIf iSwTypeO = &H80 Then
                  lab2.Text = "and " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
               ElseIf iSwTypeO = &HC0 Then
                  lab2.Text = "also " & ControlDesc(iSwDataAfx)
                  lab2.Visible = True
                  bAlTogether = True
               End If
               If bAlTogether Then
                  lab2.BackColor = clrNone
               ElseIf lab2.Visible Then
                  If iSwDataAfx >= 53 And iSwDataAfx <= 60 Then
                     lab2.BackColor = clrPage
                  ElseIf iSwDataAfx < 53 Then
                     lab2.BackColor = clrBankOff
                  End If
               End If
            End If

         Case FswActionType.UpDown
            ' The type modifier gives the step size: &H80 >> 6 = 2, shown as "Step3".
            lab1.Text = "Step" & ((iSwTypeO >> 6) + 1).ToString
            If iSwTypeAfx = 61 Then
               lab1.Text &= " Down "
            ElseIf iSwTypeAfx = 62 Then
               lab1.Text &= " Up "
            End If
            lab1.BackColor = clrEffectOff

         Case FswActionType.Midi
            lab1.Text = "MIDI [" & iSwDataAfx.ToString & "]"
            lab1.BackColor = clrEffectOff
            ' The group flag is read at the same offset as the switch's assignment, including the
            ' page and "-" offsets. The top two type bits then select the colour name, and value 3
            ' shows nothing.
            If ((Data(567 + FunCodeSw) And &H80) <> 0) Then
               Select Case iSwTypeO >> 6
                  Case 0
                     lab2.Text = "(Red group)"
                     lab2.BackColor = clrNone
                     lab2.Visible = True
                  Case 1
                     lab2.Text = "(Green group)"
                     lab2.BackColor = clrNone
                     lab2.Visible = True
                  Case 2
                     lab2.Text = "(Yellow group)"
                     lab2.BackColor = clrNone
                     lab2.Visible = True
               End Select
            End If

      End Select

   End Sub


   ''' <summary>
   ''' Turns a label Tag into an offset within the switch tables. A leading "-" adds 36 to reach the
   ''' second block. "Pedal" maps to switch 10 on the TB-11P or 5 on the TB-6P; otherwise it leaves
   ''' 0. Example: "-3" on page 1 gives 2 + FSW_PER_PAGE + 36.
   ''' </summary>
   Private Function GetFswIndex(ByVal sText As String) As Int32

      Dim FunCodeSw As Int32
      Dim Offset As Int32 = 0

      If sText.Substring(0, 1) = "-" Then
         Offset = 36
         sText = Mid(sText, 2)
      End If
      If sText = "Pedal" Then
         If strModel = "TB-11P" Then
            FunCodeSw = 10
         ElseIf strModel = "TB-6P" Then
            FunCodeSw = 5
         End If
      Else
         ' CInt throws if the Tag is neither a number nor "Pedal".
         FunCodeSw = CInt(sText) - 1
      End If

      GetFswIndex = FunCodeSw + PageNow * FSW_PER_PAGE + Offset

   End Function


   ''' <summary>
   ''' Copy is enabled only with a selection, and Copy All only when the log has text.
   ''' </summary>
   Private Sub mnuRtb_Opening(sender As Object, e As CancelEventArgs) Handles mnuRtb.Opening
      mnuRtbCopy.Enabled = rtbMidi.SelectionLength > 0
      mnuRtbCopyAll.Enabled = rtbMidi.TextLength > 0
   End Sub

   Private Sub mnuRtbCopy_Click(sender As Object, e As EventArgs) Handles mnuRtbCopy.Click
      rtbMidi.Copy()
   End Sub

   Private Sub mnuRtbCopyAll_Click(sender As Object, e As EventArgs) Handles mnuRtbCopyAll.Click
      ' The user's selection and caret are saved and restored, so Copy All does not disturb them.
      Dim start As Int32 = rtbMidi.SelectionStart
      Dim length As Int32 = rtbMidi.SelectionLength
      rtbMidi.SelectAll()
      rtbMidi.Copy()
      rtbMidi.SelectionStart = start
      rtbMidi.SelectionLength = length
      rtbMidi.ScrollToCaret()
   End Sub

   Private Sub mnuRtbClear_Click(sender As Object, e As EventArgs) Handles mnuRtbClear.Click
      rtbMidi.Clear()
   End Sub

   Private Sub cmbMidiOutDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMidiOutDevices.SelectedIndexChanged
      MidiClose()
      ' List index 0 is passed to MidiOpen as -1, and each other entry as its index minus one.
      MidiOpen(cmbMidiOutDevices.SelectedIndex - 1)
      SetTextFocus()
   End Sub

   Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
      ' The device is saved by its displayed text, which Me_Load matches against the list items on
      ' the next load.
      My.Settings.LastMidiOut = cmbMidiOutDevices.Text
      My.Settings.EmulatorTop = Me.Top
      My.Settings.EmulatorLeft = Me.Left
      MidiClose()
   End Sub

#End Region

End Class
