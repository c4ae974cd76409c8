' Keeps the footswitch assignment menus and on-screen labels consistent with the switch settings
' held in the Data byte array. Each switch has two setting bytes, at dFswIndex1 and dFswIndex2
' plus its absolute index, whose low six bits hold an action code and top two bits a mode.
' GetFswIndex turns a button caption plus the selected page tab into that index, and the other
' methods decode the bytes from it. EnableAllFswMenus is the only code here that turns menu items
' back on, so it has to run before a round of LimitFsw calls for the disabled items to match
' current data; the CheckMenu2 methods only ever add ticks. ShowAssignment decodes the same bytes
' into label text, colours and a page LED image on the switch button.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form
    Implements System.Windows.Forms.IMessageFilter

    ''' <summary>
    ''' Ticks the page item in the "also" submenu for a control code. Only page codes 53 to 60 have
    ''' an item here, so bank codes and any other value leave the menu unchanged. Nothing is
    ''' unticked, so a tick stays until EnableAllFswMenus clears it.
    ''' </summary>
    Sub CheckMenu2Also(ByVal fsw As Integer)

        Select Case fsw
            Case 56
                mnuFswAlsoPage1.Checked = True
            Case 57
                mnuFswAlsoPage2.Checked = True
            Case 58
                mnuFswAlsoPage3.Checked = True
            Case 59
                mnuFswAlsoPage4.Checked = True
            Case 60
                mnuFswAlsoPagePrev.Checked = True
            Case 53
                mnuFswAlsoPageSelect.Checked = True
            Case 54
                mnuFswAlsoPageUp.Checked = True
            Case 55
                mnuFswAlsoPageDown.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Same as CheckMenu2Also, but for the "or hold" submenu, which also has bank codes 32 to 49
    ''' and 51. Code 50 has no item here, although DisableControl1 has a toggle entry for it, so 50
    ''' is ignored.
    ''' </summary>
    Sub CheckMenu2Or(ByVal fsw As Integer)

        Select Case fsw
            Case 32
                mnuFswOrHoldBankA.Checked = True
            Case 33
                mnuFswOrHoldBankB.Checked = True
            Case 34
                mnuFswOrHoldBankC.Checked = True
            Case 35
                mnuFswOrHoldBankD.Checked = True
            Case 36
                mnuFswOrHoldBankE.Checked = True
            Case 37
                mnuFswOrHoldBankF.Checked = True
            Case 38
                mnuFswOrHoldBankG.Checked = True
            Case 39
                mnuFswOrHoldBankH.Checked = True
            Case 40
                mnuFswOrHoldBankI.Checked = True
            Case 41
                mnuFswOrHoldBankJ.Checked = True
            Case 42
                mnuFswOrHoldBankK.Checked = True
            Case 43
                mnuFswOrHoldBankL.Checked = True
            Case 44
                mnuFswOrHoldBankM.Checked = True
            Case 45
                mnuFswOrHoldBankN.Checked = True
            Case 46
                mnuFswOrHoldBankO.Checked = True
            Case 47
                mnuFswOrHoldBankP.Checked = True
            Case 48
                mnuFswOrHoldBankUp.Checked = True
            Case 49
                mnuFswOrHoldBankDown.Checked = True
            Case 51
                mnuFswOrHoldBankNow.Checked = True

            ' Page codes use the same numbering as CheckMenu2Also: 56 to 59 are pages 1 to 4, 60
            ' is previous page, and 53 to 55 are select, up and down.
            Case 56
                mnuFswOrHoldPage1.Checked = True
            Case 57
                mnuFswOrHoldPage2.Checked = True
            Case 58
                mnuFswOrHoldPage3.Checked = True
            Case 59
                mnuFswOrHoldPage4.Checked = True
            Case 60
                mnuFswOrHoldPagePrev.Checked = True
            Case 53
                mnuFswOrHoldPageSelect.Checked = True
            Case 54
                mnuFswOrHoldPageUp.Checked = True
            Case 55
                mnuFswOrHoldPageDown.Checked = True
        End Select

    End Sub
    ''' <summary>
    ''' Page-only counterpart for the "and hold" submenu; codes outside 53 to 60 do nothing.
    ''' </summary>
    Sub CheckMenu2And(ByVal fsw As Integer)

        Select Case fsw
            Case 56
                mnuFswAndHoldPage1.Checked = True
            Case 57
                mnuFswAndHoldPage2.Checked = True
            Case 58
                mnuFswAndHoldPage3.Checked = True
            Case 59
                mnuFswAndHoldPage4.Checked = True
            Case 60
                mnuFswAndHoldPagePrev.Checked = True
            Case 53
                mnuFswAndHoldPageSelect.Checked = True
            Case 54
                mnuFswAndHoldPageUp.Checked = True
            Case 55
                mnuFswAndHoldPageDown.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Only the direct items of the listed collections are touched; any deeper submenu that is not
    ''' listed keeps its Enabled and Checked state.
    ''' </summary>
    Private Sub EnableAllFswMenus()
        ' Enable all menu items and clear radio circles, if any

        For Each mnuitem In mnuFsw.Items
            ' mnuitem is untyped under Option Strict Off, so Enabled and Checked are set
            ' late-bound. Separators are skipped because they have no Checked property to set.
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswPatch.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswEffect.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswBank.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswPage.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFsw2ndPatch.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswAlsoGoto.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswOrHold.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        ' ToolStripMenuItem8 is reset the same way as the named dropdowns around it.
        For Each mnuitem In ToolStripMenuItem8.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswAndHold.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next
        For Each mnuitem In mnuFswPageLed.DropDownItems
            If TypeOf mnuitem IsNot ToolStripSeparator Then
                mnuitem.Enabled = True
                mnuitem.Checked = False
            End If
        Next


    End Sub

    ''' <summary>
    ''' Looks up the switch named by FswText on the current page and disables the menu items
    ''' matching its stored action. For any other switch, both the primary and secondary menus are
    ''' limited. When the switch is EditFsw itself, only the second-patch and or-hold menus are
    ''' limited, so its own primary choice stays selectable but the secondary cannot repeat it.
    ''' </summary>
    Private Sub LimitFsw(ByVal FswText As String)
        ' Disable any other switch assignments that this switch would override
        ' It is not fool proof: operator safety is paramount, don't allow conflicts to save

        Dim act As Integer
        Dim act2 As Integer
        Dim patchbank2 As Integer
        Dim patchbank As Integer


        ' First, try to identify the fsw we are editing in the menu:
        Dim fsw As Integer = GetFswIndex(FswText)


        ' In the EditFsw actions, determine which patch, effect, etc.
        ' Disable the menu selections which the edited fsw's can override
        act = Data(dFswIndex1 + fsw) And &H3F
        ' Each setting byte splits into an action code in the low six bits (mask &H3F, 0 to 63)
        ' and a mode in the top two bits (mask &HC0, giving 0, 64, 128 or 192). For example, &H85
        ' gives action 5 with mode 128.
        patchbank = Data(dFswIndex1 + fsw) And &HC0
        act2 = Data(dFswIndex2 + fsw) And &H3F
        patchbank2 = Data(dFswIndex2 + fsw) And &HC0


        ' GetFswActionType classifies the code. Types without a case here, such as None and Midi,
        ' disable nothing.
        Select Case GetFswActionType(act)

            Case FswActionType.Patch
                ' Patch codes are one above the menu index: action 1 disables index 0 (Patch 0),
                ' and 11, 12 and 13 disable Backtrack, Up and Down. DisablePatch2 only covers 0 to
                ' 9, so Backtrack, Up and Down are never limited in the second-patch menu.
                If fsw <> EditFsw Then DisablePatch1(act - 1)
                DisablePatch2(act - 1)

                ' With MIDI enabled (bit 0 of the flags byte), another switch whose second byte
                ' has mode 128 carries a second patch. That patch is then blocked in both patch
                ' menus as well.
                If (Data(cMfcFlags) And 1) <> 0 And fsw <> EditFsw Then  '  If MIDI enabled
                    If patchbank2 = 128 Then
                        DisablePatch1(act2 - 1)
                        DisablePatch2(act2 - 1)
                    End If
                End If

            Case FswActionType.Effect
                If fsw <> EditFsw Then
                    ' Effect codes 16 to 24 map to Effect 1 to 9, and 26 maps to Tap at index 10.
                    ' A computed index of 9 has no item, and code 27 is not limited at all. Codes
                    ' 28 to 31 are relays 1 to 4.
                    If (act <= 26) Then
                        DisableEffect(act - 16)
                    ElseIf act >= 28 Then
                        DisableRelay(act - 28)
                    End If
                End If

            Case FswActionType.UpDown
                ' The index is direction plus twice the step number. patchbank >> 5 turns modes 0
                ' and 64 into 0 and 2, action 61 is Down and 62 is Up. For example, action 62 with
                ' mode 64 gives 1 + 2 = 3, which is Up 2. Modes 128 and 192 give 4 and 6, which
                ' match no item.
                If fsw <> EditFsw Then DisableUpDown(act - 61 + ((patchbank >> 5)))

            Case FswActionType.Control
                ' Control codes are bank commands (32 to 51) and page commands (53 to 60). The
                ' or-hold menu is limited even for EditFsw, so its secondary cannot duplicate its
                ' primary.
                If fsw <> EditFsw Then DisableControl1(act)
                DisableControl2(act)

        End Select

    End Sub

    ''' <summary>
    ''' Maps a 0-based patch index onto the primary patch menu: 0 to 9 are patches, and 10 to 12 are
    ''' Backtrack, Up and Down. Any other value is ignored.
    ''' </summary>
    Private Sub DisablePatch1(ByVal ind As Integer)

        Select Case ind
            Case 0
                mnuFswPatch0.Enabled = False
            Case 1
                mnuFswPatch1.Enabled = False
            Case 2
                mnuFswPatch2.Enabled = False
            Case 3
                mnuFswPatch3.Enabled = False
            Case 4
                mnuFswPatch4.Enabled = False
            Case 5
                mnuFswPatch5.Enabled = False
            Case 6
                mnuFswPatch6.Enabled = False
            Case 7
                mnuFswPatch7.Enabled = False
            Case 8
                mnuFswPatch8.Enabled = False
            Case 9
                mnuFswPatch9.Enabled = False
            Case 10
                mnuFswPatchBacktrack.Enabled = False
            Case 11
                mnuFswPatchUp.Enabled = False
            Case 12
                mnuFswPatchDown.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The second-patch menu only offers patches 0 to 9, so higher indexes do nothing.
    ''' </summary>
    Private Sub DisablePatch2(ByVal ind As Integer)
        ' 2nd patch dropdown in Fsw menu
        Select Case ind
            Case 0
                mnuFsw2ndPatch0.Enabled = False
            Case 1
                mnuFsw2ndPatch1.Enabled = False
            Case 2
                mnuFsw2ndPatch2.Enabled = False
            Case 3
                mnuFsw2ndPatch3.Enabled = False
            Case 4
                mnuFsw2ndPatch4.Enabled = False
            Case 5
                mnuFsw2ndPatch5.Enabled = False
            Case 6
                mnuFsw2ndPatch6.Enabled = False
            Case 7
                mnuFsw2ndPatch7.Enabled = False
            Case 8
                mnuFsw2ndPatch8.Enabled = False
            Case 9
                mnuFsw2ndPatch9.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' The index is the effect code minus 16, so 0 to 8 are Effect 1 to 9 and 10 is Tap. An index
    ''' of 9, or any other unlisted value, is ignored.
    ''' </summary>
    Private Sub DisableEffect(ByVal ind As Integer)

        Select Case ind
            Case 0
                mnuFswEffect1.Enabled = False
            Case 1
                mnuFswEffect2.Enabled = False
            Case 2
                mnuFswEffect3.Enabled = False
            Case 3
                mnuFswEffect4.Enabled = False
            Case 4
                mnuFswEffect5.Enabled = False
            Case 5
                mnuFswEffect6.Enabled = False
            Case 6
                mnuFswEffect7.Enabled = False
            Case 7
                mnuFswEffect8.Enabled = False
            Case 8
                mnuFswEffect9.Enabled = False
            Case 10
                mnuFswEffectTap.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Indexes 0 to 3 come from relay codes 28 to 31.
    ''' </summary>
    Private Sub DisableRelay(ByVal ind As Integer)

        Select Case ind
            Case 0
                mnuFswEffectRelay1.Enabled = False
            Case 1
                mnuFswEffectRelay2.Enabled = False
            Case 2
                mnuFswEffectRelay3.Enabled = False
            Case 3
                mnuFswEffectRelay4.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The index layout is step times two plus direction, with Down as 0 and Up as 1, matching the
    ''' calculation in LimitFsw.
    ''' </summary>
    Private Sub DisableUpDown(ByVal ind As Integer)

        Select Case ind
            Case 0
                mnuFswFxDown1.Enabled = False
            Case 1
                mnuFswFxUp1.Enabled = False
            Case 2
                mnuFswFxDown2.Enabled = False
            Case 3
                mnuFswFxUp2.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Disables primary bank or page entries by the raw control code, not by an offset. Code 50
    ''' (toggle) has an entry here but not in DisableControl2, and 52 has no entry in either.
    ''' </summary>
    Private Sub DisableControl1(ByVal ind As Integer)

        Select Case ind
            Case 32
                mnuFswBankA.Enabled = False
            Case 33
                mnuFswBankB.Enabled = False
            Case 34
                mnuFswBankC.Enabled = False
            Case 35
                mnuFswBankD.Enabled = False
            Case 36
                mnuFswBankE.Enabled = False
            Case 37
                mnuFswBankF.Enabled = False
            Case 38
                mnuFswBankG.Enabled = False
            Case 39
                mnuFswBankH.Enabled = False
            Case 40
                mnuFswBankI.Enabled = False
            Case 41
                mnuFswBankJ.Enabled = False
            Case 42
                mnuFswBankK.Enabled = False
            Case 43
                mnuFswBankL.Enabled = False
            Case 44
                mnuFswBankM.Enabled = False
            Case 45
                mnuFswBankN.Enabled = False
            Case 46
                mnuFswBankO.Enabled = False
            Case 47
                mnuFswBankP.Enabled = False
            Case 48
                mnuFswBankUp.Enabled = False
            Case 49
                mnuFswBankDown.Enabled = False
            Case 50
                mnuFswBankToggle.Enabled = False
            Case 51
                mnuFswBankNow.Enabled = False

            Case 56
                mnuFswPage1.Enabled = False
            Case 57
                mnuFswPage2.Enabled = False
            Case 58
                mnuFswPage3.Enabled = False
            Case 59
                mnuFswPage4.Enabled = False
            Case 60
                mnuFswPagePrev.Enabled = False
            Case 53
                mnuFswPageSelect.Enabled = False
            Case 54
                mnuFswPageUp.Enabled = False
            Case 55
                mnuFswPageDown.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Or-hold counterpart of DisableControl1, with the same codes except 50.
    ''' </summary>
    Private Sub DisableControl2(ByVal ind As Integer)

        Select Case ind
            Case 32
                mnuFswOrHoldBankA.Enabled = False
            Case 33
                mnuFswOrHoldBankB.Enabled = False
            Case 34
                mnuFswOrHoldBankC.Enabled = False
            Case 35
                mnuFswOrHoldBankD.Enabled = False
            Case 36
                mnuFswOrHoldBankE.Enabled = False
            Case 37
                mnuFswOrHoldBankF.Enabled = False
            Case 38
                mnuFswOrHoldBankG.Enabled = False
            Case 39
                mnuFswOrHoldBankH.Enabled = False
            Case 40
                mnuFswOrHoldBankI.Enabled = False
            Case 41
                mnuFswOrHoldBankJ.Enabled = False
            Case 42
                mnuFswOrHoldBankK.Enabled = False
            Case 43
                mnuFswOrHoldBankL.Enabled = False
            Case 44
                mnuFswOrHoldBankM.Enabled = False
            Case 45
                mnuFswOrHoldBankN.Enabled = False
            Case 46
                mnuFswOrHoldBankO.Enabled = False
            Case 47
                mnuFswOrHoldBankP.Enabled = False
            Case 48
                mnuFswOrHoldBankUp.Enabled = False
            Case 49
                mnuFswOrHoldBankDown.Enabled = False
            Case 51
                mnuFswOrHoldBankNow.Enabled = False

            Case 56
                mnuFswOrHoldPage1.Enabled = False
            Case 57
                mnuFswOrHoldPage2.Enabled = False
            Case 58
                mnuFswOrHoldPage3.Enabled = False
            Case 59
                mnuFswOrHoldPage4.Enabled = False
            Case 60
                mnuFswOrHoldPagePrev.Enabled = False
            Case 53
                mnuFswOrHoldPageSelect.Enabled = False
            Case 54
                mnuFswOrHoldPageUp.Enabled = False
            Case 55
                mnuFswOrHoldPageDown.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' GetFswIndex and the page-LED lookup both read tabFswPage.SelectedIndex, so changing tabs
    ''' changes which switch each button stands for. DisplayFsw is called on every change.
    ''' </summary>
    Private Sub tabFswPage_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabFswPage.SelectedIndexChanged
        DisplayFsw()
    End Sub

    ''' <summary>
    ''' lab2 and the button image are reset first, so a previous assignment does not linger. The
    ''' legend labels are only changed one way here: labFswAlso, labOrHold and labAndHold are only
    ''' made visible, and labPageWarning is only hidden. Nothing in this method reverses those
    ''' changes.
    ''' </summary>
    Private Sub ShowAssignment(ByVal but As Button, ByVal lab1 As Label, ByVal lab2 As Label)
        ' displays primary in lab1, secondary in lab2
        ' change button image if switch is also a page indicator LED

        Dim patchbank As Integer
        Dim patchbank2 As Integer
        Dim act As Integer
        Dim act2 As Integer
        Dim chkMIDI As Boolean
        Dim fsw As Integer

        ' Bit 0 of the flags byte gates every display taken from the second byte. With it clear,
        ' UpDown and Midi switches keep whatever lab1 text they already had.
        chkMIDI = (Data(cMfcFlags) And 1) <> 0
        ' First, try to identify the fsw we are editing in the menu:
        fsw = GetFswIndex(but.Text)

        act = Data(dFswIndex1 + fsw) And &H3F
        patchbank = Data(dFswIndex1 + fsw) And &HC0
        act2 = Data(dFswIndex2 + fsw) And &H3F
        patchbank2 = Data(dFswIndex2 + fsw) And &HC0

        lab2.Visible = False
        but.Image = Nothing
        Select Case GetFswActionType(act)

            Case FswActionType.None
                lab1.Text = "none"
                lab1.BackColor = clrNone

            Case FswActionType.Patch

                ' Codes are one above the patch number, so action 4 shows "Patch 3". A code not
                ' covered by these cases leaves lab1.Text unchanged.
                Select Case act
                    Case Is <= 10
                        lab1.Text = "Patch " & (act - 1).ToString
                    Case 11
                        lab1.Text = "Backtrack"
                    Case 12
                        lab1.Text = "Patch Up"
                    Case 13
                        lab1.Text = "Patch Down"
                End Select
                lab1.BackColor = clrPatchOn

                ' also, or hold, also page
                If chkMIDI Then
                    ' Second-byte mode 64 turns the patch into bank plus patch, with the low
                    ' nibble of act2 choosing the bank letter placed before the patch number. If
                    ' the first byte's mode is 192, the bank change is also shown as an "also"
                    ' line.
                    If patchbank2 = 64 Then
                        lab1.Text = "Patch " & BankLetter((act2) And 15) & (act - 1).ToString
                        If (patchbank And 192) = 192 Then
                            lab2.Text = "also" & " Bank " & (BankLetter((act2) And 15))
                            lab2.Visible = True
                            labFswAlso.Visible = True
                        Else
                            lab2.Visible = False
                        End If
                    ElseIf patchbank2 = 128 Then
                        ' Second-byte mode 128 means a second patch, shown one below its code just
                        ' like the first patch.
                        lab2.Text = "Patch " & (act2 - 1).ToString
                        lab2.Visible = True
                    ElseIf (patchbank = 192) Then       ' selected also
                        lab2.Text = "also " & ControlDesc(act2)
                        lab2.Visible = True
                        labFswAlso.Visible = True
                    ElseIf (patchbank = 64) Then       ' selected or hold
                        lab2.Text = "or " & ControlDesc(act2)
                        lab2.Visible = True
                        labOrHold.Visible = True
                    ElseIf (patchbank = 128) Then       ' selected and hold
                        lab2.Text = "and " & ControlDesc(act2)
                        lab2.Visible = True
                        labAndHold.Visible = True
                    Else
                        lab2.Visible = False
                    End If
                    ' The colour follows the secondary's own type. Patches and bank codes below 53
                    ' get the bank colour, and page codes 53 to 60 get the page colour. Any other
                    ' control code keeps the current colour.
                    Select Case GetFswActionType(act2)
                        Case FswActionType.Patch
                            lab2.BackColor = clrBankOn
                        Case FswActionType.Control
                            If act2 >= 53 And act2 <= 60 Then
                                lab2.BackColor = clrPage
                            ElseIf act2 < 53 Then
                                lab2.BackColor = clrBankOn
                            End If
                    End Select
                End If

            Case FswActionType.Effect
                ' Tap (code 26) takes its group from the low three bits of byte 76. A group of 0
                ' shows no group line.
                If act = 26 Then
                    lab1.Text = "Tap"
                    If (Data(76) And 7) <> 0 Then
                        lab2.Text = "(TapFX Group " & (Data(76) And 7).ToString & ")"
                        lab2.BackColor = clrNone
                        lab2.Visible = True
                    End If
                ElseIf act < 26 Then
                    ' Effects use act And 15, so code 16 is Effect 1. Each effect's group is in
                    ' the low three bits of a seven-byte record starting at byte 13. For example,
                    ' Effect 3 (code 18) reads byte 13 + 2*7 = 27.
                    lab1.Text = "Effect " & ((act And 15) + 1).ToString
                    If (Data(13 + (act And 15) * 7) And 7) <> 0 Then
                        lab2.Text = "(Group " & ((Data(13 + (act And 15) * 7)) And 7).ToString & ")"
                        lab2.BackColor = clrNone
                        lab2.Visible = True
                    End If
                ElseIf act = 27 Then
                    ' Code 27 passes the whole second byte to RelayString instead of splitting it
                    ' into action and mode.
                    lab1.Text = "Relays " & (RelayString((Data(dFswIndex2 + fsw))))
                ElseIf act >= 28 Then
                    ' Codes 28 to 31 give Relay 1 to 4 through their low two bits.
                    lab1.Text = "Relay " & ((act And 3) + 1).ToString
                End If
                lab1.BackColor = clrEffectOn

            Case FswActionType.Control
                lab1.Text = ControlDesc(act)
                ' Codes below 53 are bank commands and get the bank colour. Higher codes are page
                ' commands; they get the page colour and hide the page warning.
                If act < 53 Then
                    lab1.BackColor = clrBankOn
                Else
                    lab1.BackColor = clrPage
                    labPageWarning.Visible = False
                End If

                If chkMIDI Then
                    If (patchbank = 192) Then       ' selected also
                        lab2.Text = "also " & ControlDesc(act2)
                        lab2.Visible = True
                        labFswAlso.Visible = True
                    ElseIf (patchbank = 64) Then       ' selected or hold
                        lab2.Text = "or " & ControlDesc(act2)
                        lab2.Visible = True
                        labOrHold.Visible = True
                    ElseIf (patchbank = 128) Then       ' selected and hold
                        lab2.Text = "and " & ControlDesc(act2)
                        lab2.Visible = True
                        labAndHold.Visible = True
                    Else
                        lab2.Visible = False
                    End If
                    ' A secondary page code also clears the warning, except 60 (previous page),
                    ' which only sets the colour.
                    If act2 >= 53 And act2 <= 60 Then
                        lab2.BackColor = clrPage
                        If act2 <= 59 Then labPageWarning.Visible = False
                    ElseIf act2 < 53 Then
                        lab2.BackColor = clrBankOn
                    End If
                End If

            Case FswActionType.UpDown
                If chkMIDI Then
                    ' The top mode bits give the step number: 0, 64, 128 and 192 become Step1 to
                    ' Step4. Action 61 is Down and anything else is Up, so mode 64 with action 62
                    ' reads "Step2 Up ".
                    lab1.Text = "Step" & ((patchbank >> 6) + 1).ToString
                    If act = 61 Then
                        lab1.Text &= " Down"
                    Else : lab1.Text &= " Up "
                    End If
                End If
                lab1.BackColor = clrEffectOn

            Case FswActionType.Midi
                If chkMIDI Then
                    ' The whole second byte is shown as the book number. If bit 7 of the
                    ' per-switch byte at 567 + fsw is clear, mode 128 shows toggle and 64 shows
                    ' momentary. If it is set, the mode's top bits 0 to 2 pick the red, green or
                    ' yellow group. Any other combination adds no second line.
                    lab1.Text = "MIDI Book " & act2.ToString
                    lab1.BackColor = clrEffectOn
                    If (Data(567 + fsw) And 128) = 0 Then
                        If patchbank = 128 Then
                            lab2.Text = "(toggle)"
                            lab2.BackColor = clrNone
                            lab2.Visible = True
                        ElseIf patchbank = 64 Then
                            lab2.Text = "(momentary)"
                            lab2.BackColor = clrNone
                            lab2.Visible = True
                        End If
                    Else
                        Select Case patchbank >> 6
                            Case 0
                                lab2.Text = "(Red group)"
                                lab2.BackColor = clrNone
                                lab2.Visible = True
                            Case 1
                                lab2.Text = "(Green group)"
                                lab2.BackColor = clrNone
                                lab2.Visible = True
                            Case 2
                                lab2.Text = "(Yellow group)"
                                lab2.BackColor = clrNone
                                lab2.Visible = True
                        End Select
                    End If
                End If

        End Select


        ' add LED to button, page tab, indicator of the displayed page.
        If (Data(dPageLeds + tabFswPage.SelectedIndex) And 7) <> 0 Then
            ' Each page has an LED byte at dPageLeds plus the tab index. Its low three bits are a
            ' 1-based image number, where 0 means no LED, and its high nibble is the switch
            ' position on the page, with 15 meaning the pedal. For example, &H32 puts image index
            ' 1 on the switch whose fsw Mod FSW_PER_PAGE is 3.
            If but.Text = "Pedal" And (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = 15 Then
                but.Image = imgLED.Images(((Data(dPageLeds + tabFswPage.SelectedIndex) And 7) - 1))
            ElseIf (Data(dPageLeds + tabFswPage.SelectedIndex) >> 4) = (fsw Mod FSW_PER_PAGE) Then
                but.Image = imgLED.Images(((Data(dPageLeds + tabFswPage.SelectedIndex) And 7) - 1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Converts a button caption into an absolute switch index. Numbered captions are 1-based, so
    ''' "3" becomes 2. "Pedal" becomes 10 or 5 for the two model strings tested, or stays 0 for any
    ''' other model. The page offset is then added, so "3" on tab 1 gives 2 + FSW_PER_PAGE.
    ''' </summary>
    Private Function GetFswIndex(ByVal ButtonText As String) As Integer
        Dim fsw As Integer

        If ButtonText = "Pedal" Then
            If strModel = "TB-11P" Then
                fsw = 10
            ElseIf (strModel = "TB-6P") Then
                fsw = 5
            End If
        Else : fsw = CInt(ButtonText) - 1
        End If
        ' now adjust fsw for page
        fsw += (tabFswPage.SelectedIndex * FSW_PER_PAGE)
        Return fsw
    End Function


End Class
