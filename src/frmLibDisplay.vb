''' <summary>
''' Read-only view of the edit library. It splits EditLibMsgData into messages and appends each one
''' as a coloured hex line, a bold title and a plain description.
''' </summary>
Public Class frmLibDisplay

    Dim bytEditLib(254) As Byte
    Dim iEditSize As Integer = 0

#Region "   Form Handlers"

    Private Sub frmLibDisplay_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Uses the main form's icon so this dialog matches it.
        Me.Icon = frmMain.Icon
        ParseHex()
    End Sub

#End Region

    Private Sub ParseHex()
        Dim strHexPair As String = ""
        Dim iMacroParseCount As Integer = 0
        Dim bSysExFlag As Boolean = False
        Dim iStartByte As Integer = 0

        ' check for an empty EditLib
        If EditLibMsgSize <= 0 Then Exit Sub

        ' loop through edit library
        For iLoop = 0 To EditLibMsgSize - 1
            ' if flagged for MFC macro parsing on next two bytes
            If EditLibMsgData(iLoop) = &HF9 Then
                ' F9 begins an MFC command that takes two more bytes. The counter is 1 on the F9,
                ' 2 and 3 on its two bytes, and wraps to 0 on the byte after them. A new F9
                ' restarts it even inside those two bytes.
                iMacroParseCount = 1
            ElseIf iMacroParseCount > 0 Then
                ' While the count is 2 or 3, bytes of &H80 and above do not start a new message.
                ' MFC command bytes such as 128 to 134 (stepper and MIDI send) would otherwise be
                ' split off as status bytes.
                iMacroParseCount += 1
                If iMacroParseCount = 4 Then iMacroParseCount = 0
            End If
            ' if two+ non-MIDI bytes follow one another (such as the MFC macro command <auto channel> <data>)
            ' append the message to the RTF box
            If iLoop = (iStartByte + 1) And (EditLibMsgData(iLoop) = &HF8 Or EditLibMsgData(iLoop) = &HFE) Then
                ' Only the current message is flushed here. The byte at iLoop is still appended
                ' below as the start of the next entry.
                Call AppendRTF(strHexPair, iStartByte, iLoop - 1)
                strHexPair = ""
                iStartByte = iLoop
            End If
            ' if next byte is a status byte and NOT a SysEx command and macro parse is NOT active
            If EditLibMsgData(iLoop) >= &H80 And EditLibMsgData(iLoop) <> &HF7 And EditLibMsgData(iLoop) <> &HF8 And EditLibMsgData(iLoop) <> &HFE _
             And strHexPair <> "" And (iMacroParseCount <= 1) And bSysExFlag = False Then
                ' append the message to the RTF box
                Call AppendRTF(strHexPair, iStartByte, iLoop - 1)
                ' F7, F8 and FE never start a message. F7 stays with its SysEx, and F8/FE inside a
                ' message are reported by GetDesc as included clock or sense. The empty-string
                ' test keeps byte 0 from flushing an empty entry.
                strHexPair = ""
                iStartByte = iLoop
            End If
            ' otherwise append the next hex pair
            strHexPair = strHexPair & HexPair(EditLibMsgData(iLoop))
            ' This is set only after the FD byte has been checked and appended, so FD itself still
            ' opens its own entry. It is never cleared, so every later byte in the buffer is
            ' listed as a book of that macro. An FD that is one of the two bytes after F9 does not
            ' set it.
            If EditLibMsgData(iLoop) = &HFD And iMacroParseCount = 0 Then bSysExFlag = True
        Next

        ' Flushes the last message, which no following status byte has closed.
        If EditLibMsgSize > 0 Then Call AppendRTF(strHexPair, iStartByte, EditLibMsgSize - 1)
        rtbBook.Focus()
        ' AppendText leaves the caret at the end. This puts it back at the start of the text.
        rtbBook.SelectionStart = 0
    End Sub

    ' appends the appropriate message information to the RTF text box
    Private Sub AppendRTF(strHex As String, iStart As Integer, iEnd As Integer)
        Dim strTitle As String = "(unknown)"
        Dim strSubtext As String = ""
        Dim iSelStart As Integer
        Dim iChannel As Integer

        ' The low nibble is the zero-based channel. For example, &H93 gives channel 4. It is only
        ' used for channel messages (&H80 to &HEF).
        iChannel = (EditLibMsgData(iStart) And &HF) + 1

        Select Case EditLibMsgData(iStart) And &HF0
            Case Is = &H80
                strTitle = "Note OFF:"
                strSubtext = GetDesc("Key", "Release Velocity", iStart + 1, iEnd, iChannel)
            Case Is = &H90
                ' The velocity byte is only read when the message has one. A Note ON with velocity
                ' 0 is shown as Note OFF, as in MIDI.
                If (iEnd - iStart) > 1 Then
                    If EditLibMsgData(iStart + 2) = 0 Then
                        strTitle = "Note OFF:"
                    Else
                        strTitle = "Note ON:"
                    End If
                Else
                    strTitle = "Note ON:"
                End If
                strSubtext = GetDesc("Key", "Attack Velocity", iStart + 1, iEnd, iChannel)
            Case Is = &HA0
                strTitle = "Polyphonic Key Pressure:"
                strSubtext = GetDesc("Key", "Pressure", iStart + 1, iEnd, iChannel)
            Case Is = &HB0
                strTitle = "Control Change:"
                ' The controller number is only read when the message has a byte after the status
                ' byte.
                If iEnd - iStart > 0 Then
                    Select Case EditLibMsgData(iStart + 1)
                        Case Is = &H0
                            strSubtext = "(MIDI Bank MSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H6
                            strSubtext = "(Data MSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H20
                            strSubtext = "(MIDI Bank LSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H26
                            strSubtext = "(Data LSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H62
                            strSubtext = "(Non-RPN LSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H63
                            strSubtext = "(Non-RPN MSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H64
                            strSubtext = "(RPN LSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Is = &H65
                            strSubtext = "(RPN MSB): " & GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                        Case Else
                            strSubtext = GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                    End Select
                Else
                    strSubtext = GetDesc("Number", "Value", iStart + 1, iEnd, iChannel)
                End If
            Case Is = &HC0
                strTitle = "Program Change:"
                strSubtext = GetDesc("Number", "", iStart + 1, iEnd, iChannel)
            Case Is = &HD0
                strTitle = "Channel Pressure:"
                strSubtext = GetDesc("Value", "", iStart + 1, iEnd, iChannel)
            Case Is = &HE0
                strTitle = "Pitch Bend:"
                strSubtext = GetDesc("LSB Value", "MSB Value", iStart + 1, iEnd, iChannel)
            ' For system messages the whole status byte selects the message, and no channel is
            ' passed to GetDesc. A data byte at the very start of the buffer falls through every
            ' case and keeps the title "(unknown)".
            Case Is = &HF0
                strSubtext = ""
                Select Case EditLibMsgData(iStart)
                    Case Is = &HF0
                        strTitle = "System Exclusive"
                    Case Is = &HF1
                        strTitle = "MIDI Time Code:"
                        strSubtext = GetDesc("Value", "", iStart + 1, iEnd)
                    Case Is = &HF2
                        strTitle = "Song Position:"
                        strSubtext = GetDesc("LSB Value", "MSB Value", iStart + 1, iEnd)
                    Case Is = &HF3
                        strTitle = "Song Select:"
                        strSubtext = GetDesc("Number", "", iStart + 1, iEnd)
                    Case Is = &HF4
                        strTitle = "(undefined system message)"
                    Case Is = &HF5
                        strTitle = "(undefined system message)"
                    Case Is = &HF6
                        strTitle = "Tuning Request"
                    Case Is = &HF7
                        strTitle = "End of System Exclusive"
                    Case Is = &HF8
                        strTitle = "Timing Clock"
                    Case Is = &HF9
                        strTitle = "MFC Command:"
                        strSubtext = GetCommand(iStart + 1, iEnd)
                    Case Is = &HFA
                        strTitle = "Song Start"
                    Case Is = &HFB
                        strTitle = "Song Continue"
                    Case Is = &HFC
                        strTitle = "Song Stop"
                    Case Is = &HFD
                        strTitle = "MFC Library Macro:"
                        If iEnd = iStart Then
                            strSubtext = "Missing book number(s)!"
                        ElseIf (iEnd - iStart) = 1 Then
                            ' The book numbers are the bytes after FD. For example, FD 03 07 gives
                            ' "Books 3, 7".
                            strSubtext = "Book " & EditLibMsgData(iEnd).ToString
                        ElseIf iEnd > iStart Then
                            strSubtext = "Books "
                            For i = iStart + 1 To iEnd
                                strSubtext = strSubtext & EditLibMsgData(i).ToString & IIf(i < iEnd, ", ", "")
                            Next
                        End If
                    Case Is = &HFE
                        strTitle = "Active Sensing"
                    Case Is = &HFF
                        strTitle = "System Reset"
                End Select
        End Select


        ' A blank line separates entries. None is added before the first one.
        If rtbBook.TextLength > 0 Then rtbBook.AppendText(vbCrLf & vbCrLf)

        ' AppendText has left the selection at the end, so this is where the new hex text starts.
        ' Each range is coloured by selecting it after it has been appended.
        iSelStart = rtbBook.SelectionStart
        ' Append message number and bytes
        rtbBook.AppendText(strHex & vbCrLf)
        ' Select Hex text and change color
        rtbBook.SelectionStart = iSelStart
        rtbBook.SelectionLength = Len(strHex)
        rtbBook.SelectionColor = Color.OrangeRed
        ' Append title
        rtbBook.SelectionStart = rtbBook.TextLength
        rtbBook.AppendText("  ")
        iSelStart = rtbBook.SelectionStart
        rtbBook.AppendText(strTitle)
        ' Select Title text and change color and weight
        rtbBook.SelectionStart = iSelStart
        rtbBook.SelectionLength = Len(strTitle)
        rtbBook.SelectionColor = Color.Black
        rtbBook.SelectionFont = New System.Drawing.Font(rtbBook.Font, FontStyle.Bold)

        ' Append subtext
        rtbBook.SelectionStart = rtbBook.TextLength
        ' Regular style is set at the insertion point so the subtext does not carry on in the
        ' title's bold.
        rtbBook.SelectionFont = New System.Drawing.Font(rtbBook.Font, FontStyle.Regular)
        rtbBook.AppendText("  " & Trim(strSubtext))

    End Sub

    ' analyzes the received message data and returns a string representing the message contents
    Private Function GetDesc(ByVal sLabel1 As String, ByVal sLabel2 As String, ByVal iStart As Integer, _
                             ByVal iEnd As Integer, Optional ByVal ChannelNum As Integer = Nothing) As String
        ' ChannelNum defaults to Nothing, which is 0 for an Integer. System messages therefore get
        ' no "Channel" prefix. Channel messages always pass 1 to 16.
        Dim strDesc As String = IIf(ChannelNum <> Nothing, "Channel " & ChannelNum.ToString & ", ", "")
        Dim iIndex As Integer = iStart
        Dim bTimeFlag As Boolean = False
        Dim bSenseFlag As Boolean = False
        Dim iLoop As Integer

        ' analyze message for the presence of Timing Clock and Active Sensing
        For iLoop = iStart To iEnd
            If EditLibMsgData(iLoop) = &HF8 Then bTimeFlag = True
            If EditLibMsgData(iLoop) = &HFE Then bSenseFlag = True
        Next

        ' analyze description string
        ' extract label 1 information and increment iIndex
        If sLabel1 <> "" Then
            ' F8 and FE are skipped. Exit For leaves iIndex on the value byte. A loop that runs to
            ' the end leaves it at iEnd + 1, which the test below reads as missing.
            For iIndex = iStart To iEnd
                If EditLibMsgData(iIndex) <> &HF8 Then
                    If EditLibMsgData(iIndex) <> &HFE Then Exit For
                End If
            Next
            ' if iIndex is higher than ending index iEnd then the data is missing
            If iIndex <= iEnd Then
                strDesc = strDesc & sLabel1 & " " & EditLibMsgData(iIndex).ToString
            Else
                strDesc = strDesc & sLabel1 & " is missing!"
            End If
        End If
        ' extract label 2 information and increment iIndex
        If sLabel2 <> "" Then
            ' The search for the second value starts after the first one. If the first was
            ' missing, this loop does not run and the second is reported missing too.
            For iIndex = iIndex + 1 To iEnd
                If EditLibMsgData(iIndex) <> &HF8 Then
                    If EditLibMsgData(iIndex) <> &HFE Then Exit For
                End If
            Next
            ' if iIndex is higher than ending index iEnd then the data is missing
            If iIndex <= iEnd Then
                strDesc = strDesc & ", " & sLabel2 & " " & EditLibMsgData(iIndex).ToString
            Else
                strDesc = strDesc & ", " & sLabel2 & " is missing!"
            End If
        End If

        ' check for running status messages (ChannelNum is non-zero if the function is called
        'for a channel message; ChannelNum = Nothing when called for a system message)
        If ChannelNum > 0 Then
            For iLoop = iIndex + 1 To iEnd
                If EditLibMsgData(iLoop) <> &HF8 Then
                    If EditLibMsgData(iLoop) <> &HFE Then
                        strDesc = strDesc & ", followed by running status data"
                        Exit For
                    End If
                End If
            Next
        End If

        ' Add additional text for MIDI Clock and Active Sensing
        If bTimeFlag Then
            If bSenseFlag Then
                strDesc = strDesc & " (including timing clock and active sense)"
            Else
                strDesc = strDesc & " (including timing clock)"
            End If
        Else
            If bSenseFlag Then strDesc = strDesc & " (including active sense)"
        End If

        Return strDesc
    End Function

    ' analyzes the received message data and returns a string representing the message contents
    Private Function GetCommand(ByVal iStart As Integer, ByVal iEnd As Integer) As String
        Dim strDesc As String = ""

        ' The stepper and MIDI send commands are checked before the data = 0 branch, so a send
        ' with data 0 reads "none". For example, F9 05 80 gives "Stepper #1 Value = 5".
        If iEnd > iStart Then
            ' evaluate for Stepper Motor Commands
            If EditLibMsgData(iStart + 1) = 128 Then
                ' Stepper #1 Value = <Data>
                strDesc = "Stepper #1 Value = " & EditLibMsgData(iStart).ToString
            ElseIf EditLibMsgData(iStart + 1) = 129 Then
                ' Stepper #2 Value = <Data>
                strDesc = "Stepper #2 Value = " & EditLibMsgData(iStart).ToString
                ' evaluate for Midi Send commands
            ElseIf EditLibMsgData(iStart + 1) = 132 Then
                ' Midi Send Red Group Book = (none | <Data>)
                strDesc = "Midi Send Red Group Book = " & IIf(EditLibMsgData(iStart) <> 0, EditLibMsgData(iStart).ToString, "none")
            ElseIf EditLibMsgData(iStart + 1) = 133 Then
                ' Midi Send Green Group Book = (none | <Data>)
                strDesc = "Midi Send Green Group Book = " & IIf(EditLibMsgData(iStart) <> 0, EditLibMsgData(iStart).ToString, "none")
            ElseIf EditLibMsgData(iStart + 1) = 134 Then
                ' Midi Send Yellow Group Book = (none | <Data>)
                strDesc = "Midi Send Yellow Group Book = " & IIf(EditLibMsgData(iStart) <> 0, EditLibMsgData(iStart).ToString, "none")
                ' evaluate for effect switch OFF commands
            ElseIf EditLibMsgData(iStart) = 0 Then
                ' The effect, bank, page and patch commands only apply when the data byte is 0.
                ' With non-zero data, command 0 is a relay command and 1 to 8 is a pause. For
                ' example, &H13 gives "Effect #4 ON", &H22 gives "Set Bank C", and &H31 gives "Go
                ' to Page 2".
                If EditLibMsgData(iStart + 1) < 9 Then
                    ' Effect #<Value+1> OFF
                    strDesc = "Effect #" & (EditLibMsgData(iStart + 1) + 1).ToString & " OFF"
                ElseIf EditLibMsgData(iStart + 1) = 9 Then
                    ' Tap Effects OFF
                    strDesc = "Tap Effects OFF"
                ElseIf EditLibMsgData(iStart + 1) = 10 Then
                    ' All Effects (incl Tap Effects) OFF
                    strDesc = "All Effects (incl Tap Effects) OFF"
                ElseIf EditLibMsgData(iStart + 1) >= &H10 And EditLibMsgData(iStart + 1) <= &H18 Then
                    ' Effect #<(Value AND &HF) + 1> ON
                    strDesc = "Effect #" & ((EditLibMsgData(iStart + 1) And &HF) + 1).ToString & " ON"
                ElseIf EditLibMsgData(iStart + 1) = &H19 Then
                    ' Tap Effects ON
                    strDesc = "Tap Effects ON"
                    ' evaluate for page change commands
                ElseIf EditLibMsgData(iStart + 1) = 26 Then
                    ' Go to previous page
                    strDesc = "Go to previous page"
                ElseIf EditLibMsgData(iStart + 1) >= &H20 And EditLibMsgData(iStart + 1) <= &H2F Then
                    ' Set Bank <Value AND &HF + 65 converted to 'Chr$'>
                    strDesc = "Set Bank " & Chr((EditLibMsgData(iStart + 1) And &HF) + Asc("A"))
                ElseIf EditLibMsgData(iStart + 1) >= &H30 And EditLibMsgData(iStart + 1) <= &H33 Then
                    ' Go to Page <Value AND &HF + 49 converted to 'Chr$'>
                    strDesc = "Go to Page " & Chr((EditLibMsgData(iStart + 1) And &HF) + Asc("1"))
                    ' evaluate for bank change without preset selection commands
                ElseIf EditLibMsgData(iStart + 1) = 54 Then
                    ' Bank DOWN
                    strDesc = "Bank DOWN"
                ElseIf EditLibMsgData(iStart + 1) = 55 Then
                    ' Bank UP
                    strDesc = "Bank UP"
                ElseIf EditLibMsgData(iStart + 1) = 56 Then
                    ' Request Axe-FX Block States
                    strDesc = "Request Axe-FX Block States"
                ElseIf EditLibMsgData(iStart + 1) = 57 Then
                    ' Request Axe-FX Patch Name
                    strDesc = "Request Axe-FX Patch Name"
                ElseIf EditLibMsgData(iStart + 1) = 58 Then
                    ' Request Axe-FX III Scene Name
                    strDesc = "Request Axe-FX III Scene Name"
                ElseIf EditLibMsgData(iStart + 1) = 59 Then
                    ' Request Axe-FX Tempo
                    strDesc = "Request Axe-FX Tempo"
                    ' evaluate for preset without bank change commands
                ElseIf EditLibMsgData(iStart + 1) >= &H40 And EditLibMsgData(iStart + 1) <= &H49 Then
                    ' Set MFC Patch <Value AND &HF> (in current Bank)
                    strDesc = "Set MFC Patch  " & (EditLibMsgData(iStart + 1) And &HF).ToString & " (in current Bank)"
                Else
                    strDesc = "Unknown MFC Command!"
                End If
            Else
                ' evaluate for relay control commands
                If EditLibMsgData(iStart + 1) = 0 Then
                    ' declare and initialize the loop index
                    Dim iLoop As Integer = 0
                    ' Step through the relay data and extract on/off status for each relay
                    Do
                        ' Bit 4 + n of the data byte selects relay n + 1, and bit n gives its
                        ' state. For example, &H31 gives "Relay #1 ON, Relay #2 OFF". If no upper
                        ' bit is set, the text stays empty.
                        If CBool(EditLibMsgData(iStart) >> ((iLoop + 4) And &H7) And 1) Then
                            strDesc = strDesc & IIf(strDesc = "", "", ", ") & "Relay #" & (iLoop + 1).ToString
                            ' Extract the on/off status of the relay
                            If CBool(EditLibMsgData(iStart) >> (iLoop And &H7) And 1) Then
                                strDesc = strDesc & " ON"
                            Else
                                strDesc = strDesc & " OFF"
                            End If
                        End If
                        iLoop += 1
                    Loop Until iLoop > 3
                ElseIf EditLibMsgData(iStart + 1) <= 8 Then
                    ' Pause for <Data>*<Delay> milliseconds
                    strDesc = "Pause for " & (CInt(EditLibMsgData(iStart)) * EditLibMsgData(iStart + 1)).ToString & " milliseconds"
                Else
                    strDesc = "Unknown MFC Command!"
                End If
            End If

            ' Check for additional bytes
            If iEnd - iStart > 1 Then strDesc = strDesc & " - followed by additional data that that will be sent as MIDI bytes"
        Else
            strDesc = "Insufficient data!"
        End If

        Return strDesc
    End Function

#Region "   RTB context menu handlers"

    Private Sub CopyAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyAllToolStripMenuItem.Click
        ' SelectAll moves the selection. The user's selection and scroll position are restored
        ' after the copy.
        Dim iSavedStart As Integer = rtbBook.SelectionStart
        Dim iSavedLength As Integer = rtbBook.SelectionLength
        rtbBook.SelectAll()
        rtbBook.Copy()
        rtbBook.SelectionStart = iSavedStart
        rtbBook.SelectionLength = iSavedLength
        rtbBook.ScrollToCaret()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        rtbBook.Copy()
    End Sub

    Private Sub mnuRtb_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles mnuRtb.Opening
        ' Copy is only offered when text is selected, and Copy All only when there is text.
        CopyToolStripMenuItem.Enabled = rtbBook.SelectionLength > 0
        CopyAllToolStripMenuItem.Enabled = rtbBook.TextLength > 0
    End Sub

#End Region

    Private Sub rtbBook_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rtbBook.KeyUp
        Select Case e.KeyCode
            ' The Close menu item only shows "Esc" and has no shortcut key of its own, so Escape
            ' is handled here.
            Case Keys.Escape
                Me.Close()
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub frmLibDisplay_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Keeps the 4-pixel margin on each side that matches the box's location of (4, 4).
        rtbBook.Width = Me.ClientSize.Width - 8
        rtbBook.Height = Me.ClientSize.Height - 8
    End Sub

End Class
