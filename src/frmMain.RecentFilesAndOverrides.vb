' Handles the File menu's recent-file list, the prompt to save unsaved settings, keyboard handling
' in the spinboxes, and adding, moving, editing and showing overrides and library messages. Each
' override is spread over parallel arrays: TmpOvrHeader, a 20-byte row of TmpOvrPatchList, a
' 9-byte row of TmpOvrFxList, and a description in DescOvr one index higher. Data(dOvrCount) holds
' how many there are, and scrOverride picks the one shown. Add and edit copy an entry through the
' shared fields OvrHeader, OvrPatchList, OvrFxList and EditDesc to a modal dialog, and copy it
' back only when bOvrSaved is set. After a change, ShowOverride redraws the lists and enables the
' buttons, and free bytes, library buttons and the patch bank are refreshed.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter     'Mouse wheel

    'True when settings are being saved from the data array to the GUI

    'Name of the current EEP settings file

    Private Sub ShowAbout()
        ' Builds the About text, where the value in Data(0) is given as the format the settings
        ' file is saved in.
        Dim strMsg As String
        strMsg = "GM Arts EEP is a settings file editor for GM Arts firmware" & vbLf & _
                "on BJ Devices TB series MIDI Foot Controllers." & vbLf & vbLf
        strMsg = strMsg & "This is GM Arts EEP Editor version 4.06a" & vbLf & vbLf
        strMsg = strMsg & "It saves .EEP settings files in version " & Data(0).ToString & " which are " & vbLf
        strMsg = strMsg & "compatible with GM Arts firmware versions 4.0" & vbLf & vbLf
        strMsg = strMsg & "Please report any problems to info@eepeditor.example"
        MessageBox.Show(strMsg, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Only closes started by the user get the save prompt; closes for other reasons skip it.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' A Cancel answer or a failed save stops the close, so the unsaved settings stay open.
            If Not SaveIfDirty() Then e.Cancel = True
        End If
    End Sub

    Private Function SaveIfDirty() As Boolean
        'Returns true if OK to change the loaded settings (loaded/saved ok or found not dirty or user clicked no save)
        'Returns false if you should NOT change the loaded settings (user clicked cancel, or something odd happened)
        Dim res As DialogResult
        If bSettingsDirty Then
            res = MessageBox.Show("Save current settings?", My.Application.Info.ProductName, _
                                  MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case res
                Case DialogResult.Yes
                    ' A file that was never named goes through Save As. The result of the save is
                    ' returned, so if the save fails the caller keeps the current settings.
                    If strFileNow = "" Then Return MenuFileSaveAs() Else Return SaveFile(strFileNow)
                Case DialogResult.Cancel
                    Return False
                ' No, or any other answer, drops the changes and lets the caller go on.
                Case Else
                    Return True
            End Select
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' All five recent-file items share this handler, and the sender's Name gives the slot number 1
    ''' to 5.
    ''' </summary>
    Private Sub mnuFileMru_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileMru1.Click, _
            mnuFileMru2.Click, mnuFileMru3.Click, mnuFileMru4.Click, mnuFileMru5.Click
        Dim ind As Integer = 0
        ' The prompt comes before the slot is looked up, so a Cancel leaves both the settings and
        ' the list as they are.
        If SaveIfDirty() Then
            'Get index number of selected file
            Select Case sender.Name
                Case "mnuFileMru1" : ind = 1
                Case "mnuFileMru2" : ind = 2
                Case "mnuFileMru3" : ind = 3
                Case "mnuFileMru4" : ind = 4
                Case "mnuFileMru5" : ind = 5
            End Select
            If ind > 0 Then
                If System.IO.File.Exists(GetMru(ind)) Then
                    strFileNow = GetMru(ind)
                    OpenFileNow()
                Else
                    'Remove from list of MRUs
                    If MessageBox.Show("Cannot find file:" & vbLf & GetMru(ind) & vbLf & vbLf & _
                            "Remove it from the recent file list?", My.Application.Info.ProductName, _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        ' Each entry below the removed one moves up one slot and slot 5 is
                        ' cleared. For example, removing slot 2 copies 3 to 2, 4 to 3 and 5 to 4,
                        ' then blanks 5.
                        For i As Integer = ind To 4
                            SetMru(i, GetMru(i + 1))
                        Next
                        SetMru(5, "")
                        ShowMRUs()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ShowMRUs()
        'Show the most recently used files in the File menu
        mnuFileMru0.Visible = (My.Settings.MRU1 <> "")
        ' mnuFileMru0 is tied to MRU1 alone, so it shows exactly when the first slot holds a name.
        mnuFileMru1.Visible = (My.Settings.MRU1 <> "")
        mnuFileMru2.Visible = (My.Settings.MRU2 <> "")
        mnuFileMru3.Visible = (My.Settings.MRU3 <> "")
        mnuFileMru4.Visible = (My.Settings.MRU4 <> "")
        mnuFileMru5.Visible = (My.Settings.MRU5 <> "")
        ' Writing each slot back through SetMru rebuilds the menu captions from the stored
        ' settings, as well as keeping them in step after a shuffle.
        For i As Integer = 1 To 5
            SetMru(i, GetMru(i))
        Next
    End Sub

    ''' <summary>
    ''' Stores the full path in the matching setting and shows only the file name as the caption. An
    ''' index outside 1 to 5 matches no case and changes nothing.
    ''' </summary>
    Private Sub SetMru(ind As Integer, FileName As String)
        'Set Most Recently Used file (n)
        Select Case ind
            Case 1
                My.Settings.MRU1 = FileName
                mnuFileMru1.Text = FilenameOnly(FileName)
            Case 2
                My.Settings.MRU2 = FileName
                mnuFileMru2.Text = FilenameOnly(FileName)
            Case 3
                My.Settings.MRU3 = FileName
                mnuFileMru3.Text = FilenameOnly(FileName)
            Case 4
                My.Settings.MRU4 = FileName
                mnuFileMru4.Text = FilenameOnly(FileName)
            Case 5
                My.Settings.MRU5 = FileName
                mnuFileMru5.Text = FilenameOnly(FileName)
        End Select
    End Sub

    Private Sub AddMru1(FileName As String)
        'Add the most recently used file to the MRU list, while preserving order
        Dim ind As Integer = 0
        For i As Integer = 1 To 5
            ' The match ignores case, so the same path in a different case moves to the top
            ' instead of being added twice.
            If GetMru(i).ToLower = FileName.ToLower Then
                ind = i
                Exit For
            End If
        Next
        ' A file already at slot ind pushes slots 1 to ind-1 down by one, over its own old slot.
        ' For example, with the file at slot 3, 2 goes to 3 and 1 goes to 2, then slot 1 takes the
        ' file. The loop runs downward so each entry is copied before it is overwritten.
        If ind > 0 Then
            'Shuffle down the order of the files
            For i As Integer = ind - 1 To 1 Step -1
                SetMru(i + 1, GetMru(i))
            Next
        Else
            'Make room for the new item
            For i As Integer = 4 To 1 Step -1
                SetMru(i + 1, GetMru(i))
            Next
        End If
        SetMru(1, FileName)
        ShowMRUs()
    End Sub

    ''' <summary>
    ''' Every numeric spinbox on the form is wired to these two handlers.
    ''' </summary>
    Private Sub spnFix_KeyDown(sender As Object, e As KeyEventArgs) Handles spnEffectCCbNum.KeyDown, spnEffectCCaNum.KeyDown, spnPedResetX.KeyDown, spnPedCcNumX.KeyDown,
            spnEffectLibOnA.KeyDown, spnEffectLibOffA.KeyDown, spnPcCcVal.KeyDown, spnPcCcNum.KeyDown, spnPcLib.KeyDown, spnEffectLibOnB.KeyDown, spnEffectLibOffB.KeyDown, _
            spnPedResetY.KeyDown, spnPedCcNumY.KeyDown, spnUpDownStart.KeyDown, spnUpDownCcNum.KeyDown, spnDownLimit.KeyDown, spnUpLimit.KeyDown, spnStartupBook.KeyDown, _
            spnUpDownStep.KeyDown, spnEffectCCbOn.KeyDown, spnEffectCCbOff.KeyDown, spnEffectCCaOn.KeyDown, spnEffectCCaOff.KeyDown, _
            spnMidiChan.KeyDown, spnMidiLSB.KeyDown, spnMidiMSB.KeyDown, spnMidiPC.KeyDown
        'Suppress the Enter key in spinboxes
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub spnFix_KeyUp(sender As Object, e As KeyEventArgs) Handles spnEffectCCbNum.KeyUp, spnEffectCCaNum.KeyUp, spnPedResetX.KeyUp, spnPedCcNumX.KeyUp, spnEffectLibOnA.KeyUp,
            spnEffectLibOffA.KeyUp, spnPcCcVal.KeyUp, spnPcCcNum.KeyUp, spnPcLib.KeyUp, spnEffectLibOnB.KeyUp, spnEffectLibOffB.KeyUp, spnPedResetY.KeyUp, spnPedCcNumY.KeyUp,
            spnUpDownStart.KeyUp, spnUpDownCcNum.KeyUp, spnDownLimit.KeyUp, spnUpLimit.KeyUp, spnStartupBook.KeyUp, spnUpDownStep.KeyUp, spnEffectCCbOn.KeyUp,
            spnEffectCCbOff.KeyUp, spnEffectCCaOn.KeyUp, spnEffectCCaOff.KeyUp, spnMidiChan.KeyUp, spnMidiLSB.KeyUp, spnMidiMSB.KeyUp, spnMidiPC.KeyUp
        'Allow keyboard editing of spinboxes, by re-setting the focus when something's typed in
        If IsNumeric(e.KeyValue) Then sender.Focus()
    End Sub

    Private Sub LibMaxWarning(libnum As Byte)
        'Warn the user if they try to set a book number too high, but only once per load/save
        If Not OnceWarning.bLibMax And libnum > Data(dLibCount) And bSetData And (Data(cMfcFlags) And 1) <> 0 Then
            ' The flag is set before the message box, so only the first bad number warns until the
            ' flag is cleared again.
            OnceWarning.bLibMax = True
            ' The wording depends on the count: none, exactly one, or the actual number.
            If Data(dLibCount) = 0 Then
                MessageBox.Show("There are currently no library books set up, so setting a book number will be ignored.", _
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Data(dLibCount) = 1 Then
                MessageBox.Show("There is currently only one library book set up, so setting a number higher than one will be ignored.", _
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MessageBox.Show("There are currently " & Data(dLibCount).ToString & " library books set up, so setting a higher number will be ignored.", _
                                My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub scrOverride_ValueChanged(sender As Object, e As EventArgs) Handles scrOverride.ValueChanged
        ShowOverride()
    End Sub

    Private Sub butOvrAdd_Click(sender As Object, e As EventArgs) Handles butOvrAdd.Click
        Dim ind As Integer
        ' Adding stops once the count reaches OVR_MAX_INDEX.
        If Data(dOvrCount) = OVR_MAX_INDEX Then
            MessageBox.Show("There is a maximum of " & OVR_MAX_INDEX.ToString & " overrides, cannot add more.", My.Application.Info.ProductName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Empties the shared fields, so the dialog opens on a blank entry, and clears bOvrEdit for
        ' add mode.
        OvrHeader = 0               'Clear the variable used to hold the override data
        bOvrEdit = False
        EditDesc = ""
        frmOverrides.ShowDialog(Me)
        ' Setting the default form instance to Nothing throws it away, so the next ShowDialog
        ' builds a fresh form.
        frmOverrides = Nothing
        If bOvrSaved Then
            'Add an override to the list, but at the current load position
            'Shuffle down the list of overrides
            If scrOverride.Value = scrOverride.Maximum Then
                'Must handle the append differently
                ind = Data(dOvrCount)
            Else
                ' Entries ind to count-1 each move up one index, starting at the top so nothing is
                ' overwritten before it is copied. For example, with count 4 and Value 1, ind is
                ' 2: entry 3 goes to 4, then 2 goes to 3. Descriptions move the same way, one
                ' index higher.
                ind = scrOverride.Value + 1
                For i As Integer = Data(dOvrCount) To scrOverride.Value + 2 Step -1
                    TmpOvrHeader(i) = TmpOvrHeader(i - 1)
                    For j As Integer = 0 To 19
                        TmpOvrPatchList(i, j) = TmpOvrPatchList(i - 1, j)
                    Next
                    For j As Integer = 0 To 8
                        TmpOvrFxList(i, j) = TmpOvrFxList(i - 1, j)
                    Next
                    DescOvr(i + 1) = DescOvr(i)
                Next
            End If
            TmpOvrHeader(ind) = OvrHeader
            For i As Integer = 0 To 19
                TmpOvrPatchList(ind, i) = OvrPatchList(i)
            Next
            For i As Integer = 0 To 8
                TmpOvrFxList(ind, i) = OvrFxList(i)
            Next
            DescOvr(ind + 1) = EditDesc
            Data(dOvrCount) += 1                          'Increase the number of overrides
            ' The scrollbar range follows the new count, so its Maximum is always the index of the
            ' last override.
            scrOverride.Maximum = Data(dOvrCount) - 1     'Set valid range of scrollbar, and display one
            ' Setting Value to the value it already has raises no ValueChanged, as for the first
            ' override at index 0, so the redraw is called directly.
            If ind = scrOverride.Value Then
                ShowOverride()
            Else
                scrOverride.Value = ind             'Will call ShowOverride()
            End If
        End If
        ' Runs even when the dialog was cancelled, so free bytes and the dependent displays are
        ' always up to date after the dialog.
        GetFreeBytes(True)
        EnableLibraryButtons()
        DisplayPatchBank()
    End Sub

    Private Sub butOvrDelete_Click(sender As Object, e As EventArgs) Handles butOvrDelete.Click

        If MessageBox.Show("Delete this override?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Removing the last entry needs no shifting, only a smaller count and a shorter range.
            If scrOverride.Value = scrOverride.Maximum Then
                'Trying to remove the last override in the list, possibly the only one in the list
                If scrOverride.Maximum = 0 Then
                    'Special case, last entry in list, which is empty
                    Data(dOvrCount) = 0
                    ' With Maximum at 0 only the single entry is left, so the count goes to 0 and
                    ' the scrollbar range stays at 0.
                    DescOvr(1) = ""
                Else
                    Data(dOvrCount) -= 1
                    scrOverride.Maximum -= 1
                    ' The old last description now sits one past the new count, because of the
                    ' one-based description index.
                    DescOvr(Data(dOvrCount) + 1) = ""      'Empty the desc
                End If
            Else
                'Remove an override in the middle of the list
                For i As Integer = scrOverride.Value To Data(dOvrCount) - 2
                    TmpOvrHeader(i) = TmpOvrHeader(i + 1)
                    For j As Integer = 0 To 19
                        TmpOvrPatchList(i, j) = TmpOvrPatchList(i + 1, j)
                    Next
                    For j As Integer = 0 To 8
                        TmpOvrFxList(i, j) = TmpOvrFxList(i + 1, j)
                    Next
                    DescOvr(i + 1) = DescOvr(i + 2)
                Next
                Data(dOvrCount) -= 1
                scrOverride.Maximum -= 1
            End If
            ' Called directly, because a deletion may leave Value unchanged and then no
            ' ValueChanged event redraws the list.
            ShowOverride()
            SetDirtyState(True)
            GetFreeBytes(True)
            EnableLibraryButtons()
            DisplayPatchBank()
        End If

    End Sub

    Private Sub butOvrMovePrev_Click(sender As Object, e As EventArgs) Handles butOvrMovePrev.Click
        'Swap Temporary arrays, using byte "temp" as a temporary buffer
        Dim temp As Byte
        Dim tempstr As String
        ' Swaps the shown override with the one before it in all three arrays.
        ' EnableOverrideButtons enables this button only when Value is above 0, so Value-1 is
        ' never negative.
        temp = TmpOvrHeader(scrOverride.Value)
        TmpOvrHeader(scrOverride.Value) = TmpOvrHeader(scrOverride.Value - 1)
        TmpOvrHeader(scrOverride.Value - 1) = temp
        For i As Integer = 0 To 19
            temp = TmpOvrPatchList(scrOverride.Value, i)
            TmpOvrPatchList(scrOverride.Value, i) = TmpOvrPatchList(scrOverride.Value - 1, i)
            TmpOvrPatchList(scrOverride.Value - 1, i) = temp
        Next
        For i As Integer = 0 To 8
            temp = TmpOvrFxList(scrOverride.Value, i)
            TmpOvrFxList(scrOverride.Value, i) = TmpOvrFxList(scrOverride.Value - 1, i)
            TmpOvrFxList(scrOverride.Value - 1, i) = temp
        Next
        'Shift the Desc too
        tempstr = DescOvr(scrOverride.Value + 1)
        DescOvr(scrOverride.Value + 1) = DescOvr(scrOverride.Value)
        DescOvr(scrOverride.Value) = tempstr
        ' Lowering Value raises ValueChanged, which redraws, so the moved override stays selected.
        scrOverride.Value -= 1
        SetDirtyState(True)
    End Sub

    Private Sub butOvrMoveNext_Click(sender As Object, e As EventArgs) Handles butOvrMoveNext.Click
        'Swap Temporary arrays, using byte "temp" as a temporary buffer
        Dim temp As Byte
        Dim tempstr As String
        ' Swaps with the next override. The button is enabled only while Value is below count-1,
        ' so Value+1 is always a stored entry.
        temp = TmpOvrHeader(scrOverride.Value)
        TmpOvrHeader(scrOverride.Value) = TmpOvrHeader(scrOverride.Value + 1)
        TmpOvrHeader(scrOverride.Value + 1) = temp
        For i As Integer = 0 To 19
            temp = TmpOvrPatchList(scrOverride.Value, i)
            TmpOvrPatchList(scrOverride.Value, i) = TmpOvrPatchList(scrOverride.Value + 1, i)
            TmpOvrPatchList(scrOverride.Value + 1, i) = temp
        Next
        For i As Integer = 0 To 8
            temp = TmpOvrFxList(scrOverride.Value, i)
            TmpOvrFxList(scrOverride.Value, i) = TmpOvrFxList(scrOverride.Value + 1, i)
            TmpOvrFxList(scrOverride.Value + 1, i) = temp
        Next
        'Shift the Desc too
        tempstr = DescOvr(scrOverride.Value + 1)
        DescOvr(scrOverride.Value + 1) = DescOvr(scrOverride.Value + 2)
        DescOvr(scrOverride.Value + 2) = tempstr
        ' Raising Value redraws through ValueChanged and keeps the moved entry selected.
        scrOverride.Value += 1
        SetDirtyState(True)
    End Sub

    Private Sub butOvrEdit_Click(sender As Object, e As EventArgs) Handles butOvrEdit.Click
        ' Loads the shown override into the shared fields in edit mode. The arrays are written
        ' back only if the dialog reports a save.
        bOvrEdit = True
        OvrHeader = TmpOvrHeader(scrOverride.Value)
        For i As Integer = 0 To 19
            OvrPatchList(i) = TmpOvrPatchList(scrOverride.Value, i)
        Next
        For i As Integer = 0 To 8
            OvrFxList(i) = TmpOvrFxList(scrOverride.Value, i)
        Next
        EditDesc = DescOvr(scrOverride.Value + 1)
        frmOverrides.ShowDialog(Me)
        frmOverrides = Nothing
        If bOvrSaved Then
            TmpOvrHeader(scrOverride.Value) = OvrHeader
            For i As Integer = 0 To 19
                TmpOvrPatchList(scrOverride.Value, i) = OvrPatchList(i)
            Next
            For i As Integer = 0 To 8
                TmpOvrFxList(scrOverride.Value, i) = OvrFxList(i)
            Next
            DescOvr(scrOverride.Value + 1) = EditDesc
            ShowOverride()
            GetFreeBytes(True)  'Probably wasn't necessary
            EnableLibraryButtons()
            DisplayPatchBank()
        End If
    End Sub

    Private Sub EnableOverrideButtons()
        'Enable/Disable the override buttons, depending on how many overrides there are
        butOvrAdd.Enabled = (GetFreeBytes(False) >= 3)
        butOvrDelete.Enabled = Data(dOvrCount) > 0
        butOvrMovePrev.Enabled = scrOverride.Value > 0
        butOvrMoveNext.Enabled = scrOverride.Value < Data(dOvrCount) - 1
        butOvrEdit.Enabled = Data(dOvrCount) > 0
    End Sub

    Private Sub ShowOverride()
        'Shows the override pointed to by the scrollbar
        Dim tmpbyte As Byte
        Dim tmpb As Byte
        Dim tmpbool As Boolean
        Dim tmpint As Integer

        ' Header layout, as read below: the high nibble is the number of patch entries minus one,
        ' with 15 meaning a 160-bit bitmap. The low three bits are the number of Fx entries, with
        ' 7 meaning a nibble map. Bit 3 marks a MIDI/Preset byte.
        tmpbyte = TmpOvrHeader(scrOverride.Value)

        lstOvrPatches.Items.Clear()
        lstOvrOverrides.Items.Clear()

        'Display whether there are overrides at all
        labOverrides.Visible = (Data(dOvrCount) > 0)
        labDescOvr.Visible = (Data(dOvrCount) > 0)
        labDescOvr.Text = ""
        ' An empty list still gets a Maximum of 0, not -1.
        scrOverride.Maximum = Data(dOvrCount) - IIf(Data(dOvrCount) > 0, 1, 0)
        scrOverride.Enabled = Data(dOvrCount) > 1

        If Data(dOvrCount) > 0 Then        'Only if there is at least one override
            labOverrides.Text = Ordinal(scrOverride.Value + 1) & " Override of " & Data(dOvrCount).ToString

            'Show the patches
            If tmpbyte >> 4 < 15 Then
                'Plain, ordinary list
                For i As Integer = 0 To 159
                    tmpbool = False
                    For j As Integer = 0 To tmpbyte >> 4
                        ' Values under 160 name one patch. Values 160 to 175 pick every patch in
                        ' that group of ten, so 163 gives patches 30 to 39. Values 176 to 185 pick
                        ' every patch ending in that digit, so 178 gives 8, 18, up to 158. Higher
                        ' values match nothing.
                        Select Case TmpOvrPatchList(scrOverride.Value, j)
                            Case Is < 160
                                tmpbool = (TmpOvrPatchList(scrOverride.Value, j) = i)
                            Case Is < 176
                                tmpbool = ((i \ 10) = TmpOvrPatchList(scrOverride.Value, j) - 160)
                            Case Is < 186
                                tmpbool = ((i Mod 10) = TmpOvrPatchList(scrOverride.Value, j) - 176)
                        End Select
                        If tmpbool Then
                            ' The Contains check keeps a patch from being listed twice when
                            ' several entries cover it.
                            If Not lstOvrPatches.Items.Contains(MfcPatch(i)) Then lstOvrPatches.Items.Add(MfcPatch(i)).ToString()
                        End If
                    Next
                Next
            Else
                'All patches, list is in bits, not bytes
                For i As Integer = 0 To 159
                    ' Patch i is bit i Mod 8 of byte i \ 8, so patch 13 is bit 5 of byte 1. The 20
                    ' bytes hold all 160 bits.
                    tmpb = TmpOvrPatchList(scrOverride.Value, i \ 8)
                    If (tmpb And 2 ^ (i Mod 8)) Then
                        lstOvrPatches.Items.Add(MfcPatch(i))
                    End If
                Next
            End If

            'Show the overrides
            If (tmpbyte And 7) < 7 Then
                'Plain, ordinary list
                For i As Integer = 0 To (tmpbyte And 7) - 1
                    If i = 9 Then                               'Allow correct index of Tap array
                        tmpint = 10
                    ElseIf i = 10 Then
                        tmpint = 9
                    Else
                        tmpint = i
                    End If
                    tmpb = TmpOvrFxList(scrOverride.Value, tmpint) >> 4
                    ' Targets 0 to 8 are Fx1 to Fx9 and 9 and 10 are Tap. 11 to 13 are heels,
                    ' numbered from 0 when HAS_ONBOARD_PEDAL is set and from 1 otherwise.
                    Select Case tmpb
                        Case 0 To 8
                            lstOvrOverrides.Items.Add("Fx" & (1 + tmpb).ToString & " override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 15).ToString)
                        Case 9, 10
                            lstOvrOverrides.Items.Add("Tap" & IIf(tmpb = 9, " FX", "") & " override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 15).ToString)
                        Case 11, 12, 13
                            If HAS_ONBOARD_PEDAL Then
                                lstOvrOverrides.Items.Add("Heel " & (tmpb - 11).ToString & " override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 15).ToString)
                            Else
                                lstOvrOverrides.Items.Add("Heel " & (tmpb - 10).ToString & " override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 15).ToString)
                            End If
                        ' Target 14 packs two 2-bit pedal values, bits 0 to 1 and bits 2 to 3. For
                        ' example, a low nibble of 9 gives 1 for the first pedal and 2 for the
                        ' second. A zero field is not listed.
                        Case 14
                            If HAS_ONBOARD_PEDAL Then
                                If TmpOvrFxList(scrOverride.Value, tmpint) And 3 Then lstOvrOverrides.Items.Add("Pedal 0 override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 3).ToString)
                                If TmpOvrFxList(scrOverride.Value, tmpint) And 12 Then lstOvrOverrides.Items.Add("Pedal 1 override " & ((TmpOvrFxList(scrOverride.Value, tmpint) And 12) >> 2).ToString)
                            Else
                                If TmpOvrFxList(scrOverride.Value, tmpint) And 3 Then lstOvrOverrides.Items.Add("Pedal 1 override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 3).ToString)
                                If TmpOvrFxList(scrOverride.Value, tmpint) And 12 Then lstOvrOverrides.Items.Add("Pedal 2 override " & ((TmpOvrFxList(scrOverride.Value, tmpint) And 12) >> 2).ToString)
                            End If
                        Case 15
                            If TmpOvrFxList(scrOverride.Value, tmpint) And 3 Then lstOvrOverrides.Items.Add("Pedal 2 override " & (TmpOvrFxList(scrOverride.Value, tmpint) And 3).ToString)
                        Case Else
                            'Do nothing
                    End Select
                Next
            Else
                'All patches, list is nibbles, not bytes
                For i As Integer = 0 To 15
                    ' Slots 9 and 10 are both read and labelled through tmpint, so swapping them
                    ' only changes the order: Tap comes before Tap FX.
                    If i = 9 Then
                        tmpint = 10             'Correct index for Tap array
                    ElseIf i = 10 Then
                        tmpint = 9
                    Else
                        tmpint = i
                    End If
                    If tmpint Mod 2 = 0 Then
                        tmpb = TmpOvrFxList(scrOverride.Value, tmpint \ 2) And 15
                    Else
                        tmpb = TmpOvrFxList(scrOverride.Value, tmpint \ 2) >> 4
                    End If
                    ' A zero nibble means there is no override for that slot.
                    If tmpb Then
                        Select Case tmpint
                            Case 0 To 8
                                lstOvrOverrides.Items.Add("Fx" & (1 + tmpint).ToString & " override " & tmpb.ToString)
                            Case 9, 10
                                lstOvrOverrides.Items.Add("Tap" & IIf(tmpint = 9, " FX", "") & " override " & tmpb.ToString)
                            Case 11, 12, 13
                                If HAS_ONBOARD_PEDAL Then
                                    lstOvrOverrides.Items.Add("Heel " & (tmpint - 11).ToString & " override " & tmpb.ToString)
                                Else
                                    lstOvrOverrides.Items.Add("Heel " & (tmpint - 10).ToString & " override " & tmpb.ToString)
                                End If
                            Case 14
                                If HAS_ONBOARD_PEDAL Then
                                    If tmpb And 3 Then lstOvrOverrides.Items.Add("Pedal 0 override " & (tmpb And 3).ToString)
                                    If tmpb And 12 Then lstOvrOverrides.Items.Add("Pedal 1 override " & ((tmpb And 12) >> 2).ToString)
                                Else
                                    If tmpb And 3 Then lstOvrOverrides.Items.Add("Pedal 1 override " & (tmpb And 3).ToString)
                                    If tmpb And 12 Then lstOvrOverrides.Items.Add("Pedal 2 override " & ((tmpb And 12) >> 2).ToString)
                                End If
                            Case 15
                                If tmpb And 3 Then lstOvrOverrides.Items.Add("Pedal 2 override " & (tmpb And 3).ToString)
                            Case Else
                                'Do nothing
                        End Select
                    End If
                Next
            End If

            'Show the MIDI and Preset changes
            If tmpbyte And 8 Then
                ' The MIDI/Preset byte follows the Fx bytes in the plain list, at index count. In
                ' nibble mode it is byte 8.
                If (tmpbyte And 7) < 7 Then
                    tmpb = TmpOvrFxList(scrOverride.Value, tmpbyte And 7)
                Else
                    tmpb = TmpOvrFxList(scrOverride.Value, 8)
                End If
                ' The top 3 bits hold the MIDI override and the low 5 bits the patch override. For
                ' example, 0x43 gives MIDI 2 and Patch 3. tmpbyte is reused, since the header is
                ' no longer needed.
                tmpbyte = tmpb >> 5
                If tmpbyte Then lstOvrOverrides.Items.Add("MIDI override " & tmpbyte.ToString)
                tmpbyte = tmpb And 31
                If tmpbyte Then lstOvrOverrides.Items.Add("Patch override " & tmpbyte.ToString)
            End If

            'Show the description
            labDescOvr.Text = DescOvr(scrOverride.Value + 1)
        End If

        'Handle correct singular/plural number of patches and overrides
        If lstOvrPatches.Items.Count = 0 Then
            labOvrPatches.Text = "Patches"
        Else
            labOvrPatches.Text = Plural(lstOvrPatches.Items.Count, "Patch", "es")
        End If
        If lstOvrOverrides.Items.Count = 0 Then
            labOvrOverrides.Text = "Overrides"
        Else
            labOvrOverrides.Text = Plural(lstOvrOverrides.Items.Count, "Override", "s")
        End If

        EnableOverrideButtons()

    End Sub

    Private Sub scrLibrary_ValueChanged(sender As Object, e As EventArgs) Handles scrLibrary.ValueChanged
        ShowLibMessage()
    End Sub

    Private Sub butDisplay_Click(sender As Object, e As EventArgs) Handles butDisplay.Click
        'Display the current library message
        EditLibMsgSize = TmpLibHeader(scrLibrary.Value)
        For i As Integer = 0 To EditLibMsgSize - 1
            EditLibMsgData(i) = TmpLibData(scrLibrary.Value, i)
        Next
        frmLibDisplay.ShowDialog(Me)
        frmLibDisplay = Nothing
    End Sub

    Private Sub butLibAdd_Click(sender As Object, e As EventArgs) Handles butLibAdd.Click
        'Add a new library message
        If Data(dLibCount) = LIB_MAX_INDEX Then
            MessageBox.Show("There is a maximum of " & LIB_MAX_INDEX.ToString & " books, cannot add more.", My.Application.Info.ProductName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        EditLibMsgSize = 0              'Clear the variable used to hold the library message data
        bLibSaved = False
        ' The dialog may use one byte less than is free, capped at 255. For example, 300 free
        ' gives 255 and 40 free gives 39.
        EditLibFreeBytes = IIf(GetFreeBytes(False) - 1 > 255, 255, GetFreeBytes(False) - 1)
        EditDesc = ""
        frmLibrary.ShowDialog(Me)
        frmLibrary = Nothing
        If bLibSaved Then
            ' The new message is appended at index Data(dLibCount) before the count goes up, so it
            ' lands just past the current last entry.
            TmpLibHeader(Data(dLibCount)) = EditLibMsgSize
            For i As Integer = 0 To EditLibMsgSize - 1
                TmpLibData(Data(dLibCount), i) = EditLibMsgData(i)
            Next
            Data(dLibCount) += 1                          'Increase the number of library messages
            GetFreeBytes(True)
            ' The Add Override button depends on free bytes, which the new message has just used
            ' up.
            EnableOverrideButtons()
            ' After the increment this is DescLib(n+1) for message n, the same one-higher index
            ' used for override descriptions.
            DescLib(Data(dLibCount)) = EditDesc
            scrLibrary.Maximum = (Data(dLibCount) - 1)    'Set valid range of scrollbar, and display one
            scrLibrary.Enabled = (Data(dLibCount) > 1)
            ' With the first message, Value is already 0 and no ValueChanged would fire, so it is
            ' shown directly. Otherwise jumping to Maximum redraws through the event.
            If Data(dLibCount) = 1 Then
                ShowLibMessage()
            Else
                scrLibrary.Value = scrLibrary.Maximum
            End If
        End If
    End Sub

End Class
