' Copies the settings held in the Data byte array into the form's controls, and provides the
' guarded writers that put control edits back into Data. ShowSettings rewinds the selector scroll
' bars, sets list defaults and the mode, then calls each Display routine in turn. Each Display
' routine reads the part of Data picked by its scroll bar and fills controls, sometimes through a
' helper such as ShowPcSettings, ShowEffectRelays or ShowPedals. The shared flag bSetData is
' cleared while controls are filled, and SetData, SetDataBit and SetDataMask return early while it
' is False, so change events raised during display do not write back. RunEmulator hides this form
' while the emulator dialog is open.
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Unlike the Display routines, this does not restore the old bSetData but leaves it True at
    ''' the end, so any later control edit reaches Data even if the flag was False on entry.
    ''' </summary>
    Private Sub ShowSettings()

        ' Show the current state of all settings
        bSetData = False

        ' Zero values at these two addresses are raised to 1 before display; these are direct
        ' writes to Data, so they bypass SetData and do not set the dirty state.
        If Data(dUpDown1Step) = 0 Then Data(dUpDown1Step) = 1
        If Data(544) = 0 Then Data(544) = 1

        ' Zeroing these selectors makes each Display routine below show its first item; scrMIDI
        ' and scrPatchChange are not reset here, so DisplayMIDI and DisplayPatchChange show
        ' whatever is currently selected.
        scrPatchNum.Value = 0
        scrEffect.Value = 0
        scrPedal.Value = 0
        scrUpDown.Value = 0
        scrLibrary.Value = 0
        scrOverride.Value = 0

        ' Bit 0 of the flags byte picks the mode index, 1 when set and 0 when clear. SetMode is
        ' called directly only when the index already matches, since assigning an unchanged
        ' SelectedIndex raises no SelectedIndexChanged event.
        If Data(cMfcFlags) And 1 Then
           If cmbMode.SelectedIndex = 1 Then
               SetMode(True)
           Else
               cmbMode.SelectedIndex = 1
           End If
        Else
            If cmbMode.SelectedIndex = 0 Then
                SetMode(False)
            Else
                cmbMode.SelectedIndex = 0
            End If
        End If

        labDescLib.Text = "Library Book"
        labDescOvr.Text = ""

        ' These list defaults are only starting points; several are overwritten from Data by
        ' DisplayPatchBank, DisplayMIDI and DisplayEffect below, some of them only for certain
        ' stored values.
        cmbPatchDisplay.SelectedIndex = 0

        lstTapCount.SelectedIndex = 2

        lstFxFswType.SelectedIndex = 0

        ' Index 0 stays selected when the stored model bits are not a valid list index, because
        ' DisplayMIDI only overwrites it for in-range values.
        lstAxeFxModel.SelectedIndex = 0

        ' Bank index 14 and patch index 8 match the defaults DisplayPatchBank falls back to when
        ' the stored ranges are invalid.
        lstBankMax.SelectedIndex = 14
        lstBankMin.SelectedIndex = 0

        lstPatchMax.SelectedIndex = 8
        lstPatchMin.SelectedIndex = 0

        lstAFX3Block.SelectedIndex = 0

        DisplayFsw()
        SetFswMenus()

        ' DisplayMIDI must run before DisplayEffect, because AFX3BlockVisible, called from
        ' DisplayEffect, reads the model index that DisplayMIDI selects. The mode is set above,
        ' before DisplayPedals and DisplayPatchBank, because ShowPedals and GetPatchType both test
        ' cmbMode.SelectedIndex.
        DisplayMIDI()

        DisplayPatchBank()

        DisplayEffect()

        DisplayPedals()

        DisplayUpDown()

        DisplayPatchChange()

        ShowOverride()

        ShowLibMessage()

        GetFreeBytes(True)

        bSetData = True

    End Sub

    ''' <summary>
    ''' Shows the MIDI setting picked by scrMIDI as a three-byte record: channel byte, type byte,
    ''' value byte. Position 0 reads Data(2) to Data(4), and position n reads from 851+(n-1)*3. The
    ''' channel is the low nibble plus one, so a stored 0x0F shows as channel 16.
    ''' </summary>
    Private Sub DisplayMIDI()

        ' Display the MIDI info

        Dim i As Integer
        Dim bOldSetData As Boolean

        i = scrMIDI.Value
        ' bSetData is saved and restored rather than set True, so a call from ShowSettings leaves
        ' it False until ShowSettings finishes.
        bOldSetData = bSetData
        bSetData = False

        If i = 0 Then

            ' General MIDI settings
            spnMidiChan.Value = (Data(2) And &HF) + 1
            ' The type byte chooses the radio button. 129 selects the library option and 131
            ' selects the CC option, which takes its value from the third byte. Any other value
            ' selects the PC option; there, a byte of 0x80 or more clears the MSB or LSB check box
            ' and leaves its spin box unchanged.
            If Data(3) = 129 Then
                optMidiLib.Checked = True
            ElseIf Data(3) = 131 Then
                optMidiCC.Checked = True
                spnMidiLSB.Value = Data(4)
            Else
                optMidiPC.Checked = True
                chkMidiMSB.Checked = Data(3) < &H80 ' Is it a valid PC?
                If chkMidiMSB.Checked Then
                    spnMidiMSB.Value = Data(3)
                End If
                chkMidiLSB.Checked = Data(4) < &H80 ' Is it a valid bank?
                If chkMidiLSB.Checked Then spnMidiLSB.Value = Data(4)
            End If
            
        Else

            ' Get the settings for the selected input/output
            i = i - 1
            ' Example: scrMIDI at 2 gives i = 1, so the record read is Data(854), Data(855),
            ' Data(856).
            spnMidiChan.Value = (Data(851 + i * 3) And &HF) + 1
            If Data(852 + i * 3) = 129 Then
                optMidiLib.Checked = True
            ElseIf Data(852 + i * 3) = 131 Then
                optMidiCC.Checked = True
                spnMidiLSB.Value = Data(853 + i * 3)
            Else
                optMidiPC.Checked = True
                chkMidiMSB.Checked = Data(852 + i * 3) < &H80 ' Is it a valid PC?
                If chkMidiMSB.Checked Then
                    spnMidiMSB.Value = Data(852 + i * 3)
                End If
                chkMidiLSB.Checked = Data(853 + i * 3) < &H80 ' Is it a valid bank?
                If chkMidiLSB.Checked Then spnMidiLSB.Value = Data(853 + i * 3)
            End If

        End If

        ' The low three bits are a model index from 0 to 7. A value beyond the list's item count
        ' is skipped, leaving the previous selection.
        If (Data(dAxeFx) And &H7) < lstAxeFxModel.Items.Count Then lstAxeFxModel.SelectedIndex = Data(dAxeFx) And &H7

        ' Each And gives a nonzero Integer when its bit is set, and that converts to True; for
        ' example a byte of 0x88 checks the tuner and blocks boxes only.
        chkAxeFxTuner.Checked = (Data(dAxeFx) And &H80)
        chkAxeFxTempoBT.Checked = (Data(dAxeFx) And &H40)
        chkAxeFxTempoTap.Checked = (Data(dAxeFx) And &H20)
        chkAxeFxBlocks.Checked = (Data(dAxeFx) And &H8)
        chkAxeFxPatchName.Checked = (Data(dAxeFx) And &H10)
        ' This option comes from bit 0x40 of the flags byte, not from the Axe-Fx byte used above.
        chkAxeFxSceneName.Checked = (Data(cMfcFlags) And &H40)

        bSetData = bOldSetData

    End Sub

    ''' <summary>
    ''' Shows the patch picked by scrPatchNum and the bank page holding it. Patches are grouped ten
    ''' to a page, so patch 37 falls on page 3, and the bank name is fetched for page 3.
    ''' </summary>
    Private Sub DisplayPatchBank()

        ' Display the selected patch bank settings
        Dim intPage As Integer
        Dim intPatch As Integer
        Dim bOldSetData As Boolean

        ' Set the patch
        intPatch = scrPatchNum.Value
        ' Set the page
        intPage = intPatch \ 10
        bOldSetData = bSetData
        bSetData = False

        ' Set the LED display
        cmbPatchDisplay.SelectedIndex = Data(2) >> 6
        ' Data(2) is shared: its top two bits pick the LED display index (0 to 3), bit 0x10
        ' selects 1-based numbering, and DisplayMIDI reads its low nibble as the channel.
        chkPatchBase1.Checked = (Data(2) And &H10) <> 0

        ' Set pin 8/9 MIDI PC reset behavior
        chkAllowPcReset.Checked = ((Data(cMfcFlags) And &H20) = 0)

        ' Set the bank name
        txtBankName.Text = RTrim(GetName(567, 9, intPage))

        ' The flags byte also holds the peek options below at bits 0x04, 0x80 and 0x08. Bit 0x20,
        ' read just above, is inverted, so a clear bit checks chkAllowPcReset.
        chkBankProgChange.Checked = (Data(cMfcFlags) And &H2) <> 0

        ' Default patch function
        chkPatchF1.Checked = (Data(dEffectsInit + intPatch) And &H1) <> 0
        chkPatchF2.Checked = (Data(dEffectsInit + intPatch) And &H2) <> 0
        chkPatchF3.Checked = (Data(dEffectsInit + intPatch) And &H4) <> 0
        chkPatchF4.Checked = (Data(dEffectsInit + intPatch) And &H8) <> 0
        chkPatchF5.Checked = (Data(dEffectsInit + intPatch) And &H10) <> 0
        chkPatchF6.Checked = (Data(dEffectsInit + intPatch) And &H20) <> 0
        chkPatchF7.Checked = (Data(dEffectsInit + intPatch) And &H40) <> 0
        chkPatchF8.Checked = (Data(dEffectsInit + intPatch) And &H80) <> 0
        ' F9 is bit 7 of the patch's program byte, not of the init byte, so it shares that byte
        ' with the 7-bit number shown in spnMidiPC below.
        chkPatchF9.Checked = (Data(dProgram + intPatch) And &H80) <> 0

        ' Set the patch peek function
        chkBacktrackFx.Checked = (Data(cMfcFlags) And &H4) <> 0
        chkBacktrackPedals.Checked = (Data(cMfcFlags) And &H80) <> 0
        chkBacktrackBank.Checked = (Data(cMfcFlags) And &H8) <> 0

        ' Set the bank range
        If (Data(dBankRange) >> 4) <= (Data(dBankRange) And &HF) Then

            ' Set to the default range
            lstBankMin.SelectedIndex = 0
            ' The bank range byte packs max+1 in the high nibble and min in the low nibble. When
            ' max+1 is not above min, the default 0 to 14 is shown and 0xF0 (high 15, low 0) is
            ' written straight into Data, without SetData and without setting the dirty state.
            lstBankMax.SelectedIndex = 14

            Data(dBankRange) = &HF0

        Else

            ' Display the range
            lstBankMin.SelectedIndex = Data(dBankRange) And &HF
            ' Example: 0x93 shows min index 3 and max index 9-1 = 8.
            lstBankMax.SelectedIndex = (Data(dBankRange) >> 4) - 1

        End If

        ' Set the patch range
        If ((Data(cPatchRange) >> 4) <= (Data(cPatchRange) And &HF)) Or ((Data(cPatchRange) >> 4) > 9) Or ((Data(cPatchRange) And &HF) > 8) Then

            ' Set to an impossible patch (0 to 0)
            chkPatchRange.Checked = False
            ' Uses the same nibble layout, but it is also invalid when the high nibble exceeds 9
            ' or the low nibble exceeds 8. An invalid byte clears the range check box and shows 0
            ' to 8.
            lstPatchMin.SelectedIndex = 0
            lstPatchMax.SelectedIndex = 8

            ' Writing 0 keeps the byte invalid (high 0 is not above low 0), so it reads back
            ' unchecked on the next display.
            Data(cPatchRange) = 0

        Else

            ' Display the range
            chkPatchRange.Checked = True
            ' Example: 0x52 checks the box and shows min index 2 and max index 4.
            lstPatchMin.SelectedIndex = Data(cPatchRange) And &HF
            lstPatchMax.SelectedIndex = (Data(cPatchRange) >> 4) - 1

        End If

        ' Set up the MIDI PC range
        SetMidiPcRange(False)

        ' GetPatchType picks the label and offset. Library patches show the stored 7-bit number
        ' plus 1. CC patches show it unchanged, with the CC number taken from Actual(4) as left by
        ' GetPatchType's call to GetPatchOverrides. PC patches add 1 only when 1-based numbering
        ' is checked. SetMidiPcRange has just set matching limits, so each value lies inside them.
        Select Case GetPatchType(scrPatchNum.Value)

            Case 129

                labPatchPC.Text = "Library Book Number:"

                spnMidiPC.Value = (Data(dProgram + intPatch) And &H7F) + (1)

            Case 131

                labPatchPC.Text = "CC:" & Actual(4).ToString & " Value:"

                spnMidiPC.Value = Data(dProgram + intPatch) And &H7F

            Case Else

                labPatchPC.Text = "MIDI Program Number:"

                spnMidiPC.Value = (Data(dProgram + intPatch) And &H7F) + IIf(chkPatchBase1.Checked, 1, 0)

        End Select

        bSetData = bOldSetData

    End Sub

    Private Sub SetMidiPcRange(bReload As Boolean)

        ' Set the MIDI PC number range for the shown patch's type, and show its number again if asked
        Dim intBase As Integer
        Dim bOldSetData As Boolean = bSetData

        ' The base is 1 for library patches, 0 for CC patches, and follows chkPatchBase1
        ' otherwise. The spin box always spans exactly 128 values, base to base+127.
        Select Case GetPatchType(scrPatchNum.Value)
            Case 129 : intBase = 1
            Case 131 : intBase = 0
            Case Else : intBase = IIf(chkPatchBase1.Checked, 1, 0)
        End Select

        bSetData = False
        ' Changing Maximum and Minimum can make NumericUpDown pull Value into the new range and
        ' raise ValueChanged; because bSetData is False here, that change is not written to Data.
        spnMidiPC.Maximum = intBase + 127
        spnMidiPC.Minimum = intBase
        ' Example: a library patch with stored program byte 9 shows 10 when bReload is True.
        If bReload Then spnMidiPC.Value = (Data(dProgram + scrPatchNum.Value) And &H7F) + intBase
        bSetData = bOldSetData

    End Sub

    ''' <summary>
    ''' Position 0 of scrPatchChange shows the two-byte command at Data(5). Position n shows the
    ''' pair at 872+(n-1)*2, so n = 3 reads Data(876) and Data(877).
    ''' </summary>
    Private Sub DisplayPatchChange()

        ' Display the patch changes
        Dim bytPc As Byte
        Dim bOldSetData As Boolean

        bytPc = scrPatchChange.Value
        bOldSetData = bSetData
        bSetData = False

        If bytPc = 0 Then
            ShowPcSettings(5)
        Else
            ShowPcSettings(872 + (bytPc - 1) * 2)
        End If

        ' Only the low three bits of this byte pick the page; DisplayUpDown reads bits 4 to 7 of
        ' the same byte for the steppers.
        lstPcGotoPage.SelectedIndex = Data(cPatchSettings) And &H7

        spnWaitAfterPC.Value = Data(dPcPause)

        bSetData = bOldSetData

    End Sub

    ''' <summary>
    ''' Shows the stepper picked by scrUpDown from the four bytes at GetUpDownBaseAddress. Byte 0 is
    ''' the CC number or a type code, bytes 1 and 2 are the down and up limits, and byte 3 is the
    ''' start value. The step is read from a separate table indexed from dUpDown1Step.
    ''' </summary>
    Private Sub DisplayUpDown()

        ' Display the selected Up/Down / Stepper
        Dim intAddr As Integer
        Dim bOldSetData As Boolean

        intAddr = GetUpDownBaseAddress()

        bOldSetData = bSetData
        bSetData = False

        labUpDownNumber.Text = "Stepper " & (scrUpDown.Value + 1).ToString

        ' Byte 0 below 0x80 checks the CC box, 129 checks the library box, and 128 checks the
        ' relay box. These tests exclude each other, and a value matching none, such as 130,
        ' leaves all three clear.
        chkCcUpDown.Checked = Data(intAddr) < &H80
        If chkCcUpDown.Checked Then spnUpDownCcNum.Value = Data(intAddr)

        chkLibraryUpDown.Checked = Data(intAddr) = 129
        chkRelayUpDown.Checked = Data(intAddr) = 128

        ' Limits and start are loaded only when they fit the spin box's current range, because
        ' assigning an out-of-range Value to a NumericUpDown throws; otherwise the previous value
        ' stays.
        If Data(intAddr + 1) >= spnDownLimit.Minimum And Data(intAddr + 1) <= spnDownLimit.Maximum Then
            spnDownLimit.Value = Data(intAddr + 1)
        End If
        If Data(intAddr + 2) >= spnUpLimit.Minimum And Data(intAddr + 2) <= spnUpLimit.Maximum Then
            spnUpLimit.Value = Data(intAddr + 2)
        End If

        ' The start value is checked only after SetUpDownStartRange(True) has run, so the check
        ' uses whatever limits that call leaves on spnUpDownStart.
        SetUpDownStartRange(True)
        spnUpDownStep.Value = Data(dUpDown1Step + scrUpDown.Value)

        If Data(intAddr + 3) >= spnUpDownStart.Minimum And Data(intAddr + 3) <= spnUpDownStart.Maximum Then
            spnUpDownStart.Value = Data(intAddr + 3)
        End If
        ' Stepper 0 uses bits 4 (send start) and 6 (loop), and stepper 1 uses bits 5 and 7. And 7
        ' keeps the shift count below 8.
        chkUpDownStartSend.Checked = ((Data(cPatchSettings) >> ((4 + scrUpDown.Value) And 7)) And 1)
        chkUpDownLoop.Checked = ((Data(cPatchSettings) >> ((6 + scrUpDown.Value) And 7)) And 1)

        bSetData = bOldSetData

    End Sub

    ''' <summary>
    ''' Reads a type byte at ind and a value byte after it. It never touches bSetData, so it relies
    ''' on its caller, DisplayPatchChange, having cleared it.
    ''' </summary>
    Private Sub ShowPcSettings(ind As Integer)

        ' Display the selected PC command
        Dim bytPC As Byte
        Dim bytVal As Byte

        bytPC = Data(ind)
        bytVal = Data(ind + 1)

        ' Types 1 to 127 are CC numbers; the value is shown when it is 0x7F or less, and 0
        ' otherwise. 0x81 is a library entry, loaded only when the value is 1 to 250 (0xFA). 0x80
        ' shows the relay group. Type 0 matches none of these, so every box stays clear.
        chkPcCcNum.Checked = (bytPC > 0) And (bytPC <= &H7F)

        If chkPcCcNum.Checked Then

            spnPcCcNum.Value = bytPC
            spnPcCcVal.Value = IIf(bytVal <= &H7F, bytVal, 0)

        End If

        chkPcLib.Checked = bytPC = &H81

        If chkPcLib.Checked Then
            If bytVal > 0 And bytVal <= &HFA Then
                spnPcLib.Value = bytVal
            End If
        End If

        chkPcRelays.Checked = (bytPC = &H80)
        grpPcRelays.Visible = chkPcRelays.Checked

        If chkPcRelays.Checked Then

            ' Each relay uses two bits: bit 4+k is tested first, then bit k. The result is index 0
            ' when the high bit is clear, 1 when only the high bit is set, and 2 when both are
            ' set. Example: 0x31 gives relay 1 index 2, relay 2 index 1, and relays 3 and 4 index
            ' 0.
            If (bytVal And &H10) = 0 Then
                lstPcRelay1.SelectedIndex = 0
            ElseIf (bytVal And &H1) = 0 Then
                lstPcRelay1.SelectedIndex = 1
            Else
                lstPcRelay1.SelectedIndex = 2
            End If

            If (bytVal And &H20) = 0 Then
                lstPcRelay2.SelectedIndex = 0
            ElseIf (bytVal And &H2) = 0 Then
                lstPcRelay2.SelectedIndex = 1
            Else
                lstPcRelay2.SelectedIndex = 2
            End If

            If (bytVal And &H40) = 0 Then
                lstPcRelay3.SelectedIndex = 0
            ElseIf (bytVal And &H4) = 0 Then
                lstPcRelay3.SelectedIndex = 1
            Else
                lstPcRelay3.SelectedIndex = 2
            End If

            If (bytVal And &H80) = 0 Then
                lstPcRelay4.SelectedIndex = 0
            ElseIf (bytVal And &H8) = 0 Then
                lstPcRelay4.SelectedIndex = 1
            Else
                lstPcRelay4.SelectedIndex = 2
            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps the scrEffect position to a seven-byte block and shows it. Positions below
    ''' intPedal2Addr use the block at 7+7n, and later positions use the override table from 922.
    ''' Example with the onboard pedal: position 15 reads from 922+(15-14)*7 = 929.
    ''' </summary>
    Private Sub DisplayEffect()

        ' Display the selected effect
        Dim intAddr As Integer          ' Address of the first byte in the block
        Dim bytXY As Byte               ' XY byte
        Dim bytEff As Byte              ' Value of the selected effect
        Dim intPedal2Addr As Integer    ' 14 or 13, depending on the onboard pedal
        Dim bOldSetData As Boolean

        bytEff = scrEffect.Value

        ' Check for the onboard pedal
        intPedal2Addr = IIf(HAS_ONBOARD_PEDAL, 14, 13)

        bOldSetData = bSetData
        bSetData = False

        ' Swap the order of the tap effects and tap tempo
        If bytEff = 9 Then
            ' After the swap, scroll position 9 reads the block at 77 (shown as Tap Tempo), and
            ' position 10 reads the block at 70 (shown as Tap Effects).
            bytEff = 10
        ElseIf bytEff = 10 Then
            bytEff = 9
        End If

        ' Find the block
        If bytEff < intPedal2Addr Then

            ' Either a normal effect, tap, PH onboard, or PH pedal 1
            intAddr = 7 + (bytEff * 7)

        Else

            ' An override
            intAddr = 922 + ((bytEff - (intPedal2Addr)) * 7)

        End If

        ' Get the last byte (XY)
        bytXY = Data(intAddr + 6)

        ' This option comes from the flags byte, so it is the same for every effect.
        chkToggleMomentary.Checked = Data(cMfcFlags) And &H10

        Select Case bytEff

            Case 0 To 8 ' Standard effects

                labEffect.Text = "Effect " & (1 + bytEff).ToString
                lstTapCount.Visible = False
                labTapCount.Visible = False
                labTapInfo.Visible = False

                txtEffectName.Text = RTrim(GetName(711, 5, bytEff))
                txtEffectName.Visible = True
                labEffectName.Visible = True

                lstFxAbbrev.Text = GetFxAbbrev(bytEff)
                lstFxAbbrev.Visible = True
                labFxAbbrev.Visible = True

                ' The XY byte (block byte 6) packs: bits 0 to 2 the group, bit 3 send-after-PC,
                ' bits 4 and 5 the footswitch type, bits 6 and 7 the pedal XY. Example: 0x9B gives
                ' group 3, send on, type 1, pedal 2.
                lstFxFswType.SelectedIndex = (bytXY And &H30) >> 4
                lstFxFswType.Visible = True
                labFswType.Visible = True

                lstMeGroup.SelectedIndex = bytXY And &H7
                lstMeGroup.Visible = True
                labMeGroup.Visible = True

                lstPedalXY.SelectedIndex = (bytXY And &HC0) >> 6
                lstPedalXY.Visible = True
                labPedalXY.Visible = True

                chkEffectSendAfterPC.Text = "Always send initial effect state with patch change"
                chkEffectSendAfterPC.Checked = bytXY And &H8
                chkEffectSendAfterPC.Visible = True

                labHeelInfo.Visible = False

                AFX3BlockVisible()

            Case 9 ' Tap effects

                labEffect.Text = "Tap Effects"

                ' Data(83) is byte 6 of the block at 77, which Case 10 uses, so the tap count is
                ' kept in that block's last byte and not in this block's.
                lstTapCount.SelectedIndex = Data(83) And &H3
                lstTapCount.Visible = True
                labTapCount.Visible = True
                labTapInfo.Visible = False

                txtEffectName.Text = RTrim(GetName(711, 5, bytEff))
                txtEffectName.Visible = True
                labEffectName.Visible = True

                lstFxAbbrev.Text = GetFxAbbrev(bytEff)
                lstFxAbbrev.Visible = True
                labFxAbbrev.Visible = True

                lstFxFswType.Visible = False
                labFswType.Visible = False

                lstMeGroup.SelectedIndex = bytXY And &H7
                lstMeGroup.Visible = True
                labMeGroup.Visible = True

                lstPedalXY.SelectedIndex = (bytXY And &HC0) >> 6
                lstPedalXY.Visible = True
                labPedalXY.Visible = True

                chkEffectSendAfterPC.Text = "Always send OFF effect state with patch change"
                chkEffectSendAfterPC.Checked = bytXY And &H8
                chkEffectSendAfterPC.Visible = True

                labHeelInfo.Visible = False


                AFX3BlockVisible()

            Case 10 ' Tap tempo

                labEffect.Text = "Tap Tempo"

                lstTapCount.Visible = False
                labTapCount.Visible = False
                labTapInfo.Visible = True

                txtEffectName.Visible = False
                labEffectName.Visible = False

                lstFxAbbrev.Visible = False
                labFxAbbrev.Visible = False

                lstFxFswType.Visible = False
                labFswType.Visible = False

                lstMeGroup.Visible = False
                labMeGroup.Visible = False

                lstPedalXY.Visible = False
                labPedalXY.Visible = False

                chkEffectSendAfterPC.Visible = False

                labHeelInfo.Visible = False

                AFX3BlockVisible()

            Case Else ' PH pedal stuff or overrides

                lstTapCount.Visible = False
                labTapCount.Visible = False
                labTapInfo.Visible = False

                If bytEff < intPedal2Addr Then

                    Select Case bytEff
                        Case 11
                            ' Heel positions sit between tap tempo and the first override; their
                            ' labels shift by one depending on HAS_ONBOARD_PEDAL, and position 13
                            ' occurs here only with the onboard pedal.
                            labEffect.Text = IIf(HAS_ONBOARD_PEDAL, "Onboard Pedal Heel Effects", "Pedal 1 Heel Effects")
                        Case 12
                            labEffect.Text = IIf(HAS_ONBOARD_PEDAL, "Pedal 1 Heel Effects", "Pedal 2 Heel Effects")
                        Case 13
                            labEffect.Text = "Pedal 2 Heel Effects"
                    End Select

                    txtEffectName.Visible = False
                    labEffectName.Visible = False
                    lstFxAbbrev.Visible = False
                    labFxAbbrev.Visible = False
                    lstFxFswType.Visible = False
                    labFswType.Visible = False
                    labMeGroup.Visible = False
                    lstMeGroup.Visible = False
                    labPedalXY.Visible = False
                    lstPedalXY.Visible = False
                    chkEffectSendAfterPC.Visible = False
                    labHeelInfo.Visible = True

                    AFX3BlockVisible()

                Else

                    labEffect.Text = "Override " & (bytEff - intPedal2Addr + 1).ToString
                    ' Override names continue after the ten names used by positions 0 to 9, so
                    ' Override 1 uses name index 10.
                    txtEffectName.Text = RTrim(GetName(711, 5, bytEff - intPedal2Addr + 10))
                    txtEffectName.Visible = True
                    labEffectName.Visible = True
                    lstFxAbbrev.Text = GetFxAbbrev(bytEff - intPedal2Addr + 10)
                    lstFxAbbrev.Visible = True
                    labFxAbbrev.Visible = True
                    lstFxFswType.SelectedIndex = (bytXY And &H30) >> 4
                    lstFxFswType.Visible = True
                    labFswType.Visible = True
                    lstMeGroup.SelectedIndex = bytXY And &H7
                    lstMeGroup.Visible = True
                    labMeGroup.Visible = True
                    lstPedalXY.SelectedIndex = (bytXY And &HC0) >> 6
                    lstPedalXY.Visible = True
                    labPedalXY.Visible = True
                    chkEffectSendAfterPC.Checked = bytXY And &H8
                    chkEffectSendAfterPC.Visible = True
                    labHeelInfo.Visible = False

                    AFX3BlockVisible()

                End If

        End Select

        ' CC A
        chkEffectCCaNum.Checked = Data(intAddr) < &H80
        ' Byte 0 below 0x80 is CC A's number, with off and on values in bytes 1 and 2. A value of
        ' 129 instead makes those two bytes library numbers from 1 to 250. Both cases set the same
        ' off/on check boxes, and only one can apply, since byte 0 holds a single value.
        If chkEffectCCaNum.Checked Then

            spnEffectCCaNum.Value = Data(intAddr)

            chkEffectCCaOff.Checked = Data(intAddr + 1) < &H80
            If chkEffectCCaOff.Checked Then
                spnEffectCCaOff.Value = Data(intAddr + 1)
            End If

            chkEffectCCaOn.Checked = Data(intAddr + 2) < &H80
            If chkEffectCCaOn.Checked Then
                spnEffectCCaOn.Value = Data(intAddr + 2)
            End If

        End If

        ' Library A
        chkEffectLibraryA.Checked = Data(intAddr) = 129
        If chkEffectLibraryA.Checked Then

            chkEffectCCaOff.Checked = Data(intAddr + 1) > &H0 And Data(intAddr + 1) <= &HFA
            If chkEffectCCaOff.Checked Then
                spnEffectLibOffA.Value = Data(intAddr + 1)
            End If

            chkEffectCCaOn.Checked = Data(intAddr + 2) > &H0 And Data(intAddr + 2) <= &HFA
            If chkEffectCCaOn.Checked Then
                spnEffectLibOnA.Value = Data(intAddr + 2)
            End If

        End If

        ' CC B
        chkEffectCCbNum.Checked = Data(intAddr + 3) < &H80
        ' Bytes 3 to 5 follow the same layout for B. Byte 3 also accepts 130 (Axe-Fx block) and
        ' 128 (relays), which reuse bytes 4 and 5.
        If chkEffectCCbNum.Checked Then

            spnEffectCCbNum.Value = Data(intAddr + 3)

            chkEffectCCbOff.Checked = Data(intAddr + 4) < &H80
            If chkEffectCCbOff.Checked Then
                spnEffectCCbOff.Value = Data(intAddr + 4)
            End If

            chkEffectCCbOn.Checked = Data(intAddr + 5) < &H80
            If chkEffectCCbOn.Checked Then
                spnEffectCCbOn.Value = Data(intAddr + 5)
            End If

        End If

        ' Library B
        chkEffectLibraryB.Checked = Data(intAddr + 3) = 129
        If chkEffectLibraryB.Checked Then

            chkEffectCCbOff.Checked = Data(intAddr + 4) > &H0 And Data(intAddr + 4) <= &HFA
            If chkEffectCCbOff.Checked Then
                spnEffectLibOffB.Value = Data(intAddr + 4)
            End If

            chkEffectCCbOn.Checked = Data(intAddr + 5) > &H0 And Data(intAddr + 5) <= &HFA
            If chkEffectCCbOn.Checked Then
                spnEffectLibOnB.Value = Data(intAddr + 5)
            End If

        End If

        ' AxeFx III block
        chkAFX3Block.Checked = Data(intAddr + 3) = 130
        If chkAFX3Block.Checked Then
            ' The block index is byte 4 plus 128 times byte 5; for example, bytes 5 and 1 give
            ' index 133.
            lstAFX3Block.SelectedIndex = Data(intAddr + 4) + (Data(intAddr + 5) * 128)
        End If

        ' CC B relay
        chkEffectCCbRelays.Checked = Data(intAddr + 3) = 128
        If chkEffectCCbRelays.Checked Then

            ' Display the relay settings
            ShowEffectRelays(intAddr)

        End If

        bSetData = bOldSetData

    End Sub

    Private Sub AFX3BlockVisible()

        ' Make the Block option visible if using Axe-Fx 3 on supported effects
        Dim bSetBlock As Boolean

        ' This tests the raw scroll value, not the swapped one. So scroll position 10 (tap
        ' effects) can qualify and position 9 (tap tempo) cannot, while heel positions between 10
        ' and intPedal2Addr are excluded.
        bSetBlock = lstAxeFxModel.SelectedIndex = 3 And (scrEffect.Value <= 8 Or scrEffect.Value = 10 Or scrEffect.Value >= IIf(HAS_ONBOARD_PEDAL, 14, 13))
        chkAFX3Block.Visible = bSetBlock
        lstAFX3Block.Visible = bSetBlock
        labAFX3Block.Visible = bSetBlock

        ' DisplayEffect calls this before its own assignment to chkAFX3Block.Checked, so that
        ' later assignment from Data decides the final check state.
        If Not bSetBlock Then chkAFX3Block.Checked = False

    End Sub

    ''' <summary>
    ''' Decodes block bytes 4 (off) and 5 (on) with the same two-bits-per-relay layout as
    ''' ShowPcSettings. The body runs only when chkEffectCCbRelays is checked, which DisplayEffect
    ''' sets just before calling. Example: an on byte of 0xF5 gives relays 1 to 4 the indexes 2, 1,
    ''' 2 and 1.
    ''' </summary>
    Private Sub ShowEffectRelays(ind As Integer)

        ' Display the relay bytes
        Dim bytRelays As Byte
        Dim bOldSetData As Boolean

        bOldSetData = bSetData
        bSetData = False

        If chkEffectCCbRelays.Checked Then

            ' Display the relay settings for off
            bytRelays = Data(ind + 4)

            If (bytRelays And &H10) = 0 Then
                lstFxOffRelay1.SelectedIndex = 0
            ElseIf (bytRelays And &H1) = 0 Then
                lstFxOffRelay1.SelectedIndex = 1
            Else
                lstFxOffRelay1.SelectedIndex = 2
            End If

            If (bytRelays And &H20) = 0 Then
                lstFxOffRelay2.SelectedIndex = 0
            ElseIf (bytRelays And &H2) = 0 Then
                lstFxOffRelay2.SelectedIndex = 1
            Else
                lstFxOffRelay2.SelectedIndex = 2
            End If

            If (bytRelays And &H40) = 0 Then
                lstFxOffRelay3.SelectedIndex = 0
            ElseIf (bytRelays And &H4) = 0 Then
                lstFxOffRelay3.SelectedIndex = 1
            Else
                lstFxOffRelay3.SelectedIndex = 2
            End If

            If (bytRelays And &H80) = 0 Then
                lstFxOffRelay4.SelectedIndex = 0
            ElseIf (bytRelays And &H8) = 0 Then
                lstFxOffRelay4.SelectedIndex = 1
            Else
                lstFxOffRelay4.SelectedIndex = 2
            End If

            ' Display the relay settings for on
            bytRelays = Data(ind + 5)

            If (bytRelays And &H10) = 0 Then
                lstFxOnRelay1.SelectedIndex = 0
            ElseIf (bytRelays And &H1) = 0 Then
                lstFxOnRelay1.SelectedIndex = 1
            Else
                lstFxOnRelay1.SelectedIndex = 2
            End If

            If (bytRelays And &H20) = 0 Then
                lstFxOnRelay2.SelectedIndex = 0
            ElseIf (bytRelays And &H2) = 0 Then
                lstFxOnRelay2.SelectedIndex = 1
            Else
                lstFxOnRelay2.SelectedIndex = 2
            End If

            If (bytRelays And &H40) = 0 Then
                lstFxOnRelay3.SelectedIndex = 0
            ElseIf (bytRelays And &H4) = 0 Then
                lstFxOnRelay3.SelectedIndex = 1
            Else
                lstFxOnRelay3.SelectedIndex = 2
            End If

            If (bytRelays And &H80) = 0 Then
                lstFxOnRelay4.SelectedIndex = 0
            ElseIf (bytRelays And &H8) = 0 Then
                lstFxOnRelay4.SelectedIndex = 1
            Else
                lstFxOnRelay4.SelectedIndex = 2
            End If

        End If

        bSetData = bOldSetData

    End Sub


    ''' <summary>
    ''' Positions up to 2 with the onboard pedal, or up to 1 without it, read a five-byte record at
    ''' 115+5n plus a dead-zone byte and calibration bytes. Higher positions read records from 1027;
    ''' with the onboard pedal, position 4 reads 1027+5 = 1032.
    ''' </summary>
    Private Sub DisplayPedals()

        ' Display the selected pedal
        Dim intInd As Integer
        Dim bOldSetData As Boolean


        intInd = scrPedal.Value
        bOldSetData = bSetData
        bSetData = False

        If intInd <= IIf(HAS_ONBOARD_PEDAL, 2, 1) Then

            ShowPedals(115 + (intInd * 5))

            ' The high nibble is the toe dead zone and the low nibble the heel, so 0x35 shows toe
            ' 3 and heel 5.
            spnPedalDeadToe.Value = Data(451 + intInd) >> 4
            spnPedalDeadHeel.Value = Data(451 + intInd) And &HF

            chkPedalADC.Checked = bPedalSet(intInd)

            ' Calibration is shown only for pedals marked in bPedalSet. The minimum is loaded only
            ' when below 0x80 and the maximum only when above 0x7F, so each stays in its own half
            ' of the byte range.
            If chkPedalADC.Checked Then

                If Data(ePedal0Min + intInd * 2) < &H80 Then
                    spnPedalAdcMin.Value = Data(ePedal0Min + intInd * 2)
                End If
                If Data(ePedal0Min + intInd * 2 + 1) > &H7F Then
                    spnPedalAdcMax.Value = Data(ePedal0Min + intInd * 2 + 1)
                End If

            End If

        Else

            ShowPedals(1027 + (intInd - IIf(HAS_ONBOARD_PEDAL, 3, 2)) * 5)

        End If

        bSetData = bOldSetData

    End Sub

    ''' <summary>
    ''' Byte 0 values 144 to 146 with mode index 0, or 144 to 148 in the other mode, select the BS2
    ''' option and one of its radio buttons. In mode 0, the values 147 and 148 fall through to the
    ''' controller branch. Like ShowPcSettings, this relies on its caller having cleared bSetData.
    ''' </summary>
    Private Sub ShowPedals(addr As Integer)

        ' Display the pedal information
        Dim bolBS2 As Boolean

        bolBS2 = False

        If cmbMode.SelectedIndex = 0 Then
            If (Data(addr) >= 144) And (Data(addr) <= 146) Then
                bolBS2 = True
            End If
        Else
            If (Data(addr) >= 144) And (Data(addr) <= 148) Then
                bolBS2 = True
            End If
        End If

        If bolBS2 Then

            optPedalBS2.Checked = True
            Select Case Data(addr)
                Case 144
                    optBS2Bank.Checked = True
                Case 145
                    optBS2Patch.Checked = True
                Case 146
                    optBS2Page.Checked = True
                Case 147
                    optBS2UpDown1.Checked = True
                Case 148
                    optBS2UpDown2.Checked = True
            End Select

        Else

            optPedalController.Checked = True

            chkPedCcNumX.Checked = Data(addr) < &H80
            If chkPedCcNumX.Checked Then
                spnPedCcNumX.Value = Data(addr)
            End If

            ' Reset values of 0x80 or more leave the spin box unchanged.
            If Data(addr + 1) < &H80 Then spnPedResetX.Value = Data(addr + 1)

            ' Byte 4 holds four flags per axis in the same order: bits 0 to 3 for X and bits 4 to
            ' 7 for Y. Example: 0x21 checks X reset-after-PC and Y last-CC-after-PC.
            chkPedResetAfterPcX.Checked = (Data(addr + 4) And &H1)
            chkPedLastCcAfterPcX.Checked = (Data(addr + 4) And &H2)
            chkPedCcDisableX.Checked = (Data(addr + 4) And &H4)
            chkPedResetX2Y.Checked = (Data(addr + 4) And &H8)

            chkPedCcNumY.Checked = Data(addr + 2) < &H80
            If chkPedCcNumY.Checked Then
                spnPedCcNumY.Value = Data(addr + 2)
            End If
            If Data(addr + 3) < &H80 Then spnPedResetY.Value = Data(addr + 3)

            chkPedResetAfterPcY.Checked = (Data(addr + 4) And &H10)
            chkPedLastCcAfterPcY.Checked = (Data(addr + 4) And &H20)
            chkPedCcDisableY.Checked = (Data(addr + 4) And &H40)
            chkPedResetY2X.Checked = (Data(addr + 4) And &H80)

        End If

    End Sub

    ''' <summary>
    ''' Steps past 32 in the direction the value was moving: from below (LastVal 31) it returns 33,
    ''' and from above (LastVal 33) it returns 31. Every other value is returned unchanged.
    ''' </summary>
    Private Function NoCC32(CheckVal As Integer, LastVal As Integer) As Integer

        ' Return a valid CC, no CC 32
        If CheckVal = 32 Then
            If LastVal < 32 Then
                Return 33
            Else
                Return 31
            End If
        Else
            Return CheckVal
        End If

    End Function

    ''' <summary>
    ''' All three writers do nothing while bSetData is False; when they do write, they call
    ''' SetDirtyState(True) even if the stored value is unchanged.
    ''' </summary>
    Private Sub SetData(intAddress As Integer, bytValue As Byte)

        ' Save byte to Data array
        If Not bSetData Then Exit Sub

        Data(intAddress) = bytValue
        SetDirtyState(True)

    End Sub

    Private Sub SetDataBit(bytBitVal As Byte, bValue As Boolean, intDataAddress As Integer)

        ' Set or clear one/more bits in the nonpatch data
        If Not bSetData Then Exit Sub

        If bValue Then
            Data(intDataAddress) = Data(intDataAddress) Or bytBitVal
        Else
            ' bytBitVal Xor &HFF inverts the mask within the byte, so clearing 0x20 ANDs with
            ' 0xDF; several bits can be set or cleared in one call.
            Data(intDataAddress) = Data(intDataAddress) And (bytBitVal Xor &HFF)
        End If
        SetDirtyState(True)

    End Sub

    Private Sub SetDataMask(intAddress As Integer, bytMask As Byte, bytNewVal As Byte)

        ' Set part of a byte in the nonpatch data
        If Not bSetData Then Exit Sub

        ' Bits outside bytMask keep their value and bits inside take bytNewVal's. Example: old
        ' 0xA7, mask 0x30 and new 0x10 give 0x97.
        Data(intAddress) = (Data(intAddress) And Not bytMask) Or (bytMask And bytNewVal)
        SetDirtyState(True)

    End Sub

    Private Sub Emulator_Click(sender As Object, e As EventArgs) Handles RunEmulatorToolStripMenuItem.Click, tbrRun.Click

        ' Start the emulator
        RunEmulator()

    End Sub


    Private Sub RunEmulator()

        WindowState = FormWindowState.Minimized
        Threading.Thread.Sleep(300)
        Me.Visible = False
        ' ShowDialog blocks here until the emulator closes; only then is the reference cleared and
        ' this form shown and restored to normal size.
        frmEmulator.ShowDialog(Me)
        frmEmulator = Nothing
        Me.Visible = True
        WindowState = FormWindowState.Normal

    End Sub

    Private Sub tbrMain_KeyUp(sender As Object, e As KeyEventArgs) Handles tbrMain.KeyUp

        ' Don't let Tab get to the toolbar - move the focus to the tabs
        If e.KeyCode = Keys.Tab Then tabMain.Focus()

    End Sub


    ''' <summary>
    ''' Returns 129 or 131 when Actual(3) holds that value after GetPatchOverrides runs for the
    ''' patch, and 0 otherwise. With mode index 0, it returns 0 without calling GetPatchOverrides,
    ''' so Actual is not refreshed.
    ''' </summary>
    Private Function GetPatchType(PatchIndex As Byte) As Integer

        ' Find the patch type
        If cmbMode.SelectedIndex = 0 Then
            Return (0) ' No PC if this is an override file
        Else
            GetPatchOverrides(PatchIndex)
            If Actual(3) = 129 Then
                Return (129)
            ElseIf Actual(3) = 131 Then
                Return (131)
            Else
                Return (0) ' Send standard MIDI PC on change
            End If
        End If

    End Function

End Class
