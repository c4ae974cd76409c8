' Loads and saves the form's device settings as Intel HEX text files, and reads and writes an
' optional description file kept beside each settings file. OpenFileNow parses data records into
' the shared Data array and then unpacks the packed library and override sections into the Tmp*
' arrays. SaveFile reverses this: it packs the Tmp* arrays back into Data, fills in blank names,
' and writes records through SaveEep, which uses CheckSum and Val2HexPair. The same bit 0 of
' Data(cMfcFlags) decides whether the description file is read after loading, and on save how far
' the dump reaches, whether pedal calibration is written, and whether the description file is
' saved. The remaining handlers close the form or open help documents.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    ''' <summary>
    ''' Reads strFileNow into Data and the Tmp* arrays, then refreshes the display. The first bad
    ''' line prompts once; answering Yes clears bCompletelyLoaded, so later bad lines are skipped
    ''' without a prompt, while No sets bErr. Any bErr, including one from an exception or a version
    ''' mismatch, discards everything loaded and restores defaults. ShowSettings and
    ''' SetDirtyState(False) run on both the success path and the error path.
    ''' </summary>
    Private Sub OpenFileNow()
        Dim strInputLine As String
        Dim LibAddr As Integer
        Dim ArrInd As Integer
        Dim OvrBuffLen As Integer
        Dim NumPatches As Integer
        Dim bErr As Boolean = False
        Dim bFxChk As Boolean = False
        Dim bCompletelyLoaded As Boolean = True
        Dim TotalLibBytes As Integer
        Dim CurrentLibrary As Integer
        Dim i As Integer
        Cursor = Cursors.WaitCursor
        Array.Clear(Data, 0, Data.Length)
        Me.Text = FilenameOnly(strFileNow) & " - " & My.Application.Info.ProductName
        ' Runs before any record is parsed, so each record that is read overwrites Data only at
        ' the addresses it covers.
        LoadDefaults()
        Dim objFileIn As StreamReader = Nothing
        Try
            objFileIn = New StreamReader(strFileNow)
            Do While objFileIn.Peek <> -1
                ' The text is upper-cased here, so the hex fields and the end-of-file test below
                ' need no case handling.
                strInputLine = Trim(objFileIn.ReadLine.ToUpper)
                If strInputLine = ":00000001FF" Then
                    'End of file marker
                    Exit Do
                Else
                    If Len(strInputLine) <> 0 Then
                        If strInputLine.Substring(0, 1) = ":" Then
                            ' A record is ':' followed by a count, a four-digit address, a type
                            ' and a checksum, which is 11 characters. Requiring 13 means each
                            ' record carries at least one data byte.
                            If Len(strInputLine) < 13 Then
                                'Data line too short, flag error
                                If bCompletelyLoaded Then
                                    If MessageBox.Show("Data line too short:" & vbLf & strInputLine & vbLf & vbLf & _
                                                        "Continue, ignoring lines with errors?", My.Application.Info.ProductName, _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        bCompletelyLoaded = False
                                    Else
                                        bErr = True
                                        Exit Do
                                    End If
                                End If
                            ElseIf strInputLine.Substring(7, 2) <> "00" Then
                                'Not a data line, flag error
                                If bCompletelyLoaded Then
                                    If MessageBox.Show("Not a data line:" & vbLf & strInputLine & vbLf & vbLf & _
                                                        "Continue, ignoring lines with errors?", My.Application.Info.ProductName, _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        bCompletelyLoaded = False
                                    Else
                                        bErr = True
                                        Exit Do
                                    End If
                                End If
                            ElseIf CheckSum(strInputLine.Substring(1, Len(strInputLine) - 3)).ToUpper <> Strings.Right(strInputLine, 2).ToUpper Then
                                'Incorrect checksum, flag error
                                If bCompletelyLoaded Then
                                    If MessageBox.Show("Incorrect checksum:" & vbLf & strInputLine & vbLf & vbLf & _
                                                        "Continue, ignoring lines with errors?", My.Application.Info.ProductName, _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        bCompletelyLoaded = False
                                    Else
                                        bErr = True
                                        Exit Do
                                    End If
                                End If
                            ElseIf Convert.ToByte(strInputLine.Substring(1, 2), 16) * 2 + 11 <> Len(strInputLine) Then
                                'Incorrect number of data bytes, flag error
                                If bCompletelyLoaded Then
                                    If MessageBox.Show("Incorrect data bytes:" & vbLf & strInputLine & vbLf & vbLf & _
                                                        "Continue, ignoring lines with errors?", My.Application.Info.ProductName, _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        bCompletelyLoaded = False
                                    Else
                                        bErr = True
                                        Exit Do
                                    End If
                                End If
                            Else
                                'Parse and store data bytes
                                LibAddr = Convert.ToByte(strInputLine.Substring(3, 2), 16) * &H100
                                LibAddr += Convert.ToByte(strInputLine.Substring(5, 2), 16)
                                ' Checks the last address the record touches, not the first. For
                                ' example, a 16-byte record at &H7F8 ends at &H807 and is
                                ' rejected, even though it starts inside the 0..&H7FF range.
                                If LibAddr + Convert.ToByte(strInputLine.Substring(1, 2), 16) - 1 > &H7FF Then
                                    'Address past end of EEPROM
                                    If bCompletelyLoaded Then
                                        If MessageBox.Show("Data address past end of EEPROM:" & vbLf & strInputLine & vbLf & _
                                                            vbLf & "Continue, ignoring lines with errors?", My.Application.Info.ProductName, _
                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                            bCompletelyLoaded = False
                                        Else
                                            bErr = True
                                            Exit Do
                                        End If
                                    End If
                                ElseIf LibAddr >= &H7FA Then
                                    'Pedal calibration data (2042 to 2047)
                                    ArrInd = 9
                                    ' ArrInd 9 is the first data character after ':' and the eight
                                    ' header characters. Each loop step advances two characters,
                                    ' one byte. Pedal bytes are stored and their pair is marked in
                                    ' bPedalSet, so SaveFile knows which calibration records to
                                    ' write back.
                                    For LibAddr = LibAddr To LibAddr + Convert.ToByte(strInputLine.Substring(1, 2), 16) - 1
                                        Select Case LibAddr
                                            Case &H7FA, &H7FB
                                                Data(LibAddr) = Convert.ToByte(strInputLine.Substring(ArrInd, 2), 16)
                                                bPedalSet(0) = True
                                            Case &H7FC, &H7FD
                                                Data(LibAddr) = Convert.ToByte(strInputLine.Substring(ArrInd, 2), 16)
                                                bPedalSet(1) = True
                                            Case &H7FE, &H7FF
                                                Data(LibAddr) = Convert.ToByte(strInputLine.Substring(ArrInd, 2), 16)
                                                bPedalSet(2) = True
                                        End Select
                                        ArrInd += 2
                                    Next LibAddr
                                Else
                                    ' Address 0 is never stored. Its byte only has to equal
                                    ' SETTINGS_VERSION, and a mismatch aborts the whole load into
                                    ' defaults.
                                    ArrInd = 9
                                    For LibAddr = LibAddr To LibAddr + Convert.ToByte(strInputLine.Substring(1, 2), 16) - 1
                                        If LibAddr = 0 Then
                                            If SETTINGS_VERSION <> Convert.ToByte(strInputLine.Substring(ArrInd, 2), 16) Then
                                                'Bad version number, so don't bother with the rest
                                                MessageBox.Show("Incorrect settings file version, loading defaults instead.", _
                                                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                bErr = True
                                                Exit Do
                                            End If
                                        Else
                                            Data(LibAddr) = Convert.ToByte(strInputLine.Substring(ArrInd, 2), 16)
                                            ' Any byte loaded from 130 through 449 ticks
                                            ' chkSavePatchFx later. That is the range SaveFile
                                            ' leaves out when the box is unticked.
                                            If LibAddr >= 130 And LibAddr < 450 Then bFxChk = True
                                        End If
                                        ArrInd += 2
                                    Next LibAddr
                                End If
                            End If
                        End If
                    End If
                End If
            Loop
            objFileIn.Close()
            If Not bErr Then
                Me.Text = FilenameOnly(strFileNow) & " - " & My.Application.Info.ProductName
                AddMru1(strFileNow)
                ' Data(1) holds a model code. SaveFile writes FSW_PER_PAGE into this byte, and any
                ' unknown code falls back to the same model as code 12.
                Select Case Data(1)
                    Case 5
                        strModel = "TB-5"
                    Case 6
                        strModel = "TB-6P"
                    Case 8
                        strModel = "TB-8"
                    Case 11
                        strModel = "TB-11P"
                    Case 12
                        strModel = "TB-12"
                    Case Else
                        MessageBox.Show("Invalid model in settings file, using TB-12 as a default.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        strModel = "TB-12"
                End Select
                InitModel()
                'decode each library book
                chkSavePatchFx.Checked = bFxChk
                ' The library area begins at eLibMessages with one length byte per book, followed
                ' by the books packed back to back. For example, two books of lengths 3 and 5
                ' occupy header bytes +0 and +1, book 0 at +2..+4 and book 1 at +5..+9, which
                ' leaves TotalLibBytes at 10.
                If Data(dLibCount) > LIB_MAX_INDEX Then
                    MessageBox.Show("Found " & Data(dLibCount).ToString & " library books, there should not be more than " & LIB_MAX_INDEX.ToString, _
                                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Data(dLibCount) = 0
                Else
                    For i = 0 To Data(dLibCount) - 1
                        TmpLibHeader(i) = Data(eLibMessages + i)
                    Next i
                    TotalLibBytes = Data(dLibCount)
                    For CurrentLibrary = 0 To Data(dLibCount) - 1
                        For i = 0 To TmpLibHeader(CurrentLibrary) - 1
                            TmpLibData(CurrentLibrary, i) = Data(eLibMessages + TotalLibBytes + i)
                        Next i
                        TotalLibBytes += TmpLibHeader(CurrentLibrary)
                    Next CurrentLibrary
                End If
                ' Overrides follow directly after the library bytes. If the library count was
                ' rejected, TotalLibBytes is still 0 here, so the override area starts at 1042.
                OvrBuffLen = 1042 + TotalLibBytes
                If Data(dOvrCount) > OVR_MAX_INDEX Then
                    MessageBox.Show("Found " & Data(dOvrCount).ToString & " overrides, there should not be more than " & OVR_MAX_INDEX.ToString, _
                                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Data(dOvrCount) = 0
                Else
                    For i = 0 To Data(dOvrCount) - 1
                        TmpOvrHeader(i) = Data(OvrBuffLen + i)
                    Next i
                    ' TotalLibBytes is reused from this point as the running offset inside the
                    ' override area. It starts past the one-header-byte-per-override block.
                    TotalLibBytes = Data(dOvrCount)
                    For CurrentLibrary = 0 To Data(dOvrCount) - 1
                        ' The low three bits of each header give the number of effect bytes, with
                        ' 7 meaning 8, and bit 3 adds one more. For example, header &H2B gives 3 +
                        ' 1 = 4 effect bytes.
                        ArrInd = TmpOvrHeader(CurrentLibrary) And &H7
                        If ArrInd = 7 Then ArrInd += 1
                        If (TmpOvrHeader(CurrentLibrary) And &H8) <> 0 Then ArrInd += 1
                        For i = 0 To ArrInd - 1
                            TmpOvrFxList(CurrentLibrary, i) = Data(OvrBuffLen + TotalLibBytes)
                            TotalLibBytes += 1
                        Next i
                        ' The high nibble N stores N+1 patch bytes because the loop runs 0..N, and
                        ' 15 is widened to 20 bytes. For example, header &H2B gives 3 patch bytes.
                        NumPatches = TmpOvrHeader(CurrentLibrary) >> 4
                        If NumPatches = 15 Then NumPatches = 19
                        For i = 0 To NumPatches
                            TmpOvrPatchList(CurrentLibrary, i) = Data(OvrBuffLen + TotalLibBytes)
                            TotalLibBytes += 1
                        Next i
                    Next CurrentLibrary
                End If
                'Set libraries and patches free byte
                GetFreeBytes(True)

                ' The same flag bit makes SaveFile write the description file, so both sides agree
                ' on whether it exists.
                If (Data(cMfcFlags) And 1) <> 0 Then
                    'Does have a .nfo file
                    DescFileRead()
                End If

                labFileMsg.Text = "Opened EEP file: " & FilenameOnly(strFileNow)
                labFileMsg.ForeColor = Color.LightGoldenrodYellow
            End If
        Catch ex As Exception
            If objFileIn IsNot Nothing Then objFileIn.Close()
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bErr = True
        End Try

        ' On failure the title and strFileNow are cleared, so a later Save goes through Save As
        ' instead of overwriting the bad file.
        If bErr Then
            LoadDefaults()
            strFileNow = ""
            Me.Text = My.Application.Info.ProductName
        End If

        ShowSettings()

        'Loaded fine, lets assume this data is not dirty
        SetDirtyState(False)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves to strFileNow when a name exists, otherwise falls through to the Save As dialog.
    ''' </summary>
    Private Sub MenuFileSave()
        'Implementation of the save button click, if they never did a "save as" call "save as" else save
        'strFileNow is the current file name
        If strFileNow = "" Then
            'Make them do a save as, there is no existing name
            MenuFileSaveAs()
        Else
            'We have a name, just save the file
            If Not SaveFile(strFileNow) Then
                ' SaveFile has already shown the exception text; this adds a plain statement that
                ' nothing was saved.
                MessageBox.Show("ERROR - EEP file has NOT been saved", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both the menu item and the toolbar button close the form through the normal Close path.
    ''' </summary>
    Private Sub File_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click, tbrClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False if the dialog is cancelled; otherwise returns SaveFile's result. strFileNow
    ''' takes the new name before SaveFile runs, which means it changes even when the write then
    ''' fails.
    ''' </summary>
    Private Function MenuFileSaveAs() As Boolean
        ' Find the last backslash in the file name.
        Dim pos As Integer = InStrRev(strFileNow, "\")

        ' Display the CommonDialog.
        SaveFileDialog1.Filter = "EEP Files (*.eep)|*.eep"
        ' InStrRev is 1-based and returns 0 when there is no backslash. For "C:\dir\a.eep", pos is
        ' 7, so the folder becomes "C:\dir" and the name "a.eep".
        If pos <= 2 Then
            ' No path. Use the file name.
            SaveFileDialog1.FileName = strFileNow
        Else
            ' Display the path.
            SaveFileDialog1.InitialDirectory = strFileNow.Substring(0, pos - 1)

            ' Display the file name.
            SaveFileDialog1.FileName = Mid(strFileNow, pos + 1)
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            strFileNow = SaveFileDialog1.FileName
            Return SaveFile(strFileNow)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Packs the Tmp* arrays into Data using the same layout OpenFileNow decodes, fixes up blank
    ''' names, then writes Data as Intel HEX records ending with the end-of-file record. Returns
    ''' True only when every step up to the status message succeeds. Any exception closes the
    ''' writer, shows the message and returns False.
    ''' </summary>
    Private Function SaveFile(ByVal strFileName As String) As Boolean
        Dim objFileOut As StreamWriter = Nothing
        Dim strInputLine As String
        Dim ArrInd As Integer
        Dim i As Integer
        Dim OffSet As Integer = 0
        Dim strArray(224) As Byte
        Dim NumPatches As Integer
        Dim TmpLibBookLen As Integer
        Dim LastAddr As Integer = 1041
        ' Read once up front, so the dump length, pedal records and description file all follow
        ' the same flag value.
        Dim bSavePatchFx As Boolean = (Data(cMfcFlags) And 1) <> 0
        Dim x As Integer
        Try
            objFileOut = New StreamWriter(strFileName)
            ' Address 0 must hold SETTINGS_VERSION or OpenFileNow rejects the whole file. Address
            ' 1 is the byte OpenFileNow reads back as the model code.
            Data(0) = SETTINGS_VERSION     'Set version of settings file
            Data(1) = CByte(FSW_PER_PAGE)

            'We already have data written to data arrays, need to put this into the file
            'First save libraries
            If Data(dLibCount) > LIB_MAX_INDEX Then
                MessageBox.Show("Found " & Data(dLibCount).ToString & " library books, should not be more than " & LIB_MAX_INDEX.ToString, _
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Data(dLibCount) = 0
            Else
                ' This mirrors the decode in OpenFileNow: length bytes first, then each book's
                ' data at the running OffSet.
                For i = 0 To Data(dLibCount) - 1
                    Data(eLibMessages + i) = TmpLibHeader(i)
                Next i
                OffSet = Data(dLibCount)
                For i = 0 To Data(dLibCount) - 1
                    For x = 0 To TmpLibHeader(i) - 1
                        Data(eLibMessages + OffSet + x) = TmpLibData(i, x)
                    Next x
                    OffSet += TmpLibHeader(i)
                Next i
            End If
            ' Same base as OvrBuffLen in OpenFileNow. OffSet is reset afterwards to count bytes
            ' within the override area.
            TmpLibBookLen = 1042 + OffSet
            'Now save the overrides
            OffSet = 0
            If Data(dOvrCount) > OVR_MAX_INDEX Then
                MessageBox.Show("Found " & Data(dOvrCount).ToString & " overrides, should not be more than " & OVR_MAX_INDEX.ToString, _
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Data(dOvrCount) = 0
            Else
                For i = 0 To Data(dOvrCount) - 1
                    Data(TmpLibBookLen + i) = TmpOvrHeader(i)
                Next i
                OffSet = Data(dOvrCount)
                For i = 0 To Data(dOvrCount) - 1
                    ' The effect-byte count uses the same header rules as the loader: low three
                    ' bits, 7 widened to 8, and bit 3 adds one.
                    ArrInd = TmpOvrHeader(i) And &H7 : If ArrInd = 7 Then ArrInd += 1
                    If (TmpOvrHeader(i) And &H8) Then ArrInd += 1
                    For x = 0 To ArrInd - 1
                        Data(TmpLibBookLen + OffSet) = TmpOvrFxList(i, x)
                        OffSet += 1
                    Next x
                    ' Writes NumPatches+1 patch bytes, with a nibble of 15 meaning 20 bytes,
                    ' matching the loader.
                    NumPatches = TmpOvrHeader(i) >> 4
                    If NumPatches = 15 Then NumPatches = 19
                    For x = 0 To NumPatches
                        Data(TmpLibBookLen + OffSet) = TmpOvrPatchList(i, x)
                        OffSet += 1
                    Next x
                Next i
            End If
            'end of saving library books and overides

            For x = 0 To 15
                ' Sixteen 9-byte names start at 567. Bit 7 of each byte is masked off for the
                ' blank test. When a name is blank, bytes 1-4 and 6 get fixed character codes and
                ' byte 6 rises by one per entry, while each byte keeps its own bit 7.
                strInputLine = ""
                For i = 0 To 8
                    strInputLine &= Chr(Data(567 + x * 9 + i) And 127)
                Next i
                If Trim(strInputLine) = "" Then
                    Data(567 + x * 9 + 1) = CByte(66 Or (Data(567 + x * 9 + 1) And 128))
                    Data(567 + x * 9 + 2) = CByte(97 Or (Data(567 + x * 9 + 2) And 128))
                    Data(567 + x * 9 + 3) = CByte(110 Or (Data(567 + x * 9 + 3) And 128))
                    Data(567 + x * 9 + 4) = CByte(107 Or (Data(567 + x * 9 + 4) And 128))
                    Data(567 + x * 9 + 6) = CByte((65 + x) Or (Data(567 + x * 9 + 6) And 128))
                End If
            Next

            'Make sure that all FSW patch names are set if they are not being used
            For x = 0 To 9
                ' Ten 5-byte names start at 711, compared without masking. A blank last entry gets
                ' a fixed five-character name. Any other blank entry has bytes 1-3 set, with byte
                ' 3 rising by one per entry, and bytes 0 and 4 are left as they are.
                strInputLine = ""
                For i = 0 To 4
                    strInputLine &= Chr(Data(711 + x * 5 + i))
                Next i
                If Trim(strInputLine) = "" Then
                    If x = 9 Then
                        Data(711 + x * 5) = 84
                        Data(711 + x * 5 + 1) = 97
                        Data(711 + x * 5 + 2) = 112
                        Data(711 + x * 5 + 3) = 70
                        Data(711 + x * 5 + 4) = 88
                    Else
                        Data(711 + x * 5 + 1) = 70
                        Data(711 + x * 5 + 2) = 120
                        Data(711 + x * 5 + 3) = CByte(49 + x)
                    End If
                End If
            Next x

            ' With the flag set, the dump ends at the last override byte. Otherwise it stops at
            ' address 760 and the library and override areas are not written.
            If bSavePatchFx Then
                LastAddr = TmpLibBookLen + OffSet - 1
            Else
                LastAddr = 760
            End If
            ' When the box is unticked, bytes 130 through 449 are skipped. The first loop writes
            ' records at 0, 16 … 128 and stops at 129, then dumping resumes at 450.
            If chkSavePatchFx.Checked Then
                For i = 0 To LastAddr Step 16
                    If SaveEep(i, LastAddr, objFileOut, Data) Then Exit For
                Next i
            Else
                ' SaveEep returns True once a record reaches the end address, which ends the loop
                ' early.
                For i = 0 To 8 * 16 + 1 Step 16
                    If SaveEep(i, 129, objFileOut, Data) Then Exit For
                Next i
                For i = 450 To LastAddr Step 16
                    If SaveEep(i, LastAddr, objFileOut, Data) Then Exit For
                Next i
            End If
            If bSavePatchFx Then
                'Save the calibration
                For i = 0 To 2
                    ' Writes a 2-byte record at 2042, 2044 or 2046, and only for pairs that were
                    ' present when the file was loaded.
                    If bPedalSet(i) Then
                        strInputLine = "02" & _
                                       Val2HexPair((2042 + i * 2) \ &H100) & _
                                       Val2HexPair((2042 + i * 2) And &HFF) & _
                                       "00" & _
                                       Val2HexPair(Data(ePedal0Min + i * 2)) & _
                                       Val2HexPair(Data(2043 + i * 2))
                        ' The checksum covers the record text built so far, and ':' is added only
                        ' when the line is written.
                        strInputLine &= CheckSum(strInputLine)
                        objFileOut.WriteLine(":" & strInputLine)
                    End If
                Next i
            End If
            'Write end of file marker
            objFileOut.WriteLine(":00000001FF")

            ' The file is closed before strFileNow, the title and the recent-files list change, so
            ' those only change after a complete write.
            objFileOut.Close()
            strFileNow = strFileName
            Me.Text = FilenameOnly(strFileNow) & " - " & My.Application.Info.ProductName
            AddMru1(strFileNow)
            SetDirtyState(False)
            'Save nfo file, if desired
            If bSavePatchFx Then DescFileSave()
            labFileMsg.Text = "Saved EEP file: " & FilenameOnly(strFileNow)
            labFileMsg.ForeColor = Color.LightGoldenrodYellow
            ' Assigning to the function name sets the return value without leaving the function.
            SaveFile = True
        Catch ex As Exception
            If objFileOut IsNot Nothing Then objFileOut.Close()
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFile = False
        End Try
    End Function

    ''' <summary>
    ''' Writes one data record of up to 16 bytes from address i through LastInd inclusive. The byte
    ''' for address a is taken from arr(a - ArrayOffset). Returns True when this record reached past
    ''' LastInd, telling the caller to stop. For example, with i = 128 and LastInd = 129, two bytes
    ''' are written and the result is True. If i already exceeds LastInd, nothing is written and the
    ''' result is still True.
    ''' </summary>
    Private Function SaveEep(ByVal i As Integer, ByVal LastInd As Integer, ByVal objFileOut As IO.StreamWriter, _
                             ByVal arr As Byte(), Optional ByVal ArrayOffset As Integer = 0) As Boolean
        Dim strToWrite As String = ""
        Dim ByteCount As Integer = 0
        Dim x As Integer = 0
        Do
            If i + x > LastInd Then Exit Do
            strToWrite &= Val2HexPair(arr(i + x - ArrayOffset))
            ByteCount += 1
            x += 1
        Loop While x <= 15
        ' The header is built by prepending in reverse: type 00, low address byte, high address
        ' byte, then the byte count.
        If ByteCount > 0 Then
            strToWrite = "00" & strToWrite
            strToWrite = Val2HexPair(i And &HFF) & strToWrite
            strToWrite = Val2HexPair(i \ &H100) & strToWrite
            strToWrite = Val2HexPair(ByteCount) & strToWrite
            strToWrite = strToWrite & CheckSum(strToWrite)
            objFileOut.WriteLine(":" & strToWrite)
        End If
        'Done
        SaveEep = i + x > LastInd
    End Function

    ''' <summary>
    ''' Returns the Intel HEX checksum of a hex string: the byte sum modulo 256, negated in two's
    ''' complement. Odd-length or empty input returns "". For example, "00000001" sums to 1, and (1
    ''' Xor &amp;HFF)+1 gives "FF".
    ''' </summary>
    Private Function CheckSum(ByVal strHex As String) As String
        Dim x As Integer = Len(strHex)
        Dim i As Integer
        Dim sum As Integer
        Dim strByte As String
        If x Mod 2 = 1 Or x = 0 Then Return ""
        For i = 0 To x \ 2 - 1
            strByte = strHex.Substring(i * 2, 2)
            If i = 0 Then
                sum = Convert.ToByte(strByte, 16)
            Else
                sum = (sum + Convert.ToByte(strByte, 16)) Mod &H100
            End If
        Next i
        ' Adding 1 after the Xor forms the two's complement, and the And keeps a sum of 0 at "00"
        ' instead of 256.
        Return Val2HexPair(((sum Xor &HFF) + 1) And &HFF)
    End Function

    ''' <summary>
    ''' Hex gives the digits, a leading "0" pads single digits, and Right keeps the last two. So 10
    ''' becomes "0A", and 300 (&amp;H12C) becomes "2C", dropping the high digit.
    ''' </summary>
    Private Function Val2HexPair(ByVal intVal As Integer) As String
        'Convert a value to a 2 character hex string
        Return Strings.Right("0" & Hex(intVal), 2)
    End Function

    ''' <summary>
    ''' Loads library and override descriptions from the file that shares strFileNow's name, with
    ''' its last four characters replaced by ".nfo". Both arrays are cleared first, so a missing
    ''' file leaves every description empty.
    ''' </summary>
    Public Sub DescFileRead()
        Array.Clear(DescLib, 0, DescLib.Length)
        Array.Clear(DescOvr, 0, DescOvr.Length)
        Try
            Dim FileName As String = strFileNow.Substring(0, Len(strFileNow) - 4) & ".nfo"
            Dim strInputLine As String
            Dim CurSect As String = ""
            Dim LibNum As Byte
            If File.Exists(FileName) Then
                Dim objFileIn As New StreamReader(FileName)
                Do While objFileIn.Peek <> -1
                    strInputLine = Trim(objFileIn.ReadLine)
                    ' Lines shorter than 4 characters are skipped, which also makes Substring(3,
                    ' 1) safe. Each entry takes the form NNN=text. For example, "007=Clean verse"
                    ' sets entry 7 to "Clean verse", trimmed and cut to 80 characters.
                    If Len(strInputLine) >= 4 Then
                        ' Lines are ignored until "[LIBRARY]" is found. Library entries are then
                        ' read until "[OVERRIDES]", and after that there is no way back to the
                        ' library section.
                        Select Case CurSect
                            Case "[LIBRARY]"
                                If strInputLine = "[OVERRIDES]" Then
                                    'Found Overrides
                                    CurSect = strInputLine
                                ElseIf strInputLine.Substring(3, 1) = "=" Then
                                    'Found line in [library] section, try reading library number
                                    If Byte.TryParse(strInputLine.Substring(0, 3), LibNum) Then
                                        ' Entry 0 and numbers above the maximum are dropped. A
                                        ' number that does not parse as a byte is also ignored.
                                        If LibNum > 0 And LibNum <= LIB_MAX_INDEX Then
                                            DescLib(LibNum) = Strings.Left(Trim(Mid(strInputLine, 5)), 80)
                                        End If
                                    End If
                                End If
                            Case "[OVERRIDES]"
                                If strInputLine.Substring(3, 1) = "=" Then
                                    'Found line in [overrides] section, try reading library number
                                    If Byte.TryParse(strInputLine.Substring(0, 3), LibNum) Then
                                        If LibNum > 0 And LibNum <= OVR_MAX_INDEX Then
                                            DescOvr(LibNum) = Strings.Left(Trim(Mid(strInputLine, 5)), 80)
                                        End If
                                    End If
                                End If
                            Case Else
                                If strInputLine = "[LIBRARY]" Then CurSect = strInputLine
                        End Select
                    End If
                Loop
                objFileIn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the description file in the NNN=text format that DescFileRead parses. When every
    ''' description is blank, any existing file is deleted instead, and a failed delete is ignored.
    ''' </summary>
    Public Sub DescFileSave()
        'Saves the file only if there is a library or override description, otherwise deletes it
        Dim i As Integer
        Dim j As Integer
        ' Uses the same name rule as DescFileRead, replacing the last four characters of
        ' strFileNow.
        Dim FileName As String = strFileNow.Substring(0, Len(strFileNow) - 4) & ".nfo"
        'Check if there are any library or overdide descriptors
        For i = 1 To LIB_MAX_INDEX
            If Trim(DescLib(i)) <> "" Then Exit For
        Next i
        ' Each loop exits early on a non-blank entry. Running to the end leaves its counter one
        ' past the maximum, which the test below reads as all blank.
        For j = 1 To OVR_MAX_INDEX
            If Trim(DescOvr(j)) <> "" Then Exit For
        Next j
        If i > LIB_MAX_INDEX And j > OVR_MAX_INDEX Then
            'Nothing needs to be saved
            If File.Exists(FileName) Then
                Try
                    File.Delete(FileName)
                Catch ex As Exception
                End Try
            End If
        Else
            'Need to output information
            Try
                ' Only entries 1 through the current library and override counts are written.
                ' Descriptions beyond those counts are left out of the file.
                Dim objFileOut As New IO.StreamWriter(FileName)
                objFileOut.WriteLine("[LIBRARY]")
                For i = 1 To Data(dLibCount)
                    If DescLib(i) <> "" Then objFileOut.WriteLine(i.ToString("000") & "=" & DescLib(i))
                Next i
                objFileOut.WriteLine("")
                objFileOut.WriteLine("[OVERRIDES]")
                For i = 1 To Data(dOvrCount)
                    If DescOvr(i) <> "" Then objFileOut.WriteLine(i.ToString("000") & "=" & DescOvr(i))
                Next i
                objFileOut.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button both open the main guide.
    ''' </summary>
    Private Sub mnuHelpMain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpMain.Click, tbrHelp.Click
        MainHelp()
    End Sub
    ''' <summary>
    ''' Opens the main guide document. A failure is shown as a warning rather than raised.
    ''' </summary>
    Private Sub MainHelp()
        Try
            OpenWebPage(Me, "http://www.tbeditor.example/tb/tb_guide_v4p06.pdf")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the footswitch tutorial. A failure is shown as a warning rather than raised.
    ''' </summary>
    Private Sub mnuHelpFootswitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpFootswitch.Click
        Try
            OpenWebPage(Me, "http://www.tbeditor.example/tb/tb_footswitch_tutorial.pdf")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the overrides tutorial. A failure is shown as a warning rather than raised.
    ''' </summary>
    Private Sub mnuHelpOverrides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpOverrides.Click
        Try
            OpenWebPage(Me, "http://www.tbeditor.example/tb/tb_overrides_tutorial.pdf")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the library tutorial. A failure is shown as a warning rather than raised.
    ''' </summary>
    Private Sub mnuHelpLibrary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpLibrary.Click
        Try
            OpenWebPage(Me, "http://www.tbeditor.example/tb/tb_library_tutorial.pdf")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The About box opens from the menu item and also from a click on the model picture.
    ''' </summary>
    Private Sub MenuHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click, labModelPic.Click
        ShowAbout()
    End Sub
End Class
