' Turns edits on the form's patch change, effect, MIDI and MFC Patches tabs into writes to the
' Data bytes through SetData, SetDataBit and SetDataMask. Each tab has a selector (scrPatchChange,
' scrEffect, scrMIDI, scrPatchNum) whose position picks an entry. GetPcBaseAddress,
' GetFxBaseAddress and GetMidiBaseAddress turn the first three into byte addresses, and the
' handlers call them again for each write, so moving a selector redirects every later edit. Groups
' of exclusive type boxes uncheck their siblings before writing, so a sibling's "none" value of
' 255 is overwritten by the chosen type code. The shared bSetData flag is False while settings are
' being shown, which keeps name edits and warnings from acting then.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    ''' <summary>
    ''' Explains what the MFC shows when both the Axe-Fx patch name and the scene name are enabled;
    ''' PatchAndSceneNames calls it only in the mode where both boxes may stay checked.
    ''' </summary>
    Private Sub ShowPatchAndSceneWarning()
        Const strError As String = "When selecting both patch and scene names, the MFC will display the Axe-FX patch name at the top left instead of the current bank for patches that send MIDI PC numbers.  " & _
      "The bank will be shown when changing banks." & vbLf & vbLf & "The Axe-FX scene name will be shown as usual at the bottom left and is updated for MFC patches that send Library Books or CC numbers."

        ' The message appears once, because the flag is set after the first display. Nothing is
        ' shown while bSetData is False, so loading settings that already have both names on does
        ' not raise it.
        If OnceWarning.bPatchAndScene = False And bSetData = True Then
            MessageBox.Show(strError, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            OnceWarning.bPatchAndScene = True
        End If
    End Sub

#Region " Change Patch Tab "
    ''' <summary>
    ''' Help text for the CC label, which optMidi_CheckedChanged makes visible only while the CC
    ''' patch type is selected.
    ''' </summary>
    Private Sub labInfoCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labInfoCC.Click
        Dim s As String = ""

        s = "A MIDI CC message sends two pieces of information: a NUMBER and a VALUE." & vbLf & vbLf
        s += "The NUMBER controls which paramter is affected."
        s += "  For example, your equipment might be configured so that CC number 7 controls volume, and an Axe-FX by defualt is set so that CC number 34 selects scenes." & vbLf & vbLf
        s += "The VALUE sets controls 'how much' the paramter is affected."
        s += "  For example, a volume level value of 0 would be off, and a value of 127 would be maximum volume."
        s += "  Axe-FX scene values are 0 to 7 for scenes 1 to 8 (the scene selected is 1 higher than the CC value)." & vbLf & vbLf
        s += "When using MFC patches to send CC messages, set the CC NUMBER on the 'MIDI' tab, and set the VALUES you need for each patch on the 'MFC Patches' tab."

        MessageBox.Show(s, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Handles scrPatchChange: position 0 is the default patch change entry and 1 and up are the
    ''' overrides, matching GetPcBaseAddress.
    ''' </summary>
    Private Sub scrPatchSettings_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrPatchChange.ValueChanged
        ' sender is typed Object, so .Value here and in the other handlers is resolved by late
        ' binding at run time.
        If sender.Value = 0 Then
            labPatchSet.Text = "Default"
        Else
            labPatchSet.Text = "Patch Override " & sender.Value.ToString
        End If
        ' Every handler in this region calls GetPcBaseAddress again on each write, so moving the
        ' scroll bar alone redirects later edits; DisplayPatchChange follows the change.
        DisplayPatchChange()
    End Sub

    '** MFC7 (scrPatchChange.Value 1-127) Patch to be changed, or zero to get the Default Patch Change settings
    '** MFC4 (scrPatchChange.Value 0-30) data 5 for default patch, or 872+(scrPatchChange.Value-1)*2 for patch overrides **
    Private Function GetPcBaseAddress() As Integer
        Dim s As Integer = scrPatchChange.Value
        ' Each entry is two bytes: +0 holds the type (a CC number, 128 for relays, 129 for a
        ' library book, 255 for none) and +1 the CC value, book number or relay bits. Position 0
        ' gives 5, position 1 gives 872, and position 4 gives 872 + 3*2 = 878.
        Return CInt(IIf(s = 0, 5, 872 + (s - 1) * 2))
    End Function

    Private Sub spnWaitAfterPC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnWaitAfterPC.ValueChanged
        ' The wait after a program change is one byte at a fixed address, shared by all entries;
        ' CByte raises an OverflowException for values above 255, so the spinner range has to stay
        ' within a byte.
        SetData(450, CByte(sender.Value))
    End Sub

    Private Sub lstPcGotoPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPcGotoPage.SelectedIndexChanged
        ' Only the low three bits of Data(97) take the page index (0-7); the other five bits are
        ' kept.
        SetDataMask(97, &H7, CByte(lstPcGotoPage.SelectedIndex))
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the events form closes, and the reference is cleared only after
    ''' that.
    ''' </summary>
    Private Sub butPcEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPcEvents.Click
        frmPcEvents.ShowDialog(Me)
        frmPcEvents = Nothing
    End Sub

    ''' <summary>
    ''' In the entry's value byte, relay 1 uses bit 16 to mark it as switched and bit 1 for its
    ''' state. Index 0 clears only bit 16 and leaves bit 1 as it was; index 1 sets 16 and clears 1;
    ''' index 2 sets both.
    ''' </summary>
    Private Sub lstPcRelay1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPcRelay1.SelectedIndexChanged
        Select Case sender.SelectedIndex
            Case 0
                SetDataBit(16, False, GetPcBaseAddress() + 1)
            Case 1
                SetDataBit(16, True, GetPcBaseAddress() + 1)
                SetDataBit(1, False, GetPcBaseAddress() + 1)
            Case 2
                SetDataBit(16, True, GetPcBaseAddress() + 1)
                SetDataBit(1, True, GetPcBaseAddress() + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Relay 2 uses the same scheme, with bit 32 as its switched flag and bit 2 as its state.
    ''' </summary>
    Private Sub lstPcRelay2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPcRelay2.SelectedIndexChanged
        Select Case sender.SelectedIndex
            Case 0
                SetDataBit(32, False, GetPcBaseAddress() + 1)
            Case 1
                SetDataBit(32, True, GetPcBaseAddress() + 1)
                SetDataBit(2, False, GetPcBaseAddress() + 1)
            Case 2
                SetDataBit(32, True, GetPcBaseAddress() + 1)
                SetDataBit(2, True, GetPcBaseAddress() + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Relay 3 uses bit 64 as its switched flag and bit 4 as its state.
    ''' </summary>
    Private Sub lstPcRelay3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPcRelay3.SelectedIndexChanged
        Select Case sender.SelectedIndex
            Case 0
                SetDataBit(64, False, GetPcBaseAddress() + 1)
            Case 1
                SetDataBit(64, True, GetPcBaseAddress() + 1)
                SetDataBit(4, False, GetPcBaseAddress() + 1)
            Case 2
                SetDataBit(64, True, GetPcBaseAddress() + 1)
                SetDataBit(4, True, GetPcBaseAddress() + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Relay 4 uses bit 128 as its switched flag and bit 8 as its state. The high nibble therefore
    ''' says which relays are switched and the low nibble gives their states. For example, relay 1
    ''' at index 2 and relay 3 at index 1 give 16 + 1 + 64 = 81.
    ''' </summary>
    Private Sub lstPcRelay4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPcRelay4.SelectedIndexChanged
        Select Case sender.SelectedIndex
            Case 0
                SetDataBit(128, False, GetPcBaseAddress() + 1)
            Case 1
                SetDataBit(128, True, GetPcBaseAddress() + 1)
                SetDataBit(8, False, GetPcBaseAddress() + 1)
            Case 2
                SetDataBit(128, True, GetPcBaseAddress() + 1)
                SetDataBit(8, True, GetPcBaseAddress() + 1)
        End Select
    End Sub

    ''' <summary>
    ''' The three type boxes are exclusive. The siblings are unchecked first, and their handlers
    ''' store 255 in byte 0. This handler then overwrites that byte with the CC number; in the
    ''' reverse order, 255 would be the value left stored.
    ''' </summary>
    Private Sub chkPcCcNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPcCcNum.CheckedChanged
        If sender.Checked Then
            chkPcLib.Checked = False
            chkPcRelays.Checked = False
            SetData(GetPcBaseAddress() + 0, CByte(spnPcCcNum.Value))
            SetData(GetPcBaseAddress() + 1, CByte(spnPcCcVal.Value))
        Else
            ' Unchecking stores 255 (no message) in the type byte only; the value byte keeps its
            ' old content.
            SetData(GetPcBaseAddress() + 0, 255)
        End If
        spnPcCcNum.Enabled = sender.Checked
        spnPcCcVal.Enabled = sender.Checked
    End Sub

    Private Sub chkPcLib_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPcLib.CheckedChanged
        If sender.Checked Then
            chkPcCcNum.Checked = False
            chkPcRelays.Checked = False
            ' 129 marks the entry as a library book, and the book number goes in the value byte.
            SetData(GetPcBaseAddress() + 0, 129)
            SetData(GetPcBaseAddress() + 1, CByte(spnPcLib.Value))
            ' LibMaxWarning receives the book number at each point in this file where one is
            ' stored.
            LibMaxWarning(CByte(spnPcLib.Value))
        Else
            SetData(GetPcBaseAddress() + 0, 255)
        End If
        spnPcLib.Enabled = sender.Checked
    End Sub

    Private Sub chkPcRelays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPcRelays.CheckedChanged
        ' The relay group is shown or hidden before any write, so it also follows the box when
        ' another type box unchecks it.
        grpPcRelays.Visible = sender.Checked
        If sender.Checked Then
            chkPcCcNum.Checked = False
            chkPcLib.Checked = False
            ' 128 marks relay switching, and GetRelaysValue builds the value byte from the four
            ' relay lists.
            SetData(GetPcBaseAddress() + 0, 128)
            SetData(GetPcBaseAddress() + 1, GetRelaysValue(lstPcRelay1, lstPcRelay2, lstPcRelay3, lstPcRelay4))
        Else
            SetData(GetPcBaseAddress() + 0, 255)
        End If
    End Sub

    ''' <summary>
    ''' Starts at 0 and is read and written only by spnPcCcNum_ValueChanged.
    ''' </summary>
    Private LastPcCcNum As Integer
    Private Sub spnPcCcNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnPcCcNum.ValueChanged
        ' Assigning Value inside its own ValueChanged handler raises the event again whenever
        ' NoCC32 changes the number. LastPcCcNum is updated only after that correction, so it holds the last
        ' accepted value.
        sender.Value = NoCC32(CInt(sender.Value), LastPcCcNum)
        LastPcCcNum = CInt(sender.Value)
        ' The type codes used in this file are 128, 129, 130, 131 and 255, so a number stored here
        ' is read as a CC number only while it stays below 128.
        SetData(GetPcBaseAddress() + 0, CByte(sender.Value))
    End Sub

    Private Sub spnPcCcVal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnPcCcVal.ValueChanged
        ' The CC value shares byte +1 with the book number and the relay bits; byte 0 decides
        ' which meaning applies.
        SetData(GetPcBaseAddress() + 1, CByte(sender.Value))
    End Sub

    Private Sub spnPcLib_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnPcLib.ValueChanged
        SetData(GetPcBaseAddress() + 1, CByte(sender.Value))
        LibMaxWarning(CByte(sender.Value))
    End Sub
#End Region

#Region " Change Effect on Patch Change Tab "
    ''' <summary>
    ''' DisplayEffect follows the new position; the handlers below locate the slot through
    ''' GetFxBaseAddress on every write.
    ''' </summary>
    Private Sub scrEffect_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrEffect.ValueChanged
        DisplayEffect()
    End Sub

    '** MFC7 (scrEffect.Value 1-22) Array position to be changed: 1-8 = FX1-FX8, 9-10 = Global Block X/Y, 11-21 = Bypass 1-11, 22 = Onboard Pedal **
    Private Function GetFxBaseAddress() As Integer
        ' Each slot is seven bytes: +0 to +2 are channel A (type, off, on), +3 to +5 are channel
        ' B, and +6 holds flags (bits 0-2 ME group, bit 3 send after PC, bits 4-5 footswitch type,
        ' bits 6-7 pedal X/Y).
        Dim s As Integer = scrEffect.Value
        If s = 9 Then s = 10 Else If s = 10 Then s = 9
        If HAS_ONBOARD_PEDAL = True Then
            ' Positions 9 and 10 were swapped on the line above. With the onboard pedal, slots up
            ' to 13 sit at 7 + s*7 (slot 1 at 14) and the rest start at 922 (slot 14 at 922, slot
            ' 15 at 929). Without the pedal the split falls after slot 12, so slot 13 lands at
            ' 922.
            Return CInt(IIf(s <= 13, 7 + s * 7, 922 + (s - 14) * 7))
        Else
            Return CInt(IIf(s <= 12, 7 + s * 7, 922 + (s - 13) * 7))
        End If
    End Function

    ''' <summary>
    ''' Channel A's type byte takes the CC number, 129 for a library book, or 255 for none. In CC
    ''' mode, an off or on value whose box is unchecked is stored as 255.
    ''' </summary>
    Private Sub chkEffectCCaNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCaNum.CheckedChanged
        If sender.Checked Then
            chkEffectLibraryA.Checked = False
            SetData(GetFxBaseAddress() + 0, CByte(spnEffectCCaNum.Value))
            SetData(GetFxBaseAddress() + 1, CByte(IIf(chkEffectCCaOff.Checked, spnEffectCCaOff.Value, 255)))
            SetData(GetFxBaseAddress() + 2, CByte(IIf(chkEffectCCaOn.Checked, spnEffectCCaOn.Value, 255)))
        Else
            SetData(GetFxBaseAddress() + 0, 255)
        End If
        EnableEffectA()
    End Sub

    ''' <summary>
    ''' In library mode, an off or on entry whose box is unchecked is stored as 0 rather than 255.
    ''' </summary>
    Private Sub chkEffectLibraryA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectLibraryA.CheckedChanged
        If sender.Checked Then
            chkEffectCCaNum.Checked = False
            SetData(GetFxBaseAddress() + 0, 129)
            SetData(GetFxBaseAddress() + 1, CByte(IIf(chkEffectCCaOff.Checked, spnEffectLibOffA.Value, 0)))
            SetData(GetFxBaseAddress() + 2, CByte(IIf(chkEffectCCaOn.Checked, spnEffectLibOnA.Value, 0)))
            ' HighestByte passes the larger of the two book numbers. Both spinners are read even
            ' when one of their boxes is unchecked.
            LibMaxWarning(HighestByte(CByte(spnEffectLibOffA.Value), CByte(spnEffectLibOnA.Value)))
        Else
            SetData(GetFxBaseAddress() + 0, 255)
        End If
        EnableEffectA()
    End Sub

    ''' <summary>
    ''' Sets channel A's controls from the type boxes and the off/on boxes and writes nothing, so
    ''' the type handlers call it after storing. The off/on boxes work in both modes, the CC
    ''' spinners show only in CC mode, and the book spinners show only in library mode.
    ''' </summary>
    Private Sub EnableEffectA()
        spnEffectCCaNum.Visible = chkEffectCCaNum.Checked
        chkEffectCCaOff.Enabled = chkEffectCCaNum.Checked Or chkEffectLibraryA.Checked
        spnEffectCCaOff.Enabled = chkEffectCCaNum.Checked And chkEffectCCaOff.Checked
        spnEffectCCaOff.Visible = chkEffectCCaNum.Checked
        chkEffectCCaOn.Enabled = chkEffectCCaNum.Checked Or chkEffectLibraryA.Checked
        spnEffectCCaOn.Enabled = chkEffectCCaNum.Checked And chkEffectCCaOn.Checked
        spnEffectCCaOn.Visible = chkEffectCCaNum.Checked
        chkEffectCCaOff.Text = CStr(IIf(chkEffectLibraryA.Checked, "Off Book #", "Off Value"))
        chkEffectCCaOn.Text = CStr(IIf(chkEffectLibraryA.Checked, "On Book #", "On Value"))
        ' The book spinners are visible only when bit 0 of Data(cMfcFlags), the mode bit, is also
        ' set.
        spnEffectLibOffA.Visible = chkEffectLibraryA.Checked And (Data(cMfcFlags) And 1) <> 0
        spnEffectLibOffA.Enabled = chkEffectCCaOff.Checked
        spnEffectLibOnA.Visible = chkEffectLibraryA.Checked And (Data(cMfcFlags) And 1) <> 0
        spnEffectLibOnA.Enabled = chkEffectCCaOn.Checked
    End Sub

    '** Can change On/Off status of Bypass Channel or Library Number channel A for effect CC message **
    Private Sub chkEffectCCaOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCaOff.CheckedChanged
        ' Enables the spinner for whichever mode is active, then stores either the spinner value
        ' or that mode's unset value: 255 for CC, 0 for library. With neither mode checked,
        ' nothing is written.
        spnEffectCCaOff.Enabled = chkEffectCCaNum.Checked And sender.Checked
        spnEffectLibOffA.Enabled = chkEffectLibraryA.Checked And sender.Checked
        If chkEffectCCaNum.Checked Then
            SetData(GetFxBaseAddress() + 1, CByte(IIf(sender.Checked, spnEffectCCaOff.Value, 255)))
        ElseIf chkEffectLibraryA.Checked Then
            SetData(GetFxBaseAddress() + 1, CByte(IIf(sender.Checked, spnEffectLibOffA.Value, 0)))
        End If
    End Sub

    ''' <summary>
    ''' Same as the off box, but for byte +2.
    ''' </summary>
    Private Sub chkEffectCCaOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCaOn.CheckedChanged
        spnEffectCCaOn.Enabled = chkEffectCCaNum.Checked And sender.Checked
        spnEffectLibOnA.Enabled = chkEffectLibraryA.Checked And sender.Checked
        If chkEffectCCaNum.Checked Then
            SetData(GetFxBaseAddress() + 2, CByte(IIf(sender.Checked, spnEffectCCaOn.Value, 255)))
        ElseIf chkEffectLibraryA.Checked Then
            SetData(GetFxBaseAddress() + 2, CByte(IIf(sender.Checked, spnEffectLibOnA.Value, 0)))
        End If
    End Sub

    ''' <summary>
    ''' Channel B has four exclusive types in byte +3: a CC number, 128 for relays, 129 for library,
    ''' 130 for an Axe-Fx III block. The siblings are unchecked before the write, so their 255 is
    ''' overwritten here, and their own EnableEffectB calls run before the final one below.
    ''' </summary>
    Private Sub chkEffectCCbNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCbNum.CheckedChanged
        If sender.Checked Then
            chkEffectLibraryB.Checked = False
            chkEffectCCbRelays.Checked = False
            chkAFX3Block.Checked = False
            SetData(GetFxBaseAddress() + 3, CByte(spnEffectCCbNum.Value))
            SetData(GetFxBaseAddress() + 4, CByte(IIf(chkEffectCCbOff.Checked, spnEffectCCbOff.Value, 255)))
            SetData(GetFxBaseAddress() + 5, CByte(IIf(chkEffectCCbOn.Checked, spnEffectCCbOn.Value, 255)))
        Else
            ' Unchecking clears only the type byte; +4 and +5 keep their previous contents.
            SetData(GetFxBaseAddress() + 3, 255)
        End If
        EnableEffectB()
    End Sub

    Private Sub chkEffectLibraryB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectLibraryB.CheckedChanged
        If sender.Checked Then
            chkEffectCCbNum.Checked = False
            chkEffectCCbRelays.Checked = False
            chkAFX3Block.Checked = False
            SetData(GetFxBaseAddress() + 3, 129)
            SetData(GetFxBaseAddress() + 4, CByte(IIf(chkEffectCCbOff.Checked, spnEffectLibOffB.Value, 0)))
            SetData(GetFxBaseAddress() + 5, CByte(IIf(chkEffectCCbOn.Checked, spnEffectLibOnB.Value, 0)))
            LibMaxWarning(HighestByte(CByte(spnEffectLibOffB.Value), CByte(spnEffectLibOnB.Value)))
        Else
            SetData(GetFxBaseAddress() + 3, 255)
        End If
        EnableEffectB()
    End Sub

    Private Sub chkEffectCCbRelays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCbRelays.CheckedChanged
        If sender.Checked Then
            chkEffectCCbNum.Checked = False
            chkEffectLibraryB.Checked = False
            chkAFX3Block.Checked = False
            ' Relay mode writes only the type here. The relay bytes at +4 and +5 are written by
            ' the lstFxOffRelay and lstFxOnRelay handlers, which act only while this box is
            ' checked. ShowEffectRelays receives the slot's base address.
            SetData(GetFxBaseAddress() + 3, 128)
            ShowEffectRelays(GetFxBaseAddress())
        Else
            SetData(GetFxBaseAddress() + 3, 255)
        End If
        EnableEffectB()
    End Sub

    Private Sub chkAFX3Block_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAFX3Block.CheckedChanged
        If sender.Checked Then
            chkEffectCCbNum.Checked = False
            chkEffectLibraryB.Checked = False
            chkEffectCCbRelays.Checked = False
            SetData(GetFxBaseAddress() + 3, 130)
            ' The block list index is split into seven-bit parts: +4 gets index Mod 128 and +5
            ' gets index \ 128, so index 200 is stored as 72 and 1.
            SetData(GetFxBaseAddress() + 4, CByte(lstAFX3Block.SelectedIndex Mod 128))
            SetData(GetFxBaseAddress() + 5, CByte(lstAFX3Block.SelectedIndex \ 128))
        Else
            SetData(GetFxBaseAddress() + 3, 255)
        End If
        EnableEffectB()
    End Sub

    ''' <summary>
    ''' Does for channel B what EnableEffectA does for A, and also shows the relay group and enables
    ''' the block list, each only while its own box is checked.
    ''' </summary>
    Private Sub EnableEffectB()
        spnEffectCCbNum.Visible = chkEffectCCbNum.Checked
        chkEffectCCbOff.Enabled = chkEffectCCbNum.Checked Or chkEffectLibraryB.Checked
        spnEffectCCbOff.Enabled = chkEffectCCbNum.Checked And chkEffectCCbOff.Checked
        spnEffectCCbOff.Visible = chkEffectCCbNum.Checked
        chkEffectCCbOn.Enabled = chkEffectCCbNum.Checked Or chkEffectLibraryB.Checked
        spnEffectCCbOn.Enabled = chkEffectCCbNum.Checked And chkEffectCCbOn.Checked
        spnEffectCCbOn.Visible = chkEffectCCbNum.Checked
        chkEffectCCbOff.Text = CStr(IIf(chkEffectLibraryB.Checked, "Off Book #", "Off Value"))
        chkEffectCCbOn.Text = CStr(IIf(chkEffectLibraryB.Checked, "On Book #", "On Value"))
        ' As for channel A, bit 0 of Data(cMfcFlags) gates the book spinners.
        spnEffectLibOffB.Visible = chkEffectLibraryB.Checked And (Data(cMfcFlags) And 1) <> 0
        spnEffectLibOffB.Enabled = chkEffectCCbOff.Checked
        spnEffectLibOnB.Visible = chkEffectLibraryB.Checked And (Data(cMfcFlags) And 1) <> 0
        spnEffectLibOnB.Enabled = chkEffectCCbOn.Checked
        grpEffectRelays.Visible = chkEffectCCbRelays.Checked
        lstAFX3Block.Enabled = chkAFX3Block.Checked
    End Sub

    ''' <summary>
    ''' Mirrors chkEffectCCaOff_CheckedChanged for channel B's off byte at +4.
    ''' </summary>
    Private Sub chkEffectCCbOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCbOff.CheckedChanged
        spnEffectCCbOff.Enabled = chkEffectCCbNum.Checked And sender.Checked
        spnEffectLibOffB.Enabled = chkEffectLibraryB.Checked And sender.Checked
        If chkEffectCCbNum.Checked Then
            SetData(GetFxBaseAddress() + 4, CByte(IIf(sender.Checked, spnEffectCCbOff.Value, 255)))
        ElseIf chkEffectLibraryB.Checked Then
            SetData(GetFxBaseAddress() + 4, CByte(IIf(sender.Checked, spnEffectLibOffB.Value, 0)))
        End If
    End Sub
#End Region

#Region " Change MIDI Tab "
    '** scrMIDI.Value 0 = default MIDI settings at Data(2..4), 1-7 = MIDI override n at 851+(n-1)*3 **
    Private Function GetMidiBaseAddress() As Integer
        ' Each entry is three bytes, so override 1 starts at 851 and override 7 at 851 + 6*3 =
        ' 869. The default entry's byte Data(2) also carries the patch numbering bit and display
        ' mode set on the MFC Patches tab.
        Return CInt(IIf(scrMIDI.Value = 0, 2, 851 + (scrMIDI.Value - 1) * 3))
    End Function

    ''' <summary>
    ''' Position 0 is the default entry. DisplayMIDI follows each change, and later writes go
    ''' through GetMidiBaseAddress.
    ''' </summary>
    Private Sub scrMIDI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrMIDI.ValueChanged
        If sender.Value = 0 Then
            labMIDI.Text = "Default"
        Else
            labMIDI.Text = "MIDI Override " & sender.Value.ToString
        End If
        DisplayMIDI()
    End Sub

    ''' <summary>
    ''' Spinner channels 1-16 are stored as 0-15, so channel 10 becomes 9.
    ''' </summary>
    Private Sub spnMidiChan_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnMidiChan.ValueChanged
        ' The channel is the low nibble; the high bits of the byte hold other settings.
        SetDataMask(GetMidiBaseAddress(), &HF, CByte(sender.Value - 1))
    End Sub

    Private Sub optMidi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMidiPC.CheckedChanged, optMidiLib.CheckedChanged, optMidiCC.CheckedChanged
        ' The button being unchecked raises this too, and writes nothing.
        If Not sender.Checked Then Exit Sub
        ' Byte +1 takes 129 for library, 131 for CC, or, for program change, the bank MSB (255
        ' when unused). Byte +2 holds the CC number in CC mode or the bank LSB in PC mode; library
        ' mode leaves it alone.
        If sender Is optMidiLib Then
            SetData(GetMidiBaseAddress() + 1, 129)
        ElseIf sender Is optMidiCC Then
            SetData(GetMidiBaseAddress() + 1, 131)
            SetData(GetMidiBaseAddress() + 2, CByte(spnMidiLSB.Value))
        Else
            SetData(GetMidiBaseAddress() + 1, CByte(IIf(chkMidiMSB.Checked, spnMidiMSB.Value, 255)))
            SetData(GetMidiBaseAddress() + 2, CByte(IIf(chkMidiLSB.Checked, spnMidiLSB.Value, 255)))
        End If
        ' PC shows the bank MSB and LSB, CC shows its CC number in the LSB spinner, Library neither.
        chkMidiMSB.Visible = optMidiPC.Checked
        spnMidiMSB.Visible = optMidiPC.Checked
        chkMidiLSB.Visible = optMidiPC.Checked
        spnMidiLSB.Visible = Not optMidiLib.Checked
        ' In CC mode the LSB spinner carries the CC number, so it is enabled without its checkbox.
        spnMidiLSB.Enabled = optMidiCC.Checked Or chkMidiLSB.Checked
        labInfoCC.Visible = optMidiCC.Checked
        labMidiCcNum.Visible = optMidiCC.Checked
        ' The patches' numbers follow the type; while settings are shown, ShowSettings does this.
        If bSetData Then DisplayPatchBank()
    End Sub

    Private Sub chkMidiMSB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMidiMSB.CheckedChanged
        ' The MSB is written only in PC mode. In library or CC mode byte +1 holds the type code,
        ' which this box leaves alone.
        If optMidiPC.Checked Then SetData(GetMidiBaseAddress() + 1, CByte(IIf(sender.Checked, spnMidiMSB.Value, 255)))
        spnMidiMSB.Enabled = sender.Checked
    End Sub

    Private Sub chkMidiLSB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMidiLSB.CheckedChanged
        ' In CC mode this box is hidden and the spinner's enabled state is set by
        ' optMidi_CheckedChanged, so nothing changes here.
        If optMidiPC.Checked Then
            SetData(GetMidiBaseAddress() + 2, CByte(IIf(sender.Checked, spnMidiLSB.Value, 255)))
            spnMidiLSB.Enabled = sender.Checked
        End If
    End Sub

    Private Sub spnMidiMSB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnMidiMSB.ValueChanged
        ' Written only when PC mode and the MSB box are both on, since otherwise +1 holds a type
        ' code or 255.
        If optMidiPC.Checked And chkMidiMSB.Checked Then SetData(GetMidiBaseAddress() + 1, CByte(sender.Value))
    End Sub

    Private Sub spnMidiLSB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnMidiLSB.ValueChanged
        ' A Static local keeps its value between calls and belongs to this procedure alone, so it
        ' tracks only this spinner.
        Static LastCcNum As Integer
        If optMidiCC.Checked Then
            ' Here it is the patches' CC number, which skips CC 32 as the other CC spinners do.
            sender.Value = NoCC32(sender.Value, LastCcNum)
            LastCcNum = sender.Value
            SetData(GetMidiBaseAddress() + 2, CByte(sender.Value))
            ' The MFC Patches tab shows this number in its CC label.
            If bSetData Then DisplayPatchBank()
        ElseIf optMidiPC.Checked And chkMidiLSB.Checked Then
            ' PC mode writes the bank LSB only while its box is checked; library mode writes
            ' nothing here.
            SetData(GetMidiBaseAddress() + 2, CByte(sender.Value))
        End If
    End Sub

    Private Sub chkMfcFlags_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBankProgChange.CheckedChanged, chkBacktrackFx.CheckedChanged, chkBacktrackBank.CheckedChanged, chkToggleMomentary.CheckedChanged, chkAllowPcReset.CheckedChanged, chkAxeFxSceneName.CheckedChanged, chkBacktrackPedals.CheckedChanged
        ' Flags in Data(90); bit 0 is the mode bit. Allowing a PC reset is stored as the bit clear.
        If sender Is chkBankProgChange Then
            ' Each box owns one bit, so a write leaves the other bits, including the mode bit,
            ' untouched.
            SetDataBit(&H2, sender.Checked, cMfcFlags)
        ElseIf sender Is chkBacktrackFx Then
            SetDataBit(&H4, sender.Checked, cMfcFlags)
        ElseIf sender Is chkBacktrackBank Then
            SetDataBit(&H8, sender.Checked, cMfcFlags)
        ElseIf sender Is chkToggleMomentary Then
            SetDataBit(&H10, sender.Checked, cMfcFlags)
        ElseIf sender Is chkAllowPcReset Then
            SetDataBit(&H20, Not sender.Checked, cMfcFlags)
        ElseIf sender Is chkAxeFxSceneName Then
            SetDataBit(&H40, sender.Checked, cMfcFlags)
            ' The bit is stored before PatchAndSceneNames runs, and that call may then uncheck the
            ' patch name box.
            PatchAndSceneNames(sender)
        Else
            ' Only chkBacktrackPedals reaches this branch, the last of the seven boxes this
            ' handler handles.
            SetDataBit(&H80, sender.Checked, cMfcFlags)
        End If
    End Sub

    Private Sub chkAxeFx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAxeFxTuner.CheckedChanged, chkAxeFxTempoBT.CheckedChanged, chkAxeFxTempoTap.CheckedChanged, chkAxeFxPatchName.CheckedChanged, chkAxeFxBlocks.CheckedChanged
        ' Axe-Fx flags in Data(456); the low 3 bits hold the model.
        If sender Is chkAxeFxTuner Then
            ' The five boxes take bits 3-7 of dAxeFx, above the three model bits.
            SetDataBit(&H80, sender.Checked, dAxeFx)
        ElseIf sender Is chkAxeFxTempoBT Then
            SetDataBit(&H40, sender.Checked, dAxeFx)
        ElseIf sender Is chkAxeFxTempoTap Then
            SetDataBit(&H20, sender.Checked, dAxeFx)
        ElseIf sender Is chkAxeFxPatchName Then
            SetDataBit(&H10, sender.Checked, dAxeFx)
            ' In basic mode this call can uncheck chkAxeFxSceneName, whose handler then clears bit
            ' &H40 of the MFC flags.
            PatchAndSceneNames(sender)
        Else
            ' Only chkAxeFxBlocks reaches this branch.
            SetDataBit(&H8, sender.Checked, dAxeFx)
        End If
    End Sub

    Private Sub PatchAndSceneNames(chk As CheckBox)
        ' Both names at once: advanced mode warns what the MFC then shows, basic mode keeps the one
        ' just chosen.
        If Not (bSetData And chkAxeFxPatchName.Checked And chkAxeFxSceneName.Checked) Then Exit Sub
        ' Index 1 of cmbMode keeps both boxes and shows the one-time warning; any other mode
        ' unchecks the box not just clicked. That box's handler then runs with Checked False,
        ' clears its bit, and returns at the guard because the two boxes are no longer both
        ' checked.
        If cmbMode.SelectedIndex = 1 Then
            ShowPatchAndSceneWarning()
        ElseIf chk Is chkAxeFxPatchName Then
            chkAxeFxSceneName.Checked = False
        Else
            chkAxeFxPatchName.Checked = False
        End If
    End Sub

    Private Sub lstAxeFxModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAxeFxModel.SelectedIndexChanged
        ' Stores the model index in the low three bits of Data(456), keeping the five flag bits
        ' set by chkAxeFx_CheckedChanged.
        SetDataMask(456, &H7, CByte(sender.SelectedIndex))
        ' Scene names and blocks come from the Axe-Fx III only.
        chkAxeFxSceneName.Enabled = sender.SelectedIndex = 3
        AFX3BlockVisible()
    End Sub
#End Region

#Region " Change MFC Patches Tab "
    ''' <summary>
    ''' Patches come ten to a bank, so the bank index is the patch number \ 10; patch 47 is in bank
    ''' 4.
    ''' </summary>
    Private Sub scrPatchNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrPatchNum.ValueChanged
        labPatch.Text = "Patch " & MfcPatch(sender.Value)
        labBankName.Text = "Bank " & BankLetter(sender.Value \ 10) & " Name:"
        DisplayPatchBank()
    End Sub

    Private Sub txtBankName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankName.TextChanged
        ' SetBankName writes Data itself (keeping bit 7 of each byte), so writes are held back here
        ' while the settings are being shown.
        If bSetData Then
            ' The bank index is derived as in scrPatchNum_ValueChanged. SetFswMenus and
            ' WarnInconsistentChar follow each stored edit.
            SetBankName(scrPatchNum.Value \ 10, txtBankName.Text)
            SetDirtyState(True)
            SetFswMenus()
            WarnInconsistentChar(txtBankName.Text)
        End If
    End Sub

    Private Sub chkPatchF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPatchF1.CheckedChanged, chkPatchF2.CheckedChanged, chkPatchF3.CheckedChanged, chkPatchF4.CheckedChanged, chkPatchF5.CheckedChanged, chkPatchF6.CheckedChanged, chkPatchF7.CheckedChanged, chkPatchF8.CheckedChanged, chkPatchF9.CheckedChanged
        ' FX1-FX8 start states are the bits of Data(290 + patch); FX9's is bit 7 of its program.
        Dim n As Integer = CInt(Strings.Right(sender.Name, 1))
        If n = 9 Then
            SetDataBit(&H80, sender.Checked, dProgram + scrPatchNum.Value)
        Else
            SetDataBit(CByte(1 << (n - 1)), sender.Checked, dEffectsInit + scrPatchNum.Value)
        End If
    End Sub

    Private Sub spnMidiPC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnMidiPC.ValueChanged
        ' Stored 0-based in the low 7 bits (bit 7 is FX9's); books count from 1, and program
        ' numbers from 1 when patch numbering starts at 1.
        Dim intOffset As Integer
        ' GetPatchType gives this patch's stored type: 129 for library, 131 for CC, anything else
        ' for program change.
        Select Case GetPatchType(scrPatchNum.Value)
            Case 129
                intOffset = 1
                LibMaxWarning(CByte(sender.Value))
            Case 131
                intOffset = 0
            Case Else
                intOffset = IIf(chkPatchBase1.Checked, 1, 0)
        End Select
        ' For example, library book 5 is stored as 4, a CC value of 64 as 64, and program 1 with
        ' numbering from 1 as 0; the &H7F mask keeps bit 7 for FX9.
        SetDataMask(dProgram + scrPatchNum.Value, &H7F, CByte(sender.Value - intOffset))
    End Sub

    Private Sub chkPatchBase1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPatchBase1.CheckedChanged
        ' Sets bit &H10 of Data(2), the byte whose low nibble holds the default MIDI channel;
        ' SetMidiPcRange then runs.
        SetDataBit(&H10, sender.Checked, 2)
        SetMidiPcRange(True)
    End Sub

    Private Sub cmbPatchDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPatchDisplay.SelectedIndexChanged
        ' Stores the display mode in bits 6-7 of Data(2), so index 2 becomes 128.
        SetDataMask(2, &HC0, CByte(sender.SelectedIndex << 6))
    End Sub

    Private Sub lstBankMin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBankMin.SelectedIndexChanged
        ' In Data(534), the low nibble holds the first bank index and the high nibble the last
        ' bank index + 1.
        SetDataMask(534, &HF, CByte(sender.SelectedIndex))
    End Sub

    Private Sub lstBankMax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBankMax.SelectedIndexChanged
        ' Last bank index 9 is stored as 10 << 4 = 160.
        SetDataMask(534, &HF0, CByte((sender.SelectedIndex + 1) << 4))
    End Sub

    Private Sub chkPatchRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPatchRange.CheckedChanged
        ' The min and max lists and their labels follow the box. For example, first patch index 2
        ' and last index 5 store (6 << 4) Or 2 = 98 in Data(104).
        lstPatchMin.Visible = sender.Checked
        lstPatchMax.Visible = sender.Checked
        labPatchMin.Visible = sender.Checked
        labPatchMax.Visible = sender.Checked
        ' 0 means no range; else the high nibble is the last patch + 1 and the low nibble the first.
        SetData(104, CByte(IIf(sender.Checked, ((lstPatchMax.SelectedIndex + 1) << 4) Or lstPatchMin.SelectedIndex, 0)))
    End Sub

    Private Sub lstPatchMin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPatchMin.SelectedIndexChanged
        ' While the box is off, Data(104) stays 0 and list changes are not stored; checking the
        ' box writes both nibbles from the current list positions.
        If chkPatchRange.Checked Then SetDataMask(104, &HF, CByte(sender.SelectedIndex))
    End Sub

    Private Sub lstPatchMax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPatchMax.SelectedIndexChanged
        If chkPatchRange.Checked Then SetDataMask(104, &HF0, CByte((sender.SelectedIndex + 1) << 4))
    End Sub

    Private Sub chkSavePatchFx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSavePatchFx.CheckedChanged
        ' No Data byte: SaveFile reads the box. The group it was moved out of shows only while the
        ' programs and effects are saved.
        grpProgAndFx.Visible = sender.Checked
        If bSetData Then SetDirtyState(True)
    End Sub
#End Region

#Region " Change Effects Tab "
    ''' <summary>
    ''' The name and abbreviation slot of the effect shown: effects 1-9 and tap effects use 0-9,
    ''' overrides 10 on.
    ''' </summary>
    Private Function GetFxNameIndex() As Integer
        ' Makes the same 9/10 swap as GetFxBaseAddress, so a given scroll position names the slot
        ' it edits.
        Dim s As Integer = scrEffect.Value
        If s = 9 Then s = 10 Else If s = 10 Then s = 9
        ' Slots stored from 922 onward map to name slots from 10: with the onboard pedal, slot 14
        ' gives 14 - 14 + 10 = 10; without it, slot 13 gives 10.
        Return CInt(IIf(s <= 9, s, s - IIf(HAS_ONBOARD_PEDAL, 14, 13) + 10))
    End Function

    ''' <summary>
    ''' Channel B's on byte at +5, following the same rules as chkEffectCCbOff_CheckedChanged.
    ''' </summary>
    Private Sub chkEffectCCbOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectCCbOn.CheckedChanged
        spnEffectCCbOn.Enabled = chkEffectCCbNum.Checked And sender.Checked
        spnEffectLibOnB.Enabled = chkEffectLibraryB.Checked And sender.Checked
        If chkEffectCCbNum.Checked Then
            SetData(GetFxBaseAddress() + 5, CByte(IIf(sender.Checked, spnEffectCCbOn.Value, 255)))
        ElseIf chkEffectLibraryB.Checked Then
            SetData(GetFxBaseAddress() + 5, CByte(IIf(sender.Checked, spnEffectLibOnB.Value, 0)))
        End If
    End Sub

    Private Sub spnEffectCCaNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCaNum.ValueChanged
        ' Each procedure has its own Static, so the A and B CC spinners each remember their own
        ' last number.
        Static LastCcNum As Integer
        sender.Value = NoCC32(sender.Value, LastCcNum)
        LastCcNum = sender.Value
        ' Stored only while channel A is in CC mode, because otherwise +0 holds a type code.
        If chkEffectCCaNum.Checked Then SetData(GetFxBaseAddress() + 0, CByte(sender.Value))
    End Sub

    Private Sub spnEffectCCbNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCbNum.ValueChanged
        Static LastCcNum As Integer
        sender.Value = NoCC32(sender.Value, LastCcNum)
        LastCcNum = sender.Value
        ' Stored only while channel B is in CC mode, for the same reason, at +3.
        If chkEffectCCbNum.Checked Then SetData(GetFxBaseAddress() + 3, CByte(sender.Value))
    End Sub

    Private Sub spnEffectCCaOff_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCaOff.ValueChanged
        ' An off or on value is stored only in CC mode with its box checked; otherwise the 255 or
        ' book number already in the byte stays.
        If chkEffectCCaNum.Checked And chkEffectCCaOff.Checked Then SetData(GetFxBaseAddress() + 1, CByte(sender.Value))
    End Sub

    Private Sub spnEffectCCaOn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCaOn.ValueChanged
        If chkEffectCCaNum.Checked And chkEffectCCaOn.Checked Then SetData(GetFxBaseAddress() + 2, CByte(sender.Value))
    End Sub

    Private Sub spnEffectCCbOff_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCbOff.ValueChanged
        If chkEffectCCbNum.Checked And chkEffectCCbOff.Checked Then SetData(GetFxBaseAddress() + 4, CByte(sender.Value))
    End Sub

    Private Sub spnEffectCCbOn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectCCbOn.ValueChanged
        If chkEffectCCbNum.Checked And chkEffectCCbOn.Checked Then SetData(GetFxBaseAddress() + 5, CByte(sender.Value))
    End Sub

    ''' <summary>
    ''' One handler serves both book spinners. bOff picks which box to test and which offset to use:
    ''' +1 for off, +2 for on.
    ''' </summary>
    Private Sub spnEffectLibA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectLibOffA.ValueChanged, spnEffectLibOnA.ValueChanged
        Dim bOff As Boolean = sender Is spnEffectLibOffA
        ' IIf returns Object, so .Checked on its result is resolved at run time.
        If chkEffectLibraryA.Checked And IIf(bOff, chkEffectCCaOff, chkEffectCCaOn).Checked Then
            SetData(GetFxBaseAddress() + IIf(bOff, 1, 2), CByte(sender.Value))
            LibMaxWarning(CByte(sender.Value))
        End If
    End Sub

    ''' <summary>
    ''' The channel B version of the handler above, using offsets +4 and +5.
    ''' </summary>
    Private Sub spnEffectLibB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnEffectLibOffB.ValueChanged, spnEffectLibOnB.ValueChanged
        Dim bOff As Boolean = sender Is spnEffectLibOffB
        If chkEffectLibraryB.Checked And IIf(bOff, chkEffectCCbOff, chkEffectCCbOn).Checked Then
            SetData(GetFxBaseAddress() + IIf(bOff, 4, 5), CByte(sender.Value))
            LibMaxWarning(CByte(sender.Value))
        End If
    End Sub

    Private Sub lstFxOffRelay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFxOffRelay1.SelectedIndexChanged, lstFxOffRelay2.SelectedIndexChanged, lstFxOffRelay3.SelectedIndexChanged, lstFxOffRelay4.SelectedIndexChanged
        ' Any change rebuilds the whole off byte from all four lists.
        If chkEffectCCbRelays.Checked Then SetData(GetFxBaseAddress() + 4, GetRelaysValue(lstFxOffRelay1, lstFxOffRelay2, lstFxOffRelay3, lstFxOffRelay4))
    End Sub

    Private Sub lstFxOnRelay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFxOnRelay1.SelectedIndexChanged, lstFxOnRelay2.SelectedIndexChanged, lstFxOnRelay3.SelectedIndexChanged, lstFxOnRelay4.SelectedIndexChanged
        If chkEffectCCbRelays.Checked Then SetData(GetFxBaseAddress() + 5, GetRelaysValue(lstFxOnRelay1, lstFxOnRelay2, lstFxOnRelay3, lstFxOnRelay4))
    End Sub

    Private Sub lstAFX3Block_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAFX3Block.SelectedIndexChanged
        ' Splits the index the same way as chkAFX3Block_CheckedChanged.
        If chkAFX3Block.Checked Then
            SetData(GetFxBaseAddress() + 4, CByte(sender.SelectedIndex Mod 128))
            SetData(GetFxBaseAddress() + 5, CByte(sender.SelectedIndex \ 128))
        End If
    End Sub

    Private Sub lstFxFswType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFxFswType.SelectedIndexChanged
        ' Stores the footswitch type in bits 4-5 of the slot's flag byte, so index 3 becomes 48.
        SetDataMask(GetFxBaseAddress() + 6, &H30, CByte(sender.SelectedIndex << 4))
    End Sub

    Private Sub lstMeGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMeGroup.SelectedIndexChanged
        ' Stores the ME group in bits 0-2 of the same flag byte.
        SetDataMask(GetFxBaseAddress() + 6, &H7, CByte(sender.SelectedIndex))
    End Sub

    Private Sub lstPedalXY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPedalXY.SelectedIndexChanged
        ' Stores the pedal X/Y choice in bits 6-7 of the flag byte.
        SetDataMask(GetFxBaseAddress() + 6, &HC0, CByte(sender.SelectedIndex << 6))
    End Sub

    Private Sub chkEffectSendAfterPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEffectSendAfterPC.CheckedChanged
        ' Bit 3 completes the flag byte; the four handlers write separate bits, so none overwrites
        ' another.
        SetDataBit(&H8, sender.Checked, GetFxBaseAddress() + 6)
    End Sub

    ''' <summary>
    ''' The tap count index goes in the two low bits; bits 2-3 are also left as they were.
    ''' </summary>
    Private Sub lstTapCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTapCount.SelectedIndexChanged
        ' Bits 4-7 of Data(83) are the page bank flags.
        SetDataMask(83, &H3, CByte(sender.SelectedIndex))
    End Sub

    Private Sub txtEffectName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEffectName.TextChanged
        If bSetData Then
            ' The name slot comes from GetFxNameIndex, not from the data address, so the 9/10 swap
            ' and the 922 split apply here too.
            SetFxName(GetFxNameIndex(), txtEffectName.Text)
            SetDirtyState(True)
            SetFswMenus()
            WarnInconsistentChar(txtEffectName.Text)
        End If
    End Sub

    Private Sub lstFxAbbrev_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFxAbbrev.SelectedIndexChanged
        If bSetData Then
            ' The abbreviation is stored from the list's text, not from its index.
            SetFxAbbrev(GetFxNameIndex(), lstFxAbbrev.Text)
            SetDirtyState(True)
        End If
    End Sub

    Private Sub labHeelInfo_Click(sender As Object, e As EventArgs) Handles labHeelInfo.Click
        ' Help text only; nothing is stored.
        Dim strTemp As String = "A heel effect follows the pedal's X position."
        strTemp &= "  Moving the pedal off the heel sends the 'on' values set here, and moving it back to the heel sends the 'off' values."
        MessageBox.Show(strTemp, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

End Class
