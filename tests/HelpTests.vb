''' <summary>
''' Puts a browser stub folder first on PATH, with a log file for the URLs it is started with, then
''' opens help from each menu item, the toolbar button and F1 in both the editor and the emulator.
''' It waits for the log to fill and then compares the URLs with the expected list.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub HelpOpensEachGuideInTheBrowser()
        Dim log As String = Path.Combine(FileTests.NewFolder("browser"), "urls.log")
        Dim browser As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(HelpTests).Assembly.Location), "..", "..", "..", "..", "stubs", "browser"))
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The ":" separator is the Unix PATH form, and prepending makes the stub win over any real
        ' browser.
        Environment.SetEnvironmentVariable("PATH", browser & ":" & oldPath)
        Environment.SetEnvironmentVariable("BROWSER_STUB_LOG", log)
        Try
            Dim frm As frmMain = StartEditor()
            ' a message box (Process.Start failing) would be noted and closed
            Using New Answers()
                frm.mnuHelpMain.PerformClick()
                frm.mnuHelpFootswitch.PerformClick()
                frm.mnuHelpOverrides.PerformClick()
                frm.mnuHelpLibrary.PerformClick()
                frm.tbrHelp.PerformClick()
                Key(frm, Keys.F1)
            End Using
            EmulatorTests.RunEmulator(frm, Sub(emu) Key(emu, Keys.F1))
            Dim guide As String = "http://www.tbeditor.example/tb/tb_guide_v4p06.pdf"
            Dim expected() As String = {guide, "http://www.tbeditor.example/tb/tb_footswitch_tutorial.pdf",
                "http://www.tbeditor.example/tb/tb_overrides_tutorial.pdf", "http://www.tbeditor.example/tb/tb_library_tutorial.pdf",
                guide, guide, "http://www.manuals.example/tb/user_guide_v4p0.pdf"}
            ' Browser launches finish on their own schedule, so the log is polled up to 50 times
            ' 200 ms, 10 seconds in all.
            For i As Integer = 1 To 50
                If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= expected.Length Then Exit For
                Threading.Thread.Sleep(200)
            Next
            ' Sorting ignores launch order; the main guide appears three times, from the menu, the
            ' toolbar and F1 in the editor.
            Assert.Equal(expected.OrderBy(Function(u) u), File.ReadAllLines(log).OrderBy(Function(u) u))
            Assert.Empty(Messages)
        Finally
            ' Restored in Finally so that a failed assertion doesn't leave PATH pointing at the
            ' stub for later tests.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Environment.SetEnvironmentVariable("BROWSER_STUB_LOG", Nothing)
            CloseAll()
        End Try
    End Sub

End Class
