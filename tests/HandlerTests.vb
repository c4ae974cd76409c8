''' <summary>
''' The MIDI, MFC Patches, Effects and Axe-Fx controls: what a user sets there is in the bytes that
''' Save writes.
''' </summary>
Public Class HandlerTests

    ''' <summary>Saves through File > Save As and reads the file's bytes back.</summary>
    Friend Shared Function Saved(frm As frmMain) As Byte()
        ' Reads Intel-HEX records back: characters 1-2 give the byte count, 3-6 the address and
        ' 7-8 the type, and only type "00" data records are copied. For example, Record(470, &H2A)
        ' gives ":0101D6002A" plus a checksum, which puts &H2A at image(470). An address plus
        ' count past 2047 would throw.
        Dim file As String = Path.Combine(FileTests.NewFolder("saved"), "saved.eep")
        FileTests.SaveAs(frm, file)
        Dim image(2047) As Byte
        For Each line As String In IO.File.ReadAllLines(file)
            If line.Substring(7, 2) = "00" Then
                For i As Integer = 0 To Convert.ToInt32(line.Substring(1, 2), 16) - 1
                    image(Convert.ToInt32(line.Substring(3, 4), 16) + i) = Convert.ToByte(line.Substring(9 + 2 * i, 2), 16)
                Next
            End If
        Next
        Return image
    End Function

    <Fact>
    Public Sub MidiTab()
        Dim frm As frmMain = StartAdvanced()
        frm.spnMidiChan.Value = 5
        frm.optMidiCC.PerformClick()
        frm.spnMidiLSB.Value = 20
        Assert.Equal("CC:20 Value:", frm.labPatchPC.Text)
        frm.scrMIDI.Value = 2
        Assert.Equal("MIDI Override 2", frm.labMIDI.Text)
        frm.optMidiPC.PerformClick()
        frm.chkMidiMSB.Checked = True
        frm.spnMidiMSB.Value = 7
        frm.spnMidiChan.Value = 3
        Dim image() As Byte = Saved(frm)
        ' The channel is stored zero-based in the low nibble, so 5 shown is 4 here and 3 shown is
        ' 2 in override 2's bytes at 854.
        Assert.Equal({4, 131, 20}, {image(2) And &HF, image(3), image(4)})
        Assert.Equal({2, 7, 255}, {image(854) And &HF, image(855), image(856)})
        ' Going back to override 0 restores CC mode and LSB 20, which shows that the edits made
        ' under override 2 went to its own bytes.
        frm.scrMIDI.Value = 0
        Assert.True(frm.optMidiCC.Checked)
        Assert.Equal(20D, frm.spnMidiLSB.Value)
        CloseAll()
    End Sub

    <Fact>
    Public Sub PatchesTab()
        Dim frm As frmMain = StartAdvanced()
        frm.scrPatchNum.Value = 12
        Assert.Equal("Bank B Name:", frm.labBankName.Text)
        frm.txtBankName.Text = "Rock"
        frm.chkPatchF2.Checked = True
        frm.spnMidiPC.Value = 10
        frm.cmbPatchDisplay.SelectedIndex = 2
        frm.lstBankMax.SelectedIndex = 5
        frm.chkPatchRange.Checked = True
        frm.lstPatchMin.SelectedIndex = 2
        Dim image() As Byte = Saved(frm)
        ' Patch 12 is in bank B, so its name is the second slot, padded with spaces to the full
        ' slot width.
        Assert.Equal("Rock     ", Text.Encoding.ASCII.GetString(image, eBankNames + BYTES_PER_BANK_NAME, BYTES_PER_BANK_NAME))
        Assert.Equal(2, image(290 + 12) And 2)
        ' 10 shown is stored as 9 in the low seven bits.
        Assert.Equal(9, image(130 + 12) And &H7F) ' shown 1-based
        Assert.Equal(&H80, image(2) And &HC0)
        Assert.Equal(&H60, image(534) And &HF0)
        Assert.Equal(&H92, image(104))
        CloseAll()
    End Sub

    <Fact>
    Public Sub EffectsTab()
        Dim frm As frmMain = StartAdvanced()
        frm.scrEffect.Value = 2
        frm.chkEffectCCaNum.Checked = True
        frm.spnEffectCCaNum.Value = 40
        frm.spnEffectCCaOn.Value = 127
        frm.lstFxFswType.SelectedIndex = 2
        frm.lstMeGroup.SelectedIndex = 3
        frm.lstPedalXY.SelectedIndex = 1
        frm.txtEffectName.Text = "Wah"
        frm.chkEffectCCbRelays.Checked = True
        frm.lstFxOnRelay1.SelectedIndex = 0
        frm.lstFxOnRelay2.SelectedIndex = 1
        frm.lstFxOnRelay3.SelectedIndex = 2
        frm.lstFxOnRelay4.SelectedIndex = 0
        Dim image() As Byte = Saved(frm)
        ' 7 + 2 * 7 = 21 is where effect 2's bytes start if each effect takes seven bytes from
        ' offset 7: the CC number is at a, the on value at a + 2.
        Dim a As Integer = 7 + 2 * 7
        Assert.Equal({40, 127}, {image(a), image(a + 2)})
        Assert.Equal({128, &H20 Or &H44}, {image(a + 3), image(a + 5)})
        Assert.Equal(&H63, image(a + 6) And &HF7)
        Assert.Equal("Wah  ", Text.Encoding.ASCII.GetString(image, eFxName + 2 * BYTES_PER_FX_NAME, BYTES_PER_FX_NAME))
        ' Effect 11 makes the heel info label show a message, and the OK reply closes it.
        Using New Answers(Reply("OK"))
            frm.scrEffect.Value = 11
            ClickOn(frm.labHeelInfo)
        End Using
        Assert.Contains("heel", Messages.Single())
        CloseAll()
    End Sub

    <Fact>
    Public Sub AxeFxOptions()
        Dim frm As frmMain = StartAdvanced()
        Assert.False(frm.chkAxeFxSceneName.Enabled)
        frm.lstAxeFxModel.SelectedIndex = 3
        frm.chkAxeFxTuner.Checked = True
        frm.chkAxeFxBlocks.Checked = True
        frm.chkAxeFxPatchName.Checked = True
        ' One OK is for the patch-and-scene-name warning and one for the message raised by
        ' clicking the AFX3 block label.
        Using New Answers(Reply("OK"), Reply("OK"))
            frm.chkAxeFxSceneName.Checked = True
            frm.tabMain.SelectedTab = frm.tabEffects
            ClickOn(frm.labAFX3Block)
        End Using
        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("When selecting both patch and scene names", Messages(0))
        Dim image() As Byte = Saved(frm)
        ' &H80 Or &H10 Or 8 Or 3 = &H9B: model index 3 in the low bits with the three ticked
        ' options as flag bits.
        Assert.Equal(&H80 Or &H10 Or 8 Or 3, image(456))
        Assert.Equal(&H40, image(90) And &H40)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ChannelKeepsTheOtherBitsOfItsByte()
        Dim frm As frmMain = StartAdvanced()
        frm.cmbPatchDisplay.SelectedIndex = 3
        frm.chkPatchBase1.Checked = True
        frm.spnMidiChan.Value = 9
        ' &HC0 Or &H10 Or 8 = &HD8: channel 9 is stored as 8 in the low nibble while the display
        ' and base-1 bits above it stay set.
        Assert.Equal(&HC0 Or &H10 Or 8, CInt(Data(2)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub ProgramNumberKeepsFx9()
        Dim frm As frmMain = StartAdvanced()
        frm.chkPatchF9.Checked = True
        frm.spnMidiPC.Value = 100
        ' Program 100 is stored as 99 with bit 7 still set: &H80 Or 99 = 227.
        Assert.Equal(&H80 Or 99, CInt(Data(130)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub RadioButtonBeingUncheckedWritesNothing()
        Dim frm As frmMain = StartAdvanced()
        frm.optMidiLib.PerformClick()
        frm.optMidiPC.PerformClick()
        Assert.Equal(255, CInt(Data(3)))
        ' as when another type is picked and the last one's event comes after the new one's
        Data(3) = 129
        Data(4) = 20
        ' Unchecking by code mimics the late event, and the bytes set above must survive it.
        frm.optMidiPC.Checked = False
        Assert.Equal({129, 20}, {Data(3), Data(4)})
        CloseAll()
    End Sub

    <Fact>
    Public Sub BankNameKeepsBit7()
        Dim frm As frmMain = StartAdvanced()
        Data(eBankNames + 3) = Data(eBankNames + 3) Or &H80
        frm.txtBankName.Text = "Clean"
        ' Index 3 of "Clean" is "a", and its byte keeps the bit 7 set earlier: &H80 Or 97 = 225.
        Assert.Equal(&H80 Or Asc("a"), CInt(Data(eBankNames + 3)))
        Assert.Equal("Clean", frm.txtBankName.Text)
        CloseAll()
    End Sub

End Class
