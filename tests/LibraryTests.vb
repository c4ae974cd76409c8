''' <summary>
''' The Library and Overrides tabs and their dialogs.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' Sets both OnceWarning flags to True before any dialog is opened, so the dialog sequences
    ''' that the tests answer start from the same flag state.
    ''' </summary>
    Private Shared Function Advanced() As frmMain
        Dim frm As frmMain = StartAdvanced()
        OnceWarning.bLibMax = True
        OnceWarning.bOvrSpace = True
        Return frm
    End Function

    ''' <summary>Answers the library book dialog: the message, the description, then OK.</summary>
    Private Shared Function Book(message As String, desc As String, Optional more As Action(Of frmLibrary) = Nothing) As Func(Of Form, Boolean)
        ' Declines any form but frmLibrary. The fill-in is queued with BeginInvoke and True is
        ' returned at once, so the fields are set and OK is clicked after the dialog's own
        ' handling has run.
        Return Function(f)
                   If TypeOf f IsNot frmLibrary Then Return False
                   Dim dlg As frmLibrary = CType(f, frmLibrary)
                   dlg.BeginInvoke(Sub()
                                       dlg.txtMessage.Text = message
                                       dlg.txtDesc.Text = desc
                                       If more IsNot Nothing Then more(dlg)
                                       dlg.butOK.PerformClick()
                                   End Sub)
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub BooksAreAddedEditedMovedDeletedAndDescribed()
        Dim frm As frmMain = Advanced()
        frm.tabMain.SelectedTab = frm.tabLibrary
        Dim shown As String = ""
        ' Three handlers in one block: the book dialog opens the command dialog and then the
        ' display dialog, and both must be answered before OK is clicked.
        Using New Answers(Book("C0 05", "Clean", Sub(dlg)
                                                     dlg.butCommand.PerformClick()
                                                     dlg.butDisplay.PerformClick()
                                                 End Sub),
                          Function(f)
                              If TypeOf f IsNot frmLibCmdMac Then Return False
                              CType(f, frmLibCmdMac).spnPause.Value = 100
                              Return Click(f, "Insert Command")
                          End Function,
                          Function(f)
                              If TypeOf f IsNot frmLibDisplay Then Return False
                              shown = CType(f, frmLibDisplay).rtbBook.Text
                              f.BeginInvoke(New Action(AddressOf f.Close))
                              Return True
                          End Function)
            frm.butLibAdd.PerformClick()
        End Using
        ' Inserting the command with a pause of 100 puts its three bytes ahead of C0 05, and
        ' TmpLibHeader(0) holds the length, 5.
        Assert.Equal({&HF9, 100, 1, &HC0, 5}, Enumerable.Range(0, TmpLibHeader(0)).Select(Function(i) CInt(TmpLibData(0, i))))
        Assert.NotEqual("", shown)
        Using New Answers(Book("C0 06", ""))
            frm.butLibAdd.PerformClick()
        End Using
        Assert.Equal(2, CInt(Data(dLibCount)))
        ' The newly added C0 06 book is moved ahead of the first, so slot 0 now holds program 6,
        ' and slot 1 has the 5-byte book's length.
        frm.butLibMovePrev.PerformClick()
        Assert.Equal({6, 5}, {CInt(TmpLibData(0, 1)), CInt(TmpLibHeader(1))})
        Using New Answers(Book("C0 09", ""))
            frm.butLibEdit.PerformClick()
        End Using
        Assert.Equal(9, CInt(TmpLibData(frm.scrLibrary.Value, 1)))
        ' a checksum refused for the F7 before the caret leaves the whole message to be saved
        Using New Answers(Book("F0 01 F7 02 03", "", Sub(dlg)
                                                         ' Position 11 comes just after "02", so the F7 lies
                                                         ' before the caret.
                                                         dlg.txtMessage.SelectionStart = 11
                                                         ClickOn(dlg.butAxeFx)
                                                     End Sub), Reply("OK"))
            frm.butLibEdit.PerformClick()
        End Using
        Assert.StartsWith("The checksum is calculated", Messages.Single())
        ' The refused checksum leaves all five typed bytes stored unchanged.
        Assert.Equal({&HF0, 1, &HF7, 2, 3}, Enumerable.Range(0, TmpLibHeader(frm.scrLibrary.Value)).Select(Function(i) CInt(TmpLibData(frm.scrLibrary.Value, i))))
        frm.chkStartupBook.Checked = True
        frm.spnStartupBook.Value = 2
        ' Startup book 2 goes into the high nibble of &H353, giving &H20.
        Assert.Equal(&H20, Data(&H353) And &HF0)
        ' the descriptions go to a .nfo file beside the .eep and come back with it
        Dim file As String = Path.Combine(FileTests.NewFolder("library"), "books.eep")
        FileTests.SaveAs(frm, file)
        Assert.Contains("Clean", IO.File.ReadAllText(Path.ChangeExtension(file, ".nfo")))
        ' Cleared so that only reading the .nfo on Open can bring the description back.
        DescLib(2) = ""
        FileTests.Open(frm, file)
        Assert.Equal("Clean", DescLib(2))
        Using New Answers(Reply("Yes"))
            frm.butLibDelete.PerformClick()
        End Using
        Assert.Equal(1, CInt(Data(dLibCount)))
        CloseAll()
    End Sub

    ''' <summary>Answers the override dialog: does what is asked in it, then OK.</summary>
    Private Shared Function Ovr(work As Action(Of frmOverrides)) As Func(Of Form, Boolean)
        ' Same deferral as Book: the work and the Save click run through BeginInvoke after the
        ' handler has returned True.
        Return Function(f)
                   If TypeOf f IsNot frmOverrides Then Return False
                   Dim dlg As frmOverrides = CType(f, frmOverrides)
                   dlg.BeginInvoke(Sub()
                                       work(dlg)
                                       dlg.butSave.PerformClick()
                                   End Sub)
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub OverridesAreAddedEditedMovedAndDeleted()
        Dim frm As frmMain = Advanced()
        frm.tabMain.SelectedTab = frm.tabOverrides
        Dim free As Integer = GetFreeBytes(False)
        ' Choosing group index 2 in the multi-patch dialog is stored as PATCH_COUNT + 2 in the
        ' patch list, as checked below.
        Using New Answers(Ovr(Sub(dlg)
                                  dlg.butMulti.PerformClick()
                                  dlg.chkOvrEffect01.Checked = True
                              End Sub),
                          Function(f)
                              If TypeOf f IsNot frmOvrMultiPatch Then Return False
                              CType(f, frmOvrMultiPatch).lstPatchGroup.SetSelected(2, True)
                              Return Click(f, "Add")
                          End Function)
            frm.butOvrAdd.PerformClick()
        End Using
        ' one header byte, one bank entry, one effect byte
        Assert.Equal(1, CInt(Data(dOvrCount)))
        Assert.Equal(PATCH_COUNT + 2, CInt(TmpOvrPatchList(0, 0)))
        ' The new override uses three bytes, so both the free count and its label must drop by 3.
        Assert.Equal(free - 3, GetFreeBytes(False))
        Assert.Equal(Plural(free - 3, "byte", "s") & " free", frm.labOvrFree.Text)
        Using New Answers(Ovr(Sub(dlg) dlg.lstPatches.SetSelected(5, True)), Reply("Yes"))
            frm.butOvrAdd.PerformClick()
        End Using
        Assert.Equal(2, CInt(Data(dOvrCount)))
        Assert.Equal(5, CInt(TmpOvrPatchList(1, 0)))
        frm.butOvrMovePrev.PerformClick()
        ' Moving the second override earlier swaps the two lists: patch 5 is now first and the
        ' group second.
        Assert.Equal({5, PATCH_COUNT + 2}, {CInt(TmpOvrPatchList(0, 0)), CInt(TmpOvrPatchList(1, 0))})
        Using New Answers(Ovr(Sub(dlg) dlg.lstPatches.SetSelected(6, True)), Reply("Yes"))
            frm.butOvrEdit.PerformClick()
        End Using
        ' The edit adds patch 6 to the selected override, next to patch 5.
        Assert.Equal({5, 6}, {CInt(TmpOvrPatchList(frm.scrOverride.Value, 0)), CInt(TmpOvrPatchList(frm.scrOverride.Value, 1))})
        Using New Answers(Reply("Yes"))
            frm.butOvrDelete.PerformClick()
        End Using
        Assert.Equal(1, CInt(Data(dOvrCount)))
        ' Deleting the selected override leaves only the group override, back in slot 0.
        Assert.Equal(PATCH_COUNT + 2, CInt(TmpOvrPatchList(0, 0)))
        CloseAll()
    End Sub

End Class
