' Shows the emulated controller's state on the form and turns effect and pedal changes into MIDI
' messages that are sent and logged. Settings come from the Actual and Data byte arrays. Live
' state sits in shared fields such as PatchNow, BankNow, PageNow, FxNow, IsPedalY and PedalNow.
' Control changes sent here go through SendAndShowCC, which routes the reserved numbers 128 and
' 129 elsewhere and otherwise sends the message and appends it to the rtbMidi log through
' AddTextRTF. Each LCD label has an 11-character left part, written by ShowBank or ShowPatch, and
' a 5-character right part, written by ShowFX; each writer keeps the other's part. ShowAll
' refreshes the page label, pedal controls, visible footswitch labels and both LCD lines in one
' pass.
Partial Public Class frmEmulator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the three pedals is shown either as up/down labels (when IsPedalBS2) or as a scroll
    ''' bar. The scroll bar is enabled only when its checkbox is ticked and the active axis's CC
    ''' number byte has bit 7 clear, that is, a value below 128. Pedal settings sit in 5-byte blocks
    ''' at Actual(115 + 5 * pedal), with the X CC number at offset 0 and the Y CC number at offset
    ''' 2, so pedal 1 reads 120 and 122. Pedal 1 shares the pedal-0 labels when HAS_ONBOARD_PEDAL is
    ''' set and the pedal-2 labels otherwise, so the pedal handled later sets the shared labels
    ''' last.
    ''' </summary>
    Private Sub EnablePedals()
        If IsPedalBS2(0) Then
            labUp1.Enabled = chkPedal0.Checked
            labDown1.Enabled = chkPedal0.Checked
        Else
            If IsPedalY(0) Then
                scrPedal0.Enabled = ((Actual(117) And &H80) = 0) And chkPedal0.Checked
                labPedal0XY.Text = "Y"
            Else
                scrPedal0.Enabled = ((Actual(115) And &H80) = 0) And chkPedal0.Checked
                labPedal0XY.Text = "X"
            End If
        End If
        If IsPedalBS2(1) Then
            If HAS_ONBOARD_PEDAL Then
                labUp1.Enabled = chkPedal1.Checked
                labDown1.Enabled = chkPedal1.Checked
            Else
                labUp2.Enabled = chkPedal1.Checked
                labDown2.Enabled = chkPedal1.Checked
            End If
        Else
            If IsPedalY(1) Then
                scrPedal1.Enabled = ((Actual(122) And &H80) = 0) And chkPedal1.Checked
                labPedal1XY.Text = "Y"
            Else
                scrPedal1.Enabled = ((Actual(120) And &H80) = 0) And chkPedal1.Checked
                labPedal1XY.Text = "X"
            End If
        End If
        If IsPedalBS2(2) Then
            labUp2.Enabled = chkPedal2.Checked
            labDown2.Enabled = chkPedal2.Checked
        Else
            If IsPedalY(2) Then
                scrPedal2.Enabled = ((Actual(127) And &H80) = 0) And chkPedal2.Checked
                labPedal2XY.Text = "Y"
            Else
                scrPedal2.Enabled = ((Actual(125) And &H80) = 0) And chkPedal2.Checked
                labPedal2XY.Text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' All three pedal scroll bars share this handler; the pedal index comes from the sender's Tag.
    ''' Pedal numbers are shown 0-based with HAS_ONBOARD_PEDAL and 1-based otherwise, matching the
    ''' heel names in GetFxText.
    ''' </summary>
    Private Sub scrPedal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrPedal0.ValueChanged, scrPedal1.ValueChanged, scrPedal2.ValueChanged
        Dim Pedal As Integer
        Dim strPedal As String

        Pedal = sender.Tag
        If HAS_ONBOARD_PEDAL Then
            strPedal = Pedal.ToString
        Else
            strPedal = (Pedal + 1).ToString
        End If
        ' The scroll bar runs opposite to the CC value: Value 0 gives 127 and Value 127 gives 0.
        ' PedalNow is updated even before the emulator is loaded, so the position is kept while
        ' nothing is sent.
        PedalNow(Pedal) = 127 - sender.Value
        If Not bEmulatorLoaded Then Exit Sub
        ' Only the active axis sends, using the CC number from the pedal's block; pedal 2 on X,
        ' for example, uses Actual(125). SendAndShowCC decides what happens when that byte is 128
        ' or above.
        If IsPedalY(Pedal) Then
            SendAndShowCC(Actual(117 + Pedal * 5), PedalNow(Pedal), "Pedal " & strPedal & "Y")
        Else
            SendAndShowCC(Actual(115 + Pedal * 5), PedalNow(Pedal), "Pedal " & strPedal & "X")
            ' Only X-axis movement calls SetHeelFx; Y-axis movement does not.
            SetHeelFx(Pedal, PedalNow(Pedal))
        End If
    End Sub
    ''' <summary>
    ''' Appends one log line to rtbMidi: the hex bytes in yellow, then the trimmed description in
    ''' white. When bAddSep is set, a separator line is written first, but only if the log already
    ''' has text. The flag is cleared either way, so an empty log never starts with a separator.
    ''' </summary>
    Private Sub AddTextRTF(ByVal strMidi As String, ByVal strText As String)
        Dim TextLen As Integer

        Dim strSep As String = "  ························" & vbCrLf
        If bAddSep Then
            If Len(rtbMidi.Text) > 0 Then
                rtbMidi.AppendText(strSep)
                rtbMidi.SelectionStart = rtbMidi.TextLength
                rtbMidi.ScrollToCaret()
            End If
            bAddSep = False
        End If

        ' The start of the new hex text is taken from the current selection start, which earlier
        ' calls leave near the end of the log; the Len(strMidi) characters from there are then
        ' recoloured.
        TextLen = rtbMidi.SelectionStart
        rtbMidi.AppendText(strMidi)
        rtbMidi.SelectionStart = TextLen
        rtbMidi.SelectionLength = Len(strMidi)
        rtbMidi.SelectionColor = Color.Yellow
        ' Collapsing the selection to the end and setting white makes the description appended
        ' next white instead of yellow.
        rtbMidi.SelectionStart = rtbMidi.TextLength
        rtbMidi.SelectionColor = Color.White

        rtbMidi.AppendText("  " & Trim(strText) & vbCrLf)
        ' The caret goes on the last character, or on 0 for an empty box, before scrolling, so the
        ' newest entry stays in view.
        If rtbMidi.TextLength >= 1 Then
            rtbMidi.SelectionStart = rtbMidi.TextLength - 1
        Else
            rtbMidi.SelectionStart = rtbMidi.TextLength
        End If
        rtbMidi.ScrollToCaret()
    End Sub

    Private Sub ShowBank()
        labLcd1.Text = Strings.Left(GetName(567, 9, BankNow) & Space(11), 11) & Strings.Right(labLcd1.Text, 5)
    End Sub

    Private Sub ShowPatch()
        Dim sbc As Integer = IIf(Data(2) And &H10, 1, 0)
        Dim pnum As Integer = Data(dProgram + PatchNow) And &H7F
        If bPatchSelected Then
            ' When the top two bits of Actual(2) are 01, the text depends on Actual(3). &H81 shows
            ' pnum + 1, &H83 shows the CC number in Actual(4) with pnum as its value, and any
            ' other value shows pnum + sbc.
            If (Actual(2) And &HC0) = &H40 Then
                If Actual(3) = &H81 Then
                    labLcd2.Text = "Book # " & Strings.Right("00" & (pnum + 1).ToString, 3) & " " & Strings.Right(labLcd2.Text, 5)
                ElseIf Actual(3) = &H83 Then
                    labLcd2.Text = "CC#" & Strings.Right("00" & Actual(4).ToString, 3) & ":" & Strings.Right("00" & pnum.ToString, 3) & " " & Strings.Right(labLcd2.Text, 5)
                Else
                    labLcd2.Text = "Prog # " & Strings.Right("00" & (pnum + sbc).ToString, 3) & " " & Strings.Right(labLcd2.Text, 5)
                End If
            ElseIf (Actual(2) And &HC0) = CInt(&H80) And (Actual(3) <= 7) Then
                If (Actual(3) = &H81) Or (Actual(3) = &H83) Then
                    labLcd2.Text = "Patch " & MfcPatch(PatchNow) & "   " & Strings.Right(labLcd2.Text, 5)
                Else
                    labLcd2.Text = "Axe-FX " & Strings.Right("00" & ((Data(dProgram + PatchNow) And &H7F) + (Actual(3) * &H80) + sbc).ToString, 3) & " " & Strings.Right(labLcd2.Text, 5)
                End If
            Else
                ' Every other mode falls back to the patch name from MfcPatch.
                labLcd2.Text = "Patch " & MfcPatch(PatchNow) & "   " & Strings.Right(labLcd2.Text, 5)
            End If
        Else
            ' With no patch selected, the left part is blanked and the effect area kept.
            labLcd2.Text = Space(11) & Strings.Right(labLcd2.Text, 5)
        End If
    End Sub

    ''' <summary>
    ''' Sends a Program Change on Chan and logs the status byte (&amp;HC0 + Chan) and the program
    ''' number through HexPair, followed by a decimal PC: label.
    ''' </summary>
    Private Sub SendAndShowPC(ByVal byte2 As Byte)
        MidiSendShortMsg(Chan, midiStatus.ProgramChange, byte2, 0)
        AddTextRTF(HexPair(Chan + &HC0) & HexPair(byte2), "   PC:" & byte2.ToString)
    End Sub
    ''' <summary>
    ''' Sends the two control changes of effect ind from its 7-byte block at Actual(7 + 7 * ind).
    ''' Offsets 0 and 3 hold the CC numbers, 1 and 4 their off values, and 2 and 5 their on values.
    ''' Offset 6 holds the flag byte that IsMomentary and FxGroup also read. For ind = 3 the block
    ''' is Actual(28) to Actual(34). FxNow(ind) must already hold the new state, because it picks
    ''' the values sent.
    ''' </summary>
    Private Sub SendFxCc(ByVal ind As Integer)
        Dim n As Integer = 7 + ind * 7
        Dim b As Integer
        Dim v As Integer
        Dim cktx As Boolean = False
        ' Only effects 0-9 can be linked to a pedal. The top two flag bits give 0 for no link or
        ' 1-3 for pedals 0-2, and b is that pedal's flag byte at Actual(119 + 5 * pedal).
        If ind <= 9 Then  ' FX01-10
            v = (Actual(n + 6) And &HC0) >> 6
            If v > 0 Then
                v -= 1  ' 0=Rly1, 1=Rly2
                b = 119 + v * 5
                Select Case v
                    Case 0 : cktx = chkPedal0.Checked
                    Case 1 : cktx = chkPedal1.Checked
                    Case 2 : cktx = chkPedal2.Checked
                End Select
                ' A linked pedal changes axis with the effect. Turning the effect on moves the
                ' pedal from X to Y, first sending the X reset value from Actual(116 + 5 * v) when
                ' flag bit 3 is set and the X CC number is below 128. Turning it off moves the
                ' pedal back to X, sending the Y reset value from Actual(118 + 5 * v) when flag
                ' bit 7 is set. A pedal whose checkbox is clear keeps its axis.
                If cktx Then
                    If Not IsPedalY(v) And FxNow(ind) Then
                        If ((Actual(b) And &H8) <> 0) And (Actual(115 + v * 5) < 128) Then
                            SendAndShowCC(Actual(115 + v * 5), Actual(116 + v * 5), "Pedal " & (v + IIf(HAS_ONBOARD_PEDAL, 0, 1)).ToString & "X Reset")
                            SetHeelFx(v, Actual(116 + v * 5))
                        End If
                        IsPedalY(v) = True
                    ElseIf IsPedalY(v) And Not FxNow(ind) Then
                        If ((Actual(b) And &H80) <> 0) And (Actual(117 + v * 5) < 128) Then SendAndShowCC(Actual(117 + v * 5), Actual(118 + v * 5), "Pedal " & (v + IIf(HAS_ONBOARD_PEDAL, 0, 1)).ToString & "Y Reset")
                        IsPedalY(v) = False
                    End If
                    ' Refreshes the scroll bar and its X/Y label after a possible axis change.
                    EnablePedals()
                End If
            End If
        End If
        ' Each CC gets its on value (offset 2 or 5) when the effect is on and its off value
        ' (offset 1 or 4) when it is off; a CC number of 128 or 129 is routed by SendAndShowCC
        ' instead of being sent.
        SendAndShowCC(Actual(n), Actual(n + IIf(FxNow(ind), 2, 1)), GetFxText(ind))
        SendAndShowCC(Actual(n + 3), Actual(n + IIf(FxNow(ind), 5, 4)), GetFxText(ind))
    End Sub
    ''' <summary>
    ''' byte2 is a CC number with two reserved values: 128 passes byte3 to ShowRelays and 129 passes
    ''' it to SendLibMsg, and neither is logged here. Otherwise a message is sent and logged only
    ''' when both bytes are below 128, so a CC number above 129 or a value of 128 or more produces
    ''' nothing. The log text stays empty when FxText is empty.
    ''' </summary>
    Private Sub SendAndShowCC(ByVal byte2 As Byte, ByVal byte3 As Byte, Optional ByVal FxText As String = "")
        If byte2 = 128 Then
            ShowRelays(byte3, False)
        ElseIf byte2 = 129 Then
            SendLibMsg(byte3, False)
        ElseIf (byte2 < 128) And (byte3 < 128) Then
            MidiSendShortMsg(Chan, midiStatus.ContinController, byte2, byte3)
            AddTextRTF(HexPair(Chan + &HB0) & HexPair(byte2) & HexPair(byte3), IIf(FxText <> "", "   " & FxText & "  CC:" & byte2.ToString & " = " & byte3.ToString, ""))
        End If
    End Sub
    ''' <summary>
    ''' Returns the display name of slot ind followed by " ON" or " OFF" from FxNow(ind). For
    ''' effects 0-9, the name index comes from a 4-bit override in OvrSummary, two per byte: even
    ''' ind uses the low nibble of OvrSummary(ind \ 2) and odd ind the high nibble. A zero nibble
    ''' keeps the default index ind, and a nonzero one maps to nibble + 9, so ind = 3 with high
    ''' nibble 2 reads name 11. Any other ind yields only the state.
    ''' </summary>
    Private Function GetFxText(ByVal ind As Integer) As String
        Dim ret As String = ""
        Dim ovr As Integer

        Select Case ind
            Case 0 To 9  ' FX01-10
                ovr = OvrSummary(ind \ 2)
                ovr = IIf(ind And &H1, ovr >> 4, ovr And &HF)
                ovr = IIf(ovr = 0, ind, ovr + 9)
                ret = RTrim(GetName(711, 5, ovr))
            Case 10 ' Tap
                ret = "Tap"
            Case 11 ' Heel0
                ret = IIf(HAS_ONBOARD_PEDAL, "Heel #0 FX", "Heel #1 FX")
            Case 12 ' Heel1
                ret = IIf(HAS_ONBOARD_PEDAL, "Heel #1 FX", "Heel #2 FX")
            Case 13 ' Heel2
                ret = "Heel #2 FX"
        End Select
        Return ret & " " & IIf(FxNow(ind), "ON", "OFF")
    End Function

    ''' <summary>
    ''' Draws everything. The page number is shown 1-based, and its LED image index is the low three
    ''' bits of the page's LED byte, so 0-7. Footswitch labels that are hidden are not redrawn.
    ''' </summary>
    Private Sub ShowAll()
        labPage.Text = "Page " & (PageNow + 1).ToString
        labPage.Image = imgLED.Images(Data(dPageLeds + PageNow) And 7)
        EnablePedals()
        If labFsw01a.Visible Then ShowFsw(labFsw01a)
        If labFsw01b.Visible Then ShowFsw(labFsw01b)
        If labFsw02a.Visible Then ShowFsw(labFsw02a)
        If labFsw02b.Visible Then ShowFsw(labFsw02b)
        If labFsw03a.Visible Then ShowFsw(labFsw03a)
        If labFsw03b.Visible Then ShowFsw(labFsw03b)
        If labFsw04a.Visible Then ShowFsw(labFsw04a)
        If labFsw04b.Visible Then ShowFsw(labFsw04b)
        If labFsw05a.Visible Then ShowFsw(labFsw05a)
        If labFsw05b.Visible Then ShowFsw(labFsw05b)
        If labFsw06a.Visible Then ShowFsw(labFsw06a)
        If labFsw06b.Visible Then ShowFsw(labFsw06b)
        If labFsw07a.Visible Then ShowFsw(labFsw07a)
        If labFsw07b.Visible Then ShowFsw(labFsw07b)
        If labFsw08a.Visible Then ShowFsw(labFsw08a)
        If labFsw08b.Visible Then ShowFsw(labFsw08b)
        If labFsw09a.Visible Then ShowFsw(labFsw09a)
        If labFsw09b.Visible Then ShowFsw(labFsw09b)
        If labFsw10a.Visible Then ShowFsw(labFsw10a)
        If labFsw10b.Visible Then ShowFsw(labFsw10b)
        If labFsw11a.Visible Then ShowFsw(labFsw11a)
        If labFsw11b.Visible Then ShowFsw(labFsw11b)
        If labFsw12a.Visible Then ShowFsw(labFsw12a)
        If labFsw12b.Visible Then ShowFsw(labFsw12b)
        ShowBank()
        ShowPatch()
        ShowFX()
        SetTextFocus()
    End Sub
    Private Sub ShowFX()
        Dim lcd As String
        Dim n As Integer

        If HasPageName(PageNow) Then
            lcd = ""
            For n = 0 To 4
                lcd &= Chr(Data(ePageNames + n + PageNow * 5))
            Next
            labLcd1.Text = Strings.Left(labLcd1.Text, 11) & lcd

            labLcd2.Text = Strings.Left(labLcd2.Text, 11) & "     "
        Else
            lcd = ""
            For n = 0 To 4
                lcd &= IIf(FxNow(n), Chr(Actual(105 + n)), "·")
            Next
            labLcd1.Text = Strings.Left(labLcd1.Text, 11) & lcd

            lcd = ""
            For n = 5 To 9
                lcd &= IIf(FxNow(n), Chr(Actual(105 + n)), "·")
            Next
            labLcd2.Text = Strings.Left(labLcd2.Text, 11) & lcd
        End If
    End Sub
    ''' <summary>
    ''' Sets the text and colour of the ind-th visible footswitch pair, 1-based as counted by
    ''' NthVisibleFsw, and shows or hides its secondary label.
    ''' </summary>
    Private Sub SetFsw(ByVal ind As Byte, ByVal sPrimaryText As String, ByVal sPrimaryColour As Color, ByVal sSecondaryText As String, ByVal sSecondaryColour As Color, ByVal bSecondaryVisible As Boolean)
        Dim par As LabelPair = NthVisibleFsw(ind)

        par.Label1.Text = sPrimaryText
        par.Label1.BackColor = sPrimaryColour
        par.Label2.Visible = bSecondaryVisible
        par.Label2.Text = sSecondaryText
        par.Label2.BackColor = sSecondaryColour
    End Sub
    ''' <summary>
    ''' Walks footswitches 01 to 12 in order, counting those whose primary label is visible, and
    ''' returns the pair where the count reaches n. With 01 hidden and 02 and 03 shown, n = 2
    ''' returns pair 03. When n is 0 or larger than the number of visible switches, the count never
    ''' matches and the default pair 01 is returned. Each later ind &lt;&gt; n test stops the search
    ''' once a match is found.
    ''' </summary>
    Private Function NthVisibleFsw(ByVal n As Byte) As LabelPair
        Dim ind As Byte = 0

        NthVisibleFsw.Label1 = labFsw01a
        NthVisibleFsw.Label2 = labFsw01b
        If labFsw01a.Visible Then
            ind += 1
            If ind = n Then
                NthVisibleFsw.Label1 = labFsw01a
                NthVisibleFsw.Label2 = labFsw01b
            End If
        End If
        If ind <> n Then
            If labFsw02a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw02a
                    NthVisibleFsw.Label2 = labFsw02b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw03a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw03a
                    NthVisibleFsw.Label2 = labFsw03b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw04a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw04a
                    NthVisibleFsw.Label2 = labFsw04b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw05a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw05a
                    NthVisibleFsw.Label2 = labFsw05b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw06a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw06a
                    NthVisibleFsw.Label2 = labFsw06b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw07a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw07a
                    NthVisibleFsw.Label2 = labFsw07b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw08a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw08a
                    NthVisibleFsw.Label2 = labFsw08b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw09a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw09a
                    NthVisibleFsw.Label2 = labFsw09b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw10a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw10a
                    NthVisibleFsw.Label2 = labFsw10b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw11a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw11a
                    NthVisibleFsw.Label2 = labFsw11b
                End If
            End If
        End If
        If ind <> n Then
            If labFsw12a.Visible Then
                ind += 1
                If ind = n Then
                    NthVisibleFsw.Label1 = labFsw12a
                    NthVisibleFsw.Label2 = labFsw12b
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Colours one footswitch label from the current state according to its action. nFsw indexes
    ''' the footswitch tables. ll, the low 6 bits of its Data(dFswIndex1 + nFsw) entry, is the
    ''' action code passed to GetFswActionType and tested in each case. Labels whose text contains
    ''' "group" in any letter case are left unchanged.
    ''' </summary>
    Private Sub ShowFsw(ByVal lab As Label)
        Dim nFsw As Integer = GetFswIndex(lab.Tag)
        Dim ll As Integer = Data(dFswIndex1 + nFsw) And &H3F
        Dim lls1, lls2 As Byte

        If InStr(lab.Text.ToLower, "group") <> 0 Then Exit Sub
        ' This test is the same as nFsw < 36. Indexes below 36 read lls1 and lls2 from the two
        ' tables at nFsw. Higher indexes take lls1 from the dFswIndex1 entry 36 places earlier and
        ' lls2 from their own dFswIndex1 entry.
        If 458 + nFsw < 494 Then
            lls1 = Data(dFswIndex1 + nFsw)
            lls2 = Data(dFswIndex2 + nFsw)            ' Patch only
        Else
            lls1 = Data(dFswIndex1 + nFsw - 36)
            lls2 = Data(dFswIndex1 + nFsw)
        End If

        Select Case GetFswActionType(ll)
            Case FswActionType.Patch
                ' Patch switches 1-10 are coloured only while a patch is selected. Switch ll
                ' matches every patch whose last digit is ll - 1, so ll = 4 matches patches 3, 13
                ' and 23. When lls2 has top bits 01, its low nibble must also equal PatchNow \ 10,
                ' so PatchNow 23 needs nibble 2. Outside that mode, indexes below 36 use the patch
                ' colours and the rest use the bank colours. An ll above 10 leaves the colour
                ' unchanged.
                If (ll <= 10) And bPatchSelected Then
                    If (PatchNow Mod 10) = ((ll - 1) Mod 10) Then  ' Patch 1-10
                        If ((lls2 And &HC0) = &H40) Then        ' Patch mode
                            If (lls2 And &H3F And &HF) = (PatchNow \ 10) Then
                                lab.BackColor = clrPatchOn
                            Else
                                lab.BackColor = clrPatchOff
                            End If
                        Else
                            If nFsw + 458 < 494 Then
                                lab.BackColor = clrPatchOn
                            Else
                                lab.BackColor = clrBankOn
                            End If
                        End If
                    Else
                        If nFsw + 458 < 494 Then
                            lab.BackColor = clrPatchOff
                        Else
                            lab.BackColor = clrBankOff
                        End If
                    End If
                End If
            Case FswActionType.Effect
                If ll = 26 Then           ' Tap Tempo
                    lab.BackColor = If(FxNow(9), clrEffectOn, clrEffectOff)
                ElseIf ll <= 24 Then
                    lab.BackColor = If(FxNow(ll And 15), clrEffectOn, clrEffectOff)
                ElseIf ll = 27 Then       ' Scroll Left
                ElseIf ll >= 28 Then
                    lab.BackColor = If(RelayState(ll And 3), clrEffectOn, clrEffectOff)
                End If
            Case FswActionType.Control
                ' Bank switches &H20-&H2F light when BankNow equals ll - &H20, so &H23 shows bank
                ' index 3. Other control codes, apart from 50, keep their colour.
                If ll = 50 Then           ' Bank Toggle
                    lab.BackColor = If(bBankToggle, clrBankOn, clrBankOff)
                ElseIf (ll >= &H20) And (ll <= &H2F) Then    ' Bank 1-16
                    lab.BackColor = If(BankNow = ll - &H20, clrBankOn, clrBankOff)
                End If
            Case FswActionType.UpDown
                ' Bit 6 of lls1 selects counter 0 or 1. Its step is read at stride 1, and its
                ' limits and start at stride 4. A zero step or equal limits shows off. Otherwise
                ' the patch colour marks the counter sitting on a limit (ll = 61 checks the down
                ' limit, other codes the up limit). On marks a counter moved away from its start,
                ' in a direction set by ll and by which limit is larger. Example: down 0, up 100,
                ' start 50, ll = 61 gives on for 30, the patch colour for 0 and off for 70.
                Dim ind As Integer = ((lls1 And &HC0) >> 6) And 1
                If Data(dUpDown1Step + ind) = 0 Then
                    lab.BackColor = clrEffectOff
                ElseIf Data(dUpDown1LimitDown + ind * 4) = Data(dUpDown1LimitUp + ind * 4) Then
                    lab.BackColor = clrEffectOff
                ElseIf Data(dUpDown1LimitDown + ind * 4) > Data(dUpDown1LimitUp + ind * 4) Then
                    If ll = 61 Then  ' Up/Down
                        If UpDown(ind, 0) = Data(dUpDown1LimitDown + ind * 4) Then
                            lab.BackColor = clrPatchOn
                        ElseIf UpDown(ind, 0) > Data(dUpDown1Start + ind * 4) Then
                            lab.BackColor = clrEffectOn
                        Else
                            lab.BackColor = clrEffectOff
                        End If
                    Else             ' Down/Up
                        If UpDown(ind, 0) = Data(dUpDown1LimitUp + ind * 4) Then
                            lab.BackColor = clrPatchOn
                        ElseIf UpDown(ind, 0) < Data(dUpDown1Start + ind * 4) Then
                            lab.BackColor = clrEffectOn
                        Else
                            lab.BackColor = clrEffectOff
                        End If
                    End If
                Else
                    If ll = 61 Then  ' Up/Down
                        If UpDown(ind, 0) = Data(dUpDown1LimitDown + ind * 4) Then
                            lab.BackColor = clrPatchOn
                        ElseIf UpDown(ind, 0) < Data(dUpDown1Start + ind * 4) Then
                            lab.BackColor = clrEffectOn
                        Else
                            lab.BackColor = clrEffectOff
                        End If
                    Else             ' Down/Up
                        If UpDown(ind, 0) = Data(dUpDown1LimitUp + ind * 4) Then
                            lab.BackColor = clrPatchOn
                        ElseIf UpDown(ind, 0) > Data(dUpDown1Start + ind * 4) Then
                            lab.BackColor = clrEffectOn
                        Else
                            lab.BackColor = clrEffectOff
                        End If
                    End If
                End If
            Case FswActionType.Midi
                ' A radio group lights when lls2 equals the current selection in SendGroupNow for
                ' the group kind given by the top two bits of lls1, using that kind's colour; kind
                ' 3 leaves the colour unchanged on a match. Toggle sends have top bits 10, and
                ' nFsw Mod 36 makes indexes 36 and above share the toggle state of the entry 36
                ' below.
                If SendIsGroup(nFsw) Then     ' Radio Switch Group
                    If lls2 = SendGroupNow((lls1 And &HC0) >> 6) Then
                        Select Case (lls1 And &HC0) >> 6  ' 0=Patch, 1=Effect, 2=Bank
                            Case 0 : lab.BackColor = clrPatchOn
                            Case 1 : lab.BackColor = clrEffectOn
                            Case 2 : lab.BackColor = clrBankOn
                        End Select
                    Else
                        lab.BackColor = clrEffectOff
                    End If
                ElseIf ((lls1 And &HC0) = &H80) Then  ' FswToggle?
                    lab.BackColor = If(SendToggleNow(nFsw Mod 36), clrEffectOn, clrEffectOff)
                Else
                    lab.BackColor = clrEffectOff
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Heel effect states sit in FxNow(11) to FxNow(13) for heels 0-2; any ind other than 0 or 1
    ''' updates heel 2.
    ''' </summary>
    Private Sub ShowHeelFX(ByVal ind As Integer)
        If ind = 0 Then
            labHeel0.BackColor = IIf(FxNow(11), clrEffectOn, clrEffectOff)
        ElseIf ind = 1 Then
            labHeel1.BackColor = IIf(FxNow(12), clrEffectOn, clrEffectOff)
        Else
            labHeel2.BackColor = IIf(FxNow(13), clrEffectOn, clrEffectOff)
        End If
    End Sub
    ''' <summary>
    ''' Tap (ind 10) is momentary when the low two bits of Data(83) are zero. Other effects are
    ''' momentary when bits 4-5 of their flag byte at Actual(13 + 7 * ind), offset 6 of the block
    ''' used by SendFxCc, equal 10; flag &amp;H25, for example, masks to &amp;H20.
    ''' </summary>
    Private Function IsMomentary(ByVal ind As Byte) As Boolean
        If ind = 10 Then  ' Tap
            Return IIf((Data(83) And &H3) = 0, True, False)
        Else
            Return (Actual(13 + ind * 7) And &H30) = &H20
        End If
    End Function
    ''' <summary>
    ''' Returns a group number 0-7 from the low three bits of the same flag byte.
    ''' </summary>
    Private Function FxGroup(ByVal FxInd As Integer) As Integer
        Return Actual(13 + FxInd * 7) And &H7
    End Function

    ''' <summary>
    ''' Both edges of a click reach FswChange: True on MouseDown and False on MouseUp, with 0 as the
    ''' third argument. The clicked label identifies the switch.
    ''' </summary>
    Private Sub labFsw_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labFsw01a.MouseDown, labFsw01b.MouseDown, labFsw02a.MouseDown, labFsw02b.MouseDown, labFsw03a.MouseDown, labFsw03b.MouseDown, labFsw04a.MouseDown, labFsw04b.MouseDown, labFsw05a.MouseDown, labFsw05b.MouseDown, labFsw06a.MouseDown, labFsw06b.MouseDown, labFsw07a.MouseDown, labFsw07b.MouseDown, labFsw08a.MouseDown, labFsw08b.MouseDown, labFsw09a.MouseDown, labFsw09b.MouseDown, labFsw10a.MouseDown, labFsw10b.MouseDown, labFsw11a.MouseDown, labFsw11b.MouseDown, labFsw12a.MouseDown, labFsw12b.MouseDown
        FswChange(CType(sender, Label), True, 0)
    End Sub
    Private Sub labFsw_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labFsw01a.MouseUp, labFsw01b.MouseUp, labFsw02a.MouseUp, labFsw02b.MouseUp, labFsw03a.MouseUp, labFsw03b.MouseUp, labFsw04a.MouseUp, labFsw04b.MouseUp, labFsw05a.MouseUp, labFsw05b.MouseUp, labFsw06a.MouseUp, labFsw06b.MouseUp, labFsw07a.MouseUp, labFsw07b.MouseUp, labFsw08a.MouseUp, labFsw08b.MouseUp, labFsw09a.MouseUp, labFsw09b.MouseUp, labFsw10a.MouseUp, labFsw10b.MouseUp, labFsw11a.MouseUp, labFsw11b.MouseUp, labFsw12a.MouseUp, labFsw12b.MouseUp
        FswChange(CType(sender, Label), False, 0)
    End Sub
End Class
