Imports FennoRel.My

''' <summary>
''' Drives the editor's footswitch menu and then its emulator window the way a user clicks them, and
''' checks two records of the result: the emulator's own MIDI log text and the lines written to the
''' file named in WINMM_STUB_LOG. Each test assigns switches with Assign first, because the emulator
''' is opened from the editor's settings as they stand. RunEmulator then hands the open emulator to
''' a callback and closes it. Switch and Fsw find the emulator's visible labels, by caption or by
''' tag, for Press.
''' </summary>
Public Class EmulatorTests

    ''' <summary>Assigns a footswitch through its menu, as a click on the switch and the item does.</summary>
    Friend Shared Sub Assign(frm As frmMain, fsw As Button, item As ToolStripMenuItem)
        ' The switch is clicked before the item so that the menu item applies to that switch;
        ' closing mnuFsw afterwards keeps the menu from staying open into the next Assign.
        fsw.PerformClick()
        item.PerformClick()
        frm.mnuFsw.Close()
    End Sub

    ''' <summary>
    ''' Runs the emulator from the editor's menu, does what is asked in it, and closes it; returns
    ''' what the stand-in MIDI device was sent.
    ''' </summary>
    Friend Shared Function RunEmulator(frm As frmMain, work As Action(Of frmEmulator)) As String()
        ' NewFolder deletes any earlier folder of this name, so lines left by a previous run can't
        ' be read back as this run's sends.
        Dim log As String = Path.Combine(FileTests.NewFolder("midi"), "midi.log")
        Environment.SetEnvironmentVariable("WINMM_STUB_LOG", log)
        ' The handler returns False for any form but frmEmulator. For the emulator it runs work,
        ' then queues Close with BeginInvoke rather than closing inside the handler.
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmEmulator Then Return False
                              work(CType(f, frmEmulator))
                              f.BeginInvoke(New Action(AddressOf f.Close))
                              Return True
                          End Function)
            frm.RunEmulatorToolStripMenuItem.PerformClick()
        End Using
        Environment.SetEnvironmentVariable("WINMM_STUB_LOG", Nothing)
        ' If nothing was sent there may be no log file, and an empty array is returned instead of
        ' throwing, so callers' Contains checks fail cleanly.
        Return If(File.Exists(log), File.ReadAllLines(log), {})
    End Function

    Friend Shared Function Switch(emu As frmEmulator, text As String) As Label
        ' First throws when no visible label has this caption, so a missing switch fails the test
        ' here at the lookup.
        Return emu.Controls.OfType(Of Label)().First(Function(l) l.Visible AndAlso l.Text = text)
    End Function

    <Fact>
    Public Sub PatchSwitchSendsItsProgramToTheDevice()
        Dim frm As frmMain = StartEditor("TB-8")
        Assign(frm, frm.butFsw02, frm.mnuFswPatch3)
        ' 42 Or &H80 = 170: the low seven bits carry program 42 = &H2A, which is the "C0 2A"
        ' expected below, and bit 7 is the FX9 flag.
        Data(130 + 3) = 42 Or &H80 ' program 42, FX9 on by default
        Dim logged As String = ""
        Dim sent() As String = RunEmulator(frm, Sub(emu)
                                                    Press(Switch(emu, "Patch 3"))
                                                    logged = emu.rtbMidi.Text
                                                End Sub)
        Assert.Contains("C0 2A", sent)
        Assert.Contains("C0 2A   PC:42", logged)
        CloseAll()
    End Sub

    ''' <summary>The emulator's footswitch that the editor numbers so.</summary>
    Friend Shared Function Fsw(emu As frmEmulator, number As String) As Label
        Return emu.Controls.OfType(Of Label)().First(Function(l) l.Visible AndAlso l.Name.EndsWith("a") AndAlso CStr(l.Tag) = number)
    End Function

    <Fact>
    Public Sub EachKindOfSwitchPedalAndLog()
        Dim frm As frmMain = StartAdvanced()
        ' Effect 1 uses CC 40 = &H28 with off 0 and on 127 = &H7F, so two presses of its switch
        ' should send "B0 28 7F" then "B0 28 00".
        frm.scrEffect.Value = 0
        frm.chkEffectCCaNum.Checked = True
        frm.spnEffectCCaNum.Value = 40
        frm.spnEffectCCaOff.Value = 0
        frm.spnEffectCCaOn.Value = 127
        frm.chkCcUpDown.Checked = True
        frm.spnUpDownCcNum.Value = 20
        ' Reload saves and reopens, so the editor picks up the book written straight into the
        ' tables.
        RegressionTests.Books(New Byte() {&HC0, 7})
        FileTests.Reload(frm)
        Assign(frm, frm.butFsw02, frm.mnuFswEffect1)
        Assign(frm, frm.butFsw03, frm.mnuFswBankUp)
        Assign(frm, frm.butFsw04, frm.mnuFswEffectRelay1)
        Assign(frm, frm.butFsw05, frm.mnuFswFxUp1)
        Using New Answers(Function(f) TypeOf f Is frmSendMidi AndAlso Click(f, "OK"))
            Assign(frm, frm.butFsw08, frm.mnuFswSendMIDI)
        End Using
        Assign(frm, frm.butFsw09, frm.mnuFswPage2)
        Dim bank, relay, page, cleared As String
        Dim sent() As String = RunEmulator(frm, Sub(emu)
                                                    Press(Fsw(emu, "1"))
                                                    Press(Fsw(emu, "1"))
                                                    Press(Fsw(emu, "2"))
                                                    bank = emu.labLcd1.Text
                                                    Press(Fsw(emu, "3"))
                                                    relay = emu.rtbMidi.Text
                                                    Press(Fsw(emu, "4"))
                                                    Press(Fsw(emu, "5"))
                                                    emu.scrPedal0.Value = 27
                                                    Press(Fsw(emu, "6"))
                                                    page = emu.labPage.Text
                                                    emu.mnuRtbClear.PerformClick()
                                                    cleared = emu.rtbMidi.Text
                                                End Sub)
        ' Take(2) with Equal checks the order too: the first press turns the effect on and the
        ' second turns it off.
        Assert.Equal({"B0 28 7F", "B0 28 00"}, sent.Where(Function(l) l.StartsWith("B0 28")).Take(2))
        ' The LCD holds only 11 characters, so only that prefix of the bank name at index 1 is
        ' compared.
        Assert.StartsWith(Strings.Left(GetName(eBankNames, BYTES_PER_BANK_NAME, 1), 11), bank)
        Assert.Contains("Relay ON: 1", relay)
        Assert.Contains(sent, Function(l) l.StartsWith("B0 14 "))
        Assert.Contains("C0 07", sent)
        Assert.Contains(sent, Function(l) l = "B0 " & Data(cPedal0CcNumX).ToString("X2") & " 64")
        Assert.Equal("Page 2", page)
        Assert.Equal("", cleared)
        CloseAll()
    End Sub

End Class
