''' <summary>
''' The rules that opening, saving and the overrides rest on.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Each case writes a file whose first line is a good record, then the bad line, then an end
    ''' record. Opening it must show exactly one message that starts with the expected text. It must
    ''' also leave Data(470) without the 9 that the good line carries, and keep the file name out of
    ''' the title, so nothing from a refused file is kept.
    ''' </summary>
    <Fact>
    Public Sub OpenRefusesEachKindOfBadLine()
        Dim frm As frmMain = StartEditor("TB-8")
        Dim dir As String = FileTests.NewFolder("bad")
        Dim good As String = FileTests.Record(470, 9)
        ' two data bytes under a count of one, with a right checksum
        Dim count As String = FileTests.WithChecksum(":0101D6000102")
        ' Each pair is a bad line and the start of the message it should raise. The "count" line
        ' carries two data bytes under a count of one.
        Dim cases = {({":0100", "Data line too short:"}), ({":020000020000FC", "Not a data line:"}),
                     ({good.Substring(0, good.Length - 2) & "00", "Incorrect checksum:"}), ({count, "Incorrect data bytes:"}),
                     ({FileTests.Record(2047, 1, 2), "Data address past end of EEPROM:"}), ({FileTests.Record(0, 99), "Incorrect settings file version"}),
                     ({":0101D600GG00", "Could not find any recognizable digits."})}
        For Each c In cases
            Dim file As String = Path.Combine(dir, "bad.eep")
            ' ":00000001FF" is the Intel HEX end-of-file record, so each pass reads the good line
            ' and the case line before the file ends.
            IO.File.WriteAllLines(file, {good, c(0), ":00000001FF"})
            ' Cleared on every pass so that Single() sees only the message from this open.
            Messages.Clear()
            ' Messages ending in a colon are answered No, the rest OK.
            FileTests.Open(frm, file, Reply(If(c(1).EndsWith(":"), "No", "OK")))
            Assert.StartsWith(c(1), Messages.Single())
            Assert.NotEqual(9, CInt(Data(470)))
            Assert.DoesNotContain("bad.eep", frm.Text)
        Next
        CloseAll()
    End Sub

    <Fact>
    Public Sub SavedRecordsAreSixteenBytesWithChecksums()
        Dim frm As frmMain = StartEditor("TB-8")
        Dim file As String = Path.Combine(FileTests.NewFolder("layout"), "layout.eep")
        FileTests.SaveAs(frm, file)
        Dim lines() As String = IO.File.ReadAllLines(file)
        ' Characters 3 to 6 of a record hold its four-digit hex address, after the ':' and the
        ' two-digit byte count; the last line is the end record and is skipped.
        Dim addresses = lines.Take(lines.Length - 1).Select(Function(l) Convert.ToInt32(l.Substring(3, 4), 16)).ToList()
        ' 48 records at 0, 16, ... 752, each one 16 bytes past the one before.
        Assert.Equal(Enumerable.Range(0, 48).Select(Function(i) i * 16), addresses)
        ' The last data record holds 9 bytes at &H2F0 (752), so the image is 47 × 16 + 9 = 761
        ' bytes.
        Assert.Equal(":09" & "02F0" & "00", lines(47).Substring(0, 9))
        For Each line As String In lines
            ' An Intel HEX checksum makes all bytes of a line, the end record included, sum to
            ' zero modulo 256.
            Assert.Equal(0, FileTests.ByteSum(line))
        Next
        ' without the programs and effects, 130 to 449 are left out
        frm.chkSavePatchFx.Checked = False
        FileTests.SaveAs(frm, file & "2.eep")
        lines = IO.File.ReadAllLines(file & "2.eep")
        ' A two-byte record at &H80 (128) keeps bytes 128 and 129 just before the gap.
        Assert.Contains(lines, Function(l) l.StartsWith(":020080"))
        Assert.DoesNotContain(lines, Function(l) l.Length > 7 AndAlso Convert.ToInt32(l.Substring(3, 4), 16) >= 130 AndAlso Convert.ToInt32(l.Substring(3, 4), 16) < 450)
        ' Saving picks up again at &H1C2 (450) with a full 16-byte record.
        Assert.Contains(lines, Function(l) l.StartsWith(":1001C200"))
        CloseAll()
    End Sub

    <Fact>
    Public Sub OverridesMatchPatchesBanksPositionsAndBitmaps()
        StartEditor("TB-8")
        Data(eOvrFX) = 77
        ' Reruns GetPatchOverrides for one patch and reports whether the effect override value 77
        ' from eOvrFX reached Actual.
        Dim matches = Function(patch As Byte) As Boolean
                          GetPatchOverrides(patch)
                          Return Actual(cFx1CCaNum) = 77
                      End Function
        ' Four kinds of target are tried in turn: a plain patch number, two kinds of offset past
        ' PATCH_COUNT, and a bitmap. Each is paired with a patch that must match and a nearby one
        ' that must not.
        RegressionTests.Override(5, &H1, &H1)
        Assert.True(matches(5))
        Assert.False(matches(6))
        RegressionTests.Override(PATCH_COUNT + 2, &H1, &H1)
        Assert.True(matches(25))
        Assert.False(matches(30))
        RegressionTests.Override(PATCH_COUNT + &H10 + 3, &H1, &H1)
        Assert.True(matches(153))
        Assert.False(matches(154))
        RegressionTests.Override(0, &HF1, &H1)
        ' Patch 37 is bit 37 And 7 = 5 of byte 37 \ 8 = 4, so the byte is 32.
        TmpOvrPatchList(0, 37 \ 8) = CByte(1 << (37 And 7))
        Assert.True(matches(37))
        Assert.False(matches(36))
        CloseAll()
    End Sub

    <Fact>
    Public Sub FreeBytesCountBooksAndOverrides()
        StartEditor("TB-8")
        RegressionTests.Books(New Byte(2) {}, New Byte(3) {})
        Data(dOvrCount) = 2
        TmpOvrHeader(0) = &H21 ' three patches, one effect: 1 + 3 + 1
        TmpOvrHeader(1) = &HFF ' bitmap, eight summary bytes and MIDI: 1 + 20 + 8 + 1
        ' With a count of two, both headers are charged: 5 and 30 bytes. The 7 is the 3 and 4
        ' bytes of the two books.
        Assert.Equal(LIB_OVR_BYTES - (2 + 7) - 5 - 30, GetFreeBytes(False))
        CloseAll()
    End Sub

    <Fact>
    Public Sub SetValidReplacesOutOfRangeValues()
        ' Puts the value at Data(1000), validates that one byte against the range, and returns
        ' what is left there.
        Dim check = Function(value As Byte, kind As ValidRange) As Byte
                        Data(1000) = value
                        SetValid(1000, 1, kind)
                        Return Data(1000)
                    End Function
        ' For CCNum, 0, 32 and &H82 become 1, while &H80, 255 and 7 pass as they are.
        Assert.Equal({1, 1, 1, &H80, 255, 7}, {0, 32, &H82, &H80, 255, 7}.Select(Function(v) CInt(check(CByte(v), ValidRange.CCNum))))
        Assert.Equal({1, 255, 127}, {128, 255, 127}.Select(Function(v) CInt(check(CByte(v), ValidRange.CCVal))))
        ' Each out-of-range value shown here is replaced by 1.
        Assert.Equal({1, 250}, {251, 250}.Select(Function(v) CInt(check(CByte(v), ValidRange.LibMsg))))
    End Sub

End Class
