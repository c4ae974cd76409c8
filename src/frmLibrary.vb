''' <summary>
''' Lets the user edit one library book as a MIDI message typed in hexadecimal, with a free-text
''' description. The raw bytes are held in shared storage (EditLibMsgData and EditLibMsgSize, capped
''' by EditLibFreeBytes). On load those bytes are turned into text. After that, every edit to
''' txtMessage is parsed back into the same storage through DecodeHex, which also updates the
''' free-space label and the error label. The helper buttons build bank select, program change,
''' control change, (N)RPN, note and system exclusive checksum or tempo messages from the spinners,
''' and insert them at the caret as hex text. That insert fires TextChanged, so the stored bytes are
''' re-parsed every time. Pressing OK sets bLibSaved and the dirty state, which lets the close
''' prompt in FormClosing be skipped.
''' </summary>
Public Class frmLibrary

    ''' <summary>
    ''' Quoted to the user in the tooltip on labSpace as the per-book byte limit.
    ''' </summary>
    Const MaxMsgBytes As Integer = 255

    Dim TotalBytes As Integer
    Dim OtherBytes As Integer

    ''' <summary>
    ''' InStr against this string returns 1 to 16 for the hex digits, which is the digit value plus
    ''' one. It returns 17 to 19 for space, CR and LF, which act as separators. It returns 0 for any
    ''' other character, and DecodeHex treats that as invalid.
    ''' </summary>
    Const sValid As String = "0123456789ABCDEF " & vbCrLf
    ''' <summary>
    ''' Set while Load writes the stored bytes into txtMessage. Without it, each append would run
    ''' DecodeHex, which resets EditLibMsgSize and overwrites EditLibMsgData while the loop is still
    ''' reading them.
    ''' </summary>
    Dim bNoDecode As Boolean = False
    Dim bTextChanged As Boolean = False
    ''' <summary>
    ''' Stays False until Load has finished, so filling txtDesc from EditDesc is not counted as a
    ''' user change to the description.
    ''' </summary>
    Dim bLoaded As Boolean = False
    Dim bDescChanged As Boolean = False

    Private Sub frmLibrary_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Temp As String = ""
        Dim tempByte As Integer = 0
        Dim bCheckEnd As Boolean = False

        Me.Icon = frmMain.Icon

        ToolTip1.SetToolTip(labSpace, (1000).ToString & " bytes are available for ALL library books (and overrides), each library book can use up to " & MaxMsgBytes.ToString & " bytes")

        ' set maximum to slowest equipment, 30.000 ms = 2 bpm; which is also true in Axe-FX B dual mode.
        spnTempo.Minimum = IIf(((Data(dAxeFx) And 7) = 3), 24, 30)

        'set default channels
        spnChannelPC.Value = (Data(2) And 15) + 1
        ' Each channel spinner runs 1 to 16, so the low nibble of Data(2) is shifted up by one.
        ' For example, a low nibble of 0 gives channel 1.
        spnChannelCC.Value = (Data(2) And 15) + 1
        spnChannelRPN.Value = (Data(2) And 15) + 1

        'put hex on screen
        If EditLibMsgSize > 0 Then
            bNoDecode = True
            For EditLibMsgCount As Integer = 0 To EditLibMsgSize - 1
                ' Byte 249 starts a count in tempByte. The next two bytes get counts 2 and 3, and
                ' the third resets it to 0. Status-like bytes at counts 2 and 3 therefore do not
                ' start a new line.
                If EditLibMsgData(EditLibMsgCount) = 249 Then
                    tempByte = 1
                ElseIf tempByte > 0 Then
                    tempByte += 1
                    If tempByte = 4 Then tempByte = 0
                End If
                ' A new line starts before each byte of 0x80 or more, except F7, when the line is
                ' not empty and no FD has been seen. For example, C0 05 B0 07 64 becomes a line
                ' with C0 05 and a line with B0 07 64.
                If EditLibMsgData(EditLibMsgCount) >= &H80 And Not EditLibMsgData(EditLibMsgCount) = &HF7 And Temp <> "" And tempByte <= 1 And Not bCheckEnd Then
                    txtMessage.Text &= Temp & vbCrLf
                    Temp = ""
                End If
                Temp &= HexPair(EditLibMsgData(EditLibMsgCount))
                ' Once an FD byte appears outside the 249 count, no further line breaks are
                ' inserted, so the rest of the bytes stay on one line.
                If EditLibMsgData(EditLibMsgCount) = &HFD And tempByte = 0 Then bCheckEnd = True
            Next
            txtMessage.Text &= Temp
            txtMessage.SelectionStart = 0
            txtMessage.Focus()
            ' Both buttons are enabled here because the text was written with decoding turned off,
            ' so DecodeHex did not get to set them.
            butOK.Enabled = True
            butDisplay.Enabled = True
            bNoDecode = False
        End If

        labError.Visible = False
        ShowFreeSpace()

        ' load options
        txtDesc.Text = EditDesc
        ' Setting the checksum option fires optAxeFx_CheckedChanged. That copies its Tag to
        ' butAxeFx and sets the visible controls, so the button and the panel agree from the
        ' start.
        optAxeFxChecksum.Checked = True

        bLoaded = True

    End Sub

    Private Sub ShowFreeSpace()

        ' Free space is the book's allowance minus the bytes decoded so far. It is refreshed by
        ' DecodeHex after each byte it adds.
        labSpace.Text = Plural(EditLibFreeBytes - EditLibMsgSize, "byte", "s") & " free"

    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click

        Me.Close()

    End Sub

    Private Sub frmLibrary_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Only closes started by the user are checked. OK sets bLibSaved before it calls Close, so
        ' a confirmed save skips the question.
        If e.CloseReason = CloseReason.UserClosing Then
            If Not bLibSaved And (bTextChanged = True Or bDescChanged = True) Then
                ' Answering No cancels the close and keeps the form open with the edits.
                e.Cancel = MessageBox.Show("Cancel changes to this library book?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No
            End If
        End If

    End Sub

#Region "Error checking"

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click

        ' indicate to frmMain that library item needs to be saved
        If bTextChanged = True Or bDescChanged = True Then
            ' bLibSaved is read by FormClosing just after this, so it must be set before Me.Close
            ' runs.
            bLibSaved = True
            SetDirtyState(True)
        End If
        Me.Close()

    End Sub

    ' decode hex from message
    Private Sub txtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged

        If Not bNoDecode Then DecodeHex(False)
        ' Runs after decoding so the conversion label tracks the text even when decoding is turned
        ' off during Load.
        ConvertHexPair()

    End Sub

    ' show conversion to selected hex pair
    Private Sub txtMessage_MouseUp(sender As Object, e As MouseEventArgs) Handles txtMessage.MouseUp

        ConvertHexPair()

    End Sub

    Private Sub txtMessage_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMessage.KeyUp

        ConvertHexPair()

    End Sub

    Private Sub ConvertHexPair()

        Dim iByteCount As Integer
        Dim LastByte As Integer = 0

        If txtMessage.SelectionLength > 0 Then
            ' Surrounding spaces are trimmed and letters upper-cased, so a selection such as " 7f"
            ' still counts as exactly two hex digits.
            Dim sText As String = Trim(txtMessage.SelectedText).ToUpper
            If Len(sText) = 2 Then
                iByteCount = InStr(sValid, sText.Substring(0, 1))
                If iByteCount = 0 Or iByteCount > 16 Then
                    labConvert.Visible = False
                Else
                    ' The InStr result is one more than the digit's value. For example, "7F" gives
                    ' (8-1)*16 + (16-1) = 127.
                    LastByte = (iByteCount - 1) * 16
                    iByteCount = InStr(sValid, sText.Substring(1, 1))
                    If iByteCount = 0 Or iByteCount > 16 Then
                        labConvert.Visible = False
                    Else
                        LastByte += iByteCount - 1
                        labConvert.Text = sText & " hex = decimal " & LastByte.ToString
                        labConvert.Visible = True
                    End If
                End If
            Else
                labConvert.Visible = False
            End If
        Else
            labConvert.Visible = False
        End If

    End Sub

    Private Sub DecodeHex(bStopAtCaret As Boolean)

        Dim sTemp As String = txtMessage.Text
        ' With bStopAtCaret set, only the text before the caret is parsed. The checksum uses this
        ' to cover the bytes up to the insertion point.
        Dim MaxCharacters As Integer = IIf(bStopAtCaret, txtMessage.SelectionStart, Len(sTemp))
        Dim iByteCount As Integer
        Dim bFirstPass As Boolean = False

        ' Storage is rebuilt from scratch on each call, so deleting text shrinks the message.
        EditLibMsgSize = 0
        labError.Visible = False

        If MaxCharacters = 0 Then
            EditLibMsgSize = 0
            ShowFreeSpace()
            butOK.Enabled = False
            butDisplay.Enabled = False
        Else

            butOK.Enabled = True
            butDisplay.Enabled = True

            For mc As Integer = 0 To MaxCharacters - 1
                ' Each character is looked up in sValid. A result of 0 means the character is
                ' neither a hex digit nor a separator, and parsing stops there with the bytes read
                ' so far kept.
                iByteCount = InStr(sValid, sTemp.Substring(mc, 1).ToUpper)
                If iByteCount = 0 Then
                    labError.Text = "Invalid hex"
                    labError.Visible = True
                    butOK.Enabled = False
                    butDisplay.Enabled = False
                    Exit For
                End If
                ' Hex digits are paired. The first digit starts a new byte, and the second shifts
                ' it left four bits and adds itself. A separator ends the pair early, so "F0 7
                ' ABC" gives F0, 07, AB and 0C.
                If iByteCount < 17 Then
                    If bFirstPass = True Then
                        EditLibMsgData(EditLibMsgSize - 1) = (EditLibMsgData(EditLibMsgSize - 1) << 4) + (iByteCount - 1)
                        bFirstPass = False
                    Else
                        ' A new byte is added only while it fits within EditLibFreeBytes.
                        ' Otherwise parsing stops with "Library full", and OK and Display are
                        ' disabled.
                        If EditLibMsgSize < EditLibFreeBytes Then
                            EditLibMsgSize += 1
                            ShowFreeSpace()
                        Else
                            labError.Text = "Library full"
                            labError.Visible = True
                            butOK.Enabled = False
                            butDisplay.Enabled = False
                            Exit For
                        End If
                        EditLibMsgData(EditLibMsgSize - 1) = iByteCount - 1
                        bFirstPass = True
                    End If
                Else
                    bFirstPass = False
                End If
            Next

        End If

        ' Set on every decode, including the caret-limited one used by the checksum.
        bTextChanged = True

    End Sub

#End Region

#Region "Commands tab"

    Private Sub butMore_Click(sender As Object, e As EventArgs) Handles butCommand.Click

        ' This form is hidden while the command dialog is modal. Setting the default instance to
        ' Nothing makes the next use build a fresh form.
        Me.Visible = False
        frmLibCmdMac.ShowDialog(Me)
        frmLibCmdMac = Nothing
        Me.Visible = True
        txtMessage.Focus()

    End Sub

    Private Sub spnDec_ValueChanged(sender As Object, e As EventArgs) Handles spnDec.ValueChanged

        labHex.Text = "decimal = hex " & Trim(HexPair(CByte(sender.Value)))
        ' The status label is shown for values of 128 and above, the range the load logic treats
        ' as status bytes.
        labStatus.Visible = (sender.Value >= 128)

    End Sub

    Private Sub butHex_Click(sender As Object, e As EventArgs) Handles butHex.Click

        ' A leading space is written so the inserted byte is not merged with a hex digit just
        ' before the caret.
        txtMessage.SelectedText = " " & HexPair(Convert.ToByte(spnDec.Value))
        txtMessage.Focus()

    End Sub

    Private Sub spnFix_KeyDown(sender As Object, e As KeyEventArgs) Handles spnDec.KeyDown, spnChannelPC.KeyDown, spnBankMSB.KeyDown, _
        spnPCNum.KeyDown, spnBankLSB.KeyDown, spnChannelCC.KeyDown, spnCCVal.KeyDown, spnCCNum.KeyDown, spnChannelRPN.KeyDown, spnDataMSB.KeyDown, spnDataLSB.KeyDown, _
        spnLsbRPN.KeyDown, spnMsbRPN.KeyDown, spnNoteChannel.KeyDown, spnNoteNumber.KeyDown, spnNoteVelocity.KeyDown, spnTempo.KeyDown

        ' Stops Enter from being passed on as a key press inside any of the listed spinners.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

    End Sub

    Private Sub spnFix_KeyUp(sender As Object, e As KeyEventArgs) Handles spnDec.KeyUp, spnChannelPC.KeyUp, spnBankMSB.KeyUp, _
        spnPCNum.KeyUp, spnBankLSB.KeyUp, spnChannelCC.KeyUp, spnCCVal.KeyUp, spnCCNum.KeyUp, spnChannelRPN.KeyUp, spnDataMSB.KeyUp, spnDataLSB.KeyUp, _
        spnLsbRPN.KeyUp, spnMsbRPN.KeyUp, spnNoteChannel.KeyUp, spnNoteNumber.KeyUp, spnNoteVelocity.KeyUp, spnTempo.KeyUp

        If IsNumeric(e.KeyValue) Then sender.Focus()

    End Sub

    Private Sub butAxeFx_Click(sender As Object, e As EventArgs) Handles butAxeFx.Click

        Dim iT As Integer
        Dim iByteCount As Integer = 0
        Dim sT(15) As String
        Dim builder As String = ""
        Dim abort As Boolean = False

        If labError.Visible Then
            MessageBox.Show("Please fix errors before inserting Axe-FX data.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The Tag is copied from the selected option by optAxeFx_CheckedChanged. "0" means
            ' checksum, and any other value means set tempo.
            If sender.Tag = "0" Then ' checksum
                ' Parses only the bytes before the caret, so the backward search below starts at
                ' the insertion point.
                DecodeHex(True)
                ' Walks backwards from the caret. Meeting F7 first means the caret is outside a
                ' system exclusive message. Meeting F0 first marks the start of the range to
                ' check.
                For iT = EditLibMsgSize - 1 To 0 Step -1
                    If EditLibMsgData(iT) = &HF7 Then
                        ' The caret-limited decode truncated the stored message, so the full text
                        ' is parsed again before the warning is shown.
                        DecodeHex(False)
                        MessageBox.Show("The checksum is calculated from the previous F0 value (start of system exclusive) to the current text position.  However, found F7 (end of system exclusive) before current text position.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit For
                    End If
                    If EditLibMsgData(iT) = &HF0 Then
                        For i As Integer = iT To EditLibMsgSize - 1
                            ' XOR of every byte from F0 up to the caret, masked to 7 bits. For
                            ' example, F0 00 01 gives F1, and F1 And 7F gives 71.
                            iByteCount = iByteCount Xor EditLibMsgData(i)
                        Next
                        ' Inserting text fires TextChanged, which runs a full DecodeHex and
                        ' restores the whole message in storage.
                        txtMessage.SelectedText = " " & HexPair(CByte(iByteCount And &H7F))
                        Exit For
                    End If
                Next
                ' The loop ends at -1 only when neither F0 nor F7 was found before the caret.
                If iT < 0 Then
                    DecodeHex(False)
                    MessageBox.Show("The checksum is calculated from the previous F0 value to the current text position.  Could not find a prior F0 value.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else ' set tempo

                ' The model warning is shown once. After that, abort stays False and the message
                ' is built straight away.
                If Not OnceWarning.bAfxSetTempo Then
                    OnceWarning.bAfxSetTempo = True
                    abort = MessageBox.Show("Make sure you have the correct Axe-FX model selected on the main MIDI tab when using this function.", My.Application.Info.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel
                End If

                If abort = False Then

                    If (Data(dAxeFx) And 7) = 3 Then

                        sT(0) = 240 ' F0
                        sT(1) = 0   ' MFG
                        sT(2) = 1
                        sT(3) = 116
                        sT(4) = 16  ' device ID
                        sT(5) = 20  ' 0x14 set tempo
                        ' The tempo is split into a 7-bit low part and a high part. For example,
                        ' 200 bpm gives 72 and 1.
                        sT(6) = spnTempo.Value Mod 128
                        sT(7) = spnTempo.Value \ 128
                        iByteCount = 0
                        For i As Integer = 0 To 7
                            iByteCount = iByteCount Xor sT(i)
                        Next
                        ' The checksum is the XOR of bytes 0 to 7, masked to 7 bits. It is placed
                        ' just before the F7 that closes the message.
                        sT(8) = iByteCount And &H7F ' checksum
                        For i As Integer = 0 To 8
                            builder &= HexPair(sT(i))
                        Next
                        txtMessage.SelectedText = " " & builder & "F7 "

                    Else

                        sT(0) = 240 ' F0
                        sT(1) = 0   ' MFG
                        sT(2) = 1
                        sT(3) = 116
                        ' The low three bits of Data(dAxeFx) choose the value of byte 4. Values 1
                        ' and 2 have their own codes, and any other value except 3 uses 3.
                        Select Case (Data(dAxeFx) And 7)
                            Case 1
                                sT(4) = 6   ' Axe-FX model
                            Case 2
                                sT(4) = 7
                            Case Else
                                sT(4) = 3
                        End Select
                        sT(5) = 2  ' block ID
                        sT(6) = 13 ' 0x0D
                        sT(7) = 1  ' function ID
                        sT(8) = 32 ' block specific
                        sT(9) = 0  ' - set tempo
                        sT(10) = spnTempo.Value Mod 128
                        sT(11) = spnTempo.Value \ 128
                        sT(12) = 0
                        sT(13) = 1 ' footer
                        ' The checksum is the XOR of all fourteen bytes, F0 through the footer,
                        ' masked to 7 bits as in the checksum button.
                        iByteCount = 0
                        For i As Integer = 0 To 13
                            iByteCount = iByteCount Xor sT(i)
                        Next
                        sT(14) = iByteCount And &H7F ' checksum
                        For i As Integer = 0 To 14
                            builder &= HexPair(sT(i))
                        Next
                        txtMessage.SelectedText = " " & builder & "F7 "

                    End If

                End If

            End If
        End If

    End Sub

    Private Sub chkMSB_CheckedChanged(sender As Object, e As EventArgs) Handles chkMSB.CheckedChanged

        spnBankMSB.Enabled = sender.Checked

    End Sub

    Private Sub chkLSB_CheckedChanged(sender As Object, e As EventArgs) Handles chkLSB.CheckedChanged

        spnBankLSB.Enabled = sender.Checked

    End Sub

    Private Sub butPC_Click(sender As Object, e As EventArgs) Handles butPC.Click

        Dim sT As String = " "

        ' The status byte is 176 Or (channel - 1), because subtraction binds tighter than Or. For
        ' example, channel 3 gives B2. Controllers 0 and 32 carry the bank MSB and LSB, each sent
        ' only when its box is ticked.
        If chkMSB.Checked Then sT &= HexPair(176 Or spnChannelPC.Value - 1) & HexPair(0) & HexPair(Convert.ToByte(spnBankMSB.Value))
        If chkLSB.Checked Then sT &= HexPair(176 Or spnChannelPC.Value - 1) & HexPair(32) & HexPair(Convert.ToByte(spnBankLSB.Value))
        ' Program change uses status 192 Or (channel - 1) followed by the program number, and is
        ' always sent after any bank select.
        sT &= HexPair(192 Or spnChannelPC.Value - 1) & HexPair(Convert.ToByte(spnPCNum.Value))
        txtMessage.SelectedText = sT

    End Sub

    Private Sub butCC_Click(sender As Object, e As EventArgs) Handles butCC.Click

        txtMessage.SelectedText = " " & HexPair(176 Or spnChannelCC.Value - 1) & HexPair(Convert.ToByte(spnCCNum.Value)) & HexPair(Convert.ToByte(spnCCVal.Value))

    End Sub

    Private Sub spnCCNum_ValueChanged(sender As Object, e As EventArgs) Handles spnCCNum.ValueChanged

        ' Controllers 0 and 32 are the bank select MSB and LSB, so the label shows only for those
        ' numbers.
        labMidiBank.Visible = (sender.Value = 0 Or sender.Value = 32)

    End Sub

    Private Sub chkRPNDataLSB_CheckedChanged(sender As Object, e As EventArgs) Handles chkDataLSB.CheckedChanged

        spnDataLSB.Enabled = sender.Checked

    End Sub

    Private Sub optNRPN_CheckedChanged(sender As Object, e As EventArgs) Handles optNRPN.CheckedChanged

        labMsbRPN.Text = "NRPN MSB"
        labMsbRPN.Visible = True
        labLsbRPN.Text = "NRPN LSB"
        labLsbRPN.Visible = True
        spnMsbRPN.Visible = True
        spnLsbRPN.Visible = True
        chkNullRPN.Text = "Send Null (N)RPN"
        butRPN.Text = "Insert NRPN"

    End Sub

    Private Sub optRPN_CheckedChanged(sender As Object, e As EventArgs) Handles optRPN.CheckedChanged

        labMsbRPN.Text = "RPN MSB"
        labMsbRPN.Visible = True
        labLsbRPN.Text = "RPN LSB"
        labLsbRPN.Visible = True
        spnMsbRPN.Visible = True
        spnLsbRPN.Visible = True
        chkNullRPN.Text = "Send Null RPN"
        butRPN.Text = "Insert RPN"

    End Sub

    ''' <summary>
    ''' In Adjustment mode the parameter spinners are hidden. butRPN_Click then writes only the data
    ''' entry controllers, since neither the NRPN nor the RPN branch runs.
    ''' </summary>
    Private Sub optAdjustment_CheckedChanged(sender As Object, e As EventArgs) Handles optAdjustment.CheckedChanged

        labMsbRPN.Visible = False
        labLsbRPN.Visible = False
        spnMsbRPN.Visible = False
        spnLsbRPN.Visible = False
        butRPN.Text = "Insert Adjustment"

    End Sub

    ' (N)RPN
    Private Sub butRPN_Click(sender As Object, e As EventArgs) Handles butRPN.Click

        ' The first controller always carries its status byte. With running status ticked, each
        ' later controller pair leaves out the repeated status byte.
        Dim sT As String = " " & HexPair(176 Or spnChannelRPN.Value - 1)

        ' RPN MSB and LSB
        If optNRPN.Checked Then
            ' NRPN selects the parameter with controller 99 (MSB) then 98 (LSB). RPN uses 101 then
            ' 100.
            sT &= HexPair(99) & HexPair(Convert.ToByte(spnMsbRPN.Value))
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
            sT &= HexPair(98) & HexPair(Convert.ToByte(spnLsbRPN.Value))
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
        ElseIf optRPN.Checked Then
            sT &= HexPair(101) & HexPair(Convert.ToByte(spnMsbRPN.Value))
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
            sT &= HexPair(100) & HexPair(Convert.ToByte(spnLsbRPN.Value))
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
        End If

        ' RPN data
        sT &= HexPair(6) & HexPair(Convert.ToByte(spnDataMSB.Value))
        If chkDataLSB.Checked Then
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
            sT &= HexPair(38) & HexPair(Convert.ToByte(spnDataLSB.Value))
        End If

        ' add NULL RPN
        If chkNullRPN.Checked Then
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
            ' Setting both RPN select controllers to 127 deselects the parameter, so later data
            ' entry messages do not change it.
            sT &= HexPair(101) & HexPair(127)
            If chkRunStatus.Checked = False Then sT &= HexPair(176 Or spnChannelRPN.Value - 1)
            sT &= HexPair(100) & HexPair(127)
        End If

        txtMessage.SelectedText = sT

    End Sub

    Private Sub txtDesc_TextChanged(sender As Object, e As EventArgs) Handles txtDesc.TextChanged

        If bLoaded Then
            ' The description is stored trimmed into EditDesc on each keystroke.
            EditDesc = Trim(txtDesc.Text)
            bDescChanged = True
        End If

    End Sub

    Private Sub optAxeFx_CheckedChanged(sender As Object, e As EventArgs) Handles optAxeFxChecksum.CheckedChanged, optAxeFxSetTempo.CheckedChanged
        If sender.Tag = "0" Then ' checksum
            labAxeFx.Visible = True
            butAxeFx.Text = "Insert Axe-FX Checksum"
            spnTempo.Visible = False
            labAxeFxTempo.Visible = False
        Else
            labAxeFx.Visible = False
            butAxeFx.Text = "Insert Axe-FX Tempo"
            spnTempo.Visible = True
            labAxeFxTempo.Visible = True
        End If
        ' The button's Tag is used by butAxeFx_Click to choose between checksum and tempo.
        butAxeFx.Tag = sender.Tag

    End Sub

    Private Sub spnTempo_ValueChanged(sender As Object, e As EventArgs) Handles spnTempo.ValueChanged

        ' Milliseconds per beat is 60000 divided by bpm. For example, 120 bpm gives 500 ms, and 30
        ' bpm is shown as 2.00 sec per beat.
        Dim MS_per_beat As Double = 60000 / sender.Value

        If sender.Value <= 60 Then
            labAxeFxTempo.Text = "bpm = " & (MS_per_beat / 1000).ToString("0.00") & " sec per beat"
        Else
            labAxeFxTempo.Text = "bpm = " & (MS_per_beat).ToString("0") & " ms per beat"
        End If

    End Sub

#End Region

    ' insert note
    Private Sub butNote_Click(sender As Object, e As EventArgs) Handles butNote.Click

        ' Note on uses status 144 Or (channel - 1), followed by the note number and velocity.
        txtMessage.SelectedText = " " & HexPair(144 Or spnNoteChannel.Value - 1) & HexPair(Convert.ToByte(spnNoteNumber.Value)) & HexPair(Convert.ToByte(spnNoteVelocity.Value))

    End Sub

    Private Sub butDisplay_Click(sender As Object, e As EventArgs) Handles butDisplay.Click

        frmLibDisplay.ShowDialog(Me)
        ' Clearing the default instance after the modal dialog closes means the next Display click
        ' builds a fresh form.
        frmLibDisplay = Nothing

    End Sub

End Class
