' Part of the main form that turns menu picks and control edits into writes on the shared Data
' byte image, through SetData, SetDataBit and SetDataMask, with addresses derived from the
' selected page tab, EditFsw or the scrUpDown position. The footswitch menu captions are rebuilt
' from stored names, and the Send MIDI command swaps values with the frmSendMidi dialog through
' the shared MidiMsgLibNum and MidiMsgSendType fields. The stepper ("up/down") controls all
' address one four-byte block chosen by scrUpDown, plus a separate step byte and two flag bits,
' and every change re-runs ShowUpDownWarnings so the red highlights match the current values. The
' pedal socket is set either to a controller CC number or to one of five BS-2 mode codes.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    'Required by the Windows Form Designer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only managed components are released when disposing is true; the base form is
            ' disposed even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Effects 0 to 8 are captioned "Effect 1" to "Effect 9", and banks 0 to 15 map to letters A to
    ''' P, each bank also captioning its paired "or hold" item.
    ''' </summary>
    Private Sub SetFswMenus()
        SetFxText(mnuFswEffect1, 0)
        SetFxText(mnuFswEffect2, 1)
        SetFxText(mnuFswEffect3, 2)
        SetFxText(mnuFswEffect4, 3)
        SetFxText(mnuFswEffect5, 4)
        SetFxText(mnuFswEffect6, 5)
        SetFxText(mnuFswEffect7, 6)
        SetFxText(mnuFswEffect8, 7)
        SetFxText(mnuFswEffect9, 8)
        SetBankText(mnuFswBankA, mnuFswOrHoldBankA, 0)
        SetBankText(mnuFswBankB, mnuFswOrHoldBankB, 1)
        SetBankText(mnuFswBankC, mnuFswOrHoldBankC, 2)
        SetBankText(mnuFswBankD, mnuFswOrHoldBankD, 3)
        SetBankText(mnuFswBankE, mnuFswOrHoldBankE, 4)
        SetBankText(mnuFswBankF, mnuFswOrHoldBankF, 5)
        SetBankText(mnuFswBankG, mnuFswOrHoldBankG, 6)
        SetBankText(mnuFswBankH, mnuFswOrHoldBankH, 7)
        SetBankText(mnuFswBankI, mnuFswOrHoldBankI, 8)
        SetBankText(mnuFswBankJ, mnuFswOrHoldBankJ, 9)
        SetBankText(mnuFswBankK, mnuFswOrHoldBankK, 10)
        SetBankText(mnuFswBankL, mnuFswOrHoldBankL, 11)
        SetBankText(mnuFswBankM, mnuFswOrHoldBankM, 12)
        SetBankText(mnuFswBankN, mnuFswOrHoldBankN, 13)
        SetBankText(mnuFswBankO, mnuFswOrHoldBankO, 14)
        SetBankText(mnuFswBankP, mnuFswOrHoldBankP, 15)
    End Sub

    Private Sub SetFxText(ByVal mnu As ToolStripMenuItem, ByVal ind As Integer)
        ' Trimming means a name made only of spaces counts as empty.
        Dim lab As String = Trim(GetName(711, 5, ind))
        ' For example, index 2 with the name "Lead" gives "Effect 3  (Lead)"; an empty name gives
        ' just "Effect 3".
        mnu.Text = "Effect " + (ind + 1).ToString & IIf(lab = "", "", "  (" + lab + ")")
    End Sub

    Private Sub SetBankText(ByVal mnu1 As ToolStripMenuItem, ByVal mnu2 As ToolStripMenuItem, ByVal ind As Integer)
        Dim lab As String = Trim(GetName(567, 9, ind))
        ' Chr(ind + 65) yields the bank letter, so index 2 gives "Bank C".
        Dim lab2 As String = "Bank " + Chr(ind + 65)
        ' A stored name that only repeats the default, compared case-insensitively (e.g. "bank
        ' c"), is not shown twice.
        If lab.ToLower = lab2.ToLower Or lab = "" Then
            mnu1.Text = lab2
        Else
            mnu1.Text = lab2 + "  (" + lab + ")"
        End If
        mnu2.Text = mnu1.Text
    End Sub

    Private Sub txtPageName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPageName.TextChanged
        Dim ind As Integer
        Dim num As Integer
        ' The caret position and length are read before any character is replaced; replacement
        ' keeps the length, so ttl stays valid.
        Dim ss As Integer = sender.SelectionStart
        Dim ttl As Integer = Len(sender.Text)
        ' bSetData doubles as a re-entry guard: reassigning Text below raises TextChanged again,
        ' and the inner call does nothing while the flag is cleared.
        If bSetData Then
            bSetData = False
            For ind = 1 To Len(sender.Text)
                num = Asc(Mid(sender.Text, ind, 1))
                ' Only printable ASCII (32 to 126) is kept; anything else becomes "?" so each
                ' character fits in one stored byte.
                If num < 32 Or num > 126 Then
                    sender.Text = Strings.Left(sender.Text, ind - 1) + "?" + Mid(sender.Text, ind + 1)
                End If
                sender.SelectionStart = ss
            Next
            bSetData = True
            ' Each page owns five name bytes at ePageNames + page * 5 (page 2 starts at ePageNames
            ' + 10); they are first padded with spaces (&H20) so a shorter name leaves no old
            ' characters behind.
            For ind = 0 To 4
                Data(ePageNames + ind + tabFswPage.SelectedIndex * 5) = &H20
            Next
            For ind = 0 To ttl - 1
                Data(ePageNames + ind + tabFswPage.SelectedIndex * 5) = Asc(sender.Text.Substring(ind, 1))
            Next
            SetDirtyState(True)
        End If
    End Sub

    Private Sub cmbPageBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPageBank.SelectedIndexChanged
        ' In VB "+" binds tighter than "<<", so the enable bit in byte 83 is 1 << (page + 4): page
        ' 0 uses &H10, page 3 uses &H80. List entry 0 means no bank, which clears the bit.
        SetDataBit(1 << tabFswPage.SelectedIndex + 4, lstPageBank.SelectedIndex <> 0, 83)
        If lstPageBank.SelectedIndex <> 0 Then
            ' Two pages share each byte: pages 0 and 1 use 545, pages 2 and 3 use 546, and odd
            ' pages use the high nibble. For example, page 3 with list entry 3 masks &HF0 in 546
            ' and stores 2 << 4 = &H20.
            SetDataMask(545 + IIf(tabFswPage.SelectedIndex >= 2, 1, 0), &HF << IIf(tabFswPage.SelectedIndex Mod 2 = 1, 4, 0), (lstPageBank.SelectedIndex - 1) << IIf(tabFswPage.SelectedIndex Mod 2 = 1, 4, 0))
        End If
    End Sub

    Private Sub mnuFswSendMidi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFswSendMIDI.Click
        Dim ind As Integer
        Dim bAlreadyExists As Boolean = False
        ' Low six bits all set (&H3F) mark a Send MIDI footswitch; otherwise the dialog opens with
        ' book 0 and send type 0.
        If (Data(dFswIndex1 + EditFsw) And &H3F) = &H3F Then
            MidiMsgLibNum = Data(dFswIndex2 + EditFsw)
            If (Data(567 + EditFsw) And &H80) <> 0 Then
                ' With bit 7 of the footswitch's byte at 567 set, the top two bits encode types 3
                ' to 6 (e.g. &HBF gives 3 + 2 = 5).
                MidiMsgSendType = 3 + ((Data(dFswIndex1 + EditFsw) And &HC0) >> 6)
            Else
                ' Without that bit, &H40 means type 1, &H80 type 0, and &H00 or &HC0 type 2.
                Select Case Data(dFswIndex1 + EditFsw) And &HC0
                    Case &H40 : MidiMsgSendType = 1
                    Case &H80 : MidiMsgSendType = 0
                    Case Else : MidiMsgSendType = 2
                End Select
            End If
        Else
            MidiMsgLibNum = 0
            MidiMsgSendType = 0
        End If
        ' The dialog reads and rewrites the two shared fields; clearing the default instance
        ' afterwards makes the next ShowDialog build a fresh form.
        My.Forms.frmSendMidi.ShowDialog(Me)
        My.Forms.frmSendMidi = Nothing
        ' A library number of 0 after the dialog leaves the footswitch unchanged.
        If MidiMsgLibNum <> 0 Then
            For ind = 0 To FSW_PER_PAGE - 1
                ' Only the other footswitches on the selected page are checked, so re-saving the
                ' same footswitch with the same book is allowed.
                If ind <> EditFsw Mod FSW_PER_PAGE Then
                    If (Data(dFswIndex1 + ind + tabFswPage.SelectedIndex * FSW_PER_PAGE) And &H3F) = &H3F Then
                        If Data(dFswIndex2 + ind + tabFswPage.SelectedIndex * FSW_PER_PAGE) = MidiMsgLibNum Then
                            bAlreadyExists = True
                            Exit For
                        End If
                    End If
                End If
            Next
            If bAlreadyExists Then
                MessageBox.Show("There is already a [Send MIDI] footswitch on this page for library book " + MidiMsgLibNum.ToString + " - please select a different book.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                Select Case MidiMsgSendType
                    ' This encoding is the reverse of the decoding above; for type 5 the byte
                    ' becomes &H3F Or (2 << 6) = &HBF and the bit at 567 + EditFsw is set.
                    Case 0 : SetData(dFswIndex1 + EditFsw, &HBF)
                    Case 1 : SetData(dFswIndex1 + EditFsw, &H7F)
                    Case 2 : SetData(dFswIndex1 + EditFsw, &H3F)
                    Case Else : SetData(dFswIndex1 + EditFsw, &H3F Or (MidiMsgSendType - 3) << 6)
                End Select
                SetDataBit(&H80, MidiMsgSendType > 2, 567 + EditFsw)
                SetData(dFswIndex2 + EditFsw, MidiMsgLibNum)
                'turn off page led if redefining footswitch from LED to another function
                If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And Not IsOnboardPedalFsw(EditFsw) Then
                    ' The menu handler is called directly with the "None" item as sender so the
                    ' page LED is cleared by the same code a user click would run.
                    mnuFswPageLed_Click(mnuFswPageLedNone, e)
                End If
                DisplayFsw()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only models whose name ends in "P" have this; the last slot of every page (index
    ''' FSW_PER_PAGE - 1, 2 * FSW_PER_PAGE - 1, ...) counts as the onboard pedal footswitch.
    ''' </summary>
    Private Function IsOnboardPedalFsw(ByVal FswInd As Integer) As Boolean
        If Strings.Right(strModel, 1) = "P" Then
            If FswInd Mod FSW_PER_PAGE = FSW_PER_PAGE - 1 Then Return True Else Return False
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Each stepper has four consecutive bytes, in order type, down limit, up limit and start
    ''' value; stepper 1 uses 539 to 542. The step value is stored elsewhere, at dUpDown1Step +
    ''' stepper.
    ''' </summary>
    Private Function GetUpDownBaseAddress() As Integer
        Return 535 + scrUpDown.Value * 4
    End Function

    Private Sub EnableUpDown(ByVal allow As Boolean)
        spnDownLimit.Enabled = allow
        spnUpLimit.Enabled = allow
        spnUpDownStart.Enabled = allow
        spnUpDownStep.Enabled = allow
        chkUpDownStartSend.Enabled = allow
        chkUpDownLoop.Enabled = allow
    End Sub

    Private Sub chkCcUpDown_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCcUpDown.CheckedChanged
        spnUpDownCcNum.Enabled = sender.Checked
        If sender.Checked Then
            ' Unchecking the other two types runs their handlers, which write &HFF and disable the
            ' controls; the writes that follow must come after them so this type's byte and
            ' enabled state win.
            chkLibraryUpDown.Checked = False
            chkRelayUpDown.Checked = False
            ' The type byte holds the CC number (0 to 127), &H81 for library books, &H80 for
            ' relays, or &HFF for off, and the limit maxima follow the chosen type.
            spnDownLimit.Maximum = 127
            spnUpLimit.Maximum = 127
            SetData(GetUpDownBaseAddress(), Convert.ToByte(spnUpDownCcNum.Value))
        Else
            SetData(GetUpDownBaseAddress(), &HFF)
        End If
        EnableUpDown(sender.Checked)
        ShowUpDownWarnings()
    End Sub

    Private Sub chkLibraryUpDown_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLibraryUpDown.CheckedChanged
        If sender.Checked Then
            chkCcUpDown.Checked = False
            chkRelayUpDown.Checked = False
            spnDownLimit.Maximum = LIB_MAX_INDEX
            spnUpLimit.Maximum = LIB_MAX_INDEX
            SetData(GetUpDownBaseAddress(), &H81)
        Else
            SetData(GetUpDownBaseAddress(), &HFF)
        End If
        EnableUpDown(sender.Checked)
        ShowUpDownWarnings()
    End Sub

    Private Sub chkRelayUpDown_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRelayUpDown.CheckedChanged
        If sender.Checked Then
            chkCcUpDown.Checked = False
            chkLibraryUpDown.Checked = False
            spnDownLimit.Maximum = 15
            spnUpLimit.Maximum = 15
            SetData(GetUpDownBaseAddress(), &H80)
        Else
            SetData(GetUpDownBaseAddress(), &HFF)
        End If
        EnableUpDown(sender.Checked)
        ShowUpDownWarnings()
    End Sub

    Private Sub spnUpDownCcNum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnUpDownCcNum.ValueChanged
        Static LastCcNum As Integer
        ' LastCcNum holds the last accepted value and is handed to NoCC32 with the new one. The result is
        ' written back to the spinner and stored as the type byte.
        sender.Value = NoCC32(sender.value, LastCcNum)
        LastCcNum = sender.Value
        ' The CC number itself is the type byte, so this overwrites any library or relay code at
        ' the base address.
        SetData(GetUpDownBaseAddress(), sender.Value)
    End Sub

    Private Sub SetUpDownStartRange(ByVal bForceLimits As Boolean)
        ' Setting Minimum or Maximum clamps the start and step spinners, which can raise their
        ' ValueChanged events and store the clamped values.
        If bSetData Or bForceLimits Then
            ' The limits may be entered in either order; down 10 with up 3 gives a start range of
            ' 3 to 10 and a step maximum of 7.
            spnUpDownStart.Minimum = Math.Min(spnDownLimit.Value, spnUpLimit.Value)
            spnUpDownStart.Maximum = Math.Max(spnDownLimit.Value, spnUpLimit.Value)
            spnUpDownStep.Maximum = Math.Abs(spnUpLimit.Value - spnDownLimit.Value)
            ShowUpDownWarnings()
        End If
    End Sub

    Private Sub ShowUpDownWarnings()
        labUpDownWarningStep0.Visible = (spnUpDownStep.Value = 0)
        labUpDownWarningLib0.Visible = chkLibraryUpDown.Checked And (spnUpLimit.Value = 0 Or spnDownLimit.Value = 0)
        ' A limit turns red when both limits are equal, or, for library steppers, when it is 0.
        If spnUpLimit.Value = spnDownLimit.Value Or (chkLibraryUpDown.Checked And spnUpLimit.Value = 0) Then
            spnUpLimit.BackColor = Color.Red
            spnUpLimit.ForeColor = Color.White
        Else
            spnUpLimit.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnUpLimit.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        If spnUpLimit.Value = spnDownLimit.Value Or (chkLibraryUpDown.Checked And spnDownLimit.Value = 0) Then
            spnDownLimit.BackColor = Color.Red
            spnDownLimit.ForeColor = Color.White
        Else
            spnDownLimit.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnDownLimit.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        ' A zero step is flagged only when the limits differ; with equal limits the limit spinners
        ' are flagged instead.
        If spnUpLimit.Value <> spnDownLimit.Value And spnUpDownStep.Value = 0 Then
            spnUpDownStep.BackColor = Color.Red
            spnUpDownStep.ForeColor = Color.White
        Else
            spnUpDownStep.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnUpDownStep.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        If chkLibraryUpDown.Checked And spnUpDownStart.Value = 0 Then
            spnUpDownStart.BackColor = Color.Red
            spnUpDownStart.ForeColor = Color.White
        Else
            spnUpDownStart.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnUpDownStart.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
    End Sub
    Private Sub spnDownLimit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnDownLimit.ValueChanged
        SetData(GetUpDownBaseAddress() + 1, sender.Value)
        SetUpDownStartRange(False)
    End Sub

    Private Sub spnUpLimit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnUpLimit.ValueChanged
        SetData(GetUpDownBaseAddress() + 2, sender.Value)
        SetUpDownStartRange(False)
    End Sub

    Private Sub spnUpDownStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnUpDownStart.ValueChanged
        SetData(GetUpDownBaseAddress() + 3, sender.Value)
        ShowUpDownWarnings()
    End Sub

    Private Sub spnUpDownStep_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spnUpDownStep.ValueChanged
        SetData(dUpDown1Step + scrUpDown.Value, sender.Value)
        ShowUpDownWarnings()
    End Sub

    Private Sub chkUpDownStartSend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpDownStartSend.CheckedChanged
        ' Start-send flags sit in cPatchSettings at bit 4 + stepper (stepper 0 uses &H10, stepper
        ' 1 uses &H20); loop flags use bit 6 + stepper.
        SetDataBit(1 << (4 + scrUpDown.Value), sender.Checked, cPatchSettings)
    End Sub

    Private Sub scrUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrUpDown.ValueChanged
        DisplayUpDown()
    End Sub

    Private Sub labAboutUpDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labAboutUpDown.Click
        Dim s As String
        s = "BJ Devices sell an add-on dual footswitch called the BS-2."
        s += "  In GM Arts firmware, it can be used for Bank Up/Down, Patch Up/Down or Page Up/Down."
        s += "  In Advanced mode the BS-2 can be also used for Stepper Up/Down of MIDI CCs or Library books." + vbLf + vbLf
        s += "The BS-2 plugs into a pedal controller socket, so use the 'Pedals' tab to set up these footswitches."
        MessageBox.Show(s, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub chkUpDownLoop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpDownLoop.CheckedChanged
        SetDataBit(1 << (6 + scrUpDown.Value), sender.Checked, cPatchSettings)
    End Sub

    Private Sub optPedalController_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPedalController.CheckedChanged
        ' In controller mode the pedal byte holds the X CC number; leaving it shows the BS-2 group
        ' and writes the selected BS-2 mode code instead.
        If sender.Checked Then
            labPedalInfo.Visible = True
            grpPedalX.Visible = chkPedCcNumX.Checked
            grpPedalY.Visible = chkPedCcNumY.Checked
            grpPedals.Visible = True
            chkPedCcNumX.Visible = True
            chkPedCcNumY.Visible = True
            grpBS2.Visible = False
            SetData(GetPedBaseAddress(), Convert.ToByte(spnPedCcNumX.Value))
        Else
            labPedalInfo.Visible = False
            grpPedalX.Visible = False
            grpPedalY.Visible = False
            grpPedals.Visible = False
            chkPedCcNumX.Visible = False
            chkPedCcNumY.Visible = False
            grpBS2.Visible = True
            SetBs2Mode()
        End If
    End Sub

    ''' <summary>
    ''' This runs for both the option being checked and the one being cleared; either way SetBs2Mode
    ''' writes the code of whichever option is now checked.
    ''' </summary>
    Private Sub optBS2Bank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBS2Patch.CheckedChanged, optBS2Bank.CheckedChanged, optBS2Page.CheckedChanged, optBS2UpDown2.CheckedChanged, optBS2UpDown1.CheckedChanged
        SetBs2Mode()
    End Sub

    Private Sub SetBs2Mode()
        ' The five modes map to &H90 to &H94; with no option checked the pedal byte is left as it
        ' was.
        If optBS2Bank.Checked Then
            SetData(GetPedBaseAddress(), &H90)
        ElseIf optBS2Patch.Checked Then
            SetData(GetPedBaseAddress(), &H91)
        ElseIf optBS2Page.Checked Then
            SetData(GetPedBaseAddress(), &H92)
        ElseIf optBS2UpDown1.Checked Then
            SetData(GetPedBaseAddress(), &H93)
        ElseIf optBS2UpDown2.Checked Then
            SetData(GetPedBaseAddress(), &H94)
        End If
    End Sub
End Class
