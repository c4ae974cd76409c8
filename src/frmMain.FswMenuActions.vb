Option Explicit On
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements System.Windows.Forms.IMessageFilter


#Region "***** Change Event Procedures *****"


    '*********
    'EVENT ASSIGNMENTS (FOOTSWITCHES)
    '*********

    Private Sub mnuFswPatch_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswPatch0.Click, mnuFswPatch1.Click, mnuFswPatch2.Click, mnuFswPatch3.Click, mnuFswPatch4.Click, mnuFswPatch5.Click, mnuFswPatch6.Click, mnuFswPatch7.Click, mnuFswPatch8.Click, mnuFswPatch9.Click, mnuFswPatchBacktrack.Click, mnuFswPatchUp.Click, mnuFswPatchDown.Click

        Dim iFswAction As Integer
        Dim iFswControlType As Integer
        Dim iFswControlLowValue As Integer
        Dim iFswPrimaryLogic As Integer
        Dim iFswSecondaryAction As Integer

        ' Each switch has two bytes. The low 6 bits hold the action code, and bits 64/128 are
        ' logic flags (64 = OR hold, 128 = AND hold, 192 = Also/set-bank).
        iFswControlType = Data(dFswIndex1 + EditFsw) And 63
        iFswControlLowValue = Data(dFswIndex2 + EditFsw) And 63

        iFswPrimaryLogic = Data(dFswIndex1 + EditFsw) And 192
        iFswSecondaryAction = Data(dFswIndex2 + EditFsw) And 192

        'Decode selection

        'Determine selection
        Select Case sender.Tag
            Case "P<"   'Patch Backtrack
                iFswAction = 11
            Case "P+"   'Patch Up
                iFswAction = 12
            Case "P-"   'Patch Down
                iFswAction = 13
            Case Else   '"P0" through "P9"
                ' "P0".."P9" become patch actions 1..10. Backtrack, up and down use 11..13.
                iFswAction = CInt(sender.Tag) + 1
                ' The page LED byte keeps its owning switch in the high nibble. Assigning a patch
                ' to that switch (unless it is the onboard pedal) resets the page LED.
                If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And (IsOnboardPedalFsw(EditFsw) = False) Then mnuFswPageLed_Click(mnuFswPageLedNone, e)
        End Select 'sender.tag

        'Check if Toggle is allowed
        If (Data(cMfcFlags) And 1) = 0 Then
            ' Data(90) bit 0 off means toggling is not allowed, so the flags and secondary byte
            ' are always dropped.
            SetData((dFswIndex1 + EditFsw), CByte(iFswAction))         'Set Footswitch to perform Patch Action
            SetData((dFswIndex2 + EditFsw), 0)                         'Clear second part of assignment
            'Ignore rest of code
        Else 'If toggle allowed...

            'There are 4 possible permutations

            'Check for Patch ID lock
            If (iFswPrimaryLogic Or iFswSecondaryAction) <> 0 Then

                ' The new patch is the same as the stored toggle target, so a toggle would go
                ' nowhere and a plain assignment is written instead.
                If iFswAction = iFswControlLowValue Then
                    SetData((dFswIndex1 + EditFsw), CByte(iFswAction))     'Set Footswitch to perform Patch Action
                    SetData((dFswIndex2 + EditFsw), 0)                     'Clear second part of assignment (Needed?)

                ElseIf (iFswSecondaryAction And 64) <> 0 Then
                    ' Secondary bit 64 marks a bank/patch pair from the Bank/Patch dialog, which a
                    ' single patch replaces outright.
                    SetData((dFswIndex1 + EditFsw), CByte(iFswAction))     'Set Footswitch to perform Patch Action
                    SetData((dFswIndex2 + EditFsw), 0)                     'Clear second part of assignment (Needed?)

                Else

                    ' Patches 1..10 keep the whole secondary byte, including bit 128. Codes 11..13
                    ' rewrite it with only its low 6 bits.
                    If iFswAction <= 10 Then
                        SetData((dFswIndex1 + EditFsw), CByte(iFswAction Or iFswPrimaryLogic))     'Set Footswitch to perform Patch Action and allow toggle
                    Else
                        SetData((dFswIndex1 + EditFsw), CByte(iFswAction Or iFswPrimaryLogic))    'Set Footswitch to perform Patch Action and allow toggle
                        SetData((dFswIndex2 + EditFsw), CByte(iFswControlLowValue))               'Set second part of assignment
                    End If

                End If

            Else 'Toggle not previously assigned
                SetData((dFswIndex1 + EditFsw), CByte(iFswAction))         'Set Footswitch to perform Patch Action
                SetData((dFswIndex2 + EditFsw), 0)                         'Clear second part of assignment (Needed?)

            End If '(iFswPrimaryLogic Or iFswSecondaryAction) <> 0 Then

        End If 'If (Data(90) And 1) = 0 Then

        'Clear Bank/Patch assignments
        BankPatchFsw(EditFsw, 0) = 0
        BankPatchFsw(EditFsw, 1) = 0

        'Clear MIDI assignments
        SendMidiFsw(EditFsw, 0) = 0
        SendMidiFsw(EditFsw, 1) = 0

        'Clear Set Relays assignments
        SetRelayFsw(EditFsw, 0) = 0
        SetRelayFsw(EditFsw, 1) = 0

        'Clear FX Up/Down assignments
        UpDownFsw(EditFsw) = 0

        'Display Footswitches
        DisplayFsw()

    End Sub


    ''' <summary>
    ''' Example: "P0" stores 1 Or 128 = 129 as the second patch. The primary keeps only its low 6
    ''' bits, so the OR/AND/Also flags cannot coexist with a second patch.
    ''' </summary>
    Private Sub mnuFsw2ndPatch_Click(sender As System.Object, e As System.EventArgs) Handles mnuFsw2ndPatch0.Click, mnuFsw2ndPatch1.Click, mnuFsw2ndPatch2.Click, mnuFsw2ndPatch3.Click, mnuFsw2ndPatch4.Click, mnuFsw2ndPatch5.Click, mnuFsw2ndPatch6.Click, mnuFsw2ndPatch7.Click, mnuFsw2ndPatch8.Click, mnuFsw2ndPatch9.Click

        'The patch function for the button maintains its menu tag.
        'Set this button to send its tag + 1

        SetData((dFswIndex2 + EditFsw), CByte(CInt(sender.Tag) + 1 Or 128))               'Set Footswitch to perform Patch Action
        'Clear toggle flags from patch
        SetData((dFswIndex1 + EditFsw), CByte(Data(dFswIndex1 + EditFsw) And 63))

        'Display Footswitches
        DisplayFsw()

    End Sub

    Private Sub mnuFswPatchBank_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswPatchBank.Click

        Dim iBankPatch As Byte
        Dim i As Byte
        Dim j As Integer

        'Build list of Bank/Patch combinations
        For i = 0 To 159
            ' 160 slots = 16 banks x 10 patches, indexed bank * 10 + patch.
            BankPatchInUse(i) = False
        Next i

        'Loop through all footswitches on this page except the selected footswitch
        For j = 0 To (FSW_PER_PAGE - 1)

            ' The switch being edited is skipped so its own pair is not marked as taken.
            If j <> (EditFsw Mod FSW_PER_PAGE) Then

                'Process Bank/Patch assignments
                iBankPatch = Data(dFswIndex2 + j + (tabFswPage.SelectedIndex * FSW_PER_PAGE))
                If GetFswActionType(Data(dFswIndex1 + j + (tabFswPage.SelectedIndex * FSW_PER_PAGE)) And 63) = FswActionType.Patch And (iBankPatch And 64) <> 0 Then
                    ' Example: secondary &H63 gives bank 3, and primary 5 gives patch index 4, so
                    ' slot 34 is marked.
                    iBankPatch = CByte(iBankPatch And 15)
                    i = CByte((Data(dFswIndex1 + j + (tabFswPage.SelectedIndex * FSW_PER_PAGE)) And 63) - 1)
                    BankPatchInUse((iBankPatch * 10) + i) = True
                End If

            End If

        Next j

        If GetFswActionType(Data(dFswIndex1 + EditFsw) And 63) = FswActionType.Patch And (Data(dFswIndex2 + EditFsw) And 64) <> 0 Then
            ' Same mapping for the current switch: primary 5 with secondary &H63 preselects 4 + 3
            ' * 10 = 34.
            BankPatchSelection = CByte(((Data(dFswIndex1 + EditFsw) And 63) - 1) + ((Data(dFswIndex2 + EditFsw) And 63 And 15) * 10))
            BankPatchSetBank = (Data(dFswIndex1 + EditFsw) And 192) = 192
        Else
            ' 255 lies outside 0..159 and means there is no current pair to preselect.
            BankPatchSelection = 255
            BankPatchSetBank = False
        End If
        ' Reset before the dialog opens. Nothing is written unless the dialog sets this to True.
        BankPatchSelected = False

        'Open dialog
        frmBankPatch.ShowDialog(Me)
        frmBankPatch = Nothing

        If BankPatchSelected = True Then

            'Set Footswitch to perform Patch Action
            SetData((dFswIndex1 + EditFsw), CByte((BankPatchSelection Mod 10) + 1 Or IIf(BankPatchSetBank = True, 192, 0)))
            SetData((dFswIndex2 + EditFsw), CByte((BankPatchSelection \ 10) Or 32 Or 64))

            If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And (IsOnboardPedalFsw(EditFsw) = False) Then mnuFswPageLed_Click(mnuFswPageLedNone, e)

            'Display Footswitches
            DisplayFsw()

        End If 'BankPatchSelected = True

    End Sub


    Private Sub mnuFswOrHoldBankPage_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswOrHoldBankUp.Click, mnuFswOrHoldBankDown.Click, mnuFswOrHoldBankNow.Click, mnuFswOrHoldPage1.Click, mnuFswOrHoldPage2.Click, mnuFswOrHoldPage3.Click, mnuFswOrHoldPage4.Click, mnuFswOrHoldPagePrev.Click, mnuFswOrHoldBankA.Click, mnuFswOrHoldBankB.Click, mnuFswOrHoldBankC.Click, mnuFswOrHoldBankD.Click, mnuFswOrHoldBankE.Click, mnuFswOrHoldBankF.Click, mnuFswOrHoldBankG.Click, mnuFswOrHoldBankH.Click, mnuFswOrHoldBankI.Click, mnuFswOrHoldBankJ.Click, mnuFswOrHoldBankK.Click, mnuFswOrHoldBankL.Click, mnuFswOrHoldBankM.Click, mnuFswOrHoldBankN.Click, mnuFswOrHoldBankO.Click, mnuFswOrHoldBankP.Click, mnuFswOrHoldPageSelect.Click, mnuFswOrHoldPageUp.Click, mnuFswOrHoldPageDown.Click

        Dim iFswControlLowValue As Integer

        'Determine selection
        SetData((dFswIndex2 + EditFsw), CByte(GetControlAction(CStr(sender.Tag))))

        ' Only the low 6 bits of the primary survive, so any earlier 128/192 flag is replaced by
        ' 64.
        iFswControlLowValue = Data(dFswIndex1 + EditFsw) And 63

        SetData((dFswIndex1 + EditFsw), CByte(iFswControlLowValue Or 64))   'Set FSW to perform OR Hold Bank/Preset

        'Display Footswitches
        DisplayFsw()

    End Sub

    Private Sub mnuFswAndHoldPage_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswAndHoldPage1.Click, mnuFswAndHoldPage2.Click, mnuFswAndHoldPage3.Click, mnuFswAndHoldPage4.Click, mnuFswAndHoldPagePrev.Click, mnuFswAndHoldPageSelect.Click, mnuFswAndHoldPageUp.Click, mnuFswAndHoldPageDown.Click

        Dim iFswControlLowValue As Integer

        'Determine selection
        SetData((dFswIndex2 + EditFsw), CByte(GetControlAction(CStr(sender.Tag))))

        ' Only the low 6 bits of the primary survive, so any earlier 64/192 flag is replaced by
        ' 128.
        iFswControlLowValue = Data(dFswIndex1 + EditFsw) And 63

        SetData((dFswIndex1 + EditFsw), CByte(iFswControlLowValue Or 128))   'Set FSW to perform AND Hold Page

        'Display Footswitches
        DisplayFsw()

    End Sub


    Private Sub mnuFswEffect_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswEffect1.Click, mnuFswEffect2.Click, mnuFswEffect3.Click, mnuFswEffect4.Click, mnuFswEffect5.Click, mnuFswEffect6.Click, mnuFswEffect7.Click, mnuFswEffect8.Click, mnuFswEffect9.Click, mnuFswEffectTap.Click, mnuFswEffectRelays.Click, mnuFswEffectRelay1.Click, mnuFswEffectRelay2.Click, mnuFswEffectRelay3.Click, mnuFswEffectRelay4.Click

        Dim bExists As Boolean = False
        ' Tags are tested in order. "T" and a bare "R" must be caught before the generic "R"
        ' prefix test below.
        If sender.Tag = "T" Then
            SetData((dFswIndex1 + EditFsw), 26)
            SetData((dFswIndex2 + EditFsw), 0)
        ElseIf sender.Tag = "R" Then
            ' The dialog is preloaded with the current relay set only when the switch already
            ' holds Set Relays (27).
            If (Data(dFswIndex1 + EditFsw) And 63) = 27 Then
                FswSetRelays = Data(dFswIndex2 + EditFsw)
            Else
                FswSetRelays = 0
            End If
            frmFswRelays.ShowDialog(Me)
            frmFswRelays = Nothing
            ' Zero from the dialog leaves the switch's bytes unchanged.
            If FswSetRelays <> 0 Then
                'Check to see if there are already Set Relays on this page
                For i As Integer = 0 To (FSW_PER_PAGE - 1) Step 1
                    If i <> (EditFsw Mod FSW_PER_PAGE) Then
                        If (Data(dFswIndex1 + i + (tabFswPage.SelectedIndex * FSW_PER_PAGE)) And 63) = 27 Then
                            ' Two Set Relays switches with an identical relay byte on one page are
                            ' refused.
                            If Data(dFswIndex2 + i + (tabFswPage.SelectedIndex * FSW_PER_PAGE)) = FswSetRelays Then
                                bExists = True
                                Exit For
                            End If
                        End If
                    End If
                Next
                If bExists Then
                    MessageBox.Show("There is already a [Set Relays] footswitch on this page with the same settings.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    SetData((dFswIndex1 + EditFsw), 27)
                    SetData((dFswIndex2 + EditFsw), FswSetRelays)
                End If
            End If
        ElseIf sender.Tag.substring(0, 1) = "R" Then
            ' "R1".."R4" map to 28..31.
            SetData((dFswIndex1 + EditFsw), CByte(CInt(sender.Tag.Substring(1, 1)) + 27))
            SetData((dFswIndex2 + EditFsw), 0)
        Else
            ' Effects "1".."9" map to 16..24.
            SetData((dFswIndex1 + EditFsw), CByte(CInt(sender.Tag) + 15))
            SetData((dFswIndex2 + EditFsw), 0)
        End If

        ' Tested after the writes. When the relay choice was refused or cancelled, the switch's
        ' earlier assignment decides whether the LED is reset.
        If (Data(dFswIndex1 + EditFsw) And 63) <> 27 Then
            If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And (IsOnboardPedalFsw(EditFsw) = False) Then mnuFswPageLed_Click(mnuFswPageLedNone, e)
        End If

        'Clear Bank/Patch assignments
        BankPatchFsw(EditFsw, 0) = 0
        BankPatchFsw(EditFsw, 1) = 0

        'Clear MIDI assignments
        SendMidiFsw(EditFsw, 0) = 0
        SendMidiFsw(EditFsw, 1) = 0

        'Clear Set Relays assignments
        SetRelayFsw(EditFsw, 0) = 0
        SetRelayFsw(EditFsw, 1) = 0

        'Clear FX Up/Down assignments
        UpDownFsw(EditFsw) = 0

        'Display Footswitches
        DisplayFsw()

    End Sub


    Private Sub mnuFswFxUpDown_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswFxUp1.Click, mnuFswFxDown1.Click, mnuFswFxUp2.Click, mnuFswFxDown2.Click
        Select Case sender.Tag
            Case "U1"
                ' Up/down 1 use 62/61. Up/down 2 are the same codes with bit 64 (126/125). The
                ' secondary byte is left as it was.
                SetData((dFswIndex1 + EditFsw), 62)
            Case "D1"
                SetData((dFswIndex1 + EditFsw), 61)
            Case "U2"
                SetData((dFswIndex1 + EditFsw), 126)
            Case "D2"
                SetData((dFswIndex1 + EditFsw), 125)
        End Select 'sender.Tag
        If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And (IsOnboardPedalFsw(EditFsw) = False) Then mnuFswPageLed_Click(mnuFswPageLedNone, e)
        DisplayFsw()
    End Sub


    Private Sub mnuFswBankPage_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswBankUp.Click, mnuFswBankDown.Click, mnuFswBankToggle.Click, mnuFswBankNow.Click, mnuFswPage1.Click, mnuFswPage2.Click, mnuFswPage3.Click, mnuFswPage4.Click, mnuFswPagePrev.Click, mnuFswBankA.Click, mnuFswBankB.Click, mnuFswBankC.Click, mnuFswBankD.Click, mnuFswBankE.Click, mnuFswBankF.Click, mnuFswBankG.Click, mnuFswBankH.Click, mnuFswBankI.Click, mnuFswBankJ.Click, mnuFswBankK.Click, mnuFswBankL.Click, mnuFswBankM.Click, mnuFswBankN.Click, mnuFswBankO.Click, mnuFswBankP.Click, mnuFswPageUp.Click, mnuFswPageDown.Click, mnuFswPageSelect.Click

        Dim iFswBankControl As Integer

        Dim i As Integer
        Dim j As Integer

        Dim iFswControlType As Integer
        Dim iFswControlLowValue As Integer
        Dim iFswPrimaryLogic As Integer
        Dim iFswSecondaryAction As Integer

        'Determine selection
        iFswBankControl = GetControlAction(CStr(sender.Tag))

        iFswControlType = Data(dFswIndex1 + EditFsw) And 63
        iFswControlLowValue = Data(dFswIndex2 + EditFsw) And 63

        iFswPrimaryLogic = Data(dFswIndex1 + EditFsw) And 192
        iFswSecondaryAction = Data(dFswIndex2 + EditFsw) And 192

        'Check if toggle allowed
        If (Data(cMfcFlags) And 1) = 0 Then
            SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl))          'Set Footswitch to perform Bank/Preset Action
            SetData((dFswIndex2 + EditFsw), 0)                               'Clear second part of assignment (Needed?)
            'Ignore rest of code

        Else 'If toggle allowed...

            'There are 4 possible permutations

            'Check for Bank ID lock
            If (iFswPrimaryLogic Or iFswSecondaryAction) <> 0 Then

                If iFswBankControl = iFswControlLowValue Then
                    SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl))    'Set Footswitch to perform Bank/Preset Action
                    SetData((dFswIndex2 + EditFsw), 0)                         'Clear second part of assignment (Needed?)

                ElseIf (iFswSecondaryAction And 64) <> 0 Then
                    SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl))    'Set Footswitch to perform Bank/Preset Action
                    SetData((dFswIndex2 + EditFsw), 0)                         'Clear second part of assignment (Needed?)

                Else

                    ' Bank codes keep all primary flags, but the secondary is rewritten with only
                    ' its low 6 bits.
                    If iFswBankControl < 53 Then                                                            'Bank actions
                        SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl Or iFswPrimaryLogic))        'Set Footswitch to perform Bank/Preset Action and allow toggle
                        SetData((dFswIndex2 + EditFsw), CByte(iFswControlLowValue))                        'Set Footswitch to perform Bank/Preset Action

                    ElseIf iFswBankControl <= 60 Then                                                       'Page actions
                        ' Page codes keep the primary flags only when they are exactly 64.
                        ' Otherwise the bare code is stored.
                        If iFswPrimaryLogic = 64 Then
                            SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl Or iFswPrimaryLogic))    'Set Footswitch to perform Bank/Preset Action and allow toggle
                        Else
                            SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl))                        'Set Footswitch to perform Bank/Preset Action
                        End If
                        SetData((dFswIndex2 + EditFsw), CByte(iFswControlLowValue))                        'Set Footswitch to perform Bank/Preset Action
                    End If

                End If

            Else 'Toggle not previously assigned
                SetData((dFswIndex1 + EditFsw), CByte(iFswBankControl))    'Set Footswitch to perform Bank/Preset Action
                SetData((dFswIndex2 + EditFsw), 0)                         'Clear second part of assignment (Needed?)

            End If

        End If

        'Clear toggle flags from other banks/pages
        For i = 0 To (FSW_PER_PAGE - 1)
            ' j is an absolute index, comparable with EditFsw.
            j = i + (tabFswPage.SelectedIndex * FSW_PER_PAGE)
            If j <> EditFsw Then
                ' Another switch on this page whose flag is 64 and whose target is now this
                ' switch's action loses its flag and secondary. Example: this switch becomes Bank
                ' C (34), so a switch holding 64 Or x with secondary 34 becomes x, 0.
                If (Data(dFswIndex1 + j) And 192) = 64 Then
                    If (Data(dFswIndex1 + EditFsw) And 63) = (Data(dFswIndex2 + j) And 63) Then  'Clear other footswitch
                        Data(dFswIndex1 + j) = Data(dFswIndex1 + j) And 63
                        Data(dFswIndex2 + j) = 0
                    End If
                End If
            End If
        Next

        ' Only direct bank picks (bank letters and code 50) reset the owned LED. Up/down and page
        ' actions do not.
        If iFswBankControl = 50 Or (iFswBankControl >= 32 And iFswBankControl <= 47) Then     ' Clear LED if Bank selected
            If ((Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (EditFsw Mod FSW_PER_PAGE)) And (IsOnboardPedalFsw(EditFsw) = False) Then mnuFswPageLed_Click(mnuFswPageLedNone, e)
        End If

        'Clear Bank/Patch assignments
        BankPatchFsw(EditFsw, 0) = 0
        BankPatchFsw(EditFsw, 1) = 0

        'Clear MIDI assignments
        SendMidiFsw(EditFsw, 0) = 0
        SendMidiFsw(EditFsw, 1) = 0

        'Clear Set Relays assignments
        SetRelayFsw(EditFsw, 0) = 0
        SetRelayFsw(EditFsw, 1) = 0

        'Clear FX Up/Down assignments
        UpDownFsw(EditFsw) = 0

        'Display Footswitches
        DisplayFsw()

    End Sub


    Private Sub mnuFswAlsoPage_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswAlsoPage1.Click, mnuFswAlsoPage2.Click, mnuFswAlsoPage3.Click, mnuFswAlsoPage4.Click, mnuFswAlsoPagePrev.Click, mnuFswAlsoPageSelect.Click, mnuFswAlsoPageUp.Click, mnuFswAlsoPageDown.Click

        Dim iFswControlType As Integer
        Dim iFswControlLowValue As Integer

        iFswControlType = Data(dFswIndex1 + EditFsw) And 63
        ' Holds the primary flag bits despite its name.
        iFswControlLowValue = Data(dFswIndex1 + EditFsw) And 192

        'Since the Patch function for the button doesn't allow custom patch numbers
        'Determine selection

        Select Case GetFswActionType(iFswControlType)
            Case FswActionType.Patch, FswActionType.Control
                ' Only primary codes below 53 (patch, effect, relay and bank actions) get the Also
                ' flag. Otherwise the bytes are unchanged and only the display refreshes.
                If iFswControlType < 53 Then
                    SetData((dFswIndex1 + EditFsw), CByte(iFswControlType Or 192))   'Set Footswitch to perform Also Bank/Preset
                    SetData((dFswIndex2 + EditFsw), CByte(GetControlAction(CStr(sender.Tag))))
                End If
        End Select

        'Display Footswitches
        DisplayFsw()

    End Sub


    Private Sub mnuFswNone_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswNone.Click

        SetData((dFswIndex1 + EditFsw), 0)                 'Set Footswitch to perform no action
        SetData((dFswIndex2 + EditFsw), 0)                 'Clear second part of assignment (Needed?)

        'Clear Bank/Patch assignments
        BankPatchFsw(EditFsw, 0) = 0
        BankPatchFsw(EditFsw, 1) = 0

        'Clear MIDI assignments
        SendMidiFsw(EditFsw, 0) = 0
        SendMidiFsw(EditFsw, 1) = 0

        'Clear Set Relays assignments
        SetRelayFsw(EditFsw, 0) = 0
        SetRelayFsw(EditFsw, 1) = 0

        'Clear FX Up/Down assignments
        UpDownFsw(EditFsw) = 0

        'Display Footswitches
        DisplayFsw()

    End Sub

    Private Sub mnuFswNone2_Click(sender As System.Object, e As System.EventArgs) Handles mnuFsw2ndPatchNone.Click, mnuFswOrHoldNone.Click, mnuFswAndHoldNone.Click, mnuFswAlsoNone.Click

        ' Keeps the primary action code, dropping its flags and the whole secondary byte.
        SetData((dFswIndex1 + EditFsw), CByte(Data(dFswIndex1 + EditFsw) And 63))         'Preserve primary function and allow preset disable
        SetData((dFswIndex2 + EditFsw), 0)                  'Remove secondary function

        DisplayFsw()

    End Sub

    Private Function GetControlAction(sTag As String) As Integer

        Select Case sTag
            Case "B+"       'Bank Up
                Return 48
            Case "B-"       'Bank Down
                Return 49
            Case "B1"
                Return 50
            Case "B="
                Return 51
            Case "BA"       'Bank A
                Return 32
            Case "BB"
                Return 33
            Case "BC"
                Return 34
            Case "BD"
                Return 35
            Case "BE"
                Return 36
            Case "BF"
                Return 37
            Case "BG"
                Return 38
            Case "BH"
                Return 39
            Case "BI"
                Return 40
            Case "BJ"
                Return 41
            Case "BK"
                Return 42
            Case "BL"
                Return 43
            Case "BM"
                Return 44
            Case "BN"
                Return 45
            Case "BO"
                Return 46
            Case "BP"       'Bank P
                Return 47
            Case "P1"       'Page 1
                Return 56
            Case "P2"
                Return 57
            Case "P3"
                Return 58
            Case "P4"
                Return 59
            Case "P<"       'Previous Page
                Return 60
            Case "P+"       'Page Up
                Return 54
            Case "P-"       'Page Down
                Return 55
            Case "PS"       'Page Select
                Return 53
            Case Else
                ' Callers write 0 as the action for any tag not listed here.
                Return 0
        End Select

    End Function

    Private Sub mnuFswPageLed_Click(sender As System.Object, e As System.EventArgs) Handles mnuFswPageLedRed.Click, mnuFswPageLedGreen.Click, mnuFswPageLedYellow.Click, mnuFswPageLedNone.Click, mnuFswPageLedBlue.Click, mnuFswPageLedCyan.Click, mnuFswPageLedMagenta.Click, mnuFswPageLedWhite.Click, mnuFswPageLedFlashing.Click

        Dim bLedFlash As Byte
        Dim bLedFsw As Byte
        Dim bLedPage As Byte

        ' LED byte: high nibble = owning switch on the page (&HF for the onboard pedal), bit 8 =
        ' flashing, bits 1/2/4 = red/green/blue.
        bLedFlash = CByte(Data(dPageLeds + tabFswPage.SelectedIndex) And 8)
        bLedPage = bLedFlash
        ' Example: third switch on the page (index 2) becomes &H20, so Red writes &H21.
        bLedFsw = CByte((EditFsw Mod FSW_PER_PAGE) << 4)

        If IsOnboardPedalFsw(EditFsw) = True Then bLedFsw = &HF0

        ' The flash bit carries over only when this switch already owns the LED. Taking the LED
        ' from another switch starts it steady.
        If (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) <> (bLedFsw >> 4) Then bLedPage = 0

        ' Matched on the menu caption, not the Tag. Internal calls pass mnuFswPageLedNone and rely
        ' on its text being exactly "None".
        Select Case sender.Text
            Case "None"             'None
                ' Writing 0 also sets the owner nibble to 0, so owner checks elsewhere then match
                ' the first switch on the page. Resetting again just writes 0 once more.
                SetData((dPageLeds + tabFswPage.SelectedIndex), 0)
            Case "Red"              'Red
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 1 Or bLedPage))
            Case "Green"            'Green
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 2 Or bLedPage))
            Case "Yellow"           'Yellow
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 1 Or 2 Or bLedPage))
            Case "Blue"             'Blue
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 4 Or bLedPage))
            Case "Cyan"             'Cyan
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 2 Or 4 Or bLedPage))
            Case "Magenta"          'Magenta
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 1 Or 4 Or bLedPage))
            Case "White"            'White
                SetData((dPageLeds + tabFswPage.SelectedIndex), CByte(bLedFsw Or 1 Or 2 Or 4 Or bLedPage))
            Case "Flashing"         'Flashing
                ' Not 8 is &HF7 and Not 0 is &HFF, so under mask 8 the flash bit passed is the
                ' inverse of the current one. The owner nibble and colour are not rewritten.
                SetDataMask((dPageLeds + tabFswPage.SelectedIndex), 8, CByte(Not bLedFlash))
        End Select 'sender.text

        DisplayFsw()
    End Sub

    Private Sub butClearFsw_Click(sender As System.Object, e As System.EventArgs) Handles butClearFsw.Click

        'Does NOT clear any patches

        If MessageBox.Show("Clears ALL footswitch assignments on this page - Continue?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' Hidden buttons are skipped, so only switches shown on this page are cleared. Cleared
            ' switches get 0 in both bytes.
            If butFsw01.Visible Then Call ClearAssignment(butFsw01.Text)
            If butFsw02.Visible Then Call ClearAssignment(butFsw02.Text)
            If butFsw03.Visible Then Call ClearAssignment(butFsw03.Text)
            If butFsw04.Visible Then Call ClearAssignment(butFsw04.Text)
            If butFsw05.Visible Then Call ClearAssignment(butFsw05.Text)
            If butFsw06.Visible Then Call ClearAssignment(butFsw06.Text)
            If butFsw07.Visible Then Call ClearAssignment(butFsw07.Text)
            If butFsw08.Visible Then Call ClearAssignment(butFsw08.Text)
            If butFsw09.Visible Then Call ClearAssignment(butFsw09.Text)
            If butFsw10.Visible Then Call ClearAssignment(butFsw10.Text)
            If butFsw11.Visible Then Call ClearAssignment(butFsw11.Text)
            If butFsw12.Visible Then Call ClearAssignment(butFsw12.Text)

            ' "None" writes 0 whatever EditFsw holds, so the current selection does not matter
            ' here.
            Call mnuFswPageLed_Click(mnuFswPageLedNone, e)

            Call DisplayFsw()

        End If

    End Sub

    Private Sub ClearAssignment(ByVal ButtonText As String)

        Dim i As Integer

        i = GetFswIndex(ButtonText)

        ' Writes both bytes straight into Data. The BankPatchFsw, SendMidiFsw, SetRelayFsw and
        ' UpDownFsw entries are left as they are.
        Data(dFswIndex1 + i) = 0
        Data(dFswIndex2 + i) = 0

    End Sub

    '*********
    'SETUP / SWITCHES TAB
    '*********

    Private Sub tabMain_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        ' The footswitch menus are rebuilt each time tab 0 is shown.
        If sender.SelectedIndex = 0 Then SetFswMenus()
    End Sub

#End Region

End Class
