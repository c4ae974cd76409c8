Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeFswMenu()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'mnuFswEffect4
        '
        Me.mnuFswEffect4.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect4.Tag = "4"
        Me.mnuFswEffect4.Text = "Effect 4"
        '
        'mnuFswEffect5
        '
        Me.mnuFswEffect5.Name = "mnuFswEffect5"
        Me.mnuFswEffect5.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect5.Tag = "5"
        Me.mnuFswEffect5.Text = "Effect 5"
        '
        'mnuFswEffect6
        '
        Me.mnuFswEffect6.Name = "mnuFswEffect6"
        Me.mnuFswEffect6.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect6.Tag = "6"
        Me.mnuFswEffect6.Text = "Effect 6"
        '
        'mnuFswEffect7
        '
        Me.mnuFswEffect7.Name = "mnuFswEffect7"
        Me.mnuFswEffect7.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect7.Tag = "7"
        Me.mnuFswEffect7.Text = "Effect 7"
        '
        'mnuFswEffect8
        '
        Me.mnuFswEffect8.Name = "mnuFswEffect8"
        Me.mnuFswEffect8.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect8.Tag = "8"
        Me.mnuFswEffect8.Text = "Effect 8"
        '
        'mnuFswEffect9
        '
        Me.mnuFswEffect9.Name = "mnuFswEffect9"
        Me.mnuFswEffect9.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect9.Tag = "9"
        Me.mnuFswEffect9.Text = "Effect 9"
        '
        'mnuFswEffectTap
        '
        Me.mnuFswEffectTap.Name = "mnuFswEffectTap"
        Me.mnuFswEffectTap.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectTap.Tag = "T"
        Me.mnuFswEffectTap.Text = "Tap"
        '
        'mnuFswEffectSep0
        '
        Me.mnuFswEffectSep0.Name = "mnuFswEffectSep0"
        Me.mnuFswEffectSep0.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswEffectRelay1
        '
        Me.mnuFswEffectRelay1.Name = "mnuFswEffectRelay1"
        Me.mnuFswEffectRelay1.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectRelay1.Tag = "R1"
        Me.mnuFswEffectRelay1.Text = "Relay 1"
        '
        'mnuFswEffectRelay2
        '
        Me.mnuFswEffectRelay2.Name = "mnuFswEffectRelay2"
        Me.mnuFswEffectRelay2.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectRelay2.Tag = "R2"
        Me.mnuFswEffectRelay2.Text = "Relay 2"
        '
        'mnuFswEffectRelay3
        '
        Me.mnuFswEffectRelay3.Name = "mnuFswEffectRelay3"
        Me.mnuFswEffectRelay3.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectRelay3.Tag = "R3"
        Me.mnuFswEffectRelay3.Text = "Relay 3"
        '
        'mnuFswEffectRelay4
        '
        Me.mnuFswEffectRelay4.Name = "mnuFswEffectRelay4"
        Me.mnuFswEffectRelay4.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectRelay4.Tag = "R4"
        Me.mnuFswEffectRelay4.Text = "Relay 4"
        '
        'mnuFswEffectRelays
        '
        Me.mnuFswEffectRelays.Name = "mnuFswEffectRelays"
        Me.mnuFswEffectRelays.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffectRelays.Tag = "R"
        Me.mnuFswEffectRelays.Text = "Set Relays ..."
        '
        'mnuFswEffectSep1
        '
        Me.mnuFswEffectSep1.Name = "mnuFswEffectSep1"
        Me.mnuFswEffectSep1.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswFxUp1
        '
        Me.mnuFswFxUp1.Name = "mnuFswFxUp1"
        Me.mnuFswFxUp1.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswFxUp1.Tag = "U1"
        Me.mnuFswFxUp1.Text = "Stepper 1 Up"
        '
        'mnuFswFxDown1
        '
        Me.mnuFswFxDown1.Name = "mnuFswFxDown1"
        Me.mnuFswFxDown1.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswFxDown1.Tag = "D1"
        Me.mnuFswFxDown1.Text = "Stepper 1 Down"
        '
        'mnuFswEffectSep2
        '
        Me.mnuFswEffectSep2.Name = "mnuFswEffectSep2"
        Me.mnuFswEffectSep2.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswFxUp2
        '
        Me.mnuFswFxUp2.Name = "mnuFswFxUp2"
        Me.mnuFswFxUp2.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswFxUp2.Tag = "U2"
        Me.mnuFswFxUp2.Text = "Stepper 2 Up"
        '
        'mnuFswFxDown2
        '
        Me.mnuFswFxDown2.Name = "mnuFswFxDown2"
        Me.mnuFswFxDown2.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswFxDown2.Tag = "D2"
        Me.mnuFswFxDown2.Text = "Stepper 2 Down"
        '
        'mnuFswEffectSep3
        '
        Me.mnuFswEffectSep3.Name = "mnuFswEffectSep3"
        Me.mnuFswEffectSep3.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswSendMIDI
        '
        Me.mnuFswSendMIDI.Name = "mnuFswSendMIDI"
        Me.mnuFswSendMIDI.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswSendMIDI.Text = "Send MIDI ..."
        '
        'mnuFswBank
        '
        Me.mnuFswBank.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswBankUp, Me.mnuFswBankDown, Me.mnuFswBankToggle, Me.mnuFswBankNow, Me.ToolStripMenuItem3, Me.mnuFswBankA, Me.mnuFswBankB, Me.mnuFswBankC, Me.mnuFswBankD, Me.mnuFswBankE, Me.mnuFswBankF, Me.mnuFswBankG, Me.mnuFswBankH, Me.mnuFswBankI, Me.mnuFswBankJ, Me.mnuFswBankK, Me.mnuFswBankL, Me.mnuFswBankM, Me.mnuFswBankN, Me.mnuFswBankO, Me.mnuFswBankP})
        Me.mnuFswBank.Name = "mnuFswBank"
        Me.mnuFswBank.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswBank.Text = "Bank"
        '
        'mnuFswBankUp
        '
        Me.mnuFswBankUp.Name = "mnuFswBankUp"
        Me.mnuFswBankUp.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankUp.Tag = "B+"
        Me.mnuFswBankUp.Text = "Bank Up"
        '
        'mnuFswBankDown
        '
        Me.mnuFswBankDown.Name = "mnuFswBankDown"
        Me.mnuFswBankDown.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankDown.Tag = "B-"
        Me.mnuFswBankDown.Text = "Bank Down"
        '
        'mnuFswBankToggle
        '
        Me.mnuFswBankToggle.Name = "mnuFswBankToggle"
        Me.mnuFswBankToggle.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankToggle.Tag = "B1"
        Me.mnuFswBankToggle.Text = "Bank +1 Toggle"
        '
        'mnuFswBankNow
        '
        Me.mnuFswBankNow.Name = "mnuFswBankNow"
        Me.mnuFswBankNow.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankNow.Tag = "B="
        Me.mnuFswBankNow.Text = "Bank Now"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(153, 6)
        '
        'mnuFswBankA
        '
        Me.mnuFswBankA.Name = "mnuFswBankA"
        Me.mnuFswBankA.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankA.Tag = "BA"
        Me.mnuFswBankA.Text = "Bank A"
        '
        'mnuFswBankB
        '
        Me.mnuFswBankB.Name = "mnuFswBankB"
        Me.mnuFswBankB.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankB.Tag = "BB"
        Me.mnuFswBankB.Text = "Bank B"
        '
        'mnuFswBankC
        '
        Me.mnuFswBankC.Name = "mnuFswBankC"
        Me.mnuFswBankC.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankC.Tag = "BC"
        Me.mnuFswBankC.Text = "Bank C"
        '
        'mnuFswBankD
        '
        Me.mnuFswBankD.Name = "mnuFswBankD"
        Me.mnuFswBankD.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankD.Tag = "BD"
        Me.mnuFswBankD.Text = "Bank D"
        '
        'mnuFswBankE
        '
        Me.mnuFswBankE.Name = "mnuFswBankE"
        Me.mnuFswBankE.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankE.Tag = "BE"
        Me.mnuFswBankE.Text = "Bank E"
        '
        'mnuFswBankF
        '
        Me.mnuFswBankF.Name = "mnuFswBankF"
        Me.mnuFswBankF.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankF.Tag = "BF"
        Me.mnuFswBankF.Text = "Bank F"
        '
        'mnuFswBankG
        '
        Me.mnuFswBankG.Name = "mnuFswBankG"
        Me.mnuFswBankG.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankG.Tag = "BG"
        Me.mnuFswBankG.Text = "Bank G"
        '
        'mnuFswBankH
        '
        Me.mnuFswBankH.Name = "mnuFswBankH"
        Me.mnuFswBankH.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankH.Tag = "BH"
        Me.mnuFswBankH.Text = "Bank H"
        '
        'mnuFswBankI
        '
        Me.mnuFswBankI.Name = "mnuFswBankI"
        Me.mnuFswBankI.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankI.Tag = "BI"
        Me.mnuFswBankI.Text = "Bank I"
        '
        'mnuFswBankJ
        '
        Me.mnuFswBankJ.Name = "mnuFswBankJ"
        Me.mnuFswBankJ.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankJ.Tag = "BJ"
        Me.mnuFswBankJ.Text = "Bank J"
        '
        'mnuFswBankK
        '
        Me.mnuFswBankK.Name = "mnuFswBankK"
        Me.mnuFswBankK.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankK.Tag = "BK"
        Me.mnuFswBankK.Text = "Bank K"
        '
        'mnuFswBankL
        '
        Me.mnuFswBankL.Name = "mnuFswBankL"
        Me.mnuFswBankL.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankL.Tag = "BL"
        Me.mnuFswBankL.Text = "Bank L"
        '
        'mnuFswBankM
        '
        Me.mnuFswBankM.Name = "mnuFswBankM"
        Me.mnuFswBankM.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankM.Tag = "BM"
        Me.mnuFswBankM.Text = "Bank M"
        '
        'mnuFswBankN
        '
        Me.mnuFswBankN.Name = "mnuFswBankN"
        Me.mnuFswBankN.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankN.Tag = "BN"
        Me.mnuFswBankN.Text = "Bank N"
        '
        'mnuFswBankO
        '
        Me.mnuFswBankO.Name = "mnuFswBankO"
        Me.mnuFswBankO.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankO.Tag = "BO"
        Me.mnuFswBankO.Text = "Bank O"
        '
        'mnuFswBankP
        '
        Me.mnuFswBankP.Name = "mnuFswBankP"
        Me.mnuFswBankP.Size = New System.Drawing.Size(156, 22)
        Me.mnuFswBankP.Tag = "BP"
        Me.mnuFswBankP.Text = "Bank P"
        '
        'mnuFswPage
        '
        Me.mnuFswPage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswPage1, Me.mnuFswPage2, Me.mnuFswPage3, Me.mnuFswPage4, Me.ToolStripMenuItem7, Me.mnuFswPagePrev, Me.mnuFswPageSelect, Me.ToolStripSeparator3, Me.mnuFswPageUp, Me.mnuFswPageDown})
        Me.mnuFswPage.Name = "mnuFswPage"
        Me.mnuFswPage.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswPage.Tag = ""
        Me.mnuFswPage.Text = "Page"
        '
        'mnuFswPage1
        '
        Me.mnuFswPage1.Name = "mnuFswPage1"
        Me.mnuFswPage1.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPage1.Tag = "P1"
        Me.mnuFswPage1.Text = "Page 1"
        '
        'mnuFswPage2
        '
        Me.mnuFswPage2.Name = "mnuFswPage2"
        Me.mnuFswPage2.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPage2.Tag = "P2"
        Me.mnuFswPage2.Text = "Page 2"
        '
        'mnuFswPage3
        '
        Me.mnuFswPage3.Name = "mnuFswPage3"
        Me.mnuFswPage3.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPage3.Tag = "P3"
        Me.mnuFswPage3.Text = "Page 3"
        '
        'mnuFswPage4
        '
        Me.mnuFswPage4.Name = "mnuFswPage4"
        Me.mnuFswPage4.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPage4.Tag = "P4"
        Me.mnuFswPage4.Text = "Page 4"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswPagePrev
        '
        Me.mnuFswPagePrev.Name = "mnuFswPagePrev"
        Me.mnuFswPagePrev.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPagePrev.Tag = "P<"
        Me.mnuFswPagePrev.Text = "Previous Page"
        '
        'mnuFswPageSelect
        '
        Me.mnuFswPageSelect.Name = "mnuFswPageSelect"
        Me.mnuFswPageSelect.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPageSelect.Tag = "PS"
        Me.mnuFswPageSelect.Text = "Page Select"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswPageUp
        '
        Me.mnuFswPageUp.Name = "mnuFswPageUp"
        Me.mnuFswPageUp.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPageUp.Tag = "P+"
        Me.mnuFswPageUp.Text = "Page Up"
        '
        'mnuFswPageDown
        '
        Me.mnuFswPageDown.Name = "mnuFswPageDown"
        Me.mnuFswPageDown.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswPageDown.Tag = "P-"
        Me.mnuFswPageDown.Text = "Page Down"
        '
        'mnuFswMainSep0
        '
        Me.mnuFswMainSep0.Name = "mnuFswMainSep0"
        Me.mnuFswMainSep0.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFsw2ndPatch
        '
        Me.mnuFsw2ndPatch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFsw2ndPatch0, Me.mnuFsw2ndPatch1, Me.mnuFsw2ndPatch2, Me.mnuFsw2ndPatch3, Me.mnuFsw2ndPatch4, Me.mnuFsw2ndPatch5, Me.mnuFsw2ndPatch6, Me.mnuFsw2ndPatch7, Me.mnuFsw2ndPatch8, Me.mnuFsw2ndPatch9, Me.mnuFsw2ndPatchSep0, Me.mnuFsw2ndPatchNone})
        Me.mnuFsw2ndPatch.Name = "mnuFsw2ndPatch"
        Me.mnuFsw2ndPatch.Size = New System.Drawing.Size(157, 22)
        Me.mnuFsw2ndPatch.Text = "2nd Patch"
        '
        'mnuFsw2ndPatch0
        '
        Me.mnuFsw2ndPatch0.Name = "mnuFsw2ndPatch0"
        Me.mnuFsw2ndPatch0.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch0.Tag = "0"
        Me.mnuFsw2ndPatch0.Text = "Patch 0"
        '
        'mnuFsw2ndPatch1
        '
        Me.mnuFsw2ndPatch1.Name = "mnuFsw2ndPatch1"
        Me.mnuFsw2ndPatch1.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch1.Tag = "1"
        Me.mnuFsw2ndPatch1.Text = "Patch 1"
        '
        'mnuFsw2ndPatch2
        '
        Me.mnuFsw2ndPatch2.Name = "mnuFsw2ndPatch2"
        Me.mnuFsw2ndPatch2.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch2.Tag = "2"
        Me.mnuFsw2ndPatch2.Text = "Patch 2"
        '
        'mnuFsw2ndPatch3
        '
        Me.mnuFsw2ndPatch3.Name = "mnuFsw2ndPatch3"
        Me.mnuFsw2ndPatch3.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch3.Tag = "3"
        Me.mnuFsw2ndPatch3.Text = "Patch 3"
        '
        'mnuFsw2ndPatch4
        '
        Me.mnuFsw2ndPatch4.Name = "mnuFsw2ndPatch4"
        Me.mnuFsw2ndPatch4.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch4.Tag = "4"
        Me.mnuFsw2ndPatch4.Text = "Patch 4"
        '
        'mnuFsw2ndPatch5
        '
        Me.mnuFsw2ndPatch5.Name = "mnuFsw2ndPatch5"
        Me.mnuFsw2ndPatch5.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch5.Tag = "5"
        Me.mnuFsw2ndPatch5.Text = "Patch 5"
        '
        'mnuFsw2ndPatch6
        '
        Me.mnuFsw2ndPatch6.Name = "mnuFsw2ndPatch6"
        Me.mnuFsw2ndPatch6.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch6.Tag = "6"
        Me.mnuFsw2ndPatch6.Text = "Patch 6"
        '
        'mnuFsw2ndPatch7
        '
        Me.mnuFsw2ndPatch7.Name = "mnuFsw2ndPatch7"
        Me.mnuFsw2ndPatch7.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch7.Tag = "7"
        Me.mnuFsw2ndPatch7.Text = "Patch 7"
        '
        'mnuFsw2ndPatch8
        '
        Me.mnuFsw2ndPatch8.Name = "mnuFsw2ndPatch8"
        Me.mnuFsw2ndPatch8.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch8.Tag = "8"
        Me.mnuFsw2ndPatch8.Text = "Patch 8"
        '
        'mnuFsw2ndPatch9
        '
        Me.mnuFsw2ndPatch9.Name = "mnuFsw2ndPatch9"
        Me.mnuFsw2ndPatch9.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatch9.Tag = "9"
        Me.mnuFsw2ndPatch9.Text = "Patch 9"
        '
        'mnuFsw2ndPatchSep0
        '
        Me.mnuFsw2ndPatchSep0.Name = "mnuFsw2ndPatchSep0"
        Me.mnuFsw2ndPatchSep0.Size = New System.Drawing.Size(110, 6)
        '
        'mnuFsw2ndPatchNone
        '
        Me.mnuFsw2ndPatchNone.Name = "mnuFsw2ndPatchNone"
        Me.mnuFsw2ndPatchNone.Size = New System.Drawing.Size(113, 22)
        Me.mnuFsw2ndPatchNone.Tag = "N"
        Me.mnuFsw2ndPatchNone.Text = "None"
        '
        'mnuFswAlsoGoto
        '
        Me.mnuFswAlsoGoto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswAlsoPage1, Me.mnuFswAlsoPage2, Me.mnuFswAlsoPage3, Me.mnuFswAlsoPage4, Me.ToolStripSeparator4, Me.mnuFswAlsoPagePrev, Me.mnuFswAlsoPageSelect, Me.mnuFswAlsoSep0, Me.mnuFswAlsoPageUp, Me.mnuFswAlsoPageDown, Me.ToolStripSeparator5, Me.mnuFswAlsoNone})
        Me.mnuFswAlsoGoto.Name = "mnuFswAlsoGoto"
        Me.mnuFswAlsoGoto.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswAlsoGoto.Text = "Also Go To ..."
        '
        'mnuFswAlsoPage1
        '
        Me.mnuFswAlsoPage1.Name = "mnuFswAlsoPage1"
        Me.mnuFswAlsoPage1.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPage1.Tag = "P1"
        Me.mnuFswAlsoPage1.Text = "Page 1"
        '
        'mnuFswAlsoPage2
        '
        Me.mnuFswAlsoPage2.Name = "mnuFswAlsoPage2"
        Me.mnuFswAlsoPage2.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPage2.Tag = "P2"
        Me.mnuFswAlsoPage2.Text = "Page 2"
        '
        'mnuFswAlsoPage3
        '
        Me.mnuFswAlsoPage3.Name = "mnuFswAlsoPage3"
        Me.mnuFswAlsoPage3.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPage3.Tag = "P3"
        Me.mnuFswAlsoPage3.Text = "Page 3"
        '
        'mnuFswAlsoPage4
        '
        Me.mnuFswAlsoPage4.Name = "mnuFswAlsoPage4"
        Me.mnuFswAlsoPage4.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPage4.Tag = "P4"
        Me.mnuFswAlsoPage4.Text = "Page 4"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAlsoPagePrev
        '
        Me.mnuFswAlsoPagePrev.Name = "mnuFswAlsoPagePrev"
        Me.mnuFswAlsoPagePrev.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPagePrev.Tag = "P<"
        Me.mnuFswAlsoPagePrev.Text = "Previous Page"
        '
        'mnuFswAlsoPageSelect
        '
        Me.mnuFswAlsoPageSelect.Name = "mnuFswAlsoPageSelect"
        Me.mnuFswAlsoPageSelect.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPageSelect.Tag = "PS"
        Me.mnuFswAlsoPageSelect.Text = "Page Select"
        '
        'mnuFswAlsoSep0
        '
        Me.mnuFswAlsoSep0.Name = "mnuFswAlsoSep0"
        Me.mnuFswAlsoSep0.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAlsoPageUp
        '
        Me.mnuFswAlsoPageUp.Name = "mnuFswAlsoPageUp"
        Me.mnuFswAlsoPageUp.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPageUp.Tag = "P+"
        Me.mnuFswAlsoPageUp.Text = "Page Up"
        '
        'mnuFswAlsoPageDown
        '
        Me.mnuFswAlsoPageDown.Name = "mnuFswAlsoPageDown"
        Me.mnuFswAlsoPageDown.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoPageDown.Tag = "P-"
        Me.mnuFswAlsoPageDown.Text = "Page Down"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAlsoNone
        '
        Me.mnuFswAlsoNone.Name = "mnuFswAlsoNone"
        Me.mnuFswAlsoNone.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAlsoNone.Text = "None"
        '
        'mnuFswAndHold
        '
        Me.mnuFswAndHold.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswAndHoldPage1, Me.mnuFswAndHoldPage2, Me.mnuFswAndHoldPage3, Me.mnuFswAndHoldPage4, Me.ToolStripSeparator6, Me.mnuFswAndHoldPagePrev, Me.mnuFswAndHoldPageSelect, Me.mnuFswAndHoldSep0, Me.mnuFswAndHoldPageUp, Me.mnuFswAndHoldPageDown, Me.ToolStripSeparator7, Me.mnuFswAndHoldNone})
        Me.mnuFswAndHold.Name = "mnuFswAndHold"
        Me.mnuFswAndHold.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswAndHold.Text = "And Hold For ..."
        '
        'mnuFswAndHoldPage1
        '
        Me.mnuFswAndHoldPage1.Name = "mnuFswAndHoldPage1"
        Me.mnuFswAndHoldPage1.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPage1.Tag = "P1"
        Me.mnuFswAndHoldPage1.Text = "Page 1"
        '
        'mnuFswAndHoldPage2
        '
        Me.mnuFswAndHoldPage2.Name = "mnuFswAndHoldPage2"
        Me.mnuFswAndHoldPage2.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPage2.Tag = "P2"
        Me.mnuFswAndHoldPage2.Text = "Page 2"
        '
        'mnuFswAndHoldPage3
        '
        Me.mnuFswAndHoldPage3.Name = "mnuFswAndHoldPage3"
        Me.mnuFswAndHoldPage3.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPage3.Tag = "P3"
        Me.mnuFswAndHoldPage3.Text = "Page 3"
        '
        'mnuFswAndHoldPage4
        '
        Me.mnuFswAndHoldPage4.Name = "mnuFswAndHoldPage4"
        Me.mnuFswAndHoldPage4.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPage4.Tag = "P4"
        Me.mnuFswAndHoldPage4.Text = "Page 4"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAndHoldPagePrev
        '
        Me.mnuFswAndHoldPagePrev.Name = "mnuFswAndHoldPagePrev"
        Me.mnuFswAndHoldPagePrev.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPagePrev.Tag = "P<"
        Me.mnuFswAndHoldPagePrev.Text = "Previous Page"
        '
        'mnuFswAndHoldPageSelect
        '
        Me.mnuFswAndHoldPageSelect.Name = "mnuFswAndHoldPageSelect"
        Me.mnuFswAndHoldPageSelect.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPageSelect.Tag = "PS"
        Me.mnuFswAndHoldPageSelect.Text = "Page Select"
        '
        'mnuFswAndHoldSep0
        '
        Me.mnuFswAndHoldSep0.Name = "mnuFswAndHoldSep0"
        Me.mnuFswAndHoldSep0.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAndHoldPageUp
        '
        Me.mnuFswAndHoldPageUp.Name = "mnuFswAndHoldPageUp"
        Me.mnuFswAndHoldPageUp.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPageUp.Tag = "P+"
        Me.mnuFswAndHoldPageUp.Text = "Page Up"
        '
        'mnuFswAndHoldPageDown
        '
        Me.mnuFswAndHoldPageDown.Name = "mnuFswAndHoldPageDown"
        Me.mnuFswAndHoldPageDown.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldPageDown.Tag = "P-"
        Me.mnuFswAndHoldPageDown.Text = "Page Down"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswAndHoldNone
        '
        Me.mnuFswAndHoldNone.Name = "mnuFswAndHoldNone"
        Me.mnuFswAndHoldNone.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswAndHoldNone.Text = "None"
        '
        'mnuFswOrHold
        '
        Me.mnuFswOrHold.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswOrHoldBankUp, Me.mnuFswOrHoldBankDown, Me.mnuFswOrHoldBankNow, Me.ToolStripMenuItem8, Me.mnuPatchOrHoldSep0, Me.mnuFswOrHoldPage1, Me.mnuFswOrHoldPage2, Me.mnuFswOrHoldPage3, Me.mnuFswOrHoldPage4, Me.ToolStripSeparator8, Me.mnuFswOrHoldPagePrev, Me.mnuFswOrHoldPageSelect, Me.mnuFswPatchOrHoldSep2, Me.mnuFswOrHoldPageUp, Me.mnuFswOrHoldPageDown, Me.ToolStripSeparator9, Me.mnuFswOrHoldNone})
        Me.mnuFswOrHold.Name = "mnuFswOrHold"
        Me.mnuFswOrHold.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswOrHold.Text = "Or Hold For ..."
        '
        'mnuFswOrHoldBankUp
        '
        Me.mnuFswOrHoldBankUp.Name = "mnuFswOrHoldBankUp"
        Me.mnuFswOrHoldBankUp.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldBankUp.Tag = "B+"
        Me.mnuFswOrHoldBankUp.Text = "Bank Up"
        '
        'mnuFswOrHoldBankDown
        '
        Me.mnuFswOrHoldBankDown.Name = "mnuFswOrHoldBankDown"
        Me.mnuFswOrHoldBankDown.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldBankDown.Tag = "B-"
        Me.mnuFswOrHoldBankDown.Text = "Bank Down"
        '
        'mnuFswOrHoldBankNow
        '
        Me.mnuFswOrHoldBankNow.Name = "mnuFswOrHoldBankNow"
        Me.mnuFswOrHoldBankNow.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldBankNow.Tag = "B="
        Me.mnuFswOrHoldBankNow.Text = "Bank Now"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswOrHoldBankA, Me.mnuFswOrHoldBankB, Me.mnuFswOrHoldBankC, Me.mnuFswOrHoldBankD, Me.mnuFswOrHoldBankE, Me.mnuFswOrHoldBankF, Me.mnuFswOrHoldBankG, Me.mnuFswOrHoldBankH, Me.mnuFswOrHoldBankI, Me.mnuFswOrHoldBankJ, Me.mnuFswOrHoldBankK, Me.mnuFswOrHoldBankL, Me.mnuFswOrHoldBankM, Me.mnuFswOrHoldBankN, Me.mnuFswOrHoldBankO, Me.mnuFswOrHoldBankP})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem8.Text = "Bank ..."
        '
        'mnuFswOrHoldBankA
        '
        Me.mnuFswOrHoldBankA.Name = "mnuFswOrHoldBankA"
        Me.mnuFswOrHoldBankA.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankA.Tag = "BA"
        Me.mnuFswOrHoldBankA.Text = "Bank A"
        '
        'mnuFswOrHoldBankB
        '
        Me.mnuFswOrHoldBankB.Name = "mnuFswOrHoldBankB"
        Me.mnuFswOrHoldBankB.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankB.Tag = "BB"
        Me.mnuFswOrHoldBankB.Text = "Bank B"
        '
        'mnuFswOrHoldBankC
        '
        Me.mnuFswOrHoldBankC.Name = "mnuFswOrHoldBankC"
        Me.mnuFswOrHoldBankC.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankC.Tag = "BC"
        Me.mnuFswOrHoldBankC.Text = "Bank C"
        '
        'mnuFswOrHoldBankD
        '
        Me.mnuFswOrHoldBankD.Name = "mnuFswOrHoldBankD"
        Me.mnuFswOrHoldBankD.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankD.Tag = "BD"
        Me.mnuFswOrHoldBankD.Text = "Bank D"
        '
        'mnuFswOrHoldBankE
        '
        Me.mnuFswOrHoldBankE.Name = "mnuFswOrHoldBankE"
        Me.mnuFswOrHoldBankE.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankE.Tag = "BE"
        Me.mnuFswOrHoldBankE.Text = "Bank E"
        '
        'mnuFswOrHoldBankF
        '
        Me.mnuFswOrHoldBankF.Name = "mnuFswOrHoldBankF"
        Me.mnuFswOrHoldBankF.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankF.Tag = "BF"
        Me.mnuFswOrHoldBankF.Text = "Bank F"
        '
        'mnuFswOrHoldBankG
        '
        Me.mnuFswOrHoldBankG.Name = "mnuFswOrHoldBankG"
        Me.mnuFswOrHoldBankG.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankG.Tag = "BG"
        Me.mnuFswOrHoldBankG.Text = "Bank G"
        '
        'mnuFswOrHoldBankH
        '
        Me.mnuFswOrHoldBankH.Name = "mnuFswOrHoldBankH"
        Me.mnuFswOrHoldBankH.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankH.Tag = "BH"
        Me.mnuFswOrHoldBankH.Text = "Bank H"
        '
        'mnuFswOrHoldBankI
        '
        Me.mnuFswOrHoldBankI.Name = "mnuFswOrHoldBankI"
        Me.mnuFswOrHoldBankI.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankI.Tag = "BI"
        Me.mnuFswOrHoldBankI.Text = "Bank I"
        '
        'mnuFswOrHoldBankJ
        '
        Me.mnuFswOrHoldBankJ.Name = "mnuFswOrHoldBankJ"
        Me.mnuFswOrHoldBankJ.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankJ.Tag = "BJ"
        Me.mnuFswOrHoldBankJ.Text = "Bank J"
        '
        'mnuFswOrHoldBankK
        '
        Me.mnuFswOrHoldBankK.Name = "mnuFswOrHoldBankK"
        Me.mnuFswOrHoldBankK.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankK.Tag = "BK"
        Me.mnuFswOrHoldBankK.Text = "Bank K"
        '
        'mnuFswOrHoldBankL
        '
        Me.mnuFswOrHoldBankL.Name = "mnuFswOrHoldBankL"
        Me.mnuFswOrHoldBankL.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankL.Tag = "BL"
        Me.mnuFswOrHoldBankL.Text = "Bank L"
        '
        'mnuFswOrHoldBankM
        '
        Me.mnuFswOrHoldBankM.Name = "mnuFswOrHoldBankM"
        Me.mnuFswOrHoldBankM.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankM.Tag = "BM"
        Me.mnuFswOrHoldBankM.Text = "Bank M"
        '
        'mnuFswOrHoldBankN
        '
        Me.mnuFswOrHoldBankN.Name = "mnuFswOrHoldBankN"
        Me.mnuFswOrHoldBankN.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankN.Tag = "BN"
        Me.mnuFswOrHoldBankN.Text = "Bank N"
        '
        'mnuFswOrHoldBankO
        '
        Me.mnuFswOrHoldBankO.Name = "mnuFswOrHoldBankO"
        Me.mnuFswOrHoldBankO.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankO.Tag = "BO"
        Me.mnuFswOrHoldBankO.Text = "Bank O"
        '
        'mnuFswOrHoldBankP
        '
        Me.mnuFswOrHoldBankP.Name = "mnuFswOrHoldBankP"
        Me.mnuFswOrHoldBankP.Size = New System.Drawing.Size(114, 22)
        Me.mnuFswOrHoldBankP.Tag = "BP"
        Me.mnuFswOrHoldBankP.Text = "Bank P"
        '
        'mnuPatchOrHoldSep0
        '
        Me.mnuPatchOrHoldSep0.Name = "mnuPatchOrHoldSep0"
        Me.mnuPatchOrHoldSep0.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswOrHoldPage1
        '
        Me.mnuFswOrHoldPage1.Name = "mnuFswOrHoldPage1"
        Me.mnuFswOrHoldPage1.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPage1.Tag = "P1"
        Me.mnuFswOrHoldPage1.Text = "Page 1"
        '
        'mnuFswOrHoldPage2
        '
        Me.mnuFswOrHoldPage2.Name = "mnuFswOrHoldPage2"
        Me.mnuFswOrHoldPage2.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPage2.Tag = "P2"
        Me.mnuFswOrHoldPage2.Text = "Page 2"
        '
        'mnuFswOrHoldPage3
        '
        Me.mnuFswOrHoldPage3.Name = "mnuFswOrHoldPage3"
        Me.mnuFswOrHoldPage3.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPage3.Tag = "P3"
        Me.mnuFswOrHoldPage3.Text = "Page 3"
        '
        'mnuFswOrHoldPage4
        '
        Me.mnuFswOrHoldPage4.Name = "mnuFswOrHoldPage4"
        Me.mnuFswOrHoldPage4.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPage4.Tag = "P4"
        Me.mnuFswOrHoldPage4.Text = "Page 4"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswOrHoldPagePrev
        '
        Me.mnuFswOrHoldPagePrev.Name = "mnuFswOrHoldPagePrev"
        Me.mnuFswOrHoldPagePrev.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPagePrev.Tag = "P<"
        Me.mnuFswOrHoldPagePrev.Text = "Previous Page"
        '
        'mnuFswOrHoldPageSelect
        '
        Me.mnuFswOrHoldPageSelect.Name = "mnuFswOrHoldPageSelect"
        Me.mnuFswOrHoldPageSelect.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPageSelect.Tag = "PS"
        Me.mnuFswOrHoldPageSelect.Text = "Page Select"
        '
        'mnuFswPatchOrHoldSep2
        '
        Me.mnuFswPatchOrHoldSep2.Name = "mnuFswPatchOrHoldSep2"
        Me.mnuFswPatchOrHoldSep2.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswOrHoldPageUp
        '
        Me.mnuFswOrHoldPageUp.Name = "mnuFswOrHoldPageUp"
        Me.mnuFswOrHoldPageUp.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPageUp.Tag = "P+"
        Me.mnuFswOrHoldPageUp.Text = "Page Up"
        '
        'mnuFswOrHoldPageDown
        '
        Me.mnuFswOrHoldPageDown.Name = "mnuFswOrHoldPageDown"
        Me.mnuFswOrHoldPageDown.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldPageDown.Tag = "P-"
        Me.mnuFswOrHoldPageDown.Text = "Page Down"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(145, 6)
        '
        'mnuFswOrHoldNone
        '
        Me.mnuFswOrHoldNone.Name = "mnuFswOrHoldNone"
        Me.mnuFswOrHoldNone.Size = New System.Drawing.Size(148, 22)
        Me.mnuFswOrHoldNone.Tag = ""
        Me.mnuFswOrHoldNone.Text = "None"
        '
        'mnuFswMainSep1
        '
        Me.mnuFswMainSep1.Name = "mnuFswMainSep1"
        Me.mnuFswMainSep1.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswPageLed
        '
        Me.mnuFswPageLed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswPageLedRed, Me.mnuFswPageLedGreen, Me.mnuFswPageLedYellow, Me.mnuFswPageLedBlue, Me.mnuFswPageLedCyan, Me.mnuFswPageLedMagenta, Me.mnuFswPageLedWhite, Me.ToolStripMenuItem4, Me.mnuFswPageLedFlashing, Me.ToolStripMenuItem5, Me.mnuFswPageLedNone})
        Me.mnuFswPageLed.Name = "mnuFswPageLed"
        Me.mnuFswPageLed.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswPageLed.Text = "Page LED"
        '
        'mnuFswPageLedRed
        '
        Me.mnuFswPageLedRed.Name = "mnuFswPageLedRed"
        Me.mnuFswPageLedRed.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedRed.Text = "Red"
        '
        'mnuFswPageLedGreen
        '
        Me.mnuFswPageLedGreen.Name = "mnuFswPageLedGreen"
        Me.mnuFswPageLedGreen.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedGreen.Text = "Green"
        '
        'mnuFswPageLedYellow
        '
        Me.mnuFswPageLedYellow.Name = "mnuFswPageLedYellow"
        Me.mnuFswPageLedYellow.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedYellow.Text = "Yellow"
        '
        'mnuFswPageLedBlue
        '
        Me.mnuFswPageLedBlue.Name = "mnuFswPageLedBlue"
        Me.mnuFswPageLedBlue.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedBlue.Text = "Blue"
        Me.mnuFswPageLedBlue.Visible = False
        '
        'mnuFswPageLedCyan
        '
        Me.mnuFswPageLedCyan.Name = "mnuFswPageLedCyan"
        Me.mnuFswPageLedCyan.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedCyan.Text = "Cyan"
        Me.mnuFswPageLedCyan.Visible = False
        '
        'mnuFswPageLedMagenta
        '
        Me.mnuFswPageLedMagenta.Name = "mnuFswPageLedMagenta"
        Me.mnuFswPageLedMagenta.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedMagenta.Text = "Magenta"
        Me.mnuFswPageLedMagenta.Visible = False
        '
        'mnuFswPageLedWhite
        '
        Me.mnuFswPageLedWhite.Name = "mnuFswPageLedWhite"
        Me.mnuFswPageLedWhite.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedWhite.Text = "White"
        Me.mnuFswPageLedWhite.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(118, 6)
        '
        'mnuFswPageLedFlashing
        '
        Me.mnuFswPageLedFlashing.Enabled = False
        Me.mnuFswPageLedFlashing.Name = "mnuFswPageLedFlashing"
        Me.mnuFswPageLedFlashing.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedFlashing.Text = "Flashing"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(118, 6)
        '
        'mnuFswPageLedNone
        '
        Me.mnuFswPageLedNone.Name = "mnuFswPageLedNone"
        Me.mnuFswPageLedNone.Size = New System.Drawing.Size(121, 22)
        Me.mnuFswPageLedNone.Text = "None"
        '
        'mnuFswMainSep2
        '
        Me.mnuFswMainSep2.Name = "mnuFswMainSep2"
        Me.mnuFswMainSep2.Size = New System.Drawing.Size(154, 6)
        '
        'mnuFswNone
        '
        Me.mnuFswNone.Name = "mnuFswNone"
        Me.mnuFswNone.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswNone.Text = "None"
        '
        'imgLED
        '
        Me.imgLED.ImageStream = CType(resources.GetObject("imgLED.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLED.TransparentColor = System.Drawing.Color.Magenta
        Me.imgLED.Images.SetKeyName(0, "led-red.png")
        Me.imgLED.Images.SetKeyName(1, "led-green.png")
        Me.imgLED.Images.SetKeyName(2, "led-yellow.png")
        Me.imgLED.Images.SetKeyName(3, "led-blue.png")
        Me.imgLED.Images.SetKeyName(4, "led-magenta.png")
        Me.imgLED.Images.SetKeyName(5, "led-cyan.png")
        Me.imgLED.Images.SetKeyName(6, "led-white.png")
        '
        'labFileMsg
        '
        Me.labFileMsg.AutoSize = True
        Me.labFileMsg.BackColor = System.Drawing.Color.Transparent
        Me.labFileMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFileMsg.ForeColor = System.Drawing.Color.Silver
        Me.labFileMsg.Location = New System.Drawing.Point(30, 87)
        Me.labFileMsg.Name = "labFileMsg"
        Me.labFileMsg.Size = New System.Drawing.Size(428, 16)
        Me.labFileMsg.TabIndex = 5
        Me.labFileMsg.Text = "Editor for BJ Devices TB MFC models with GM Arts firmware version 4.0"
        '
        'tbrMain
        '
        Me.tbrMain.AllowMerge = False
        Me.tbrMain.BackColor = System.Drawing.SystemColors.Control
        Me.tbrMain.BackgroundImage = My.Resources.Resources.tile
        Me.tbrMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tbrMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrNew, Me.tbrOpen, Me.tbrSave, Me.tbrSaveAs, Me.ToolStripSeparator1, Me.cmbMode, Me.tbrRun, Me.ToolStripSeparator2, Me.tbrHelp, Me.tbrClose, Me.labModel})
        Me.tbrMain.Location = New System.Drawing.Point(0, 24)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tbrMain.Size = New System.Drawing.Size(833, 47)
        Me.tbrMain.TabIndex = 6
        '
        'tbrNew
        '
        Me.tbrNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrNew.Image = CType(resources.GetObject("tbrNew.Image"), System.Drawing.Image)
        Me.tbrNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrNew.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Padding = New System.Windows.Forms.Padding(4)
        Me.tbrNew.Size = New System.Drawing.Size(44, 44)
        Me.tbrNew.Text = "New"
        '
        'tbrOpen
        '
        Me.tbrOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrOpen.Image = CType(resources.GetObject("tbrOpen.Image"), System.Drawing.Image)
        Me.tbrOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrOpen.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.tbrOpen.Name = "tbrOpen"
        Me.tbrOpen.Padding = New System.Windows.Forms.Padding(4)
        Me.tbrOpen.Size = New System.Drawing.Size(44, 44)
        Me.tbrOpen.Text = "Open"
        '
        'tbrSave
        '
        Me.tbrSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrSave.Image = CType(resources.GetObject("tbrSave.Image"), System.Drawing.Image)
        Me.tbrSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrSave.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Padding = New System.Windows.Forms.Padding(4)
        Me.tbrSave.Size = New System.Drawing.Size(44, 44)
        Me.tbrSave.Text = "Save"
        '
        'tbrSaveAs
        '
        Me.tbrSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrSaveAs.Image = CType(resources.GetObject("tbrSaveAs.Image"), System.Drawing.Image)
        Me.tbrSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrSaveAs.Name = "tbrSaveAs"
        Me.tbrSaveAs.Padding = New System.Windows.Forms.Padding(8, 4, 8, 4)
        Me.tbrSaveAs.Size = New System.Drawing.Size(52, 44)
        Me.tbrSaveAs.Text = "Save As"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(4, 0, 8, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 47)
        '
        'cmbMode
        '
        Me.cmbMode.AutoSize = False
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMode.Items.AddRange(New Object() {" Basic Operation", " Advanced Options"})
        Me.cmbMode.Margin = New System.Windows.Forms.Padding(8, 0, 4, 0)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(140, 23)
        '
        'tbrRun
        '
        Me.tbrRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRun.Image = CType(resources.GetObject("tbrRun.Image"), System.Drawing.Image)
        Me.tbrRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRun.Margin = New System.Windows.Forms.Padding(6, 1, 4, 2)
        Me.tbrRun.Name = "tbrRun"
        Me.tbrRun.Padding = New System.Windows.Forms.Padding(2, 4, 4, 4)
        Me.tbrRun.Size = New System.Drawing.Size(42, 44)
        Me.tbrRun.Text = "Run Emulator"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 47)
        '
        'tbrHelp
        '
        Me.tbrHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrHelp.Image = CType(resources.GetObject("tbrHelp.Image"), System.Drawing.Image)
        Me.tbrHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrHelp.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.tbrHelp.Name = "tbrHelp"
        Me.tbrHelp.Padding = New System.Windows.Forms.Padding(4)
        Me.tbrHelp.Size = New System.Drawing.Size(44, 44)
        Me.tbrHelp.Text = "Help"
        '
        'tbrClose
        '
        Me.tbrClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrClose.Image = CType(resources.GetObject("tbrClose.Image"), System.Drawing.Image)
        Me.tbrClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrClose.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Padding = New System.Windows.Forms.Padding(4)
        Me.tbrClose.Size = New System.Drawing.Size(44, 44)
        Me.tbrClose.Text = "Close"
        '
        'labModel
        '
        Me.labModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labModel.ForeColor = System.Drawing.Color.White
        Me.labModel.Name = "labModel"
        Me.labModel.Padding = New System.Windows.Forms.Padding(40, 0, 0, 0)
        Me.labModel.Size = New System.Drawing.Size(87, 44)
        Me.labModel.Text = "Model"
        Me.labModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labModelPic
        '
        Me.labModelPic.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.labModelPic.Location = New System.Drawing.Point(678, 0)
        Me.labModelPic.Name = "labModelPic"
        Me.labModelPic.Size = New System.Drawing.Size(155, 71)
        Me.labModelPic.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(833, 660)
        Me.Controls.Add(Me.labModelPic)
        Me.Controls.Add(Me.tbrMain)
        Me.Controls.Add(Me.labFileMsg)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GM Arts EEP"
        Me.tabMain.ResumeLayout(False)
        Me.tabFsw.ResumeLayout(False)
        Me.tabFsw.PerformLayout()
        Me.tabFswPage.ResumeLayout(False)
        Me.tabMIDI.ResumeLayout(False)
        Me.grpAxeFx.ResumeLayout(False)
        Me.grpAxeFx.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.spnMidiChan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnMidiLSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnMidiMSB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMFCPatch.ResumeLayout(False)
        Me.tabMFCPatch.PerformLayout()
        Me.pnlPatch.ResumeLayout(False)
        Me.pnlPatch.PerformLayout()
        Me.grpProgAndFx.ResumeLayout(False)
        Me.grpProgAndFx.PerformLayout()
        CType(Me.spnMidiPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpBackTrack.ResumeLayout(False)
        Me.grpBackTrack.PerformLayout()
        Me.tabEffects.ResumeLayout(False)
        Me.tabEffects.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpEffectRelays.ResumeLayout(False)
        Me.grpEffectRelays.PerformLayout()
        CType(Me.spnEffectCCaNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectLibOnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectCCaOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectLibOffB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectCCaOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectLibOnA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectLibOffA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectCCbNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectCCbOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnEffectCCbOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPedals.ResumeLayout(False)
        Me.tabPedals.PerformLayout()
        Me.grpPedalY.ResumeLayout(False)
        Me.grpPedalY.PerformLayout()
        CType(Me.spnPedCcNumY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPedResetY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPedalX.ResumeLayout(False)
        Me.grpPedalX.PerformLayout()
        CType(Me.spnPedCcNumX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPedResetX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPedals.ResumeLayout(False)
        Me.grpPedals.PerformLayout()
        Me.pnlADC.ResumeLayout(False)
        Me.pnlADC.PerformLayout()
        CType(Me.spnPedalAdcMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPedalAdcMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPedalDeadToe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPedalDeadHeel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBS2.ResumeLayout(False)
        Me.grpBS2.PerformLayout()
        Me.tabUpDown.ResumeLayout(False)
        Me.tabUpDown.PerformLayout()
        CType(Me.spnUpDownStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnUpDownStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnUpDownCcNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDownLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnUpLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPC.ResumeLayout(False)
        Me.pnlPC.ResumeLayout(False)
        Me.pnlPC.PerformLayout()
        Me.grpPcRelays.ResumeLayout(False)
        Me.grpPcRelays.PerformLayout()
        CType(Me.spnPcCcNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPcCcVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnPcLib, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.spnWaitAfterPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOverrides.ResumeLayout(False)
        Me.tabOverrides.PerformLayout()
        Me.tabLibrary.ResumeLayout(False)
        Me.tabLibrary.PerformLayout()
        CType(Me.spnStartupBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLib.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.mnuFsw.ResumeLayout(False)
        Me.tbrMain.ResumeLayout(False)
        Me.tbrMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
