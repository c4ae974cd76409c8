' Manages the library tab of the main form, where each library book is a byte message stored as a
' row of TmpLibData, with its length in TmpLibHeader and its description in the 1-based DescLib,
' while settings in Data refer to books by number. Editing copies a book into the Edit* buffers
' for the frmLibrary dialog and writes it back only when bLibSaved comes back True. Moving or
' deleting a book rearranges rows and descriptions, then calls SwapLibIndex or LibraryDelete so
' references in Data and in other books' macros still point at the same book. ShowLibMessage
' renders the selected book as hex lines and decodes the startup book, and EnableLibraryButtons
' gates each action by book count, position and free bytes.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    Private Sub butLibEdit_Click(sender As Object, e As EventArgs) Handles butLibEdit.Click
        Dim ind As Integer = Data(dLibCount)
        Dim i As Integer
        Dim n As Integer

        ' Load library message into edit buffer
        EditLibMsgSize = TmpLibHeader(scrLibrary.Value)
        ' The scrollbar position is the zero-based row, while descriptions and book references
        ' elsewhere use the 1-based number scrLibrary.Value + 1.
        For i = 0 To EditLibMsgSize - 1
            EditLibMsgData(i) = TmpLibData(scrLibrary.Value, i)
        Next i

        ' Cleared before the dialog so that a stale True from an earlier edit cannot cause this
        ' book to be overwritten; only a True set during the dialog leads to the copy back below.
        bLibSaved = False
        n = GetFreeBytes(False) + EditLibMsgSize
        ' The book's own bytes count as reusable space, then one byte is held back and the total
        ' is capped at 255 to match a 255-byte row. Example: 100 free plus a 20-byte book gives
        ' 119; 300 free plus 10 gives 255.
        EditLibFreeBytes = IIf(n - 1 > 255, 255, n - 1)
        EditDesc = DescLib(scrLibrary.Value + 1)
        frmLibrary.ShowDialog(Me)
        frmLibrary = Nothing
        ' On cancel nothing is copied back, so the book, its description and the free-byte total
        ' stay as they were.
        If bLibSaved Then
            TmpLibHeader(scrLibrary.Value) = EditLibMsgSize
            For i = 0 To EditLibMsgSize - 1
                TmpLibData(scrLibrary.Value, i) = EditLibMsgData(i)
            Next i
            DescLib(scrLibrary.Value + 1) = EditDesc

            ShowLibMessage()
            GetFreeBytes(True)
            EnableOverrideButtons()
        End If
    End Sub

    ''' <summary>
    ''' Only reachable with scrLibrary.Value &gt; 0, because EnableLibraryButtons disables this
    ''' button on the first book; otherwise i - 1 would be out of range.
    ''' </summary>
    Private Sub butLibMovePrev_Click(sender As Object, e As EventArgs) Handles butLibMovePrev.Click
        Dim i As Integer = scrLibrary.Value
        Dim bTemp As Byte

        bTemp = TmpLibHeader(i)
        TmpLibHeader(i) = TmpLibHeader(i - 1)
        TmpLibHeader(i - 1) = bTemp
        ' All 255 bytes of both rows are exchanged, not just each book's length, so trailing bytes
        ' travel with their rows and each header still matches its data.
        For n = 0 To 254
            bTemp = TmpLibData(i, n)
            TmpLibData(i, n) = TmpLibData(i - 1, n)
            TmpLibData(i - 1, n) = bTemp
        Next n

        ' Swap indexes
        SwapLibIndex(i + 1, i)

        Dim sTmp As String = DescLib(i + 1)
        DescLib(i + 1) = DescLib(i)
        DescLib(i) = sTmp
        ShowSettings()
        ' The selection follows the moved book to its new position.
        scrLibrary.Value = i - 1
        SetDirtyState(True)
    End Sub

    ''' <summary>
    ''' Enabled only while scrLibrary.Value &lt; count - 1, so row i + 1 always exists.
    ''' </summary>
    Private Sub butLibMoveNext_Click(sender As Object, e As EventArgs) Handles butLibMoveNext.Click
        Dim i As Integer = scrLibrary.Value
        Dim bTemp As Byte

        bTemp = TmpLibHeader(i)
        TmpLibHeader(i) = TmpLibHeader(i + 1)
        TmpLibHeader(i + 1) = bTemp
        For n = 0 To 254
            bTemp = TmpLibData(i, n)
            TmpLibData(i, n) = TmpLibData(i + 1, n)
            TmpLibData(i + 1, n) = bTemp
        Next n

        ' Swap indexes
        SwapLibIndex(i + 1, i + 2)

        Dim sTmp As String = DescLib(i + 1)
        DescLib(i + 1) = DescLib(i + 2)
        DescLib(i + 2) = sTmp
        ShowSettings()
        scrLibrary.Value = i + 1
        SetDirtyState(True)
    End Sub

    Private Sub butLibDelete_Click(sender As Object, e As EventArgs) Handles butLibDelete.Click
        Dim bWasLibDelete As Boolean = True
        Dim sTmp As String
        Dim ind As Integer = scrLibrary.Value

        ' The first call only gathers a usage report without changing anything, so the user sees
        ' which settings would lose their reference before confirming.
        sTmp = LibraryDelete(ind + 1, False)
        If sTmp <> "" Then sTmp = "This library book is used by:" & vbLf & sTmp & vbLf & vbLf
        If MessageBox.Show(sTmp & "Delete this library book?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' References are remapped before the rows shift, while ind + 1 still names the book
            ' being removed.
            LibraryDelete(ind + 1, True)

            Data(dLibCount) -= 1
            ' Each later row moves down one place. The header is copied first, so the inner loop
            ' copies exactly the moved book's length. Example: with 3 books and ind = 1, the count
            ' becomes 2 and row 1 takes row 2.
            For i = ind To Data(dLibCount) - 1
                TmpLibHeader(i) = TmpLibHeader(i + 1)
                For j = 0 To TmpLibHeader(i) - 1
                    TmpLibData(i, j) = TmpLibData(i + 1, j)
                Next j
            Next
            ' DescLib is 1-based, so the shift starts at ind + 1 and runs through the new count,
            ' pulling each later description down one slot.
            For i = ind + 1 To Data(dLibCount)
                DescLib(i) = DescLib(i + 1)
            Next

            ShowSettings()
            EnableOverrideButtons()
            ' Selects the previous book; when the first book is deleted the selection stays at 0.
            If ind > 0 Then scrLibrary.Value = ind - 1
            SetDirtyState(True)
        End If
    End Sub

    ' Delete specified library book index from effects, library macros, and instant recall
    ' if bDelete is false, then just return description of usage
    ' if bDelete is true, then also perform deletions and return description of usage
    ' Return string will contain the usage separated by \n characters
    Private Function LibraryDelete(ind As Integer, bDelete As Boolean) As String
        ' ind is the 1-based book number. Throughout, a reference equal to ind counts as usage and
        ' is cleared when bDelete is set, and a reference above ind is lowered by one so it still
        ' names the same book once the rows close the gap.
        Dim i, j, k As Integer
        Dim n As Integer
        Dim sUsage As String = ""
        Dim bWasPatchDelete As Boolean = False
        Dim bWasLibraryMacroChange As Boolean = False

        ' Check for use in full patch bank
        n = 0
        ' Recall
        If Data(5) = 129 Then
            If Data(6) = ind Then
                ' Recall library book deleted
                n += 1
                ' Byte 5 is the recall type, with 129 marking a library book and byte 6 holding
                ' its number; 255 replaces the type so the recall no longer uses a book.
                If bDelete Then Data(5) = 255
            ElseIf Data(6) > ind And bDelete Then
                Data(6) -= 1
            End If
        End If
        ' Instant recall
        For i = 0 To 24
            ' 25 instant-recall entries are stored as two-byte pairs of type and book number
            ' starting at eOvrPatch.
            If Data(eOvrPatch + i * 2) = 129 Then
                If Data(eOvrPatch + i * 2 + 1) = ind Then
                    ' Instant recall library book deleted
                    n += 1
                    If bDelete Then Data(eOvrPatch + i * 2) = 255
                ElseIf Data(eOvrPatch + i * 2 + 1) > ind And bDelete Then
                    Data(eOvrPatch + i * 2 + 1) -= 1
                End If
            End If
        Next i
        ' Effects
        If ind > 0 Then
            ' Program entries keep the book number zero-based in their low 7 bits, so they are
            ' compared with ind - 1, and bit 7 is preserved on every rewrite. This block is
            ' skipped when ind is 0.
            For i = 0 To 159
                If GetPatchType(i) = 129 Then
                    If (Data(dProgram + i) And 127) = ind - 1 Then
                        ' Effect library book deleted
                        n += 1
                        bWasPatchDelete = True
                        ' Keeping only bit 7 resets the book field to zero.
                        If bDelete Then Data(dProgram + i) = Data(dProgram + i) And 128
                    ElseIf (Data(dProgram + i) And 127) > ind - 1 And bDelete Then
                        If Data(dProgram + i) > 0 Then
                            ' Decrements only the low 7 bits. Example: 0x85 with ind = 3 becomes
                            ' (0x85 And 128) Or (127 And 0x84) = 0x84.
                            Data(dProgram + i) = (Data(dProgram + i) And 128) Or (127 And Data(dProgram + i) - 1)
                        End If
                    End If
                End If
            Next i
        End If
        ' This n covers recall, instant recall and effects together, so they are all reported as
        ' one "Patch Selection" line.
        If bWasPatchDelete Then
            sUsage = Plural(n, "Patch Selection", "s") & " (including patches using library books)"
        ElseIf n > 0 Then
            sUsage = Plural(n, "Patch Selection", "s")
        End If
        ' Footswitch
        n = 0
        ' 14 groups of 7 bytes starting at byte 7, each holding two slots at offsets 0 and 3; a
        ' type byte of 129 marks a slot whose next two bytes are book numbers.
        For i = 0 To 13
            For j = 0 To 3 Step 3
                If Data(7 + i * 7 + j) = 129 Then
                    If Data(8 + i * 7 + j) = ind Then
                        ' Footswitch library book deleted
                        n += 1
                        If bDelete Then Data(8 + i * 7 + j) = 255
                    ElseIf Data(8 + i * 7 + j) > ind And bDelete Then
                        Data(8 + i * 7 + j) -= 1
                    End If
                    If Data(9 + i * 7 + j) = ind Then
                        ' Footswitch library book deleted
                        n += 1
                        If bDelete Then Data(9 + i * 7 + j) = 255
                    ElseIf Data(9 + i * 7 + j) > ind And bDelete Then
                        Data(9 + i * 7 + j) -= 1
                    End If
                End If
            Next j
        Next i
        ' 15 groups at eOvrFX use the same 7-byte, two-slot layout as the block above.
        For i = 0 To 14
            For j = 0 To 3 Step 3
                If Data(eOvrFX + i * 7 + j) = 129 Then
                    If Data(eOvrFX + i * 7 + j + 1) = ind Then
                        ' Footswitch library book deleted
                        n += 1
                        If bDelete Then Data(eOvrFX + i * 7 + j + 1) = 255
                    ElseIf Data(eOvrFX + i * 7 + j + 1) > ind And bDelete Then
                        Data(eOvrFX + i * 7 + j + 1) -= 1
                    End If
                    If Data(eOvrFX + i * 7 + j + 2) = ind Then
                        ' Footswitch library book deleted
                        n += 1
                        If bDelete Then Data(eOvrFX + i * 7 + j + 2) = 255
                    ElseIf Data(eOvrFX + i * 7 + j + 2) > ind And bDelete Then
                        Data(eOvrFX + i * 7 + j + 2) -= 1
                    End If
                End If
            Next j
        Next i
        ' Expression
        For i = 0 To 1
            ' Each of the two pedals has a 4-byte stride; when its Cc byte is 129, the three bytes
            ' from dUpDown1LimitDown hold book numbers, and a deleted one becomes 0 rather than
            ' 255.
            If Data(dUpDown1Cc + i * 4) = 129 Then
                ' Library macro used
                For j = 0 To 2
                    If Data(dUpDown1LimitDown + i * 4 + j) = ind Then
                        ' Delete library macro usage
                        n += 1
                        If bDelete Then Data(dUpDown1LimitDown + i * 4 + j) = 0
                    ElseIf Data(dUpDown1LimitDown + i * 4 + j) > ind And bDelete Then
                        Data(dUpDown1LimitDown + i * 4 + j) -= 1
                    End If
                Next j
            End If
        Next i
        ' Runs in both modes, including the report-only pass.
        Call ShowUpDownWarnings()
        If n > 0 Then sUsage += IIf(sUsage = "", "", vbLf) & Plural(n, "Effect", "s")

        ' Check for use in other library macros
        n = 0
        ' Book i sits in row i - 1. The deleted book itself is skipped, since its row is removed
        ' anyway.
        For i = 1 To Data(dLibCount)
            If i <> ind Then
                For j = 0 To TmpLibHeader(i - 1) - 1
                    ' Bytes after a 253 (&HFD) byte are read as book numbers; ShowLibMessage
                    ' treats the same &HFD byte as where its line breaking stops.
                    If TmpLibData(i - 1, j) = 253 Then
                        For k = j + 1 To TmpLibHeader(i - 1) - 1
                            If TmpLibData(i - 1, k) = ind Then
                                ' Library macro reference to deleted book
                                n += 1
                                If bDelete Then
                                    ' Set to 0 instead of 255, and flagged so the one-time notice
                                    ' below can tell the user.
                                    TmpLibData(i - 1, k) = 0
                                    bWasLibraryMacroChange = True
                                End If
                            ElseIf TmpLibData(i - 1, k) > ind And bDelete Then
                                TmpLibData(i - 1, k) -= 1
                            End If
                        Next k
                    End If
                Next j
            End If
        Next i
        If n > 0 Then sUsage += IIf(sUsage = "", "", vbLf) & Plural(n, "Library Book", "s")

        ' Check for use in instant recall
        n = 0
        ' A footswitch whose first index byte has all six low bits set (63) sends a library book
        ' whose number is in the second index byte; a matching footswitch has both bytes cleared.
        For i = 0 To FSW_PER_PAGE * PAGE_COUNT - 1
            If (Data(dFswIndex1 + i) And 63) = 63 And Data(dFswIndex2 + i) = ind Then
                n += 1
                If bDelete Then
                    Data(dFswIndex1 + i) = 0
                    Data(dFswIndex2 + i) = 0
                End If
            End If
        Next i
        If n > 0 Then sUsage += IIf(sUsage = "", "", vbLf) & Plural(n, """Send MIDI"" footswitch", "es")

        Call GetFreeBytes(True)

        ' OnceWarning.bMacroDelete is set here and not cleared, so the notice can appear only once
        ' while the flag stays True.
        If bWasLibraryMacroChange And Not OnceWarning.bMacroDelete And bDelete Then
            OnceWarning.bMacroDelete = True
            MessageBox.Show("This library book was used by other library macros, so its book number was changed to 00.  You may wish to remove or modify this book reference.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Report lines are joined with vbLf and the result is empty when no reference was found;
        ' butLibDelete relies on that to decide whether to add the "used by" preface.
        Return sUsage
    End Function

    ' Swap library index values
    Private Sub SwapLibIndex(ind1 As Integer, ind2 As Integer)
        ' ind1 and ind2 are 1-based book numbers. Every reference that LibraryDelete scans is
        ' exchanged here, so a reference to either book ends up naming the other.
        Dim i, j, k As Integer

        ' Effects
        If ind1 > 0 And ind2 > 0 Then
            For i = 0 To 159
                If GetPatchType(i) = 129 Then
                    If (Data(dProgram + i) And 127) = ind1 - 1 Then
                        Data(dProgram + i) = (Data(dProgram + i) And 128) Or (127 And (ind2 - 1))
                    ElseIf (Data(dProgram + i) And 127) = ind2 - 1 Then
                        Data(dProgram + i) = (Data(dProgram + i) And 128) Or (127 And (ind1 - 1))
                    End If
                End If
            Next i
        End If
        ' Recall
        If Data(5) = 129 Then
            If Data(6) = ind1 Then
                Data(6) = ind2
            ElseIf Data(6) = ind2 Then
                Data(6) = ind1
            End If
        End If
        ' Instant recall
        For i = 0 To 24
            If Data(eOvrPatch + i * 2) = 129 Then
                If Data(eOvrPatch + i * 2 + 1) = ind1 Then
                    Data(eOvrPatch + i * 2 + 1) = ind2
                ElseIf Data(eOvrPatch + i * 2 + 1) = ind2 Then
                    Data(eOvrPatch + i * 2 + 1) = ind1
                End If
            End If
        Next i
        ' Footswitch
        For i = 0 To 13
            For j = 0 To 3 Step 3
                If Data(7 + i * 7 + j) = 129 Then
                    If Data(8 + i * 7 + j) = ind1 Then
                        Data(8 + i * 7 + j) = ind2
                    ElseIf Data(8 + i * 7 + j) = ind2 Then
                        Data(8 + i * 7 + j) = ind1
                    End If
                    If Data(9 + i * 7 + j) = ind1 Then
                        Data(9 + i * 7 + j) = ind2
                    ElseIf Data(9 + i * 7 + j) = ind2 Then
                        Data(9 + i * 7 + j) = ind1
                    End If
                End If
            Next j
        Next i
        For i = 0 To 14
            For j = 0 To 3 Step 3
                If Data(eOvrFX + i * 7 + j) = 129 Then
                    If Data(eOvrFX + i * 7 + j + 1) = ind1 Then
                        Data(eOvrFX + i * 7 + j + 1) = ind2
                    ElseIf Data(eOvrFX + i * 7 + j + 1) = ind2 Then
                        Data(eOvrFX + i * 7 + j + 1) = ind1
                    End If
                    If Data(eOvrFX + i * 7 + j + 2) = ind1 Then
                        Data(eOvrFX + i * 7 + j + 2) = ind2
                    ElseIf Data(eOvrFX + i * 7 + j + 2) = ind2 Then
                        Data(eOvrFX + i * 7 + j + 2) = ind1
                    End If
                End If
            Next j
        Next i
        ' Expression
        For i = 0 To 1
            If Data(dUpDown1Cc + i * 4) = 129 Then
                ' Library macro used
                For j = 0 To 2
                    If Data(dUpDown1LimitDown + i * 4 + j) = ind1 Then
                        Data(dUpDown1LimitDown + i * 4 + j) = ind2
                    ElseIf Data(dUpDown1LimitDown + i * 4 + j) = ind2 Then
                        Data(dUpDown1LimitDown + i * 4 + j) = ind1
                    End If
                Next j
            End If
        Next i
        Call ShowUpDownWarnings()

        ' Library macros
        For i = 1 To Data(dLibCount)
            For j = 0 To TmpLibHeader(i - 1) - 1
                If TmpLibData(i - 1, j) = 253 Then
                    For k = j + 1 To TmpLibHeader(i - 1) - 1
                        If TmpLibData(i - 1, k) = ind1 Then
                            TmpLibData(i - 1, k) = ind2
                        ElseIf TmpLibData(i - 1, k) = ind2 Then
                            TmpLibData(i - 1, k) = ind1
                        End If
                    Next k
                End If
            Next j
        Next i

        ' Instant recall
        For i = 0 To FSW_PER_PAGE * PAGE_COUNT - 1
            ' Only the book number is swapped; the 63 marker in the first index byte stays as it
            ' is.
            If (Data(dFswIndex1 + i) And 63) = 63 Then
                If Data(dFswIndex2 + i) = ind1 Then
                    Data(dFswIndex2 + i) = ind2
                ElseIf Data(dFswIndex2 + i) = ind2 Then
                    Data(dFswIndex2 + i) = ind1
                End If
            End If
        Next i
    End Sub

    Private Sub ShowLibMessage()
        Dim sMsg As String = ""
        Dim bStartupBook As Byte

        ' The startup book is split across two bytes: the high nibble of &H353 supplies the low
        ' nibble and the high nibble of &H356 supplies the high nibble. Example: 0x50 and 0x10
        ' give 0x15 = 21; 0 means no startup book.
        bStartupBook = ((Data(&H353) And &HF0) >> 4) Or (Data(&H356) And &HF0)
        Dim bn As Integer = 0
        Dim bFinishedInfo As Boolean = False
        Dim bSetDataTmp As Boolean

        ' bSetData is turned off while the controls are filled and restored from bSetDataTmp at
        ' the end, whatever its earlier value was.
        bSetDataTmp = bSetData
        bSetData = False
        txtLibrary.Text = ""
        ' With no books the maximum stays at 0 instead of -1.
        scrLibrary.Maximum = Data(dLibCount) - IIf(Data(dLibCount) > 0, 1, 0)
        scrLibrary.Enabled = Data(dLibCount) > 1
        labLibNow.Visible = Data(dLibCount) > 0
        labDescLib.Visible = Data(dLibCount) > 0
        butDisplay.Enabled = Data(dLibCount) > 0
        labDescLib.Text = "Library Book"
        If Data(dLibCount) > 0 Then
            labLibNow.Text = "Book " & (scrLibrary.Value + 1).ToString & " of " & Data(dLibCount).ToString
            ' Formats the book as hex pairs and starts a new line before each byte of 128 or more
            ' other than &HF7. bn protects the two bytes after an &HF9: it counts 1 on the F9,
            ' then 2 and 3, then resets. After an &HFD outside that window, no more breaks are
            ' made. Example: B0 07 7F FD 01 02 shows as "B0077F" and "FD0102".
            For i = 0 To TmpLibHeader(scrLibrary.Value) - 1
                If TmpLibData(scrLibrary.Value, i) = &HF9 Then
                    bn = 1
                ElseIf bn > 0 Then
                    bn += 1
                    If bn = 4 Then bn = 0
                End If
                If TmpLibData(scrLibrary.Value, i) >= 128 And TmpLibData(scrLibrary.Value, i) <> &HF7 And sMsg <> "" And bn <= 1 And bFinishedInfo = False Then
                    txtLibrary.Text &= sMsg & vbCrLf
                    sMsg = ""
                End If
                sMsg &= HexPair(TmpLibData(scrLibrary.Value, i))
                If TmpLibData(scrLibrary.Value, i) = &HFD And bn = 0 Then bFinishedInfo = True
            Next i
            txtLibrary.Text &= sMsg
            ' Books without a description are shown by their 1-based number.
            If DescLib(scrLibrary.Value + 1) = "" Then
                labDescLib.Text = "Library book " & (scrLibrary.Value + 1).ToString
            Else
                labDescLib.Text = DescLib(scrLibrary.Value + 1)
            End If
        End If
        EnableLibraryButtons()

        If bStartupBook = 0 Then
            chkStartupBook.Checked = False
        Else
            chkStartupBook.Checked = True
            ' Only set when a startup book exists, so an unchecked box leaves the spinner's last
            ' value in place.
            spnStartupBook.Value = bStartupBook
        End If

        bSetData = bSetDataTmp
    End Sub

    ' Enable/disable library buttons
    Private Sub EnableLibraryButtons()
        ' At least two free bytes are needed to add a book.
        butLibAdd.Enabled = GetFreeBytes(False) >= 2
        butLibDelete.Enabled = Data(dLibCount) > 0
        butLibMovePrev.Enabled = scrLibrary.Value > 0
        butLibMoveNext.Enabled = scrLibrary.Value < Data(dLibCount) - 1
        butLibEdit.Enabled = Data(dLibCount) > 0
    End Sub

    Private Sub chkStartupBook_CheckedChanged(sender As Object, e As EventArgs) Handles chkStartupBook.CheckedChanged
        ' Splits the spinner value the same way ShowLibMessage joins it: the low nibble is shifted
        ' into the high nibble of &H353, and the high nibble goes into &H356 unshifted. Example:
        ' 21 = 0x15 writes 0x50 and 0x10.
        Dim nibLow As Byte = CLng(spnStartupBook.Value) And &HF
        Dim nibHigh As Byte = CLng(spnStartupBook.Value) And &HF0

        spnStartupBook.Enabled = sender.Checked
        If sender.checked Then
            SetDataMask(&H353, &HF0, nibLow << 4)
            SetDataMask(&H356, &HF0, nibHigh)
            LibMaxWarning(spnStartupBook.Value)
        Else
            ' Zero in both nibbles is what ShowLibMessage reads as no startup book.
            SetDataMask(&H353, &HF0, 0)
            SetDataMask(&H356, &HF0, 0)
        End If
    End Sub

    Private Sub spnStartupBook_ValueChanged(sender As Object, e As EventArgs) Handles spnStartupBook.ValueChanged
        Dim nibLow As Byte = CLng(spnStartupBook.Value) And &HF
        Dim nibHigh As Byte = CLng(spnStartupBook.Value) And &HF0

        ' Changes made while the box is unchecked are not stored; they are written when the box is
        ' next checked.
        If chkStartupBook.Checked Then
            SetDataMask(&H353, &HF0, nibLow << 4)
            SetDataMask(&H356, &HF0, nibHigh)
            LibMaxWarning(sender.Value)
        End If
    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
