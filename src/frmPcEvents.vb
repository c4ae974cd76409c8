''' <summary>
''' Lets the user reorder four patch-change events that are stored in one byte, Data(dPcEvents), as
''' four 2-bit codes. Load unpacks the byte into the list, lowest bits first. The Up, Down and
''' Default buttons only rearrange list text. OK packs the list back by matching each entry's text
''' against EventNames, whose index is the code. Cancel closes without writing anything.
''' </summary>
Public Class frmPcEvents
    ''' <summary>
    ''' Each index is the 2-bit code stored for that event. Entries are matched back by text, so the
    ''' four names must stay distinct.
    ''' </summary>
    Dim EventNames(3) As String

    '--- Load form
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Icon = frmMain.Icon
        labFirst.Text = "These events always occur FIRST:" &
            ControlChars.Lf &
            " ● MIDI Bank MSB, MIDI Bank LSB, MIDI Program Change" &
            ControlChars.Lf &
            " ● or Library Book message(s)" &
            ControlChars.Lf &
            " ● or Patch CC message" &
            ControlChars.Lf &
            "(Patch type is set on the MIDI tab)"

        labLast.Text = "These events always occur LAST:" &
            ControlChars.Lf &
            " ● Pedal & Heel Effect Reset Messages" &
            ControlChars.Lf &
            " ● Request Axe-FX Block States" &
            ControlChars.Lf &
            " ● Request Axe-FX Patch Name" &
            ControlChars.Lf &
            " ● Go to a page"

        EventNames(0) = "Pause"
        EventNames(1) = "Send Patch CC/Library/Relay Message"
        EventNames(2) = "Effect Reset Messages"
        EventNames(3) = "Tempo Backtracking and Tap FX"
        Dim P1 As Byte
        Dim S As Integer
        'read back the event table
        '00 = Wait
        '01 = MIDI program change (with bank select)
        '10 = Default FX Reset commands
        '11 = Tempo
        For S = 0 To 3
            ' Shifts bind tighter than And, so this reads (byte >> 2S) And 3 and takes bits 2S and
            ' 2S+1. For example, 228 (11 10 01 00) yields codes 0, 1, 2, 3, the default order.
            P1 = Data(dPcEvents) >> ((S << 1) And 7) And 3
            lstEvents.Items.Add(EventNames(P1))
        Next
        lstEvents.SelectedIndex = 0
    End Sub
    '--- Selected list item changed
    Private Sub lstEvents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEvents.SelectedIndexChanged
        Dim I As Integer
        ' These keep Up off at the top and Down off at the bottom, which keeps the index
        ' arithmetic in butUp_Click and butDown_Click in range.
        butUp.Enabled = sender.SelectedIndex > 0
        butDown.Enabled = sender.SelectedIndex < (sender.Items.Count - 1)
        For I = 0 To 3
            ' With no selection, SelectedItem is Nothing and matches no name, so the info text is
            ' left as it was.
            If lstEvents.SelectedItem = EventNames(I) Then
                labInfo.Text = EventNames(I).ToUpper & ControlChars.Lf
                Select Case I
                    Case 0
                        labInfo.Text &= "Waits for the number of milliseconds set on the [Patch Change] tab."
                    Case 1
                        labInfo.Text &= "Sends Stepper messages configured to be sent on the [Stepper] tab, then sends messages configured on the [Patch Select] tab."
                    Case 2
                        labInfo.Text &= "Sends Fx1 to Fx9 effect messages configured always to be sent, or if backtracking or persistent."
                    Case 3
                        labInfo.Text &= "1) Sends a SysEx message to set Axe-FX tempo, then" & ControlChars.Lf & "2) Turns Tap effects OFF (if configured) or turns Tap effects ON (if backtracking and on in the previous patch)."
                End Select
                Exit For    'only one item, so exit when found
            End If
        Next


    End Sub
    '--- Cancel button click
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Close()
    End Sub
    '--- OK button click
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim N As String
        Dim I As Integer
        Dim J As Integer
        Dim P2 As Byte
        P2 = 0
        'enumerate the list items
        For I = 0 To 3
            N = lstEvents.Items(I)
            'check if matching to a preset item
            For J = 0 To 3
                If EventNames(J) = N Then
                    'if match, store value to output
                    P2 = P2 + (J << (I << 1))
                    Exit For
                End If
                Next 'J
        Next 'I
        Data(dPcEvents) = P2
        ' The data is marked dirty only on OK.
        SetDirtyState(True)
        Close()
    End Sub
    '--- Move up
    Private Sub butUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUp.Click
        Dim S As String
        Dim I As Integer
        S = lstEvents.SelectedItem
        I = lstEvents.SelectedIndex
        lstEvents.Items.RemoveAt(I)
        ' RemoveAt shifts the following items up, so inserting at I-1 swaps the item with its
        ' upper neighbour. Reselecting refreshes the buttons and the info text.
        lstEvents.Items.Insert(I - 1, S)
        lstEvents.SelectedIndex = I - 1
    End Sub
    '--- Move down
    Private Sub butDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDown.Click
        Dim S As String
        Dim I As Integer
        S = lstEvents.SelectedItem
        I = lstEvents.SelectedIndex
        lstEvents.Items.RemoveAt(I)
        ' This is the same swap downward. I+1 exists because Down is disabled on the last item.
        lstEvents.Items.Insert(I + 1, S)
        lstEvents.SelectedIndex = I + 1
    End Sub
    '--- Default
    Private Sub butDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDefault.Click
        Dim I As Integer
        lstEvents.Items.Clear()
        For I = 0 To 3
            ' Restores code order 0 to 3, which OK stores as 228.
            lstEvents.Items.Add(EventNames(I))
        Next
        lstEvents.SelectedIndex = 0
    End Sub
End Class
