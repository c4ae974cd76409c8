' Handles the pedal setup tab and the file menu of the main form. Each pedal control writes into
' the shared settings image through SetData, SetDataBit or SetDataMask. The address comes from the
' pedal scrollbar, read again on every change, and is mapped differently depending on
' HAS_ONBOARD_PEDAL. File menu items, toolbar buttons and keyboard shortcuts all lead to
' MenuFileNew or MenuFileOpen. Both of these go further only when SaveIfDirty returns True.
Imports System
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    ''' <summary>
    ''' Builds the help text in pieces, because two parts of it depend on the current UI state:
    ''' whether block fetching is enabled and which mode is selected.
    ''' </summary>
    Private Sub ShowAFX3BlockInfo() Handles labAFX3Block.Click
        Dim strTemp As String = ""
        ' The hint about the MIDI tab is added only while block fetching is off.
        If chkAxeFxBlocks.Checked = False Then
            strTemp &= "To use Axe-FX III Blocks, check 'Get Axe-FX Blocks' on the MIDI tab." & vbLf & vbLf
        End If
        strTemp &= "Setting a block type allows effect states to show correctly on the MFC as OFF or ON when selecting a new patch."
        strTemp &= "  It can also show correct effect states when changing scenes by using a library book to select a scene, then request Axe-FX block states."
        strTemp &= "  Not all listed block types are available or relevant, just select the block type controlled by this effect." & vbLf & vbLf
        strTemp &= "You do NOT need to use this method if you are also using 'Always send initial effect state with patch change'."
        strTemp &= "  It is only necessary to use one method to synchronise MFC and Axe-FX block states." & vbLf & vbLf
        ' Mode index 0 gets the text that points the user to Advanced Options. Every other mode
        ' gets the text that also lists library books as blocked.
        If (cmbMode.SelectedIndex = 0) Then
            strTemp &= "Setting an Axe-FX III Block type prevents this effect using a 2nd CC message (or setting relay states)."
            strTemp &= "  If you need to send 2 (or more) messages with this effect, switch to Advanced Options, then use the 1st message to send a library book with the messages and commands you require."
        Else
            strTemp &= "Setting an Axe-FX III Block type prevents this effect using a 2nd CC message (or library book, or setting relay states)."
            strTemp &= "  If you need to send 2 (or more) messages with this effect, use the 1st message to send a library book with the messages and commands you require."
        End If
        MessageBox.Show(strTemp, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#Region "Pedals"
    ''' <summary>
    ''' Relabels the controls for the new scrollbar position first, then redisplays the pedal values
    ''' for that slot.
    ''' </summary>
    Private Sub scrPedal_ValueChanged(sender As Object, e As EventArgs) Handles scrPedal.ValueChanged
        ShowPedalNum(sender.value)
        DisplayPedals()
    End Sub

    ''' <summary>
    ''' Maps the scrollbar index to a label. With an onboard pedal, 0 is the onboard pedal, 1–2 are
    ''' pedals #1–#2, and 3 and up are overrides counted from 1 (3 gives "Pedal Override 1").
    ''' Without one, 0–1 are pedals #1–#2 (ind+1), and 2 and up are overrides (2 gives override 1).
    ''' Mode index 1 adds " Default" to the pedal labels.
    ''' </summary>
    Private Sub ShowPedalNum(ind As Integer)
        If HAS_ONBOARD_PEDAL Then
            If ind = 0 Then
                labPedal.Text = "Onboard Pedal" & IIf(cmbMode.SelectedIndex = 1, " Default", "")
                grpPedals.Text = " Onboard Pedal Setup "
                grpPedals.Visible = True
                labConnectedPedal.Visible = False
                optPedalController.Visible = False
                optPedalBS2.Visible = False
                ' The onboard pedal hides the device choice and forces the controller option, so
                ' its setup group is always visible.
                optPedalController.Checked = True
            Else
                If ind <= 2 Then
                    labPedal.Text = "Pedal #" & ind.ToString & IIf(cmbMode.SelectedIndex = 1, " Default", "")
                    grpPedals.Text = " Pedal #" & ind.ToString & " Setup "
                    labConnectedPedal.Text = "Connected Pedal #" & ind.ToString & " Device is:"
                    ' For external pedals, the setup group shows only while the connected device
                    ' is set to controller.
                    grpPedals.Visible = optPedalController.Checked
                    labConnectedPedal.Visible = True
                    optPedalController.Visible = True
                    optPedalBS2.Visible = True
                Else
                    labPedal.Text = "Pedal Override " & (ind - 2).ToString
                    ' Override slots hide the setup group and leave its caption unchanged.
                    grpPedals.Visible = False
                    labConnectedPedal.Visible = True
                    optPedalController.Visible = True
                    optPedalBS2.Visible = True
                End If
            End If
        Else
            If ind <= 1 Then
                labPedal.Text = "Pedal #" & (ind + 1).ToString & IIf(cmbMode.SelectedIndex = 1, " Default", "")
                grpPedals.Text = " Pedal #" & (ind + 1).ToString & " Setup "
                labConnectedPedal.Text = "Connected Pedal #" & (ind + 1).ToString & " Device is:"
                grpPedals.Visible = optPedalController.Checked
                labConnectedPedal.Visible = True
                optPedalController.Visible = True
                optPedalBS2.Visible = True
            Else
                labPedal.Text = "Pedal Override " & (ind - 1).ToString
                grpPedals.Visible = False
                labConnectedPedal.Visible = True
                optPedalController.Visible = True
                optPedalBS2.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each pedal has a 5-byte record: +0 X CC, +1 X reset, +2 Y CC, +3 Y reset, +4 option flags.
    ''' The first slots start at 115. Overrides start at 1027. For example, with an onboard pedal,
    ''' index 2 gives 115+10=125, index 3 gives 1027 and index 4 gives 1032. Without one, index 2
    ''' already gives 1027.
    ''' </summary>
    Private Function GetPedBaseAddress() As Integer
        Dim ind = scrPedal.Value
        If HAS_ONBOARD_PEDAL Then
            Return IIf(ind <= 2, 115 + (ind * 5), 1027 + ((ind - 3) * 5))
        Else
            Return IIf(ind <= 1, 115 + (ind * 5), 1027 + ((ind - 2) * 5))
        End If
    End Function

    Private Sub chkPedalCcNumX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedCcNumX.CheckedChanged
        grpPedalX.Visible = sender.checked
        ' When unchecked, the X CC byte is stored as 255 and the spinner value is kept only on
        ' screen.
        SetData(GetPedBaseAddress(), IIf(sender.Checked, spnPedCcNumX.Value, 255))
    End Sub

    ''' <summary>
    ''' Last accepted X CC number, passed to NoCC32 as the previous value.
    ''' </summary>
    Private LastPedCcNumX As Integer
    Private Sub spnPedalCcNumX_ValueChanged(sender As Object, e As EventArgs) Handles spnPedCcNumX.ValueChanged
        ' The value goes through NoCC32 together with the previous accepted value. The result is
        ' written back to the spinner before it is remembered and stored.
        sender.Value = NoCC32(sender.Value, LastPedCcNumX)
        LastPedCcNumX = sender.Value
        SetData(GetPedBaseAddress(), sender.Value)
    End Sub

    Private Sub spnPedalResetX_ValueChanged(sender As Object, e As EventArgs) Handles spnPedResetX.ValueChanged
        ' The X reset value lives one byte after the X CC number.
        SetData(GetPedBaseAddress() + 1, sender.Value)
    End Sub

    Private Sub chkPedalOptionsX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetAfterPcX.CheckedChanged, chkPedLastCcAfterPcX.CheckedChanged, chkPedCcDisableX.CheckedChanged, chkPedResetX2Y.CheckedChanged
    End Sub

    ''' <summary>
    ''' Reset-after-PC and last-CC-after-PC exclude each other. Unchecking the other box raises its
    ''' own handler, which clears its flag bit.
    ''' </summary>
    Private Sub chkPedalResetAfterPcX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetAfterPcX.CheckedChanged
        If sender.Checked Then
            chkPedLastCcAfterPcX.Checked = False
        End If
        ' X options use the low nibble of the flags byte at base+4: 1 reset after PC, 2 last CC
        ' after PC, 4 CC disable, 8 reset switch.
        SetDataBit(1, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalLastCcAfterPcX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedLastCcAfterPcX.CheckedChanged
        If sender.Checked Then
            chkPedResetAfterPcX.Checked = False
        End If
        SetDataBit(2, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalCcDisableX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedCcDisableX.CheckedChanged
        SetDataBit(4, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalResetSwitchX_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetX2Y.CheckedChanged
        SetDataBit(8, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalCcNumY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedCcNumY.CheckedChanged
        grpPedalY.Visible = sender.checked
        ' The Y reset spinner is enabled only when Y is on and at least one reset-related option
        ' is set. Last-CC-after-PC alone does not enable it.
        spnPedResetY.Enabled = (sender.Checked And (chkPedResetAfterPcY.Checked Or chkPedCcDisableY.Checked Or chkPedResetY2X.Checked))
        ' As for X, 255 marks the Y CC as unused.
        SetData(GetPedBaseAddress() + 2, IIf(sender.Checked, spnPedCcNumY.Value, 255))
    End Sub

    Private LastPedCcNumY As Integer
    Private Sub spnPedalCcNumY_ValueChanged(sender As Object, e As EventArgs) Handles spnPedCcNumY.ValueChanged
        ' LastPedCcNumY keeps the last accepted Y value, in the same way LastPedCcNumX does for X.
        sender.Value = NoCC32(sender.Value, LastPedCcNumY)
        ' Same pattern as X: the NoCC32 result becomes the new previous value.
        LastPedCcNumY = sender.Value
        SetData(GetPedBaseAddress() + 2, sender.Value)
    End Sub

    Private Sub spnPedalResetY_ValueChanged(sender As Object, e As EventArgs) Handles spnPedResetY.ValueChanged
        ' The Y reset value sits at base+3, right after the Y CC number.
        SetData(GetPedBaseAddress() + 3, sender.Value)
    End Sub

    Private Sub chkPedalOptionsY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetAfterPcY.CheckedChanged, chkPedLastCcAfterPcY.CheckedChanged, chkPedCcDisableY.CheckedChanged, chkPedResetY2X.CheckedChanged
        ' Shared by all four Y option boxes, so the enable state is recomputed whichever one
        ' changes. It uses the same formula as the Y CC checkbox handler.
        spnPedResetY.Enabled = (chkPedCcNumY.Checked And (chkPedResetAfterPcY.Checked Or chkPedCcDisableY.Checked Or chkPedResetY2X.Checked))
    End Sub

    Private Sub chkPedalResetAfterPcY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetAfterPcY.CheckedChanged
        If sender.Checked Then
            chkPedLastCcAfterPcY.Checked = False
        End If
        ' Y options use the high nibble of the same flags byte: 16, 32, 64 and 128 mirror the X
        ' bits 1, 2, 4 and 8.
        SetDataBit(16, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalLastCcAfterPcY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedLastCcAfterPcY.CheckedChanged
        If sender.Checked Then
            chkPedResetAfterPcY.Checked = False
        End If
        SetDataBit(32, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalCcDisableY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedCcDisableY.CheckedChanged
        SetDataBit(64, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub chkPedalResetSwitchY_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedResetY2X.CheckedChanged
        SetDataBit(128, sender.Checked, GetPedBaseAddress() + 4)
    End Sub

    Private Sub spnPedalDeadToe_ValueChanged(sender As Object, e As EventArgs) Handles spnPedalDeadToe.ValueChanged
        ' Dead zones exist only for scrollbar indexes 0 and 1, stored in bytes 451 and 452.
        If scrPedal.Value <= 1 Then
            ' The toe value goes in the high nibble. For example, toe 3 is shifted to &H30 and
            ' written under mask &HF0, so the heel nibble is kept.
            SetDataMask(451 + scrPedal.Value, &HF0, sender.Value << 4)
        End If
    End Sub

    Private Sub spnPedalDeadHeel_ValueChanged(sender As Object, e As EventArgs) Handles spnPedalDeadHeel.ValueChanged
        If scrPedal.Value <= 1 Then
            ' The heel value fills the low nibble under mask &HF, leaving the toe nibble as it
            ' was.
            SetDataMask(451 + scrPedal.Value, &HF, sender.Value)
        End If
    End Sub

    Private Sub chkPedalADC_CheckedChanged(sender As Object, e As EventArgs) Handles chkPedalADC.CheckedChanged
        If scrPedal.Value <= 1 Then
            ' The calibration flag is kept per pedal in bPedalSet, and the min/max spinners follow
            ' it.
            bPedalSet(scrPedal.Value) = sender.Checked
            spnPedalAdcMin.Enabled = sender.Checked
            spnPedalAdcMax.Enabled = sender.Checked
            ' Changes made while bSetData is False leave the dirty state alone.
            If bSetData Then
                SetDirtyState(True)
            End If
        End If
    End Sub

    Private Sub spnPedalAdcMin_ValueChanged(sender As Object, e As EventArgs) Handles spnPedalAdcMin.ValueChanged
        If bSetData Then
            ' Minimum values are two bytes apart per slot, starting at ePedal0Min. Maximum values
            ' use the same stride from 2043.
            Data(ePedal0Min + scrPedal.Value * 2) = sender.Value
            SetDirtyState(True)
        End If
    End Sub

    Private Sub spnPedalAdcMax_ValueChanged(sender As Object, e As EventArgs) Handles spnPedalAdcMax.ValueChanged
        If bSetData Then
            Data(2043 + scrPedal.Value * 2) = sender.Value
            SetDirtyState(True)
        End If
    End Sub

    Private Sub labPedalXReset_Click(sender As Object, e As EventArgs) Handles labPedalXReset.Click
        Dim strTemp As String = "Reset value is also the pedal's initial value when your MFC is turned on."
        strTemp &= "  Changes to your pedal are sent and tracked as you use the pedal, as normal." & vbLf & vbLf
        strTemp &= "The initial value is used when you have pedal backtracking enabled, and backtrack before using the pedal."
        MessageBox.Show(strTemp, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region
#Region "Menu and Form Events"
    ''' <summary>
    ''' F1 and F5 are checked before Ctrl, so Ctrl+F1 still opens help. Ctrl+A maps to Save As, not
    ''' select-all.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            MainHelp()
        ElseIf e.KeyCode = Keys.F5 Then
            RunEmulator()
        ElseIf (My.Computer.Keyboard.CtrlKeyDown) Then
            Select Case e.KeyCode
                Case Keys.N
                    MenuFileNew(True)
                Case Keys.O
                    MenuFileOpen()
                Case Keys.S
                    MenuFileSave()
                Case Keys.A
                    MenuFileSaveAs()
            End Select
        End If

    End Sub

#Region "File Menu"
    Private Sub File_New_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click, tbrNew.Click
        MenuFileNew(True)
    End Sub

    Private Sub File_Open_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click, tbrOpen.Click
        MenuFileOpen()
    End Sub

    Private Sub File_Save_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click, tbrSave.Click
        MenuFileSave()
    End Sub

    Private Sub File_SaveAs_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click, tbrSaveAs.Click
        MenuFileSaveAs()
    End Sub

    ''' <summary>
    ''' The model dialog reports its result through strModel: "" means cancel, "Open" means open a
    ''' file, a "TB-" name picks a model, and any other text is tried as a file path. The old model
    ''' is saved first so cancel or Open can restore it.
    ''' </summary>
    Private Sub MenuFileNew(bFromFileMenu As Boolean)
        Dim bOpenNow As Boolean = False
        Dim strIdStorage = strModel
        bStartupSelect = Not bFromFileMenu
        If SaveIfDirty() Then
            frmModelSelect.ShowDialog(Me)
            frmModelSelect = Nothing
            If strModel = "" Then
                strModel = strIdStorage
                Exit Sub
            ElseIf strModel = "Open" Then
                bOpenNow = True
                strModel = strIdStorage
            End If
            ' The restored model can itself be empty, so this falls back to "TB-12".
            If strModel = "" Then
                strModel = "TB-12"
            Else
                If (strModel.Substring(0, 3) <> "TB-") Then
                    ' An existing file path is opened directly, and the default-loading steps
                    ' below are skipped.
                    If File.Exists(strModel) Then
                        strFileNow = strModel
                        OpenFileNow()
                        Exit Sub
                    End If
                End If
            End If
            labDescLib.Text = "Library Book"
            labDescOvr.Text = ""
            InitModel()
            LoadDefaults()
            ShowSettings()
            strFileNow = ""
            Text = My.Application.Info.ProductName
            ' Marking the state clean after ShowSettings means the new defaults start without
            ' unsaved changes. A following MenuFileOpen then passes SaveIfDirty without prompting.
            SetDirtyState(False)
            If bOpenNow Then
                MenuFileOpen()
            ElseIf bFromFileMenu Then
                labFileMsg.Text = "Defaults loaded for new file"
                labFileMsg.ForeColor = System.Drawing.Color.LightGoldenrodYellow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Existence is checked again after the dialog closes. strFileNow is set before OpenFileNow,
    ''' which reads the path from it.
    ''' </summary>
    Private Sub MenuFileOpen()
        If SaveIfDirty() Then
            OpenFileDialog1.Filter = "EEP Files (*.eep)|*.eep"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If File.Exists(OpenFileDialog1.FileName) Then
                    strFileNow = OpenFileDialog1.FileName
                    OpenFileNow()
                Else
                    MessageBox.Show("Cannot find file:" & vbLf & OpenFileDialog1.FileName, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

#End Region
#End Region
End Class
