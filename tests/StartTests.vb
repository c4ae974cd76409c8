Imports FennoRel.My

Public Class StartTests

    <Fact>
    Public Sub ChoosingAModelShowsTheEditorForIt()
        Dim frm As frmMain = StartEditor("TB-8")
        Assert.True(frm.Visible)
        Assert.Equal("TB-8", strModel)
        ' Choosing TB-8 sets the page to eight footswitches.
        Assert.Equal(8, FSW_PER_PAGE)
        ' two rows of four footswitches
        Dim shown = {frm.butFsw01, frm.butFsw02, frm.butFsw03, frm.butFsw04, frm.butFsw05, frm.butFsw06,
                     frm.butFsw07, frm.butFsw08, frm.butFsw09, frm.butFsw10, frm.butFsw11, frm.butFsw12}.Where(Function(b) b.Visible).ToList()
        ' Four of the twelve buttons must be hidden, and the eight shown sit at exactly two Top
        ' positions.
        Assert.Equal(8, shown.Count)
        Assert.Equal(2, shown.Select(Function(b) b.Top).Distinct().Count())
        CloseAll()
    End Sub

End Class
