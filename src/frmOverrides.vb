''' <summary>
''' Edits one override record kept in shared state: the patches it applies to (out of 160), up to
''' sixteen effect and pedal values, and an optional MIDI channel/patch-change byte. When bOvrEdit
''' is set, Load decodes OvrHeader, OvrPatchList and OvrFxList into list selections, checkboxes and
''' spinners. On Save, butSave_Click and LoadMfcOvrPatches encode the controls back into those same
''' arrays, and bOvrSaved reports whether the result was kept. OvrHeader packs the patch-entry count
''' minus one in its high nibble, a MIDI/patch flag in bit 3 and the FX byte count in its low three
''' bits, where 7 marks the 8-byte packed form. Every save is size-checked against iBytesFree.
''' </summary>
Public Class frmOverrides

    ''' <summary>
    ''' Bytes the saved record may occupy: GetFreeBytes(False) plus, when editing, the size of the
    ''' record being replaced, so the record's own bytes count as available.
    ''' </summary>
    Private iBytesFree As Integer
    ''' <summary>
    ''' Stays False until Load has filled the controls, so txtDesc_TextChanged does not write back
    ''' to EditDesc while the description is being loaded.
    ''' </summary>
    Private bLoaded As Boolean = False
    ''' <summary>
    ''' Set by any change to a checkbox, a spinner or the patch selection; FormClosing asks before
    ''' discarding when it is set, and Save clears it before closing so no prompt appears.
    ''' </summary>
    Private bOvrDirty As Boolean

    '--------------------------------------------------------
    '-                                                      -
    ' Window Initialisation / Save / Cancel
    '-                                                      -
    '--------------------------------------------------------
    Private Sub frmOverrides_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim i As Integer = 0 'Patch index
        ' Also reused below to hold the MIDI/patch byte and its split fields.
        Dim b1, b2 As Byte ' Max search values

        Me.Icon = frmMain.Icon

        ' Set colour of pedal override box
        spnOvrPedal0.BackColor = Color.FromKnownColor(KnownColor.Window)
        ' Resets pedal 0's colours, which ValidatePedals may have turned red.
        spnOvrPedal0.ForeColor = Color.FromKnownColor(KnownColor.WindowText)

        ' Fill patch selector
        For i = 0 To 159
            ' List index equals patch number 0-159, which every SetSelected and GetSelected call
            ' in the encoder and decoder relies on.
            lstPatches.Items.Add(MfcPatch(i))
        Next

        ' Cleared on open, so closing by any route other than an accepted Save leaves the record
        ' marked as not saved.
        bOvrSaved = False

        ' Only the onboard-pedal build shows the 14th effect and the third pedal controls;
        ' ValidatePedals also tests chkOvrPedal2.Visible, so pedal 2 is ignored when it is hidden.
        If HAS_ONBOARD_PEDAL Then
            ' Add extra boxes
            chkOvrEffect14.Visible = True
            spnOvrEffect14.Visible = True
            chkOvrPedal2.Visible = True
            spnOvrPedal2.Visible = True
        Else
            ' Change "Heel 0" to "Heel 1"
            chkOvrEffect12.Text = "Heel #1 override:"
            ToolTip1.SetToolTip(chkOvrEffect12, String.Empty)
            ' Change "Heel 2" to "Heel 1"
            chkOvrEffect13.Text = "Heel #2 override:"
            ' Change "Pedal 0" to "Pedal 1"
            chkOvrPedal0.Text = "Pedal #1 override:"
            ToolTip1.SetToolTip(chkOvrPedal0, String.Empty)
            ' Change "Pedal 1" to "Pedal 2"
            chkOvrPedal1.Text = "Pedal #2 override:"
        End If

        ' Setting selections and checkboxes while decoding fires their change handlers, which set
        ' bOvrDirty, so the flag is reset at the end of Load.
        If bOvrEdit Then

            ' Select Patches
            If OvrHeader >> 4 = 15 Then
                ' High nibble 15 means a 20-byte bitmap: bit b2 of byte b1 is patch b1*8+b2, e.g.
                ' byte 2 bit 3 selects patch 19.
                For b1 = 0 To 19
                    For b2 = 0 To 7
                        If (OvrPatchList(b1) And 1 << b2) Then
                            lstPatches.SetSelected(b1 * 8 + b2, True)
                        End If
                    Next b2
                Next b1

            Else

                ' Otherwise the high nibble is the entry count minus one, so &H10 means two
                ' entries; each entry is a single patch, a bank of ten or a 16-patch cross-bank
                ' column.
                For b1 = 0 To OvrHeader >> 4
                    Select Case OvrPatchList(b1)
                        Case 0 To 159
                            lstPatches.SetSelected(OvrPatchList(b1), True)
                        ' 160-175 (&HA0 + bank) selects all ten patches of that bank, e.g. 162
                        ' selects patches 20-29.
                        Case 160 To 175
                            For b2 = 0 To 9
                                lstPatches.SetSelected((OvrPatchList(b1) - 160) * 10 + b2, True)
                            Next b2
                        ' 176-185 (&HB0 + column) selects the same position in all 16 banks, e.g.
                        ' 178 selects 2, 12, 22 and so on up to 152.
                        Case 176 To 185
                            For b2 = 0 To 15
                                lstPatches.SetSelected(OvrPatchList(b1) - 176 + b2 * 10, True)
                            Next b2
                    End Select
                Next b1

            End If

            ' Read overrides
            If (OvrHeader And &H7) = &H7 Then
                ' Low bits 7 mean the packed form: 16 nibbles in OvrFxList(0..7). Index b1 is the
                ' low nibble of byte b1>>1 when even and the high nibble when odd, so index 9 is
                ' the high nibble of byte 4.
                For b1 = 0 To 15
                    If (b1 And &H1) = 0 Then
                        SetFxOverride(b1, OvrFxList(b1 >> 1) And &HF)
                    Else
                        SetFxOverride(b1, OvrFxList(b1 >> 1) >> 4)
                    End If
                Next b1
            Else
                ' Simple form: (OvrHeader And 7) bytes, each with the SetFxOverride index in its
                ' high nibble and the value in its low nibble, e.g. &H23 sets index 2 to 3.
                For i = 0 To (OvrHeader And &H7) - 1
                    SetFxOverride(OvrFxList(i) >> 4, OvrFxList(i) And &HF)
                Next i
            End If

            ' Read MIDI / Patch overrides (if present)
            If OvrHeader And &H8 Then

                ' The MIDI/patch byte follows the FX bytes: at index (FX count) in the simple
                ' form, or at index 8 after the 8 packed bytes.
                If (OvrHeader And &H7) < 7 Then
                    b1 = OvrFxList(OvrHeader And &H7)
                Else
                    b1 = OvrFxList(8)
                End If

                ' The top three bits hold the MIDI value, e.g. &H45 gives 2; zero leaves the MIDI
                ' override off.
                b2 = b1 >> 5
                If b2 <> 0 Then
                    chkOvrMIDI.Checked = True
                    spnOvrMIDI.Value = b2
                End If

                ' The low five bits hold the patch-change value; only 1-25 is accepted, and 0
                ' means none.
                b2 = b1 And &H1F
                If b2 > 0 And b2 <= 25 Then
                    chkOvrPatch.Checked = True
                    spnOvrPatch.Value = b2
                End If

            End If

        End If

        ' Assigned before bLoaded is set, so TextChanged does not write the trimmed text back to
        ' EditDesc here.
        txtDesc.Text = EditDesc
        bLoaded = True

        ' Get number of bytes free
        iBytesFree = GetFreeBytes(False)

        ' Editing replaces the current record, so its size is returned to the free count, using
        ' the same sum as butSave_Click. For example, header &H19 returns 2 patch entries + 1 FX
        ' byte + 1 MIDI byte + 1 overhead byte = 5 bytes.
        If bOvrEdit Then

            ' Add back patch and fx space to be re-used here
            iBytesFree += (OvrHeader >> 4) + 1
            ' Nibble 15 means the 20-byte bitmap: 16 bytes are already counted from the nibble,
            ' plus 4 more.
            If OvrHeader >> 4 = 15 Then iBytesFree += 4
            iBytesFree += OvrHeader And &H7
            ' The packed FX form uses 8 bytes although its count field holds 7.
            If (OvrHeader And &H7) = 7 Then iBytesFree += 1
            If OvrHeader And &H8 Then iBytesFree += 1

            ' Add overhead
            iBytesFree += 1

            ' Provide a once-only warning about space remaining during edit. Avoid putting the user straight into no-space dead-end
            If Not OnceWarning.bOvrSpace And (iBytesFree < 30) Then
                ' A record with one patch entry and one FX byte costs 3 bytes (overhead, patch,
                ' FX), so 29 free bytes allows room for 9 such records.
                Dim i1 = iBytesFree \ 3
                If i1 <= 1 Then
                    MessageBox.Show("There are only " & Plural(iBytesFree, "byte", "s") & " available for this override.",
                                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("There is limited space remaining for overrides.  For example, there is currently room for " & i1.ToString &
                                    " more, each with one patch and one override.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Nothing in this form clears the flag, so the warning appears only once while it
                ' stays set.
                OnceWarning.bOvrSpace = True
            End If

            ' Patch/fx bytes in use: header, (0-16), patches (0-89), FX (0-8), MIDI/Patch (0-9)
        Else
            ' Warn if about to run out of space - Don't actually stop patch as it could be a recording requiring more than 1 override
            If Not OnceWarning.bOvrSpace And (iBytesFree < 30) Then
                ' Same three-byte estimate as the edit branch, but here the free count includes no
                ' existing record.
                Dim i1 = iBytesFree \ 3
                If i1 <= 1 Then
                    MessageBox.Show("There is space for only one more override (up to " & iBytesFree.ToString & " bytes)",
                                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("There is limited space remaining for overrides.  For example, there is currently room for " & i1.ToString &
                                    " more, each with one patch and one override.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                OnceWarning.bOvrSpace = True
            End If
        End If

        ' The decoding above fired the handlers that set the flag, so the form starts clean.
        bOvrDirty = False


    End Sub

    ''' <summary>
    ''' Maps a 0-15 FX index to its controls; a zero value leaves the override unchecked, so unused
    ''' nibbles and bytes decode as nothing. Indices 9 and 10 go to Effect11 and Effect10, matching
    ''' the &amp;H90/&amp;HA0 tags and the packed nibble positions written on save.
    ''' </summary>
    Private Sub SetFxOverride(ind As Integer, ovr As Byte)

        Select Case ind
            Case 0
                If ovr Then
                    chkOvrEffect01.Checked = True
                    spnOvrEffect01.Value = ovr
                End If
            Case 1
                If ovr Then
                    chkOvrEffect02.Checked = True
                    spnOvrEffect02.Value = ovr
                End If
            Case 2
                If ovr Then
                    chkOvrEffect03.Checked = True
                    spnOvrEffect03.Value = ovr
                End If
            Case 3
                If ovr Then
                    chkOvrEffect04.Checked = True
                    spnOvrEffect04.Value = ovr
                End If
            Case 4
                If ovr Then
                    chkOvrEffect05.Checked = True
                    spnOvrEffect05.Value = ovr
                End If
            Case 5
                If ovr Then
                    chkOvrEffect06.Checked = True
                    spnOvrEffect06.Value = ovr
                End If
            Case 6
                If ovr Then
                    chkOvrEffect07.Checked = True
                    spnOvrEffect07.Value = ovr
                End If
            Case 7
                If ovr Then
                    chkOvrEffect08.Checked = True
                    spnOvrEffect08.Value = ovr
                End If
            Case 8
                If ovr Then
                    chkOvrEffect09.Checked = True
                    spnOvrEffect09.Value = ovr
                End If
            Case 9
                If ovr Then
                    chkOvrEffect11.Checked = True
                    spnOvrEffect11.Value = ovr
                End If
            Case 10
                If ovr Then
                    chkOvrEffect10.Checked = True
                    spnOvrEffect10.Value = ovr
                End If
            Case 11
                If ovr Then
                    chkOvrEffect12.Checked = True
                    spnOvrEffect12.Value = ovr
                End If
            Case 12
                If ovr Then
                    chkOvrEffect13.Checked = True
                    spnOvrEffect13.Value = ovr
                End If

            Case 13
                If ovr Then
                    chkOvrEffect14.Checked = True
                    spnOvrEffect14.Value = ovr
                End If

            ' Index 14 carries two pedals, pedal 0 in bits 0-1 and pedal 1 in bits 2-3, e.g. 9
            ' sets pedal 0 to 1 and pedal 1 to 2.
            Case 14
                If ovr And &H3 Then
                    chkOvrPedal0.Checked = True
                    spnOvrPedal0.Value = ovr And &H3
                End If
                If ovr And &HC Then
                    chkOvrPedal1.Checked = True
                    spnOvrPedal1.Value = (ovr And &HC) >> 2
                End If

            ' Index 15 uses only bits 0-1, for pedal 2.
            Case 15
                If ovr And &H3 Then
                    chkOvrPedal2.Checked = True
                    spnOvrPedal2.Value = ovr And &H3
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Only user-initiated closes are questioned, and the Close call from butCancel counts as one.
    ''' Save clears bOvrDirty first, so an accepted save closes without the prompt.
    ''' </summary>
    Private Sub frmMe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' No prompt when nothing worth keeping was set: no patch is selected, or no override
            ' is checked.
            If bOvrDirty And FxOvrExists() And lstPatches.SelectedItems.Count > 0 Then
                ' Answering No cancels the close and keeps the form open.
                e.Cancel = (MessageBox.Show("Cancel changes to this override?", My.Application.Info.ProductName,
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No)
            End If
        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates, encodes the controls into OvrHeader, OvrPatchList and OvrFxList, and checks the
    ''' size against iBytesFree; the form closes unless the size check fails, and bOvrSaved tells
    ''' whether the encoded record was accepted.
    ''' </summary>
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click

        Dim i, i1 As Integer, bIsOkay As Boolean = True

        i1 = 0

        ' Must select at least one patch
        If lstPatches.SelectedItems.Count = 0 Then
            ' Without a patch nothing is encoded or flagged, and the form stays open.
            MessageBox.Show("Select which patch(es) this override applies to, then click Save",
                            My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            bOvrSaved = True
        End If

        ' Is an override selected at all?
        If Not FxOvrExists() Then
            ' If not (and there is a patch), give the user the option to save anyway (to set various patch/pedal defaults)
            bOvrSaved = (MessageBox.Show("No overrides have been selected." & vbLf & "Keep this override to set patch defaults?",
                                         My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes)
        End If

        ' Skipped when the user declined to keep an override-less record; bIsOkay stays True, so
        ' the form still closes.
        If bOvrSaved Then
            '-- Load text into array
            OvrHeader = 0
            ' Cleared first because the packed form adds high nibbles with +=, unchecked entries
            ' must read back as zero, and LoadMfcOvrPatches counts entries from OvrHeader = 0.
            For i = 0 To 19
                OvrPatchList(i) = 0
            Next
            For i = 0 To 8
                OvrFxList(i) = 0
            Next
            ' Leaves OvrHeader holding only the patch-entry nibble with its low four bits zero,
            ' ready for the FX count and MIDI flag to be added.
            LoadMfcOvrPatches()

            ' Count number of active overrides (pedals have their own count)
            If chkOvrEffect01.Checked Then i1 += 1
            If chkOvrEffect02.Checked Then i1 += 1
            If chkOvrEffect03.Checked Then i1 += 1
            If chkOvrEffect04.Checked Then i1 += 1
            If chkOvrEffect05.Checked Then i1 += 1
            If chkOvrEffect06.Checked Then i1 += 1
            If chkOvrEffect07.Checked Then i1 += 1
            If chkOvrEffect08.Checked Then i1 += 1
            If chkOvrEffect09.Checked Then i1 += 1
            If chkOvrEffect10.Checked Then i1 += 1
            If chkOvrEffect11.Checked Then i1 += 1
            If chkOvrEffect12.Checked Then i1 += 1
            If chkOvrEffect13.Checked Then i1 += 1
            If chkOvrEffect14.Checked Then i1 += 1
            ' Pedals 0 and 1 share index 14, so together they count once; the largest total is 16,
            ' the number of packed nibbles.
            If chkOvrPedal0.Checked Or chkOvrPedal1.Checked Then i1 += 1
            If chkOvrPedal2.Checked Then i1 += 1

            ' The three-bit count field reserves 7 for the 8-byte packed form, so seven or more
            ' overrides switch to it, e.g. seven effects take 8 bytes.
            If i1 > 6 Then
                ' Use packed format - if there are 7+ FX Overrides (there MUST be)
                i1 = 7
                ' Each byte holds two indices, even in the low nibble and odd in the high nibble,
                ' as Load decodes them; the high-nibble adds rely on the cleared arrays.
                If chkOvrEffect01.Checked Then OvrFxList(0) = spnOvrEffect01.Value
                If chkOvrEffect02.Checked Then OvrFxList(0) += (spnOvrEffect02.Value << 4)
                If chkOvrEffect03.Checked Then OvrFxList(1) = spnOvrEffect03.Value
                If chkOvrEffect04.Checked Then OvrFxList(1) += (spnOvrEffect04.Value << 4)
                If chkOvrEffect05.Checked Then OvrFxList(2) = spnOvrEffect05.Value
                If chkOvrEffect06.Checked Then OvrFxList(2) += (spnOvrEffect06.Value << 4)
                If chkOvrEffect07.Checked Then OvrFxList(3) = spnOvrEffect07.Value
                If chkOvrEffect08.Checked Then OvrFxList(3) += (spnOvrEffect08.Value << 4)
                If chkOvrEffect09.Checked Then OvrFxList(4) = spnOvrEffect09.Value
                ' Effect10 is index 10 (low nibble of byte 5) and Effect11 is index 9 (high nibble
                ' of byte 4), matching SetFxOverride.
                If chkOvrEffect10.Checked Then OvrFxList(5) = spnOvrEffect10.Value
                If chkOvrEffect11.Checked Then OvrFxList(4) += (spnOvrEffect11.Value << 4)
                If chkOvrEffect12.Checked Then OvrFxList(5) += (spnOvrEffect12.Value << 4)
                If chkOvrEffect13.Checked Then OvrFxList(6) = spnOvrEffect13.Value
                If chkOvrEffect14.Checked Then OvrFxList(6) += (spnOvrEffect14.Value << 4)
                ' Byte 7 holds pedal 0 in bits 0-1, pedal 1 in bits 2-3 and pedal 2 in bits 4-5
                ' (the index-15 nibble).
                If chkOvrPedal0.Checked Then OvrFxList(7) = spnOvrPedal0.Value
                If chkOvrPedal1.Checked Then OvrFxList(7) += (spnOvrPedal1.Value << 2)
                If chkOvrPedal2.Checked Then OvrFxList(7) += (spnOvrPedal2.Value << 4)
            Else
                ' Use simple format - Enough space for current overrides
                i1 = 0
                ' Bytes are written in control order at the running index i1, each tagged with its
                ' index in the high nibble; i1 ends as the byte count.
                If chkOvrEffect01.Checked Then
                    OvrFxList(0) = spnOvrEffect01.Value
                    i1 += 1
                End If
                If chkOvrEffect02.Checked Then
                    OvrFxList(i1) = &H10 + spnOvrEffect02.Value
                    i1 += 1
                End If
                If chkOvrEffect03.Checked Then
                    OvrFxList(i1) = &H20 + spnOvrEffect03.Value
                    i1 += 1
                End If
                If chkOvrEffect04.Checked Then
                    OvrFxList(i1) = &H30 + spnOvrEffect04.Value
                    i1 += 1
                End If
                If chkOvrEffect05.Checked Then
                    OvrFxList(i1) = &H40 + spnOvrEffect05.Value
                    i1 += 1
                End If
                If chkOvrEffect06.Checked Then
                    OvrFxList(i1) = &H50 + spnOvrEffect06.Value
                    i1 += 1
                End If
                If chkOvrEffect07.Checked Then
                    OvrFxList(i1) = &H60 + spnOvrEffect07.Value
                    i1 += 1
                End If
                If chkOvrEffect08.Checked Then
                    OvrFxList(i1) = &H70 + spnOvrEffect08.Value
                    i1 += 1
                End If
                If chkOvrEffect09.Checked Then
                    OvrFxList(i1) = &H80 + spnOvrEffect09.Value
                    i1 += 1
                End If
                If chkOvrEffect10.Checked Then
                    ' Effect10 is tagged &HA0 and Effect11 &H90, the index swap SetFxOverride
                    ' expects.
                    OvrFxList(i1) = &HA0 + spnOvrEffect10.Value
                    i1 += 1
                End If
                If chkOvrEffect11.Checked Then
                    OvrFxList(i1) = &H90 + spnOvrEffect11.Value
                    i1 += 1
                End If
                If chkOvrEffect12.Checked Then
                    OvrFxList(i1) = &HB0 + spnOvrEffect12.Value
                    i1 += 1
                End If
                If chkOvrEffect13.Checked Then
                    OvrFxList(i1) = &HC0 + spnOvrEffect13.Value
                    i1 += 1
                End If
                If chkOvrEffect14.Checked Then
                    OvrFxList(i1) = &HD0 + spnOvrEffect14.Value
                    i1 += 1
                End If
                If chkOvrPedal0.Checked Or chkOvrPedal1.Checked Then
                    ' Pedals 0 and 1 share one &HE0 byte, e.g. pedal 0 = 2 and pedal 1 = 1 give
                    ' &HE0 + 2 + 4 = &HE6.
                    OvrFxList(i1) = &HE0 + IIf(chkOvrPedal0.Checked, spnOvrPedal0.Value, 0) + IIf(chkOvrPedal1.Checked, spnOvrPedal1.Value << 2, 0)
                    i1 += 1
                End If
                If chkOvrPedal2.Checked Then
                    OvrFxList(i1) = &HF0 + IIf(chkOvrPedal2.Checked, spnOvrPedal2.Value, 0)
                    i1 += 1
                End If
            End If

            ' OvrHeader's low three bits are zero here, so adding the count (0-7) fills the FX
            ' field, e.g. &H10 + 1 = &H11.
            OvrHeader += i1

            ' Add MIDI channel / Patch Change options
            If i1 = 7 Then i1 = 8

            ' i1 is now the index after the FX bytes (8 after the packed form). Bit 3 flags the
            ' extra byte, which holds MIDI in its top three bits and the patch change in its low
            ' five, e.g. MIDI 2 and patch 5 give &H45.
            If chkOvrMIDI.Checked Or chkOvrPatch.Checked Then
                OvrHeader += 8
                OvrFxList(i1) = 0
                If chkOvrMIDI.Checked Then OvrFxList(i1) = spnOvrMIDI.Value << 5
                If chkOvrPatch.Checked Then OvrFxList(i1) += spnOvrPatch.Value
                i1 += 1
            End If

            ' Verify no.of bytes required
            i1 += 1 'overhead (tag+check)
            ' i1 already counts the FX and MIDI bytes; adding one overhead byte, the entry count
            ' (nibble + 1) and 4 more for the 20-byte bitmap gives the same total Load adds back.
            i1 += ((OvrHeader >> 4) + 1) 'patch list
            If OvrHeader >> 4 = 15 Then i1 += 4 'patch list
            ' On failure the arrays already hold the new encoding, but bOvrSaved is cleared and
            ' the form stays open.
            If i1 > iBytesFree Then
                MessageBox.Show("Sorry, not enough space for these overrides.  You have exceeded by " & Plural(i1 - iBytesFree, "byte", "s"),
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsOkay = False
                bOvrSaved = False
            End If

        End If

        ' If valid, close the window
        If bIsOkay Then
            ' Clearing the flag first stops FormClosing from prompting.
            bOvrDirty = False
            SetDirtyState(True)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Encodes the selection into OvrPatchList, using OvrHeader as the running entry count, which
    ''' must start at zero. At the end OvrHeader holds (count - 1) &lt;&lt; 4, or &amp;HF0 for the
    ''' bitmap. butSave_Click requires a selected patch, and every selected patch yields a group or
    ''' single entry, so the count is at least one.
    ''' </summary>
    Private Sub LoadMfcOvrPatches()

        Dim b1, b2 As Byte
        ' Marks patches already covered by a group so that the individual pass skips them.
        Dim bUsed(159) As Boolean
        Dim i As Integer
        ' For efficiency, select largest groups possible, then look for groups of 10, groups of 16 (cross-bank), individual patches.
        ' Also mark off selected patches as already included in a group.

        For i = 0 To 159
            bUsed(i) = False
        Next

        ' Bank b1 is patches b1*10 to b1*10+9; it is emitted as &HA0 + b1 only when all ten are
        ' selected.
        For b1 = 0 To 15 ' Groups of 10
            For b2 = 0 To 9
                If Not lstPatches.GetSelected(b1 * 10 + b2) Then Exit For ' Stop once we hit a discontinuity
            Next
            ' A For that runs to the end leaves b2 at 10, while Exit For leaves it at 9 or less,
            ' so this tests for no gap.
            If b2 > 9 Then ' All 10 found
                For b2 = 0 To 9
                    bUsed(b1 * 10 + b2) = True ' Mark the entire group as used
                Next
                ' Up to 16 banks can be added here, and 16 entries already force the bitmap.
                OvrPatchList(OvrHeader) = &HA0 + b1 ' Groups of 10
                OvrHeader += 1
            End If
        Next b1

        ' A column is position b2 across all 16 banks, e.g. b2 = 3 covers 3, 13 and so on up to
        ' 153. Columns are tested against the selection, not bUsed, so a patch can fall in both a
        ' bank and a column.
        If OvrHeader < 16 Then
            For b2 = 0 To 9
                For b1 = 0 To 15 ' Groups of 16 (Cross-bank)
                    If Not lstPatches.GetSelected(b1 * 10 + b2) Then Exit For
                Next
                ' b1 is 16 only when the inner loop found no unselected patch.
                If b1 > 15 Then ' All patches in this group (16) are selected
                    For b1 = 0 To 15
                        bUsed(b1 * 10 + b2) = True
                    Next
                    OvrPatchList(OvrHeader) = &HB0 + b2 ' Groups across banks
                    OvrHeader += 1
                    ' Sixteen entries cannot fit the list form, so scanning stops and the bitmap
                    ' below takes over.
                    If OvrHeader = 16 Then Exit For
                End If
            Next b2
        End If

        ' Groups of 16 across banks, recording 17+ entries requires at least half the patches to be selected - Likely not true very often.

        If OvrHeader < 16 Then
            ' Record individual patches (only those not already in a group)
            For b2 = 0 To 159
                ' Each selected patch not already in a group becomes its own entry, in patch
                ' order.
                If lstPatches.GetSelected(b2) Then
                    If Not bUsed(b2) Then ' Individual patches
                        OvrPatchList(OvrHeader) = b2
                        OvrHeader += 1
                        If OvrHeader = 16 Then Exit For
                    End If
                End If
            Next b2
        End If

        ' A list of 1-15 entries is stored as count - 1 in the high nibble, e.g. 3 entries give
        ' &H20; the value 15 is left for the bitmap.
        If OvrHeader < 16 Then
            OvrHeader = (OvrHeader - 1) << 4 ' Shift number of patches (-1) by 4

        Else ' 16 or more patches: Store every patch as a bit mapped array
            ' With sixteen or more entries the list is discarded and each selected patch is stored
            ' as one bit, 20 bytes covering 160 patches.
            OvrHeader = &HF0 ' (Shift number of patches (-1) by 4)

            For b2 = 0 To 19
                OvrPatchList(b2) = 0
            Next b2

            For b2 = 0 To 159
                If lstPatches.GetSelected(b2) Then
                    ' Patch b2 is bit (b2 And 7) of byte b2 >> 3, e.g. patch 19 sets bit 3 of byte
                    ' 2, the layout Load reads back.
                    OvrPatchList(b2 >> 3) = OvrPatchList(b2 >> 3) Or (1 << (b2 And &H7))
                End If
            Next b2

        End If


    End Sub

    '--------------------------------------------------------
    '-                                                      -
    '       Overrides
    '-                                                      -
    '--------------------------------------------------------

    Private Sub chkOvrEffect_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkOvrPatch.CheckedChanged, chkOvrMIDI.CheckedChanged,
            chkOvrPedal2.CheckedChanged, chkOvrPedal1.CheckedChanged, chkOvrPedal0.CheckedChanged,
            chkOvrEffect14.CheckedChanged, chkOvrEffect13.CheckedChanged, chkOvrEffect12.CheckedChanged,
            chkOvrEffect11.CheckedChanged, chkOvrEffect10.CheckedChanged, chkOvrEffect09.CheckedChanged,
            chkOvrEffect08.CheckedChanged, chkOvrEffect07.CheckedChanged, chkOvrEffect06.CheckedChanged,
            chkOvrEffect05.CheckedChanged, chkOvrEffect04.CheckedChanged, chkOvrEffect03.CheckedChanged,
            chkOvrEffect02.CheckedChanged, chkOvrEffect01.CheckedChanged

        ' The following code will be executed by ALL checkboxes (including those not related to effects)!

        Select Case sender.name
            ' Each checkbox enables only its own spinner; the name is read late-bound from sender.
            Case "chkOvrEffect01" ' FX override selection
                spnOvrEffect01.Enabled = chkOvrEffect01.Checked
            Case "chkOvrEffect02" ' FX override selection
                spnOvrEffect02.Enabled = chkOvrEffect02.Checked
            Case "chkOvrEffect03" ' FX override selection
                spnOvrEffect03.Enabled = chkOvrEffect03.Checked
            Case "chkOvrEffect04" ' FX override selection
                spnOvrEffect04.Enabled = chkOvrEffect04.Checked
            Case "chkOvrEffect05" ' FX override selection
                spnOvrEffect05.Enabled = chkOvrEffect05.Checked
            Case "chkOvrEffect06" ' FX override selection
                spnOvrEffect06.Enabled = chkOvrEffect06.Checked
            Case "chkOvrEffect07" ' FX override selection
                spnOvrEffect07.Enabled = chkOvrEffect07.Checked
            Case "chkOvrEffect08" ' FX override selection
                spnOvrEffect08.Enabled = chkOvrEffect08.Checked
            Case "chkOvrEffect09" ' FX override selection
                spnOvrEffect09.Enabled = chkOvrEffect09.Checked
            Case "chkOvrEffect10"
                spnOvrEffect10.Enabled = chkOvrEffect10.Checked
            Case "chkOvrEffect11"
                spnOvrEffect11.Enabled = chkOvrEffect11.Checked
            Case "chkOvrEffect12"
                spnOvrEffect12.Enabled = chkOvrEffect12.Checked
            Case "chkOvrEffect13"
                spnOvrEffect13.Enabled = chkOvrEffect13.Checked
            Case "chkOvrEffect14"
                spnOvrEffect14.Enabled = chkOvrEffect14.Checked
            Case "chkOvrPedal0"
                spnOvrPedal0.Enabled = chkOvrPedal0.Checked
            Case "chkOvrPedal1"
                spnOvrPedal1.Enabled = chkOvrPedal1.Checked
            Case "chkOvrPedal2"
                spnOvrPedal2.Enabled = chkOvrPedal2.Checked
            Case "chkOvrMIDI"
                spnOvrMIDI.Enabled = chkOvrMIDI.Checked
            Case "chkOvrPatch"
                spnOvrPatch.Enabled = chkOvrPatch.Checked
        End Select

        ' Every toggle marks the form dirty, including those made while Load decodes a record.
        bOvrDirty = True

        ' Controls whose Tag is "Pedal" re-run the pedal check after the toggle.
        If sender.tag = "Pedal" Then
            ValidatePedals()
        End If


    End Sub

    '--------------------------------------------------------
    '-                                                      -
    ' Patch Multi-select + Override description
    '-                                                      -
    '--------------------------------------------------------
    Private Sub lstPatches_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPatches.SelectedIndexChanged
        ' Save and Clear need a selection; Save also rejects an empty one itself.
        butSave.Enabled = lstPatches.SelectedItems.Count > 0
        butClear.Enabled = lstPatches.SelectedItems.Count > 0
        labCount.Text = Plural(lstPatches.SelectedItems.Count, "patch", "es") & " selected"
        ShowPatchToolTip()
        bOvrDirty = True
    End Sub

    ''' <summary>
    ''' True when any of the 19 override checkboxes is checked, MIDI and patch change included. Save
    ''' uses it to decide whether to offer keeping an override-less record, and FormClosing to
    ''' decide whether a prompt is needed.
    ''' </summary>
    Private Function FxOvrExists() As Boolean
        FxOvrExists = False
        If chkOvrEffect01.Checked Then FxOvrExists = True
        If chkOvrEffect02.Checked Then FxOvrExists = True
        If chkOvrEffect03.Checked Then FxOvrExists = True
        If chkOvrEffect04.Checked Then FxOvrExists = True
        If chkOvrEffect05.Checked Then FxOvrExists = True
        If chkOvrEffect06.Checked Then FxOvrExists = True
        If chkOvrEffect07.Checked Then FxOvrExists = True
        If chkOvrEffect08.Checked Then FxOvrExists = True
        If chkOvrEffect09.Checked Then FxOvrExists = True
        If chkOvrEffect10.Checked Then FxOvrExists = True
        If chkOvrEffect11.Checked Then FxOvrExists = True
        If chkOvrEffect12.Checked Then FxOvrExists = True
        If chkOvrEffect13.Checked Then FxOvrExists = True
        If chkOvrEffect14.Checked Then FxOvrExists = True
        If chkOvrPedal0.Checked Then FxOvrExists = True
        If chkOvrPedal1.Checked Then FxOvrExists = True
        If chkOvrPedal2.Checked Then FxOvrExists = True
        If chkOvrMIDI.Checked Then FxOvrExists = True
        If chkOvrPatch.Checked Then FxOvrExists = True
    End Function

    Private Sub spnMidiChan_KeyDown(sender As Object, e As KeyEventArgs) Handles spnOvrMIDI.KeyDown, _
        spnOvrEffect14.KeyDown, spnOvrEffect13.KeyDown, spnOvrEffect12.KeyDown, spnOvrEffect11.KeyDown, _
        spnOvrEffect10.KeyDown, spnOvrEffect09.KeyDown, spnOvrEffect08.KeyDown, _
        spnOvrEffect07.KeyDown, spnOvrEffect06.KeyDown, spnOvrEffect05.KeyDown, spnOvrEffect04.KeyDown, _
        spnOvrEffect03.KeyDown, spnOvrEffect02.KeyDown, spnOvrEffect01.KeyDown, _
        spnOvrPedal1.KeyDown, spnOvrPedal0.KeyDown, spnOvrPedal2.KeyDown, spnOvrPatch.KeyDown
        ' Enter is marked suppressed, so its key press is not passed on from the spinner.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub spnMidiChan_KeyUp(sender As Object, e As KeyEventArgs) Handles spnOvrMIDI.KeyUp, _
        spnOvrEffect14.KeyUp, spnOvrEffect13.KeyUp, spnOvrEffect12.KeyUp, spnOvrEffect11.KeyUp, _
        spnOvrEffect10.KeyUp, spnOvrEffect09.KeyUp, spnOvrEffect08.KeyUp, _
        spnOvrEffect07.KeyUp, spnOvrEffect06.KeyUp, spnOvrEffect05.KeyUp, spnOvrEffect04.KeyUp, _
        spnOvrEffect03.KeyUp, spnOvrEffect02.KeyUp, spnOvrEffect01.KeyUp, _
        spnOvrPedal1.KeyUp, spnOvrPedal0.KeyUp, spnOvrPedal2.KeyUp, spnOvrPatch.KeyUp
        If IsNumeric(e.KeyValue) Then sender.Focus()
    End Sub

    Private Sub butMulti_Click(sender As Object, e As EventArgs) Handles butMulti.Click
        ' Shown modally with this form as owner; resetting the default instance afterwards gives
        ' the next click a fresh form.
        frmOvrMultiPatch.ShowDialog(Me)
        frmOvrMultiPatch = Nothing
    End Sub

    Private Sub butClear_Click(sender As Object, e As EventArgs) Handles butClear.Click
        ' Clearing raises SelectedIndexChanged, which disables Save and Clear and updates the
        ' count and tooltip.
        lstPatches.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Builds the tooltip from the selected item texts in list order, breaking the line after every
    ''' fifth, e.g. seven selections give "a, b, c, d, e," followed by "f, g" on the next line.
    ''' </summary>
    Private Sub ShowPatchToolTip()
        Dim i, iCount As Integer, sList As String
        sList = ""
        For i = 0 To lstPatches.Items.Count - 1
            If lstPatches.SelectedIndices.Contains(i) Then
                If sList <> "" Then
                    ' iCount is the number of names already appended, so a break comes before the
                    ' 6th, 11th and so on.
                    If iCount Mod 5 = 0 Then
                        sList &= "," & vbLf
                    Else
                        sList &= ", "
                    End If
                End If
                sList &= lstPatches.Items(i)
                iCount += 1
            End If
        Next
        ToolTip1.SetToolTip(lstPatches, sList)
    End Sub

    Private Sub txtDesc_TextChanged(sender As Object, e As EventArgs) Handles txtDesc.TextChanged
        ' Trimmed text is stored only after Load has finished, so the initial assignment is not
        ' written back.
        If bLoaded Then EditDesc = Trim(txtDesc.Text)
    End Sub

    Private Sub spnAny_ValueChanged(sender As Object, e As EventArgs) _
        Handles spnOvrPedal2.ValueChanged, spnOvrPedal1.ValueChanged, spnOvrPedal0.ValueChanged,
        spnOvrPatch.ValueChanged, spnOvrMIDI.ValueChanged, spnOvrEffect14.ValueChanged,
        spnOvrEffect13.ValueChanged, spnOvrEffect12.ValueChanged, spnOvrEffect11.ValueChanged,
        spnOvrEffect10.ValueChanged, spnOvrEffect09.ValueChanged, spnOvrEffect08.ValueChanged,
        spnOvrEffect07.ValueChanged, spnOvrEffect06.ValueChanged, spnOvrEffect05.ValueChanged,
        spnOvrEffect04.ValueChanged, spnOvrEffect02.ValueChanged, spnOvrEffect01.ValueChanged,
        spnOvrEffect03.ValueChanged

        If sender.Tag = "Pedal" Then
            ValidatePedals()
        End If

        bOvrDirty = True

    End Sub

    ''' <summary>
    ''' For each checked pedal override, PedalIsBS2 of that pedal's fixed Data byte (&amp;H73,
    ''' &amp;H78 or &amp;H7D, five apart) must match PedalIsBS2 of the entry its spinner selects,
    ''' Data(&amp;H403 + (value - 1) * 5); e.g. value 3 reads &amp;H40D. A mismatch paints the
    ''' spinner white on red, and unchecked pedals get the window colours back.
    ''' </summary>
    Private Sub ValidatePedals()
        Dim bIsInvalid As Boolean = False
        If chkOvrPedal0.Checked Then
            If PedalIsBS2(Data(&H73)) <> PedalIsBS2(Data(&H403 + (spnOvrPedal0.Value - 1) * 5)) Then
                spnOvrPedal0.BackColor = Color.Red
                spnOvrPedal0.ForeColor = Color.White
                bIsInvalid = True
            Else
                spnOvrPedal0.BackColor = Color.FromKnownColor(KnownColor.Window)
                spnOvrPedal0.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            End If
        Else
            spnOvrPedal0.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnOvrPedal0.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        If chkOvrPedal1.Checked Then
            If PedalIsBS2(Data(&H78)) <> PedalIsBS2(Data(&H403 + (spnOvrPedal1.Value - 1) * 5)) Then
                spnOvrPedal1.BackColor = Color.Red
                spnOvrPedal1.ForeColor = Color.White
                bIsInvalid = True
            Else
                spnOvrPedal1.BackColor = Color.FromKnownColor(KnownColor.Window)
                spnOvrPedal1.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            End If
        Else
            spnOvrPedal1.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnOvrPedal1.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        ' Pedal 2 is tested only while its checkbox is visible, which happens only with the
        ' onboard pedal.
        If chkOvrPedal2.Checked And chkOvrPedal2.Visible Then
            If PedalIsBS2(Data(&H7D)) <> PedalIsBS2(Data(&H403 + (spnOvrPedal2.Value - 1) * 5)) Then
                spnOvrPedal2.BackColor = Color.Red
                spnOvrPedal2.ForeColor = Color.White
                bIsInvalid = True
            Else
                spnOvrPedal2.BackColor = Color.FromKnownColor(KnownColor.Window)
                spnOvrPedal2.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
            End If
        Else
            spnOvrPedal2.BackColor = Color.FromKnownColor(KnownColor.Window)
            spnOvrPedal2.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
        ' The warning stays visible while any of the three pedals mismatches.
        labPedalWarning.Visible = bIsInvalid
    End Sub

End Class
