Imports FennoRel.My

''' <summary>
''' The editor's jobs: File menu, recent files, modes, footswitch assignment.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub NewAndExitAskToSaveAChangedFile()
        ' Ticking a patch option marks the settings dirty, and the save prompts checked below
        ' depend on that.
        Dim frm As frmMain = StartEditor("TB-8")
        frm.chkPatchF1.Checked = True
        Assert.True(bSettingsDirty)
        ' Both New and Exit show the same save prompt. Cancelling both leaves the form open and
        ' the changes still unsaved.
        Using New Answers(Reply("Cancel"), Reply("Cancel"))
            frm.NewToolStripMenuItem.PerformClick()
            frm.ExitToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"Save current settings?", "Save current settings?"}, Messages)
        Assert.True(frm.Visible)
        Assert.True(bSettingsDirty)
        ' Answering No discards the changes, and the model picked in the selection dialog becomes
        ' the current model with clean settings.
        Using New Answers(Reply("No"), Function(f) TypeOf f Is frmModelSelect AndAlso Click(f, "TB-5"))
            frm.NewToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("TB-5", strModel)
        Assert.False(bSettingsDirty)
        CloseAll()
    End Sub

    <Fact>
    Public Sub RecentFilesAreListedAndAMissingOneCanBeDropped()
        Dim frm As frmMain = StartEditor("TB-8")
        Dim file As String = Path.Combine(FileTests.NewFolder("recent"), "recent.eep")
        ' Saving under a new name puts that file in the first recent-file slot.
        FileTests.SaveAs(frm, file)
        Assert.Equal(file, GetMru(1))
        Assert.True(frm.mnuFileMru1.Available)
        Assert.Contains("recent.eep", frm.mnuFileMru1.Text)
        ' the startup dialog lists it, and opens it
        CloseAll()
        ' This main form is new, so no file comes from the command line and the load falls through
        ' to MenuFileNew. There the selection dialog's recent entry opens the saved file, and the
        ' title then starts with its name.
        frm = MyProject.Forms.frmMain
        Dim listed As String = ""
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmModelSelect Then Return False
                              Dim dlg As frmModelSelect = CType(f, frmModelSelect)
                              dlg.butOpen.PerformClick()
                              listed = dlg.mnuMRU1.Text
                              dlg.mnuMRU1.PerformClick()
                              Return True
                          End Function)
            frm.Show()
        End Using
        Assert.Contains("recent.eep", listed)
        Assert.Contains("recent.eep - ", frm.Text)
        ' a file that is gone is offered for removal
        IO.File.Delete(file)
        ' The file was deleted before the click, so opening it fails with a message. Answering Yes
        ' drops it from all five recent slots.
        Using New Answers(Reply("Yes"))
            frm.mnuFileMru1.PerformClick()
        End Using
        Assert.StartsWith("Cannot find file:", Messages.Single())
        Assert.DoesNotContain(file, Enumerable.Range(1, 5).Select(Function(i) GetMru(i)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub AdvancedTabsComeAndGoAndKeepWhatBasicCannotShow()
        Dim frm As frmMain = StartAdvanced()
        Assert.Equal(9, frm.tabMain.TabCount)
        Using New Answers(Function(f) TypeOf f Is frmSendMidi AndAlso Click(f, "OK"))
            ' A send MIDI assignment stores 63 in the low six bits of Data(458), a type that basic
            ' mode cannot show.
            EmulatorTests.Assign(frm, frm.butFsw02, frm.mnuFswSendMIDI)
        End Using
        Assert.Equal(&H3F, Data(458) And &H3F)
        ' Basic mode removes the four advanced tabs. SetMode moves the send MIDI entry to hidden
        ' storage and zeroes its slot.
        frm.BasicOperationToolStripMenuItem.PerformClick()
        Assert.Equal(5, frm.tabMain.TabCount)
        Assert.Equal(0, CInt(Data(458)))
        ' The slot is empty again in advanced mode, so SetMode puts the stored entry back.
        frm.AdvancedOptionsToolStripMenuItem.PerformClick()
        Assert.Equal(9, frm.tabMain.TabCount)
        Assert.Equal(&H3F, Data(458) And &H3F)
        CloseAll()
    End Sub

    <Fact>
    Public Sub FootswitchMenuAssignsEachKindOfAction()
        Dim frm As frmMain = StartAdvanced()
        Dim fsw As Button = frm.butFsw02
        ' Each result packs the button's two bytes, Data(458) low and Data(494) high. For example,
        ' 4 + 256 * 134 means 4 and &H86.
        Dim assigned = Function(item As ToolStripMenuItem) As Integer
                           EmulatorTests.Assign(frm, fsw, item)
                           Return Data(458) + 256 * Data(494)
                       End Function
        Assert.Equal(4, assigned(frm.mnuFswPatch3))
        Assert.Equal(4 + 256 * (&H80 + 6), assigned(frm.mnuFsw2ndPatch5))
        Assert.Equal(17, assigned(frm.mnuFswEffect2))
        Assert.Equal(57, assigned(frm.mnuFswPage2))
        Assert.Equal(4, assigned(frm.mnuFswPatch3))
        ' The hold and also variants differ only in bits &H40, &H80 or &HC0 added to the first
        ' byte.
        Assert.Equal(4 + &H40 + 256 * 54, assigned(frm.mnuFswOrHoldPageUp))
        Assert.Equal(4 + &H80 + 256 * 56, assigned(frm.mnuFswAndHoldPage1))
        Assert.Equal(4 + &HC0 + 256 * 56, assigned(frm.mnuFswAlsoPage1))
        Assert.Equal(0, assigned(frm.mnuFswNone))
        ' relays and bank/patch through their dialogs
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmFswRelays Then Return False
                              CType(f, frmFswRelays).lstFswRelay2.SelectedIndex = 2
                              Return Click(f, "OK")
                          End Function)
            ' The relay dialog yields type 27, the value SetMode treats as a set relay entry.
            Assert.Equal(27 + 256 * (&H20 Or &H2), assigned(frm.mnuFswEffectRelays))
        End Using
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmBankPatch Then Return False
                              ClickOn(f.Controls.OfType(Of Label)().First(Function(l) l.Text = "B3"))
                              Return True
                          End Function)
            ' Bank/patch sets bit 64 in the second byte, which SetMode tests when hiding it in
            ' basic mode.
            Assert.Equal(4 + 256 * (1 Or 32 Or 64), assigned(frm.mnuFswPatchBank))
        End Using
        Using New Answers(Reply("Yes"))
            frm.butClearFsw.PerformClick()
        End Using
        ' Clearing zeroes both bytes of the first eight footswitches.
        Assert.Equal(0, Enumerable.Range(0, 8).Sum(Function(i) Data(458 + i) + Data(494 + i)))
        CloseAll()
    End Sub

End Class
