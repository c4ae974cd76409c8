Public Class FileTests

    ''' <summary>An Intel-HEX data record for the bytes given at addr.</summary>
    Friend Shared Function Record(addr As Integer, ParamArray bytes() As Byte) As String
        Dim all As New List(Of Byte) From {CByte(bytes.Length), CByte(addr \ 256), CByte(addr And 255), 0}
        all.AddRange(bytes)
        Return WithChecksum(":" & String.Concat(all.Select(Function(b) b.ToString("X2"))))
    End Function

    ''' <summary>The sum, mod 256, of a record's hex bytes; 0 for a record with a right checksum.</summary>
    Friend Shared Function ByteSum(line As String) As Integer
        Return Enumerable.Range(0, (line.Length - 1) \ 2).Sum(Function(i) Convert.ToInt32(line.Substring(1 + 2 * i, 2), 16)) Mod 256
    End Function

    ''' <summary>The record with its checksum appended.</summary>
    Friend Shared Function WithChecksum(line As String) As String
        Return line & ((256 - ByteSum(line)) Mod 256).ToString("X2")
    End Function

    ''' <summary>An empty folder for a test's files.</summary>
    Friend Shared Function NewFolder(name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "fennorel-tests", name)
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Return Directory.CreateDirectory(dir).FullName
    End Function

    Friend Shared Sub SaveAs(frm As frmMain, path As String, ParamArray replies() As Func(Of Form, Boolean))
        Using New Answers({ChooseFile(frm.SaveFileDialog1, path)}.Concat(replies).ToArray())
            frm.SaveAsToolStripMenuItem.PerformClick()
        End Using
    End Sub

    ''' <summary>Saves and opens the settings again, so the editor shows what was put in Data.</summary>
    Friend Shared Sub Reload(frm As frmMain)
        Dim file As String = Path.Combine(NewFolder("reload"), "reload.eep")
        SaveAs(frm, file)
        Open(frm, file)
    End Sub

    Friend Shared Sub Open(frm As frmMain, path As String, ParamArray replies() As Func(Of Form, Boolean))
        Using New Answers({ChooseFile(frm.OpenFileDialog1, path)}.Concat(replies).ToArray())
            frm.OpenToolStripMenuItem.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SavedFileOpensAgainAndABadLineIsCaught()
        Dim frm As frmMain = StartEditor("TB-8")
        Dim dir As String = NewFolder("open")
        Dim saved As String = Path.Combine(dir, "saved.eep")
        SaveAs(frm, saved)
        Dim lines As List(Of String) = File.ReadAllLines(saved).ToList()
        Assert.Equal(":00000001FF", lines.Last())
        Assert.Equal(Record(0, 4, 8, CByte(Data(2)), CByte(Data(3))).Substring(9, 8), lines(0).Substring(9, 8))

        ' a good record changes byte 470, a record with a wrong checksum would change byte 600
        Dim edited As String = Path.Combine(dir, "edited.eep")
        Dim bad As String = Record(600, &H55)
        bad = bad.Substring(0, bad.Length - 2) & "00"
        lines.Insert(lines.Count - 1, Record(470, &H2A))
        lines.Insert(lines.Count - 1, bad)
        File.WriteAllLines(edited, lines)
        Dim before As Byte = Data(600)
        Open(frm, edited, Reply("Yes"))
        Assert.StartsWith("Incorrect checksum:", Messages.Single())
        Assert.Equal(&H2A, Data(470))
        Assert.Equal(before, Data(600))
        Assert.Contains("edited.eep - ", frm.Text)

        ' File > Save writes it where it came from, and it reads back the same
        frm.SaveToolStripMenuItem.PerformClick()
        Dim image() As Byte = CType(Data.Clone(), Byte())
        Data(470) = 0
        Open(frm, edited)
        Assert.Equal(&H2A, Data(470))
        Assert.Equal(image.Take(1042), Data.Take(1042))
        CloseAll()
    End Sub

End Class
