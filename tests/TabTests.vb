''' <summary>
''' Page names, banks and LEDs; steppers and BS-2 pedals; the PC tab.
''' </summary>
Public Class TabTests

    <Fact>
    Public Sub PageNameBankAndLed()
        Dim frm As frmMain = StartAdvanced()
        frm.tabFswPage.SelectedIndex = 2
        frm.txtPageName.Text = "Solo"
        frm.lstPageBank.SelectedIndex = 4
        EmulatorTests.Assign(frm, frm.butFsw03, frm.mnuFswPageLedGreen)
        Dim image() As Byte = HandlerTests.Saved(frm)
        ' The name takes BYTES_PER_PAGE_NAME bytes at page 2's slot. The trailing space shows that
        ' "Solo" is padded to that length, which is five.
        Assert.Equal("Solo ", Text.Encoding.ASCII.GetString(image, ePageNames + 2 * BYTES_PER_PAGE_NAME, BYTES_PER_PAGE_NAME))
        ' Bank index 4 lands in the high nibble of PAGEBANK_SELECT as &H40.
        Assert.Equal(&H40, image(PAGEBANK_SELECT) And &HF0)
        Assert.Equal(3, image(PAGEBANK + 1) And &HF)
        Assert.Equal(&H12, CInt(image(530 + 2)))
        ' Leaving the page and coming back reloads the fields from the data. The label numbers
        ' pages from 1, so index 2 reads "Page 3 Name:".
        frm.tabFswPage.SelectedIndex = 0
        frm.tabFswPage.SelectedIndex = 2
        Assert.Equal({"Solo", "Page 3 Name:", 4}, {frm.txtPageName.Text, frm.labPageName.Text, CObj(frm.lstPageBank.SelectedIndex)})
        CloseAll()
    End Sub

    <Fact>
    Public Sub StepperAndBs2Pedal()
        Dim frm As frmMain = StartAdvanced()
        frm.scrUpDown.Value = 1
        frm.chkCcUpDown.Checked = True
        frm.spnUpDownCcNum.Value = 20
        frm.spnDownLimit.Value = 10
        frm.spnUpLimit.Value = 90
        frm.spnUpDownStart.Value = 50
        frm.spnUpDownStep.Value = 5
        frm.chkUpDownStartSend.Checked = True
        frm.scrPedal.Value = 1
        frm.optPedalBS2.Checked = True
        frm.optBS2UpDown1.Checked = True
        Dim image() As Byte = HandlerTests.Saved(frm)
        ' CC number, down limit, up limit and start sit at 539 to 542, and the step sits at 544,
        ' with 543 skipped.
        Assert.Equal({20, 10, 90, 50}, Enumerable.Range(539, 4).Select(Function(a) CInt(image(a))))
        Assert.Equal(5, CInt(image(544)))
        Assert.Equal(&H20, image(97) And &H20)
        ' With the BS-2 pedal set to stepper 1, the pedal's CC byte becomes &H93.
        Assert.Equal(&H93, CInt(image(cPedal1CcNumX)))
        frm.optBS2Page.Checked = True
        ' This reads Data rather than a saved image, so choosing the page option writes &H92 at
        ' once.
        Assert.Equal(&H92, CInt(Data(cPedal1CcNumX)))
        CloseAll()
    End Sub

    <Fact>
    Public Sub PatchChangeCommandsAndEventOrder()
        Dim frm As frmMain = StartAdvanced()
        frm.scrPatchChange.Value = 2
        frm.chkPcCcNum.Checked = True
        frm.spnPcCcNum.Value = 40
        frm.spnPcCcVal.Value = 3
        ' Without the library option, the CC number and value are stored at 874 and 875 as
        ' entered.
        Assert.Equal({40, 3}, {CInt(Data(874)), CInt(Data(875))})
        OnceWarning.bLibMax = True
        frm.chkPcLib.Checked = True
        ' With the library option, the same two bytes become 129 and 1.
        Assert.Equal({129, 1}, {CInt(Data(874)), CInt(Data(875))})
        frm.spnWaitAfterPC.Value = 25
        ' Pause moved from first to last
        Using New Answers(Function(f)
                              If TypeOf f IsNot frmPcEvents Then Return False
                              Dim dlg As frmPcEvents = CType(f, frmPcEvents)
                              dlg.BeginInvoke(Sub()
                                                  For i As Integer = 1 To 3
                                                      dlg.butDown.PerformClick()
                                                  Next
                                                  dlg.butOK.PerformClick()
                                              End Sub)
                              Return True
                          End Function)
            frm.tabMain.SelectedTab = frm.tabPC
            frm.butPcEvents.PerformClick()
        End Using
        Dim image() As Byte = HandlerTests.Saved(frm)
        Assert.Equal(25, CInt(image(450)))
        ' Byte 457 packs four two-bit event codes, first event lowest. Moving the first event down
        ' three times gives the order 1, 2, 3, 0, which is 1 + 8 + 48 + 0 = 57.
        Assert.Equal(1 Or (2 << 2) Or (3 << 4) Or (0 << 6), CInt(image(457)))
        CloseAll()
    End Sub

End Class
