''' <summary>
''' Faults that gave wrong results, each checked through the program's own code.
''' </summary>
Public Class RegressionTests

    ''' <summary>Puts library books in place as opening a file does.</summary>
    Friend Shared Sub Books(ParamArray books()() As Byte)
        ' Writes the count, each book's length and its bytes into the library tables only; callers
        ' then Reload so the editor shows them.
        Data(dLibCount) = CByte(books.Length)
        For i As Integer = 0 To books.Length - 1
            TmpLibHeader(i) = CByte(books(i).Length)
            For j As Integer = 0 To books(i).Length - 1
                TmpLibData(i, j) = books(i)(j)
            Next
        Next
    End Sub

    ''' <summary>One override, for patch, of header hdr with the summary bytes given.</summary>
    Friend Shared Sub Override(patch As Byte, hdr As Byte, ParamArray fx() As Byte)
        ' Fills override slot 0 only, with its header, a single patch and the given summary bytes.
        Data(dOvrCount) = 1
        TmpOvrHeader(0) = hdr
        TmpOvrPatchList(0, 0) = patch
        For j As Integer = 0 To fx.Length - 1
            TmpOvrFxList(0, j) = fx(j)
        Next
    End Sub

    <Fact>
    Public Sub EffectSwitchesItsPedalToY()
        Dim frm As frmMain = StartEditor("TB-8")
        frm.scrEffect.Value = 0
        frm.chkEffectCCaNum.Checked = True
        frm.lstPedalXY.SelectedIndex = 1
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswEffect1)
        Dim axis As String = ""
        EmulatorTests.RunEmulator(frm, Sub(emu)
                                           Press(EmulatorTests.Switch(emu, "Effect 1"))
                                           axis = emu.labPedal0XY.Text
                                       End Sub)
        ' Index 1 of lstPedalXY is Y, and pressing the effect's switch must move pedal 0 to it.
        Assert.Equal("Y", axis)
        CloseAll()
    End Sub

    <Fact>
    Public Sub AxeFxNumberLeavesOutFx9()
        Dim frm As frmMain = StartAdvanced()
        frm.cmbPatchDisplay.SelectedIndex = 2
        frm.chkMidiMSB.Checked = True
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswPatch3)
        ' The stored program 5 shows as 006: the number plus one, with the FX9 bit left out, which
        ' would otherwise give 134.
        Data(130 + 3) = 5 Or &H80
        Dim lcd As String = ""
        EmulatorTests.RunEmulator(frm, Sub(emu)
                                           Press(EmulatorTests.Switch(emu, "Patch 3"))
                                           lcd = emu.labLcd2.Text
                                       End Sub)
        Assert.StartsWith("Axe-FX 006", lcd)
        CloseAll()
    End Sub

    <Fact>
    Public Sub LibraryBookCommandsAndLog()
        Dim frm As frmMain = StartAdvanced()
        frm.optMidiLib.PerformClick()
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswPatch3)
        ' Set Page 4, pause 5 ms, then a SysEx message and a program change
        Books(New Byte() {249, 0, 51, 249, 5, 1, &HF0, 1, &HF7, &HC0, 5})
        ' A program byte of 0 makes patch 3 use the first book.
        Data(130 + 3) = 0
        Dim page As String = "", log As String = ""
        Dim sent() As String = EmulatorTests.RunEmulator(frm, Sub(emu)
                                                                  Press(EmulatorTests.Switch(emu, "Patch 3"))
                                                                  page = emu.labPage.Text
                                                                  log = emu.rtbMidi.Text
                                                              End Sub)
        Assert.Equal("Page 4", page)
        Dim lines() As String = log.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToArray()
        Assert.Contains("(Pause 5 milliseconds)", lines)
        Assert.Contains("F0 01 F7", lines)
        Assert.Contains("C0 05", lines)
        ' The stub sees the SysEx and the program change as one line, while the emulator logs them
        ' on separate lines and shows the page and pause commands as text.
        Assert.Contains("F0 01 F7 C0 05", sent)
        CloseAll()
    End Sub

    <Fact>
    Public Sub OrHoldPageShowsInPageColour()
        Dim frm As frmMain = StartAdvanced()
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswPatch1)
        ' A second item on the same switch adds the "or hold" action; the label that starts with
        ' "or " should take the page colour.
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswOrHoldPageUp)
        Dim colour As Color
        EmulatorTests.RunEmulator(frm, Sub(emu) colour = emu.Controls.OfType(Of Label)().First(Function(l) l.Visible AndAlso l.Text.StartsWith("or ")).BackColor)
        Assert.Equal(clrPage, colour)
        CloseAll()
    End Sub

    <Fact>
    Public Sub EditingABookCountsItsOwnBytesAsFree()
        Dim frm As frmMain = StartAdvanced()
        ' little space left: the first book, of 10 bytes, is edited unchanged
        Books(New Byte(9) {}, New Byte(247) {}, New Byte(247) {}, New Byte(247) {}, New Byte(199) {})
        FileTests.Reload(frm)
        Assert.Equal(41, GetFreeBytes(False))
        Dim free As String = ""
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmLibrary Then Return False
                              free = CType(f, frmLibrary).labSpace.Text
                              Return Click(f, "Cancel")
                          End Function)
            frm.tabMain.SelectedTab = frm.tabLibrary
            frm.butLibEdit.PerformClick()
        End Using
        ' The dialog's figure is expected to be the editor's free count less one.
        Assert.Equal(Plural(GetFreeBytes(False) - 1, "byte", "s") & " free", free)
        CloseAll()
    End Sub

    <Fact>
    Public Sub DeletingABookRenumbersEachPatchByItsOwnType()
        Dim frm As frmMain = StartAdvanced()
        Books({1}, {2})
        ' patch 5 sends library books through MIDI override 1; the patch on show sends programs
        Data(eOvrMIDI + 1) = 129
        Override(5, &H8, &H20)
        Data(130 + 5) = 1 ' book 2
        FileTests.Reload(frm)
        Using New Answers(Reply("Yes"))
            frm.tabMain.SelectedTab = frm.tabLibrary
            frm.butLibDelete.PerformClick()
        End Using
        ' Patch 5 sends books through its override, so deleting a book renumbers its program byte
        ' from 1 to 0.
        Assert.Equal(0, CInt(Data(130 + 5)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub OverrideTooLargeForTheSpaceIsNotStored()
        Dim frm As frmMain = StartAdvanced()
        ' 4 * 248 = 992 bytes of books leave 4 free, too few for four patches plus an effect.
        Books(New Byte(247) {}, New Byte(247) {}, New Byte(247) {}, New Byte(247) {})
        FileTests.Reload(frm)
        Assert.Equal(4, GetFreeBytes(False))
        OnceWarning.bOvrSpace = True
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmOverrides Then Return False
                              Dim ovr As frmOverrides = CType(f, frmOverrides)
                              For i As Integer = 0 To 3
                                  ovr.lstPatches.SetSelected(i * 2, True)
                              Next
                              ovr.chkOvrEffect01.Checked = True
                              Return Click(f, "OK")
                          End Function, Reply("OK"), Function(f) TypeOf f Is frmOverrides AndAlso Click(f, "Cancel"), Reply("Yes"))
            frm.tabMain.SelectedTab = frm.tabOverrides
            frm.butOvrAdd.PerformClick()
        End Using
        Assert.StartsWith("Sorry, not enough space", Messages(0))
        ' After the refusal no override is stored.
        Assert.Equal(0, CInt(Data(dOvrCount)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub OrHoldBankTickStaysWithItsSwitch()
        Dim frm As frmMain = StartAdvanced()
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswPatch1)
        EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswOrHoldBankA)
        frm.butFsw02.PerformClick()
        ' The tick follows switch 2's own or-hold bank, and switch 3's menu must show it cleared.
        Assert.True(frm.mnuFswOrHoldBankA.Checked)
        frm.mnuFsw.Close()
        frm.butFsw03.PerformClick()
        Assert.False(frm.mnuFswOrHoldBankA.Checked)
        frm.mnuFsw.Close()
        CloseAll()
    End Sub

    <Fact>
    Public Sub BlankNameBesideANamedOneIsDefaulted()
        Dim frm As frmMain = StartAdvanced()
        frm.scrPatchNum.Value = 10
        frm.txtBankName.Text = "Rock"
        frm.scrPatchNum.Value = 0
        frm.txtBankName.Text = ""
        frm.scrEffect.Value = 1
        frm.txtEffectName.Text = "Wah"
        frm.scrEffect.Value = 0
        frm.txtEffectName.Text = ""
        Dim image() As Byte = HandlerTests.Saved(frm)
        ' A name left blank while another name in its table is set gets its default when saved.
        Assert.Equal("Bank A", Text.Encoding.ASCII.GetString(image, eBankNames, BYTES_PER_BANK_NAME).Trim())
        Assert.Equal("Fx1", Text.Encoding.ASCII.GetString(image, eFxName, BYTES_PER_FX_NAME).Trim())
        CloseAll()
    End Sub

    <Fact>
    Public Sub OverridesOnlyTouchTheirOwnPatch()
        StartEditor("TB-8")
        ' override 1 puts override effect 1 on heel slot 11 (high nibble of summary byte 5)
        Override(5, 1, &HB1)
        Data(eOvrFxAbbrev) = Asc("W")
        GetPatchOverrides(5)
        Assert.Equal(1, OvrSummary(5) >> 4)
        ' The override changes nothing in Actual at the pedal address.
        Assert.Equal(Data(cPedal0CcNumX + 1), Actual(cPedal0CcNumX + 1))
        GetPatchOverrides(6)
        ' Loading patch 6 must clear what patch 5's override put in the summary.
        Assert.Equal(0, OvrSummary(5))
        CloseAll()
    End Sub

    <Fact>
    Public Sub PageLedLeavesASwitchMadeSendMidi()
        Dim frm As frmMain = StartAdvanced()
        frm.tabFswPage.SelectedIndex = 1
        EmulatorTests.Assign(frm, frm.butFsw03, frm.mnuFswPageLedRed)
        ' The red page LED on the second page writes &H11 at 530 + 1, and assigning Send MIDI
        ' afterwards must reset it to 0.
        Assert.Equal(&H11, CInt(Data(530 + 1)))
        Using New Answers(Function(f) TypeOf f Is frmSendMidi AndAlso Click(f, "OK"))
            EmulatorTests.Assign(frm, frm.butFsw03, frm.mnuFswSendMIDI)
        End Using
        Assert.Equal(&H3F, Data(458 + 9) And &H3F)
        Assert.Equal(0, CInt(Data(530 + 1)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub BankPatchDialogGreysOnlyRealPairs()
        Dim frm As frmMain = StartAdvanced()
        ' switch 1 sends book 74, switch 3 is Patch 3 of bank B, switch 5 sets relays (1 on, 3 off)
        Data(458) = FSW_LIB_MIDI : Data(494) = 74
        ' 1 Or 32 Or 64 = &H61, the value that basic mode restores below.
        Data(458 + 2) = 4 : Data(494 + 2) = 1 Or 32 Or 64
        Data(458 + 4) = FSW_FX_RELAYS : Data(494 + 4) = 81
        Dim taken As New List(Of String)
        Dim look As Func(Of Form, Boolean) = Function(f)
                                                 If TypeOf f IsNot frmBankPatch Then Return False
                                                 taken.AddRange(f.Controls.OfType(Of Label)().Where(Function(l) Not l.Enabled).Select(Function(l) l.Text))
                                                 f.Close()
                                                 Return True
                                             End Function
        Using New Answers(look)
            EmulatorTests.Assign(frm, frm.butFsw03, frm.mnuFswPatchBank)
        End Using
        ' Only the real bank-patch pair is greyed; the book switch and the relay switch are not.
        Assert.Equal({"B3"}, taken)
        ' the relay switch itself has no pair to preselect
        Using New Answers(look)
            EmulatorTests.Assign(frm, frm.butFsw08, frm.mnuFswPatchBank)
        End Using
        ' 255 means no pair was preselected.
        Assert.Equal(255, CInt(BankPatchSelection))
        CloseAll()
    End Sub

    <Fact>
    Public Sub SaveToAMissingFolderShowsTheErrorAndKeepsTheSettings()
        Dim frm As frmMain = StartAdvanced()
        frm.txtBankName.Text = "Rock"
        ' The subfolder "no" doesn't exist inside the new folder, so the save fails; OK closes the
        ' error, and the settings stay dirty while the title keeps its old file.
        FileTests.SaveAs(frm, Path.Combine(FileTests.NewFolder("missing"), "no", "x.eep"), Reply("OK"))
        Assert.Contains("no", Messages.Single())
        Assert.True(frm.Visible)
        Assert.True(bSettingsDirty)
        Assert.DoesNotContain("x.eep", frm.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub BasicModeKeepsEveryBankPairAside()
        Dim frm As frmMain = StartAdvanced()
        ' switch 3 is Patch 3 of bank B
        Data(458 + 2) = 4 : Data(494 + 2) = 1 Or 32 Or 64
        frm.BasicOperationToolStripMenuItem.PerformClick()
        ' Basic mode clears the pair bytes, and going back to Advanced restores 4 and &H61.
        Assert.Equal({0, 0}, {CInt(Data(458 + 2)), CInt(Data(494 + 2))})
        frm.AdvancedOptionsToolStripMenuItem.PerformClick()
        Assert.Equal({4, &H61}, {CInt(Data(458 + 2)), CInt(Data(494 + 2))})
        CloseAll()
    End Sub

End Class
