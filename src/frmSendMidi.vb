''' <summary>
''' Lets the user pick a library book number and a footswitch type, handing both back through the
''' shared MidiMsgLibNum and MidiMsgSendType. On load, a nonzero MidiMsgLibNum pre-fills both
''' controls and is then reset to 0, so after Cancel it stays 0 while OK writes the chosen values.
''' Changing either the number or the type rewrites the description text through ShowFswType, which
''' names the following book number and wraps from 250 back to 1.
''' </summary>
Public Class frmSendMidi

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = frmMain.Icon
        lstFswType.Items.Add("Toggle")
        lstFswType.Items.Add("Momentary")
        lstFswType.Items.Add("Select")
        lstFswType.Items.Add("Select Group Red")
        lstFswType.Items.Add("Select Group Green")
        lstFswType.Items.Add("Select Group Yellow")
        ' Defaults to "Select"; the list order fixes the index values that ShowFswType and
        ' MidiMsgSendType rely on.
        lstFswType.SelectedIndex = 2


        ' 250 is treated as the full count of books, so only that case drops the hint about
        ' setting up more later.
        If Data(dLibCount) = 0 Then
            labLibCount.Text = "You currently have no library books, but you can select any book number here and set up library books later."
        ElseIf Data(dLibCount) = 250 Then
            labLibCount.Text = "You currently have " & (250).ToString & " library books available."
        Else
            labLibCount.Text = "You currently have " & _
                               Plural(Data(dLibCount), "library book", "s") & _
                               ", but you can select any book number here and set up additional library books later."
        End If


        ' A nonzero number means the caller supplied an existing setting to edit.
        If MidiMsgLibNum <> 0 Then
            spnMessage.Value = MidiMsgLibNum
            lstFswType.SelectedIndex = MidiMsgSendType
        End If
        MidiMsgLibNum = 0

    End Sub

    Private Sub spnMessage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spnMessage.ValueChanged
        ShowFswType()
    End Sub

    Private Sub spnMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spnMessage.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed here so the keystroke isn't passed on as a key press.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub spnMessage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles spnMessage.KeyUp
        If IsNumeric(e.KeyValue) Then sender.Focus()
    End Sub


    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Me.Close()

    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

        MidiMsgLibNum = CByte(spnMessage.Value)
        ' Stores the list index, 0 to 5, in the order the items were added in Load.
        MidiMsgSendType = lstFswType.SelectedIndex
        Me.Close()

    End Sub

    Private Sub lstFswType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFswType.SelectedIndexChanged
        ShowFswType()
    End Sub

    Private Sub ShowFswType()
        Dim sPlusOne As String
        ' The next book wraps around, so 250 shows "(1)" while 17 shows "(18)".
        If spnMessage.Value = 250 Then
            sPlusOne = (1).ToString
        Else
            sPlusOne = (spnMessage.Value + 1).ToString
        End If
        Select Case lstFswType.SelectedIndex
            Case 0 '"Toggle"
                labFswType.Text = "Footswitch sends the library book messages" & _
                    " when turned on.  Press again to send the next library book " & _
                    "(" & sPlusOne & ") and turn off."

            Case 1 '"Momentary"
                labFswType.Text = "Footswitch sends the library book messages" & _
                    " when pressed.  Release footswitch to send the next library book " & _
                    "(" & sPlusOne & ")."

            Case 2 '"Select"
                labFswType.Text = "Footswitch sends the library book messages" & _
                    " whenever pressed."

            ' Indices 3 to 5, the three coloured groups, share one description.
            Case Else '"Select Group"
                labFswType.Text = "Footswitch sends the library book messages" & _
                    " whenever pressed, and a LED shows last selection in the group."
        End Select

    End Sub
End Class
