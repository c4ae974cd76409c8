' Sets up the main editor window at startup and switches it between basic and advanced modes. The
' constructor registers the form as an application-wide message filter, so any click or key press
' resets the status label; the filter is removed when the form closes. Load trims the tabs to the
' basic set and fills lists. It then opens an .eep file named on the command line or falls back to
' a new file, closing the window if no model results. SetMode moves each footswitch's advanced
' entries between the Data array and side arrays, so in basic mode Data holds none of those
' encodings.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Imaging

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    ''' <summary>
    ''' Stays False through loading and is turned on at the end of Load, after a file has been
    ''' opened or created.
    ''' </summary>
    Dim bSetData As Boolean = False
    ''' <summary>
    ''' Load fills this with the full path of the command-line file before calling OpenFileNow.
    ''' </summary>
    Dim strFileNow As String = ""
    ''' <summary>
    ''' Set after the lists are loaded and the dirty state is cleared, but before any file is
    ''' opened.
    ''' </summary>
    Dim bLoadFinished As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Application.AddMessageFilter(Me) 'Keyboard presses on main screen will clear error messages
    End Sub
    ''' <summary>
    ''' Undoes the AddMessageFilter in New, so the closed form stops seeing application messages.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        Application.RemoveMessageFilter(Me)
    End Sub

    ''' <summary>
    ''' The filter sees messages for every window in the application before they are dispatched;
    ''' returning False lets each one go on to its control, so the filter only watches.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg = WM_LBUTTONDOWN Or m.Msg = WM_RBUTTONDOWN Or m.Msg = WM_KEYDOWN Then 'clear error flag text if mouse or keyboard is pressed on main form
            labFileMsg.Text = "Editor for BrinoNo TB MFC models with GM Arts firmware version 4.0"
            labFileMsg.ForeColor = Color.Silver
        End If
        Return False
    End Function
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bFileName As Boolean = False
        Me.Icon = System.Drawing.Icon.ExtractAssociatedIcon(System.Windows.Forms.Application.ExecutablePath)
        If TypeOf tbrMain.Renderer Is ToolStripProfessionalRenderer Then
            CType(tbrMain.Renderer, ToolStripProfessionalRenderer).RoundedEdges = False 'hopefully will make for cleaner edges
        End If
        ' Puts the label in the top-right corner, as tall as the menu and toolbar together.
        labModelPic.Top = 0
        labModelPic.Left = Me.ClientSize.Width - labModelPic.Width
        labModelPic.Height = MenuStrip1.Height + tbrMain.Height
        cmbMode.Width = 140
        ' The combo starts with no selection, so setting index 0 raises SelectedIndexChanged and
        ' SetMode(False) runs here, before any file is loaded.
        cmbMode.SelectedIndex = 0 'Basic mode
        labInfoCC.Top = chkMidiMSB.Top
        labMidiCcNum.Top = chkMidiLSB.Top
        labTapInfo.Top = labTapCount.Top
        ' SetMode(True) puts these four pages back at positions 5 to 8, and only when TabCount is
        ' 5, so the basic layout must have exactly five pages.
        tabMain.TabPages.Remove(tabUpDown)
        tabMain.TabPages.Remove(tabPC)
        tabMain.TabPages.Remove(tabOverrides)
        tabMain.TabPages.Remove(tabLibrary)
        bSetData = False
        LoadLists()
        SetDirtyState(False)
        bLoadFinished = True
        ' Command() is the whole command line, so only a single path ending in .eep, in any case,
        ' is tried, without the quotes that the shell may put around it. Any failure while opening
        ' falls through to a new file.
        Dim strCommand As String = Command().Trim(""""c)
        ' Strings.Right returns the whole string when it is shorter than four characters, so an
        ' empty command line fails this test.
        If Strings.Right(strCommand, 4).ToLower = ".eep" Then 'Try to open file named in the command line
            If File.Exists(strCommand) Then 'Try to open file named in the command line
                Try
                    ' An exception from GetFullPath or OpenFileNow is swallowed, which leaves
                    ' bFileName False and falls through to a new file.
                    strFileNow = System.IO.Path.GetFullPath(strCommand)
                    OpenFileNow()
                    bFileName = True
                Catch ex As Exception
                    'do nothing
                End Try
            End If
        End If
        If Not bFileName Then
            MenuFileNew(False)
            ' An empty model after MenuFileNew means no new file was made, so the window closes
            ' from inside Load.
            If strModel = "" Then
                Me.Close()
                Exit Sub
            Else
                bFileName = True
            End If
        End If
        If bFileName Then
            bSetData = True 'load finished, user's turn to initiate actions
            ' These moves run only once a file is in place.
            ChangeCheckboxParent(chkSavePatchFx, grpProgAndFx, pnlPatch)
            ChangeCheckboxParent(chkEffectCCbRelays, grpEffectRelays, tabEffects)
            ChangeCheckboxParent(chkPedCcNumX, grpPedalX, tabPedals)
            ChangeCheckboxParent(chkPedCcNumY, grpPedalY, tabPedals)
            ChangeCheckboxParent(chkPcRelays, grpPcRelays, pnlPC)
            ShowMRUs()

        End If
    End Sub
    ''' <summary>
    ''' Moves a checkbox out of a group into another container, keeping it in the same place on
    ''' screen. For example, a box at Left 10 inside a group at Left 200 ends up at Left 210 in the
    ''' new parent. Its Top is set to the group's Top, so it sits on the group's caption line, and
    ''' BringToFront keeps it above the group it overlaps.
    ''' </summary>
    Public Sub ChangeCheckboxParent(chk As CheckBox, fromCtl As Control, toCtl As Control)
        Dim I As Integer = chk.Left
        fromCtl.Controls.Remove(chk)
        toCtl.Controls.Add(chk)
        chk.Left = fromCtl.Left + I 'keep the original left, plus the group's offset from the main form
        chk.Top = fromCtl.Top
        chk.BringToFront()

    End Sub
    Private Sub BasicOperationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BasicOperationToolStripMenuItem.Click
        BasicOperationToolStripMenuItem.Checked = True
        AdvancedOptionsToolStripMenuItem.Checked = False
        ' The combo handler then runs SetMode, but only if the index actually changes.
        cmbMode.SelectedIndex = 0
    End Sub

    Private Sub AdvancedOptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdvancedOptionsToolStripMenuItem.Click
        BasicOperationToolStripMenuItem.Checked = False
        AdvancedOptionsToolStripMenuItem.Checked = True
        cmbMode.SelectedIndex = 1
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMode.SelectedIndexChanged
        BasicOperationToolStripMenuItem.Checked = cmbMode.SelectedIndex = 0
        AdvancedOptionsToolStripMenuItem.Checked = cmbMode.SelectedIndex = 1
        ' True means advanced mode; the menu checks above follow the combo whichever control
        ' started the change.
        SetMode(sender.SelectedIndex = 1)
        tabMain.Focus()
    End Sub
    Private Sub SetMode(ByVal state As Boolean)
        Dim I As Integer
        ' The mode is recorded in bit 1 of cMfcFlags before any footswitch data is moved.
        SetDataBit(1, state, cMfcFlags)
        If state Then 'Show advanced tabs
            If tabMain.TabCount = 5 Then
                tabMain.TabPages.Insert(5, tabUpDown)
                tabMain.TabPages.Insert(6, tabPC)
                tabMain.TabPages.Insert(7, tabOverrides)
                tabMain.TabPages.Insert(8, tabLibrary)
            End If
            ' For each of 36 footswitches, a primary byte at Data(458 + I) that is zero is
            ' refilled from what basic mode saved, with its second byte at 494 + I. The loops run
            ' in order, so a slot refilled by one loop is skipped by the ones after it.
            For I = 0 To 35
                ' Bank-patch entries are recognised by bit &H40 of the saved second byte, the same
                ' bit that was tested when they were saved.
                If (Data(I + 458) = 0) And ((BankPatchFsw(I, 1) And 64) = 64) Then
                    Data(I + 458) = BankPatchFsw(I, 0)
                    Data(I + 494) = BankPatchFsw(I, 1)
                End If
            Next
            For I = 0 To 35
                If (Data(I + 458) = 0) And ((SendMidiFsw(I, 0) And 63) = 63) Then
                    Data(I + 458) = SendMidiFsw(I, 0)
                    Data(I + 494) = SendMidiFsw(I, 1)
                End If
            Next
            For I = 0 To 35
                If (Data(I + 458) = 0) And ((SetRelayFsw(I, 0) And 63) = 27) Then
                    Data(I + 458) = SetRelayFsw(I, 0)
                    Data(I + 494) = SetRelayFsw(I, 1)
                End If
            Next
            For I = 0 To 35 'For up/down feature on P5 F1
                If (Data(I + 458) = 0) And ((((UpDownFsw(I) And 63) = 61) Or ((UpDownFsw(I) And 63) = 62))) Then
                    Data(I + 458) = UpDownFsw(I)
                End If
            Next
        Else 'hide advanced tabs
            If tabMain.TabCount = 9 Then
                tabMain.TabPages.Remove(tabUpDown)
                tabMain.TabPages.Remove(tabPC)
                tabMain.TabPages.Remove(tabOverrides)
                tabMain.TabPages.Remove(tabLibrary)
            End If
            ' If both the patch-name and scene-name boxes are checked, the scene one is cleared.
            If (chkAxeFxPatchName.Checked) And (chkAxeFxSceneName.Checked) Then chkAxeFxSceneName.Checked = False
            ' Advanced encodings are moved out of Data into the side arrays, and both Data bytes
            ' are zeroed. For example, if Data(461) has low six bits 63, it goes to SendMidiFsw(3,
            ' ...). A switch without that encoding has its side slot cleared, in the same column
            ' the restore loop tests, so stale values are not restored later.
            For I = 0 To 35
                If GetFswActionType(Data(I + 458) And &H3F) = FswActionType.Patch And ((Data(I + 494) And &H40) = &H40) Then
                    BankPatchFsw(I, 0) = Data(I + 458)
                    BankPatchFsw(I, 1) = Data(I + 494)
                    Data(I + 458) = 0
                    Data(I + 494) = 0
                Else
                    BankPatchFsw(I, 1) = 0
                End If

            Next I
            For I = 0 To 35
                If (Data(I + 458) And &H3F) = 63 Then
                    SendMidiFsw(I, 0) = Data(I + 458)
                    SendMidiFsw(I, 1) = Data(I + 494)
                    Data(I + 458) = 0
                    Data(I + 494) = 0
                Else
                    SendMidiFsw(I, 0) = 0
                End If
            Next I
            For I = 0 To 35 'for extended setrelay format
                If (Data(I + 458) And &H3F) = 27 Then
                    SetRelayFsw(I, 0) = Data(I + 458)
                    SetRelayFsw(I, 1) = Data(I + 494)
                    Data(I + 458) = 0
                    Data(I + 494) = 0
                Else
                    SetRelayFsw(I, 0) = 0
                End If
            Next I
            For I = 0 To 35 'for up/down feature on P5 F1
                If ((Data(I + 458) And &H3F) = 61) Or ((Data(I + 458) And &H3F) = 62) Then
                    UpDownFsw(I) = Data(I + 458)
                    Data(I + 458) = 0
                    Data(I + 494) = 0
                Else
                    UpDownFsw(I) = 0
                End If
            Next I
        End If
        If state Then
            ' A scroll bar's highest reachable Value is Maximum - LargeChange + 1. With
            ' LargeChange 5 and an onboard pedal, Maximum is 32, so Value can reach 28.
            scrPedal.Maximum = IIf(HAS_ONBOARD_PEDAL, 5, 4)
            scrEffect.Maximum = IIf(HAS_ONBOARD_PEDAL, 28, 27) + scrEffect.LargeChange - 1
        Else
            ' Values beyond the basic range are reset to 0 before the maximum is lowered.
            If scrPedal.Value > 1 Then scrPedal.Value = 0
            scrPedal.Maximum = IIf(HAS_ONBOARD_PEDAL, 2, 1)
            If scrEffect.Value > 12 Then scrEffect.Value = 0
            scrEffect.Maximum = IIf(HAS_ONBOARD_PEDAL, 13, 12) + scrEffect.LargeChange - 1
            scrMIDI.Value = 0
            scrPatchChange.Value = 0
        End If

        ShowPedalNum(scrPedal.Value)

        scrMIDI.Visible = state
        labMIDI.Visible = state
        labOvrInfo.Visible = state
        chkAllowPcReset.Visible = state

        ' Forces the PC choice before the other MIDI options are hidden, so a hidden option cannot
        ' stay selected.
        If Not state Then optMidiPC.Checked = True
        optMidiPC.Visible = state
        optMidiLib.Visible = state
        optMidiCC.Visible = state
        labMidiPcType.Visible = state
        chkEffectLibraryA.Visible = state
        ' The library spinners show only in advanced mode, and only when their checkbox is ticked.
        spnEffectLibOffA.Visible = state And chkEffectLibraryA.Checked
        spnEffectLibOnA.Visible = state And chkEffectLibraryA.Checked
        chkEffectLibraryB.Visible = state
        spnEffectLibOffB.Visible = state And chkEffectLibraryB.Checked
        spnEffectLibOnB.Visible = state And chkEffectLibraryB.Checked

        mnuFswPatchBank.Visible = state
        mnuFswEffectRelays.Visible = state
        mnuFswEffectSep1.Visible = state
        mnuFswFxUp1.Visible = state
        mnuFswFxDown1.Visible = state
        mnuFswEffectSep2.Visible = state
        mnuFswFxUp2.Visible = state
        mnuFswFxDown2.Visible = state
        mnuFswEffectSep3.Visible = state
        mnuFswSendMIDI.Visible = state
        mnuFsw2ndPatch.Visible = state
        mnuFswAlsoGoto.Visible = state
        mnuFswOrHold.Visible = state
        mnuFswAndHold.Visible = state
        mnuFswMainSep0.Visible = state
        ' Runs after the menu visibility is set.
        DisplayFsw()

        If state Then
            ' In advanced mode the pedal group stretches to the right edge of the Y pedal group;
            ' in basic mode it is only as wide as the X group.
            grpPedals.Width = grpPedalY.Left + grpPedalY.Width - grpPedals.Left
        Else
            grpPedals.Width = grpPedalX.Width
            ' Basic mode also clears the ADC pedal option and all three pedal-set flags.
            chkPedalADC.Checked = False
            bPedalSet(0) = False
            bPedalSet(1) = False
            bPedalSet(2) = False
        End If
        pnlADC.Visible = state
        optBS2UpDown1.Visible = state
        optBS2UpDown2.Visible = state
        labPedalOverrideWarning.Visible = state
        If Not state Then
            ' The up/down options are about to be hidden, so a selection on either falls back to
            ' bank.
            If optBS2UpDown1.Checked Or optBS2UpDown2.Checked Then optBS2Bank.Checked = True
            'remove "virtual" CC messages set by relays in basic mode
            For I = 0 To 2
                ' p steps by 5, giving entries at 115, 120 and 125 (and 1027, 1032 and 1037 for
                ' the pedals below). A byte of &H93 or &H94 is written back as &H90 through
                ' SetData.
                Dim p As Integer = 115 + I * 5
                If (Data(p) >= &H93) And (Data(p) <= &H94) Then SetData(p, &H90)
            Next
            For I = 0 To 2 'Three expression pedals
                Dim p As Integer = 1027 + I * 5
                If (Data(p) >= &H93) And (Data(p) <= &H94) Then SetData(p, &H90)
            Next
        End If
    End Sub

End Class
