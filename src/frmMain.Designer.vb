Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabFsw = New System.Windows.Forms.TabPage()
        Me.labAboutUpDown = New System.Windows.Forms.Label()
        Me.labPageBank = New System.Windows.Forms.Label()
        Me.labPageName = New System.Windows.Forms.Label()
        Me.lstPageBank = New System.Windows.Forms.ComboBox()
        Me.txtPageName = New System.Windows.Forms.TextBox()
        Me.labPageWarning = New System.Windows.Forms.Label()
        Me.butClearFsw = New System.Windows.Forms.Button()
        Me.labAndHold = New System.Windows.Forms.Label()
        Me.labOrHold = New System.Windows.Forms.Label()
        Me.labFswAlso = New System.Windows.Forms.Label()
        Me.labFsw12b = New System.Windows.Forms.Label()
        Me.labFsw12a = New System.Windows.Forms.Label()
        Me.butFsw12 = New System.Windows.Forms.Button()
        Me.labFsw11b = New System.Windows.Forms.Label()
        Me.labFsw11a = New System.Windows.Forms.Label()
        Me.butFsw11 = New System.Windows.Forms.Button()
        Me.labFsw10b = New System.Windows.Forms.Label()
        Me.labFsw10a = New System.Windows.Forms.Label()
        Me.butFsw10 = New System.Windows.Forms.Button()
        Me.labFsw09b = New System.Windows.Forms.Label()
        Me.labFsw09a = New System.Windows.Forms.Label()
        Me.butFsw09 = New System.Windows.Forms.Button()
        Me.labFsw08b = New System.Windows.Forms.Label()
        Me.labFsw08a = New System.Windows.Forms.Label()
        Me.butFsw08 = New System.Windows.Forms.Button()
        Me.labFsw07b = New System.Windows.Forms.Label()
        Me.labFsw07a = New System.Windows.Forms.Label()
        Me.butFsw07 = New System.Windows.Forms.Button()
        Me.labFsw06b = New System.Windows.Forms.Label()
        Me.labFsw06a = New System.Windows.Forms.Label()
        Me.butFsw06 = New System.Windows.Forms.Button()
        Me.labFsw05b = New System.Windows.Forms.Label()
        Me.labFsw05a = New System.Windows.Forms.Label()
        Me.butFsw05 = New System.Windows.Forms.Button()
        Me.labFsw04b = New System.Windows.Forms.Label()
        Me.labFsw04a = New System.Windows.Forms.Label()
        Me.butFsw04 = New System.Windows.Forms.Button()
        Me.labFsw03b = New System.Windows.Forms.Label()
        Me.labFsw03a = New System.Windows.Forms.Label()
        Me.butFsw03 = New System.Windows.Forms.Button()
        Me.labFsw02b = New System.Windows.Forms.Label()
        Me.labFsw02a = New System.Windows.Forms.Label()
        Me.butFsw02 = New System.Windows.Forms.Button()
        Me.labFsw01b = New System.Windows.Forms.Label()
        Me.labFsw01a = New System.Windows.Forms.Label()
        Me.butFsw01 = New System.Windows.Forms.Button()
        Me.labBody = New System.Windows.Forms.Label()
        Me.tabFswPage = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.tabMIDI = New System.Windows.Forms.TabPage()
        Me.grpAxeFx = New System.Windows.Forms.GroupBox()
        Me.chkAxeFxSceneName = New System.Windows.Forms.CheckBox()
        Me.chkAxeFxBlocks = New System.Windows.Forms.CheckBox()
        Me.chkAxeFxPatchName = New System.Windows.Forms.CheckBox()
        Me.chkAxeFxTempoTap = New System.Windows.Forms.CheckBox()
        Me.chkAxeFxTempoBT = New System.Windows.Forms.CheckBox()
        Me.chkAxeFxTuner = New System.Windows.Forms.CheckBox()
        Me.lstAxeFxModel = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.labOvrInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labInfoCC = New System.Windows.Forms.Label()
        Me.labMidiCcNum = New System.Windows.Forms.Label()
        Me.spnMidiChan = New System.Windows.Forms.NumericUpDown()
        Me.optMidiCC = New System.Windows.Forms.RadioButton()
        Me.optMidiLib = New System.Windows.Forms.RadioButton()
        Me.optMidiPC = New System.Windows.Forms.RadioButton()
        Me.labMidiPcType = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkMidiLSB = New System.Windows.Forms.CheckBox()
        Me.labMIDI = New System.Windows.Forms.Label()
        Me.spnMidiLSB = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.scrMIDI = New System.Windows.Forms.HScrollBar()
        Me.spnMidiMSB = New System.Windows.Forms.NumericUpDown()
        Me.chkMidiMSB = New System.Windows.Forms.CheckBox()
        Me.tabMFCPatch = New System.Windows.Forms.TabPage()
        Me.labAxeFxName = New System.Windows.Forms.Label()
        Me.chkAllowPcReset = New System.Windows.Forms.CheckBox()
        Me.pnlPatch = New System.Windows.Forms.Panel()
        Me.scrPatchNum = New System.Windows.Forms.HScrollBar()
        Me.labPatch = New System.Windows.Forms.Label()
        Me.grpProgAndFx = New System.Windows.Forms.GroupBox()
        Me.chkSavePatchFx = New System.Windows.Forms.CheckBox()
        Me.chkPatchF9 = New System.Windows.Forms.CheckBox()
        Me.spnMidiPC = New System.Windows.Forms.NumericUpDown()
        Me.chkPatchF8 = New System.Windows.Forms.CheckBox()
        Me.chkPatchF3 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkPatchF5 = New System.Windows.Forms.CheckBox()
        Me.chkPatchF7 = New System.Windows.Forms.CheckBox()
        Me.chkPatchF2 = New System.Windows.Forms.CheckBox()
        Me.labPatchPC = New System.Windows.Forms.Label()
        Me.chkPatchF4 = New System.Windows.Forms.CheckBox()
        Me.chkPatchF6 = New System.Windows.Forms.CheckBox()
        Me.chkPatchF1 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.labBankName = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkBankProgChange = New System.Windows.Forms.CheckBox()
        Me.labPatchMin = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lstPatchMax = New System.Windows.Forms.ComboBox()
        Me.lstPatchMin = New System.Windows.Forms.ComboBox()
        Me.labPatchMax = New System.Windows.Forms.Label()
        Me.chkPatchRange = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lstBankMax = New System.Windows.Forms.ComboBox()
        Me.lstBankMin = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpBackTrack = New System.Windows.Forms.GroupBox()
        Me.chkBacktrackPedals = New System.Windows.Forms.CheckBox()
        Me.chkBacktrackBank = New System.Windows.Forms.CheckBox()
        Me.chkBacktrackFx = New System.Windows.Forms.CheckBox()
        Me.cmbPatchDisplay = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkPatchBase1 = New System.Windows.Forms.CheckBox()
        Me.tabEffects = New System.Windows.Forms.TabPage()
        Me.labTapInfo = New System.Windows.Forms.Label()
        Me.lstAFX3Block = New System.Windows.Forms.ComboBox()
        Me.labAFX3Block = New System.Windows.Forms.Label()
        Me.chkAFX3Block = New System.Windows.Forms.CheckBox()
        Me.labFxSplit = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkToggleMomentary = New System.Windows.Forms.CheckBox()
        Me.labHeelInfo = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkEffectSendAfterPC = New System.Windows.Forms.CheckBox()
        Me.scrEffect = New System.Windows.Forms.HScrollBar()
        Me.grpEffectRelays = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lstFxOnRelay4 = New System.Windows.Forms.ComboBox()
        Me.lstFxOffRelay4 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lstFxOnRelay3 = New System.Windows.Forms.ComboBox()
        Me.lstFxOffRelay3 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lstFxOnRelay2 = New System.Windows.Forms.ComboBox()
        Me.lstFxOffRelay2 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lstFxOnRelay1 = New System.Windows.Forms.ComboBox()
        Me.lstFxOffRelay1 = New System.Windows.Forms.ComboBox()
        Me.chkEffectCCbRelays = New System.Windows.Forms.CheckBox()
        Me.labMeGroup = New System.Windows.Forms.Label()
        Me.labEffect = New System.Windows.Forms.Label()
        Me.spnEffectCCaNum = New System.Windows.Forms.NumericUpDown()
        Me.lstPedalXY = New System.Windows.Forms.ComboBox()
        Me.spnEffectLibOnB = New System.Windows.Forms.NumericUpDown()
        Me.labTapCount = New System.Windows.Forms.Label()
        Me.spnEffectCCaOff = New System.Windows.Forms.NumericUpDown()
        Me.lstMeGroup = New System.Windows.Forms.ComboBox()
        Me.spnEffectLibOffB = New System.Windows.Forms.NumericUpDown()
        Me.labPedalXY = New System.Windows.Forms.Label()
        Me.spnEffectCCaOn = New System.Windows.Forms.NumericUpDown()
        Me.labEffectName = New System.Windows.Forms.Label()
        Me.chkEffectLibraryB = New System.Windows.Forms.CheckBox()
        Me.labFswType = New System.Windows.Forms.Label()
        Me.chkEffectCCaNum = New System.Windows.Forms.CheckBox()
        Me.labFxAbbrev = New System.Windows.Forms.Label()
        Me.spnEffectLibOnA = New System.Windows.Forms.NumericUpDown()
        Me.lstFxAbbrev = New System.Windows.Forms.ComboBox()
        Me.chkEffectCCaOff = New System.Windows.Forms.CheckBox()
        Me.lstFxFswType = New System.Windows.Forms.ComboBox()
        Me.spnEffectLibOffA = New System.Windows.Forms.NumericUpDown()
        Me.txtEffectName = New System.Windows.Forms.TextBox()
        Me.chkEffectCCaOn = New System.Windows.Forms.CheckBox()
        Me.lstTapCount = New System.Windows.Forms.ComboBox()
        Me.chkEffectLibraryA = New System.Windows.Forms.CheckBox()
        Me.chkEffectCCbNum = New System.Windows.Forms.CheckBox()
        Me.spnEffectCCbNum = New System.Windows.Forms.NumericUpDown()
        Me.chkEffectCCbOff = New System.Windows.Forms.CheckBox()
        Me.spnEffectCCbOff = New System.Windows.Forms.NumericUpDown()
        Me.spnEffectCCbOn = New System.Windows.Forms.NumericUpDown()
        Me.chkEffectCCbOn = New System.Windows.Forms.CheckBox()
        Me.tabPedals = New System.Windows.Forms.TabPage()
        Me.optPedalBS2 = New System.Windows.Forms.RadioButton()
        Me.labConnectedPedal = New System.Windows.Forms.Label()
        Me.optPedalController = New System.Windows.Forms.RadioButton()
        Me.grpPedalY = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkPedCcNumY = New System.Windows.Forms.CheckBox()
        Me.spnPedCcNumY = New System.Windows.Forms.NumericUpDown()
        Me.chkPedResetY2X = New System.Windows.Forms.CheckBox()
        Me.spnPedResetY = New System.Windows.Forms.NumericUpDown()
        Me.chkPedResetAfterPcY = New System.Windows.Forms.CheckBox()
        Me.labPedResetY = New System.Windows.Forms.Label()
        Me.chkPedLastCcAfterPcY = New System.Windows.Forms.CheckBox()
        Me.chkPedCcDisableY = New System.Windows.Forms.CheckBox()
        Me.grpPedalX = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkPedCcNumX = New System.Windows.Forms.CheckBox()
        Me.spnPedCcNumX = New System.Windows.Forms.NumericUpDown()
        Me.chkPedResetX2Y = New System.Windows.Forms.CheckBox()
        Me.spnPedResetX = New System.Windows.Forms.NumericUpDown()
        Me.chkPedResetAfterPcX = New System.Windows.Forms.CheckBox()
        Me.chkPedLastCcAfterPcX = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkPedCcDisableX = New System.Windows.Forms.CheckBox()
        Me.labPedalXReset = New System.Windows.Forms.Label()
        Me.grpPedals = New System.Windows.Forms.GroupBox()
        Me.pnlADC = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkPedalADC = New System.Windows.Forms.CheckBox()
        Me.spnPedalAdcMin = New System.Windows.Forms.NumericUpDown()
        Me.spnPedalAdcMax = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.spnPedalDeadToe = New System.Windows.Forms.NumericUpDown()
        Me.spnPedalDeadHeel = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.scrPedal = New System.Windows.Forms.HScrollBar()
        Me.labPedal = New System.Windows.Forms.Label()
        Me.labPedalInfo = New System.Windows.Forms.Label()
        Me.grpBS2 = New System.Windows.Forms.GroupBox()
        Me.labPedalOverrideWarning = New System.Windows.Forms.Label()
        Me.optBS2Page = New System.Windows.Forms.RadioButton()
        Me.optBS2UpDown2 = New System.Windows.Forms.RadioButton()
        Me.optBS2UpDown1 = New System.Windows.Forms.RadioButton()
        Me.optBS2Patch = New System.Windows.Forms.RadioButton()
        Me.labBS2 = New System.Windows.Forms.Label()
        Me.optBS2Bank = New System.Windows.Forms.RadioButton()
        Me.tabUpDown = New System.Windows.Forms.TabPage()
        Me.labUpDownWarningLib0 = New System.Windows.Forms.Label()
        Me.labUpDownWarningStep0 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkUpDownLoop = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.spnUpDownStep = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.spnUpDownStart = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.spnUpDownCcNum = New System.Windows.Forms.NumericUpDown()
        Me.spnDownLimit = New System.Windows.Forms.NumericUpDown()
        Me.spnUpLimit = New System.Windows.Forms.NumericUpDown()
        Me.chkCcUpDown = New System.Windows.Forms.CheckBox()
        Me.chkLibraryUpDown = New System.Windows.Forms.CheckBox()
        Me.chkRelayUpDown = New System.Windows.Forms.CheckBox()
        Me.chkUpDownStartSend = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.scrUpDown = New System.Windows.Forms.HScrollBar()
        Me.labUpDownNumber = New System.Windows.Forms.Label()
        Me.tabPC = New System.Windows.Forms.TabPage()
        Me.pnlPC = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.grpPcRelays = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lstPcRelay4 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lstPcRelay3 = New System.Windows.Forms.ComboBox()
        Me.chkPcRelays = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lstPcRelay2 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lstPcRelay1 = New System.Windows.Forms.ComboBox()
        Me.spnPcCcNum = New System.Windows.Forms.NumericUpDown()
        Me.chkPcCcNum = New System.Windows.Forms.CheckBox()
        Me.spnPcCcVal = New System.Windows.Forms.NumericUpDown()
        Me.labPatchOverride = New System.Windows.Forms.Label()
        Me.scrPatchChange = New System.Windows.Forms.HScrollBar()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.labPatchSet = New System.Windows.Forms.Label()
        Me.chkPcLib = New System.Windows.Forms.CheckBox()
        Me.spnPcLib = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lstPcGotoPage = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.butPcEvents = New System.Windows.Forms.Button()
        Me.spnWaitAfterPC = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabOverrides = New System.Windows.Forms.TabPage()
        Me.labDescOvr = New System.Windows.Forms.Label()
        Me.labOvrFree = New System.Windows.Forms.Label()
        Me.labOvrOverrides = New System.Windows.Forms.Label()
        Me.labOvrPatches = New System.Windows.Forms.Label()
        Me.lstOvrOverrides = New System.Windows.Forms.ListBox()
        Me.lstOvrPatches = New System.Windows.Forms.ListBox()
        Me.butOvrEdit = New System.Windows.Forms.Button()
        Me.butOvrMoveNext = New System.Windows.Forms.Button()
        Me.butOvrMovePrev = New System.Windows.Forms.Button()
        Me.butOvrDelete = New System.Windows.Forms.Button()
        Me.butOvrAdd = New System.Windows.Forms.Button()
        Me.scrOverride = New System.Windows.Forms.HScrollBar()
        Me.labOverrides = New System.Windows.Forms.Label()
        Me.tabLibrary = New System.Windows.Forms.TabPage()
        Me.spnStartupBook = New System.Windows.Forms.NumericUpDown()
        Me.chkStartupBook = New System.Windows.Forms.CheckBox()
        Me.labLibFree = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.butLibEdit = New System.Windows.Forms.Button()
        Me.butLibMoveNext = New System.Windows.Forms.Button()
        Me.butLibMovePrev = New System.Windows.Forms.Button()
        Me.butLibDelete = New System.Windows.Forms.Button()
        Me.butLibAdd = New System.Windows.Forms.Button()
        Me.scrLibrary = New System.Windows.Forms.HScrollBar()
        Me.txtLibrary = New System.Windows.Forms.TextBox()
        Me.pnlLib = New System.Windows.Forms.Panel()
        Me.butDisplay = New System.Windows.Forms.Button()
        Me.labLibNow = New System.Windows.Forms.Label()
        Me.labDescLib = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileMru0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileMru1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileMru2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileMru3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileMru4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileMru5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasicOperationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RunEmulatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpFootswitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpOverrides = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpLibrary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.imgModels = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuFsw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuFswPatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatch9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatchSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPatchBacktrack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatchUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatchDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatchBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffect9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectTap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswEffectRelay1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectRelay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectRelay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectRelay4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectRelays = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswFxUp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswFxDown1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswFxUp2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswFxDown2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswEffectSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswSendMIDI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswBankA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswBankP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPage3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPage4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPagePrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPageUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswMainSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFsw2ndPatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatch9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsw2ndPatchSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFsw2ndPatchNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoGoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPage3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPage4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAlsoPagePrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPageSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAlsoPageUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAlsoPageDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAlsoNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPage3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPage4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAndHoldPagePrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPageSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAndHoldPageUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswAndHoldPageDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswAndHoldNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldBankP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPatchOrHoldSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswOrHoldPage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldPage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldPage3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldPage4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswOrHoldPagePrev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldPageSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPatchOrHoldSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswOrHoldPageUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswOrHoldPageDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswOrHoldNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswMainSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPageLed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedRed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedGreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedYellow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedBlue = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedCyan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedMagenta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswPageLedWhite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPageLedFlashing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswPageLedNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFswMainSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFswNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgLED = New System.Windows.Forms.ImageList(Me.components)
        Me.labFileMsg = New System.Windows.Forms.Label()
        Me.tbrMain = New System.Windows.Forms.ToolStrip()
        Me.tbrNew = New System.Windows.Forms.ToolStripButton()
        Me.tbrOpen = New System.Windows.Forms.ToolStripButton()
        Me.tbrSave = New System.Windows.Forms.ToolStripButton()
        Me.tbrSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbMode = New System.Windows.Forms.ToolStripComboBox()
        Me.tbrRun = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrHelp = New System.Windows.Forms.ToolStripButton()
        Me.tbrClose = New System.Windows.Forms.ToolStripButton()
        Me.labModel = New System.Windows.Forms.ToolStripLabel()
        Me.labModelPic = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.tabFsw.SuspendLayout()
        Me.tabFswPage.SuspendLayout()
        Me.tabMIDI.SuspendLayout()
        Me.grpAxeFx.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.spnMidiChan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnMidiLSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnMidiMSB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMFCPatch.SuspendLayout()
        Me.pnlPatch.SuspendLayout()
        Me.grpProgAndFx.SuspendLayout()
        CType(Me.spnMidiPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpBackTrack.SuspendLayout()
        Me.tabEffects.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpEffectRelays.SuspendLayout()
        CType(Me.spnEffectCCaNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectLibOnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectCCaOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectLibOffB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectCCaOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectLibOnA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectLibOffA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectCCbNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectCCbOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnEffectCCbOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPedals.SuspendLayout()
        Me.grpPedalY.SuspendLayout()
        CType(Me.spnPedCcNumY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPedResetY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPedalX.SuspendLayout()
        CType(Me.spnPedCcNumX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPedResetX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPedals.SuspendLayout()
        Me.pnlADC.SuspendLayout()
        CType(Me.spnPedalAdcMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPedalAdcMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPedalDeadToe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPedalDeadHeel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBS2.SuspendLayout()
        Me.tabUpDown.SuspendLayout()
        CType(Me.spnUpDownStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnUpDownStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnUpDownCcNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDownLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnUpLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPC.SuspendLayout()
        Me.pnlPC.SuspendLayout()
        Me.grpPcRelays.SuspendLayout()
        CType(Me.spnPcCcNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPcCcVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnPcLib, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.spnWaitAfterPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOverrides.SuspendLayout()
        Me.tabLibrary.SuspendLayout()
        CType(Me.spnStartupBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLib.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.mnuFsw.SuspendLayout()
        Me.tbrMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabFsw)
        Me.tabMain.Controls.Add(Me.tabMIDI)
        Me.tabMain.Controls.Add(Me.tabMFCPatch)
        Me.tabMain.Controls.Add(Me.tabEffects)
        Me.tabMain.Controls.Add(Me.tabPedals)
        Me.tabMain.Controls.Add(Me.tabUpDown)
        Me.tabMain.Controls.Add(Me.tabPC)
        Me.tabMain.Controls.Add(Me.tabOverrides)
        Me.tabMain.Controls.Add(Me.tabLibrary)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(0, 120)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(833, 540)
        Me.tabMain.TabIndex = 1
        '
        'tabFsw
        '
        Me.tabFsw.BackColor = System.Drawing.Color.Transparent
        Me.tabFsw.BackgroundImage = My.Resources.Resources.tile
        Me.tabFsw.Controls.Add(Me.labAboutUpDown)
        Me.tabFsw.Controls.Add(Me.labPageBank)
        Me.tabFsw.Controls.Add(Me.labPageName)
        Me.tabFsw.Controls.Add(Me.lstPageBank)
        Me.tabFsw.Controls.Add(Me.txtPageName)
        Me.tabFsw.Controls.Add(Me.labPageWarning)
        Me.tabFsw.Controls.Add(Me.butClearFsw)
        Me.tabFsw.Controls.Add(Me.labAndHold)
        Me.tabFsw.Controls.Add(Me.labOrHold)
        Me.tabFsw.Controls.Add(Me.labFswAlso)
        Me.tabFsw.Controls.Add(Me.labFsw12b)
        Me.tabFsw.Controls.Add(Me.labFsw12a)
        Me.tabFsw.Controls.Add(Me.butFsw12)
        Me.tabFsw.Controls.Add(Me.labFsw11b)
        Me.tabFsw.Controls.Add(Me.labFsw11a)
        Me.tabFsw.Controls.Add(Me.butFsw11)
        Me.tabFsw.Controls.Add(Me.labFsw10b)
        Me.tabFsw.Controls.Add(Me.labFsw10a)
        Me.tabFsw.Controls.Add(Me.butFsw10)
        Me.tabFsw.Controls.Add(Me.labFsw09b)
        Me.tabFsw.Controls.Add(Me.labFsw09a)
        Me.tabFsw.Controls.Add(Me.butFsw09)
        Me.tabFsw.Controls.Add(Me.labFsw08b)
        Me.tabFsw.Controls.Add(Me.labFsw08a)
        Me.tabFsw.Controls.Add(Me.butFsw08)
        Me.tabFsw.Controls.Add(Me.labFsw07b)
        Me.tabFsw.Controls.Add(Me.labFsw07a)
        Me.tabFsw.Controls.Add(Me.butFsw07)
        Me.tabFsw.Controls.Add(Me.labFsw06b)
        Me.tabFsw.Controls.Add(Me.labFsw06a)
        Me.tabFsw.Controls.Add(Me.butFsw06)
        Me.tabFsw.Controls.Add(Me.labFsw05b)
        Me.tabFsw.Controls.Add(Me.labFsw05a)
        Me.tabFsw.Controls.Add(Me.butFsw05)
        Me.tabFsw.Controls.Add(Me.labFsw04b)
        Me.tabFsw.Controls.Add(Me.labFsw04a)
        Me.tabFsw.Controls.Add(Me.butFsw04)
        Me.tabFsw.Controls.Add(Me.labFsw03b)
        Me.tabFsw.Controls.Add(Me.labFsw03a)
        Me.tabFsw.Controls.Add(Me.butFsw03)
        Me.tabFsw.Controls.Add(Me.labFsw02b)
        Me.tabFsw.Controls.Add(Me.labFsw02a)
        Me.tabFsw.Controls.Add(Me.butFsw02)
        Me.tabFsw.Controls.Add(Me.labFsw01b)
        Me.tabFsw.Controls.Add(Me.labFsw01a)
        Me.tabFsw.Controls.Add(Me.butFsw01)
        Me.tabFsw.Controls.Add(Me.labBody)
        Me.tabFsw.Controls.Add(Me.tabFswPage)
        Me.tabFsw.Location = New System.Drawing.Point(4, 25)
        Me.tabFsw.Name = "tabFsw"
        Me.tabFsw.Size = New System.Drawing.Size(825, 511)
        Me.tabFsw.TabIndex = 10
        Me.tabFsw.Text = " Footswitches "
        '
        'labAboutUpDown
        '
        Me.labAboutUpDown.Cursor = System.Windows.Forms.Cursors.Help
        Me.labAboutUpDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.labAboutUpDown.ForeColor = System.Drawing.Color.Silver
        Me.labAboutUpDown.Image = My.Resources.Resources.info
        Me.labAboutUpDown.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labAboutUpDown.Location = New System.Drawing.Point(472, 46)
        Me.labAboutUpDown.Name = "labAboutUpDown"
        Me.labAboutUpDown.Size = New System.Drawing.Size(194, 19)
        Me.labAboutUpDown.TabIndex = 48
        Me.labAboutUpDown.Text = "Up/Down Footswitches ..."
        Me.labAboutUpDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPageBank
        '
        Me.labPageBank.AutoSize = True
        Me.labPageBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPageBank.ForeColor = System.Drawing.Color.White
        Me.labPageBank.Location = New System.Drawing.Point(222, 46)
        Me.labPageBank.Name = "labPageBank"
        Me.labPageBank.Size = New System.Drawing.Size(88, 16)
        Me.labPageBank.TabIndex = 15
        Me.labPageBank.Text = "Page 1 Bank:"
        Me.ToolTip1.SetToolTip(Me.labPageBank, "Set a bank when you select this page." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can still change banks provided you " & _
        "use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bank change footswitches on this same page.")
        '
        'labPageName
        '
        Me.labPageName.AutoSize = True
        Me.labPageName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPageName.ForeColor = System.Drawing.Color.White
        Me.labPageName.Location = New System.Drawing.Point(34, 46)
        Me.labPageName.Name = "labPageName"
        Me.labPageName.Size = New System.Drawing.Size(94, 16)
        Me.labPageName.TabIndex = 13
        Me.labPageName.Text = "Page 1 Name:"
        Me.ToolTip1.SetToolTip(Me.labPageName, "Show page name INSTEAD of effects on the LCD")
        '
        'lstPageBank
        '
        Me.lstPageBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPageBank.FormattingEnabled = True
        Me.lstPageBank.Location = New System.Drawing.Point(317, 43)
        Me.lstPageBank.Name = "lstPageBank"
        Me.lstPageBank.Size = New System.Drawing.Size(121, 24)
        Me.lstPageBank.TabIndex = 16
        '
        'txtPageName
        '
        Me.txtPageName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageName.Location = New System.Drawing.Point(134, 43)
        Me.txtPageName.MaxLength = 5
        Me.txtPageName.Name = "txtPageName"
        Me.txtPageName.Size = New System.Drawing.Size(65, 22)
        Me.txtPageName.TabIndex = 14
        '
        'labPageWarning
        '
        Me.labPageWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPageWarning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labPageWarning.Location = New System.Drawing.Point(30, 465)
        Me.labPageWarning.Name = "labPageWarning"
        Me.labPageWarning.Size = New System.Drawing.Size(771, 17)
        Me.labPageWarning.TabIndex = 47
        Me.labPageWarning.Text = "WARNING:  This page doesn't have a PAGE footswitch to return to the previous page" & _
    ", or to go to another page"
        Me.labPageWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPageWarning.Visible = False
        '
        'butClearFsw
        '
        Me.butClearFsw.BackColor = System.Drawing.Color.Gainsboro
        Me.butClearFsw.ForeColor = System.Drawing.Color.Black
        Me.butClearFsw.Location = New System.Drawing.Point(674, 38)
        Me.butClearFsw.Name = "butClearFsw"
        Me.butClearFsw.Size = New System.Drawing.Size(121, 33)
        Me.butClearFsw.TabIndex = 18
        Me.butClearFsw.Text = "Clear All ..."
        Me.ToolTip1.SetToolTip(Me.butClearFsw, "Clear all footswitch assignments on this page.")
        Me.butClearFsw.UseVisualStyleBackColor = False
        '
        'labAndHold
        '
        Me.labAndHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAndHold.ForeColor = System.Drawing.Color.Silver
        Me.labAndHold.Location = New System.Drawing.Point(30, 408)
        Me.labAndHold.Name = "labAndHold"
        Me.labAndHold.Size = New System.Drawing.Size(771, 17)
        Me.labAndHold.TabIndex = 45
        Me.labAndHold.Text = """and ..."" means press footswitch for the 1st function AND optionally hold footswit" & _
    "ch down for the 2nd function as well"
        Me.labAndHold.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAndHold.Visible = False
        '
        'labOrHold
        '
        Me.labOrHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOrHold.ForeColor = System.Drawing.Color.Silver
        Me.labOrHold.Location = New System.Drawing.Point(30, 425)
        Me.labOrHold.Name = "labOrHold"
        Me.labOrHold.Size = New System.Drawing.Size(771, 17)
        Me.labOrHold.TabIndex = 46
        Me.labOrHold.Text = """or ..."" means press & release footswitch for the 1st function OR hold footswitch " & _
    "down for the 2nd function instead"
        Me.labOrHold.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labOrHold.UseMnemonic = False
        Me.labOrHold.Visible = False
        '
        'labFswAlso
        '
        Me.labFswAlso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFswAlso.ForeColor = System.Drawing.Color.Silver
        Me.labFswAlso.Location = New System.Drawing.Point(30, 391)
        Me.labFswAlso.Name = "labFswAlso"
        Me.labFswAlso.Size = New System.Drawing.Size(771, 17)
        Me.labFswAlso.TabIndex = 44
        Me.labFswAlso.Text = """also ..."" means press the footswitch for BOTH 1st and 2nd functions"
        Me.labFswAlso.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labFswAlso.Visible = False
        '
        'labFsw12b
        '
        Me.labFsw12b.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw12b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw12b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw12b.ForeColor = System.Drawing.Color.White
        Me.labFsw12b.Location = New System.Drawing.Point(673, 181)
        Me.labFsw12b.Name = "labFsw12b"
        Me.labFsw12b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw12b.TabIndex = 30
        Me.labFsw12b.Text = "Prev Page"
        Me.labFsw12b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw12b.Visible = False
        '
        'labFsw12a
        '
        Me.labFsw12a.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw12a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw12a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw12a.ForeColor = System.Drawing.Color.White
        Me.labFsw12a.Location = New System.Drawing.Point(673, 162)
        Me.labFsw12a.Name = "labFsw12a"
        Me.labFsw12a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw12a.TabIndex = 29
        Me.labFsw12a.Text = "Bank Down"
        Me.labFsw12a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw12
        '
        Me.butFsw12.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw12.ForeColor = System.Drawing.Color.Black
        Me.butFsw12.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw12.Location = New System.Drawing.Point(673, 124)
        Me.butFsw12.Name = "butFsw12"
        Me.butFsw12.Size = New System.Drawing.Size(121, 37)
        Me.butFsw12.TabIndex = 6
        Me.butFsw12.Tag = "True"
        Me.butFsw12.Text = "Pedal"
        Me.butFsw12.UseVisualStyleBackColor = False
        '
        'labFsw11b
        '
        Me.labFsw11b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw11b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw11b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw11b.ForeColor = System.Drawing.Color.White
        Me.labFsw11b.Location = New System.Drawing.Point(545, 181)
        Me.labFsw11b.Name = "labFsw11b"
        Me.labFsw11b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw11b.TabIndex = 28
        Me.labFsw11b.Text = "Patch 0"
        Me.labFsw11b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw11b.Visible = False
        '
        'labFsw11a
        '
        Me.labFsw11a.BackColor = System.Drawing.Color.LimeGreen
        Me.labFsw11a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw11a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw11a.ForeColor = System.Drawing.Color.White
        Me.labFsw11a.Location = New System.Drawing.Point(545, 162)
        Me.labFsw11a.Name = "labFsw11a"
        Me.labFsw11a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw11a.TabIndex = 27
        Me.labFsw11a.Text = "Effect 1"
        Me.labFsw11a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw11
        '
        Me.butFsw11.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw11.ForeColor = System.Drawing.Color.Black
        Me.butFsw11.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw11.Location = New System.Drawing.Point(545, 124)
        Me.butFsw11.Name = "butFsw11"
        Me.butFsw11.Size = New System.Drawing.Size(121, 37)
        Me.butFsw11.TabIndex = 5
        Me.butFsw11.Tag = "True"
        Me.butFsw11.Text = "11"
        Me.butFsw11.UseVisualStyleBackColor = False
        '
        'labFsw10b
        '
        Me.labFsw10b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw10b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw10b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw10b.ForeColor = System.Drawing.Color.White
        Me.labFsw10b.Location = New System.Drawing.Point(417, 181)
        Me.labFsw10b.Name = "labFsw10b"
        Me.labFsw10b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw10b.TabIndex = 26
        Me.labFsw10b.Text = "Patch 0"
        Me.labFsw10b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw10b.Visible = False
        '
        'labFsw10a
        '
        Me.labFsw10a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw10a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw10a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw10a.ForeColor = System.Drawing.Color.White
        Me.labFsw10a.Location = New System.Drawing.Point(417, 162)
        Me.labFsw10a.Name = "labFsw10a"
        Me.labFsw10a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw10a.TabIndex = 25
        Me.labFsw10a.Text = "Patch 1"
        Me.labFsw10a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw10
        '
        Me.butFsw10.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw10.ForeColor = System.Drawing.Color.Black
        Me.butFsw10.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw10.Location = New System.Drawing.Point(417, 124)
        Me.butFsw10.Name = "butFsw10"
        Me.butFsw10.Size = New System.Drawing.Size(121, 37)
        Me.butFsw10.TabIndex = 4
        Me.butFsw10.Tag = "True"
        Me.butFsw10.Text = "10"
        Me.butFsw10.UseVisualStyleBackColor = False
        '
        'labFsw09b
        '
        Me.labFsw09b.BackColor = System.Drawing.Color.RoyalBlue
        Me.labFsw09b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw09b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw09b.ForeColor = System.Drawing.Color.White
        Me.labFsw09b.Location = New System.Drawing.Point(289, 181)
        Me.labFsw09b.Name = "labFsw09b"
        Me.labFsw09b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw09b.TabIndex = 24
        Me.labFsw09b.Text = "also Prev Page"
        Me.labFsw09b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw09b.Visible = False
        '
        'labFsw09a
        '
        Me.labFsw09a.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw09a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw09a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw09a.ForeColor = System.Drawing.Color.White
        Me.labFsw09a.Location = New System.Drawing.Point(289, 162)
        Me.labFsw09a.Name = "labFsw09a"
        Me.labFsw09a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw09a.TabIndex = 23
        Me.labFsw09a.Text = "Backtrack"
        Me.labFsw09a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw09
        '
        Me.butFsw09.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw09.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw09.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw09.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw09.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw09.ForeColor = System.Drawing.Color.Black
        Me.butFsw09.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw09.Location = New System.Drawing.Point(289, 124)
        InitializeMidiPatchEffectTabs()
        InitializePedalsTab()
        InitializeStepperPcOverrideLibraryTabs()
        InitializeFswMenu()
    End Sub

End Class
