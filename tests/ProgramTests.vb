''' <summary>
''' The program started as a user starts it, with a settings file on its command line; its windows
''' are found and answered with xdotool.
''' </summary>
Public Class ProgramTests

    Private Shared Function Xdo(args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>The first window whose title matches, waiting up to 30 seconds; "" if none.</summary>
    Private Shared Function WaitForWindow(title As String) As String
        For i As Integer = 1 To 60
            Dim found As String = Xdo("search --name """ & title & """").Trim()
            If found <> "" Then Return found.Split(ControlChars.Lf)(0)
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    Private Shared Function Start(file As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", """" & GetType(frmMain).Assembly.Location & """ " & file) With {.UseShellExecute = False})
    End Function

    <Fact>
    Public Sub FileOnTheCommandLineIsOpened()
        Dim frm As frmMain = StartEditor("TB-5")
        Dim file As String = Path.Combine(FileTests.NewFolder("command"), "given.eep")
        FileTests.SaveAs(frm, file)
        CloseAll()
        ' a path with a space comes in quotes, as a shell passes an opened file
        Dim spaced As String = Path.Combine(FileTests.NewFolder("command line"), "given copy.eep")
        IO.File.Copy(file, spaced)
        For Each given As String In {file, """" & spaced & """"}
            Using p As Process = Start(given)
                Try
                    Assert.NotEqual("", WaitForWindow(Path.GetFileName(given.Trim(""""c)).Replace(".", "\.") & " - "))
                Finally
                    p.Kill()
                End Try
            End Using
        Next
    End Sub

    <Fact>
    Public Sub BadFileOnTheCommandLineFallsThroughToANewFile()
        Dim file As String = Path.Combine(FileTests.NewFolder("command"), "bad.eep")
        IO.File.WriteAllLines(file, {FileTests.Record(0, 99), ":00000001FF"})
        Using p As Process = Start(file)
            Try
                ' the error message is answered with Enter, then the model dialog follows
                Dim modelDialog As String = ""
                For i As Integer = 1 To 60
                    modelDialog = Xdo("search --name ""Select Your TB Model""").Trim()
                    If modelDialog <> "" Then Exit For
                    For Each box As String In Xdo("search --name ""^FennoRel$""").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                        Xdo("key --window " & box & " Return")
                    Next
                    Threading.Thread.Sleep(500)
                Next
                Assert.NotEqual("", modelDialog)
            Finally
                p.Kill()
            End Try
        End Using
    End Sub

End Class
