Imports FennoRel.My

Public Class EmulatorTests

    ''' <summary>Assigns a footswitch through its menu, as a click on the switch and the item does.</summary>
    Friend Shared Sub Assign(frm As frmMain, fsw As Button, item As ToolStripMenuItem)
        fsw.PerformClick()
        item.PerformClick()
        frm.mnuFsw.Close()
    End Sub

    ''' <summary>
    ''' Runs the emulator from the editor's menu, does what is asked in it, and closes it; returns
    ''' what the stand-in MIDI device was sent.
    ''' </summary>
    Friend Shared Function RunEmulator(frm As frmMain, work As Action(Of frmEmulator)) As String()
        Dim log As String = Path.Combine(FileTests.NewFolder("midi"), "midi.log")
        Environment.SetEnvironmentVariable("WINMM_STUB_LOG", log)
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmEmulator Then Return False
                              work(CType(f, frmEmulator))
                              f.BeginInvoke(New Action(AddressOf f.Close))
                              Return True
                          End Function)
            frm.RunEmulatorToolStripMenuItem.PerformClick()
        End Using
        Environment.SetEnvironmentVariable("WINMM_STUB_LOG", Nothing)
        Return If(File.Exists(log), File.ReadAllLines(log), {})
    End Function

    Friend Shared Function Switch(emu As frmEmulator, text As String) As Label
        Return emu.Controls.OfType(Of Label)().First(Function(l) l.Visible AndAlso l.Text = text)
    End Function

    <Fact>
    Public Sub PatchSwitchSendsItsProgramToTheDevice()
        Dim frm As frmMain = StartEditor("TB-8")
        Assign(frm, frm.butFsw02, frm.mnuFswPatch3)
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

End Class
