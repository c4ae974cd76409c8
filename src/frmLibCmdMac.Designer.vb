<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibCmdMac
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibCmdMac))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabPause = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.labMSec = New System.Windows.Forms.Label()
        Me.spnPause = New System.Windows.Forms.NumericUpDown()
        Me.tabFxState = New System.Windows.Forms.TabPage()
        Me.spnSendMidi = New System.Windows.Forms.NumericUpDown()
        Me.lstSendMIDI = New System.Windows.Forms.ComboBox()
        Me.spnUpDown = New System.Windows.Forms.NumericUpDown()
        Me.lstUpDown = New System.Windows.Forms.ComboBox()
        Me.optFxLedSendMIDI = New System.Windows.Forms.RadioButton()
        Me.optFxLedUpDown = New System.Windows.Forms.RadioButton()
        Me.optFxLed19 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstEffect = New System.Windows.Forms.ComboBox()
        Me.tabBank = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstPatch = New System.Windows.Forms.ComboBox()
        Me.optSetPatch = New System.Windows.Forms.RadioButton()
        Me.optSetBank = New System.Windows.Forms.RadioButton()
        Me.lstBank = New System.Windows.Forms.ComboBox()
        Me.tabRelays = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lstRelay4 = New System.Windows.Forms.ComboBox()
        Me.lstRelay3 = New System.Windows.Forms.ComboBox()
        Me.lstRelay2 = New System.Windows.Forms.ComboBox()
        Me.lstRelay1 = New System.Windows.Forms.ComboBox()
        Me.tabPage = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstPage = New System.Windows.Forms.ComboBox()
        Me.tabAxeFx = New System.Windows.Forms.TabPage()
        Me.optAxeFxScene = New System.Windows.Forms.RadioButton()
        Me.optAxeFxTempo = New System.Windows.Forms.RadioButton()
        Me.optAxeFxPatch = New System.Windows.Forms.RadioButton()
        Me.optAxeFxBlocks = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tabMacro = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.spnMacro = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain.SuspendLayout()
        Me.tabPause.SuspendLayout()
        CType(Me.spnPause, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFxState.SuspendLayout()
        CType(Me.spnSendMidi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBank.SuspendLayout()
        Me.tabRelays.SuspendLayout()
        Me.tabPage.SuspendLayout()
        Me.tabAxeFx.SuspendLayout()
        Me.tabMacro.SuspendLayout()
        CType(Me.spnMacro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabPause)
        Me.tabMain.Controls.Add(Me.tabFxState)
        Me.tabMain.Controls.Add(Me.tabBank)
        Me.tabMain.Controls.Add(Me.tabRelays)
        Me.tabMain.Controls.Add(Me.tabPage)
        Me.tabMain.Controls.Add(Me.tabAxeFx)
        Me.tabMain.Controls.Add(Me.tabMacro)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabMain.Location = New System.Drawing.Point(0, 118)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(474, 173)
        Me.tabMain.TabIndex = 1
        '
        'tabPause
        '
        Me.tabPause.BackgroundImage = My.Resources.Resources.tile
        Me.tabPause.Controls.Add(Me.Label5)
        Me.tabPause.Controls.Add(Me.labMSec)
        Me.tabPause.Controls.Add(Me.spnPause)
        Me.tabPause.Location = New System.Drawing.Point(4, 24)
        Me.tabPause.Name = "tabPause"
        Me.tabPause.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPause.Size = New System.Drawing.Size(466, 145)
        Me.tabPause.TabIndex = 0
        Me.tabPause.Text = "Pause"
        Me.tabPause.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(31, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(374, 47)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Keep pauses as short as possible (the MFC will be locked during a pause).  These " &
    "times are approximate."
        '
        'labMSec
        '
        Me.labMSec.AutoSize = True
        Me.labMSec.ForeColor = System.Drawing.Color.White
        Me.labMSec.Location = New System.Drawing.Point(105, 45)
        Me.labMSec.Name = "labMSec"
        Me.labMSec.Size = New System.Drawing.Size(76, 15)
        Me.labMSec.TabIndex = 1
        Me.labMSec.Text = "milliseconds"
        '
        'spnPause
        '
        Me.spnPause.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.spnPause.Location = New System.Drawing.Point(34, 43)
        Me.spnPause.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.spnPause.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnPause.Name = "spnPause"
        Me.spnPause.Size = New System.Drawing.Size(59, 21)
        Me.spnPause.TabIndex = 0
        Me.spnPause.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabFxState
        '
        Me.tabFxState.BackgroundImage = My.Resources.Resources.tile
        Me.tabFxState.Controls.Add(Me.spnSendMidi)
        Me.tabFxState.Controls.Add(Me.lstSendMIDI)
        Me.tabFxState.Controls.Add(Me.spnUpDown)
        Me.tabFxState.Controls.Add(Me.lstUpDown)
        Me.tabFxState.Controls.Add(Me.optFxLedSendMIDI)
        Me.tabFxState.Controls.Add(Me.optFxLedUpDown)
        Me.tabFxState.Controls.Add(Me.optFxLed19)
        Me.tabFxState.Controls.Add(Me.Label6)
        Me.tabFxState.Controls.Add(Me.lstEffect)
        Me.tabFxState.Location = New System.Drawing.Point(4, 24)
        Me.tabFxState.Name = "tabFxState"
        Me.tabFxState.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFxState.Size = New System.Drawing.Size(466, 145)
        Me.tabFxState.TabIndex = 1
        Me.tabFxState.Text = "Effect LEDs"
        Me.tabFxState.UseVisualStyleBackColor = True
        '
        'spnSendMidi
        '
        Me.spnSendMidi.Enabled = False
        Me.spnSendMidi.Location = New System.Drawing.Point(255, 93)
        Me.spnSendMidi.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnSendMidi.Name = "spnSendMidi"
        Me.spnSendMidi.Size = New System.Drawing.Size(49, 21)
        Me.spnSendMidi.TabIndex = 8
        Me.spnSendMidi.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lstSendMIDI
        '
        Me.lstSendMIDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSendMIDI.Enabled = False
        Me.lstSendMIDI.FormattingEnabled = True
        Me.lstSendMIDI.Location = New System.Drawing.Point(143, 92)
        Me.lstSendMIDI.Name = "lstSendMIDI"
        Me.lstSendMIDI.Size = New System.Drawing.Size(101, 23)
        Me.lstSendMIDI.TabIndex = 7
        '
        'spnUpDown
        '
        Me.spnUpDown.Enabled = False
        Me.spnUpDown.Location = New System.Drawing.Point(255, 58)
        Me.spnUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnUpDown.Name = "spnUpDown"
        Me.spnUpDown.Size = New System.Drawing.Size(49, 21)
        Me.spnUpDown.TabIndex = 5
        Me.spnUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lstUpDown
        '
        Me.lstUpDown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUpDown.Enabled = False
        Me.lstUpDown.FormattingEnabled = True
        Me.lstUpDown.Location = New System.Drawing.Point(143, 57)
        Me.lstUpDown.Name = "lstUpDown"
        Me.lstUpDown.Size = New System.Drawing.Size(101, 23)
        Me.lstUpDown.TabIndex = 4
        '
        'optFxLedSendMIDI
        '
        Me.optFxLedSendMIDI.ForeColor = System.Drawing.Color.White
        Me.optFxLedSendMIDI.Location = New System.Drawing.Point(21, 84)
        Me.optFxLedSendMIDI.Name = "optFxLedSendMIDI"
        Me.optFxLedSendMIDI.Size = New System.Drawing.Size(103, 43)
        Me.optFxLedSendMIDI.TabIndex = 6
        Me.optFxLedSendMIDI.Text = "Send MIDI Group Value"
        Me.optFxLedSendMIDI.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.optFxLedSendMIDI, "A value of 0 will clear all LEDs in the group.")
        Me.optFxLedSendMIDI.UseVisualStyleBackColor = True
        '
        'optFxLedUpDown
        '
        Me.optFxLedUpDown.AutoSize = True
        Me.optFxLedUpDown.ForeColor = System.Drawing.Color.White
        Me.optFxLedUpDown.Location = New System.Drawing.Point(21, 59)
        Me.optFxLedUpDown.Name = "optFxLedUpDown"
        Me.optFxLedUpDown.Size = New System.Drawing.Size(102, 19)
        Me.optFxLedUpDown.TabIndex = 3
        Me.optFxLedUpDown.Text = "Stepper Value"
        Me.ToolTip1.SetToolTip(Me.optFxLedUpDown, "An value outside lower and upper limits will set the start value.")
        Me.optFxLedUpDown.UseVisualStyleBackColor = True
        '
        'optFxLed19
        '
        Me.optFxLed19.AutoSize = True
        Me.optFxLed19.Checked = True
        Me.optFxLed19.ForeColor = System.Drawing.Color.White
        Me.optFxLed19.Location = New System.Drawing.Point(21, 24)
        Me.optFxLed19.Name = "optFxLed19"
        Me.optFxLed19.Size = New System.Drawing.Size(116, 19)
        Me.optFxLed19.TabIndex = 0
        Me.optFxLed19.TabStop = True
        Me.optFxLed19.Text = "Effect 1-9, TapFx"
        Me.optFxLed19.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(330, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 94)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "These commands set effect states and LEDs.  They do NOT send MIDI messages."
        '
        'lstEffect
        '
        Me.lstEffect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstEffect.FormattingEnabled = True
        Me.lstEffect.Location = New System.Drawing.Point(143, 23)
        Me.lstEffect.Name = "lstEffect"
        Me.lstEffect.Size = New System.Drawing.Size(101, 23)
        Me.lstEffect.TabIndex = 1
        '
        'tabBank
        '
        Me.tabBank.BackgroundImage = My.Resources.Resources.tile
        Me.tabBank.Controls.Add(Me.Label8)
        Me.tabBank.Controls.Add(Me.Label7)
        Me.tabBank.Controls.Add(Me.lstPatch)
        Me.tabBank.Controls.Add(Me.optSetPatch)
        Me.tabBank.Controls.Add(Me.optSetBank)
        Me.tabBank.Controls.Add(Me.lstBank)
        Me.tabBank.Location = New System.Drawing.Point(4, 24)
        Me.tabBank.Name = "tabBank"
        Me.tabBank.Size = New System.Drawing.Size(466, 145)
        Me.tabBank.TabIndex = 2
        Me.tabBank.Text = "Bank/Patch"
        Me.tabBank.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(55, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(377, 40)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Setting current bank and patch DON'T send MIDI messages" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "They set MFC's bank/pat" &
    "ch and displayed bank/patch"
        Me.ToolTip1.SetToolTip(Me.Label8, "Insert a ""Select/Reest Current Patch"" command after setting bank and patch to com" &
        "pletely select a MFC patch")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(317, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "(in current bank)"
        '
        'lstPatch
        '
        Me.lstPatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPatch.Enabled = False
        Me.lstPatch.FormattingEnabled = True
        Me.lstPatch.Location = New System.Drawing.Point(210, 62)
        Me.lstPatch.Name = "lstPatch"
        Me.lstPatch.Size = New System.Drawing.Size(101, 23)
        Me.lstPatch.TabIndex = 3
        '
        'optSetPatch
        '
        Me.optSetPatch.AutoSize = True
        Me.optSetPatch.ForeColor = System.Drawing.Color.White
        Me.optSetPatch.Location = New System.Drawing.Point(42, 63)
        Me.optSetPatch.Name = "optSetPatch"
        Me.optSetPatch.Size = New System.Drawing.Size(154, 19)
        Me.optSetPatch.TabIndex = 2
        Me.optSetPatch.Text = "Set MFC Patch Number"
        Me.optSetPatch.UseVisualStyleBackColor = True
        '
        'optSetBank
        '
        Me.optSetBank.AutoSize = True
        Me.optSetBank.Checked = True
        Me.optSetBank.ForeColor = System.Drawing.Color.White
        Me.optSetBank.Location = New System.Drawing.Point(42, 38)
        Me.optSetBank.Name = "optSetBank"
        Me.optSetBank.Size = New System.Drawing.Size(137, 19)
        Me.optSetBank.TabIndex = 0
        Me.optSetBank.TabStop = True
        Me.optSetBank.Text = "Set MFC Patch Bank"
        Me.optSetBank.UseVisualStyleBackColor = True
        '
        'lstBank
        '
        Me.lstBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstBank.FormattingEnabled = True
        Me.lstBank.Location = New System.Drawing.Point(210, 37)
        Me.lstBank.Name = "lstBank"
        Me.lstBank.Size = New System.Drawing.Size(101, 23)
        Me.lstBank.TabIndex = 1
        '
        'tabRelays
        '
        Me.tabRelays.BackgroundImage = My.Resources.Resources.tile
        Me.tabRelays.Controls.Add(Me.Label12)
        Me.tabRelays.Controls.Add(Me.Label11)
        Me.tabRelays.Controls.Add(Me.Label10)
        Me.tabRelays.Controls.Add(Me.Label9)
        Me.tabRelays.Controls.Add(Me.lstRelay4)
        Me.tabRelays.Controls.Add(Me.lstRelay3)
        Me.tabRelays.Controls.Add(Me.lstRelay2)
        Me.tabRelays.Controls.Add(Me.lstRelay1)
        Me.tabRelays.ForeColor = System.Drawing.Color.White
        Me.tabRelays.Location = New System.Drawing.Point(4, 24)
        Me.tabRelays.Name = "tabRelays"
        Me.tabRelays.Size = New System.Drawing.Size(466, 145)
        Me.tabRelays.TabIndex = 4
        Me.tabRelays.Text = "Set Relays"
        Me.tabRelays.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(240, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Relay 4"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(240, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Relay 3"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(41, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Relay 2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(41, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Relay 1"
        '
        'lstRelay4
        '
        Me.lstRelay4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRelay4.FormattingEnabled = True
        Me.lstRelay4.Location = New System.Drawing.Point(305, 76)
        Me.lstRelay4.Name = "lstRelay4"
        Me.lstRelay4.Size = New System.Drawing.Size(101, 23)
        Me.lstRelay4.TabIndex = 7
        '
        'lstRelay3
        '
        Me.lstRelay3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRelay3.FormattingEnabled = True
        Me.lstRelay3.Location = New System.Drawing.Point(305, 47)
        Me.lstRelay3.Name = "lstRelay3"
        Me.lstRelay3.Size = New System.Drawing.Size(101, 23)
        Me.lstRelay3.TabIndex = 5
        '
        'lstRelay2
        '
        Me.lstRelay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRelay2.FormattingEnabled = True
        Me.lstRelay2.Location = New System.Drawing.Point(106, 76)
        Me.lstRelay2.Name = "lstRelay2"
        Me.lstRelay2.Size = New System.Drawing.Size(101, 23)
        Me.lstRelay2.TabIndex = 3
        '
        'lstRelay1
        '
        Me.lstRelay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRelay1.FormattingEnabled = True
        Me.lstRelay1.Location = New System.Drawing.Point(106, 47)
        Me.lstRelay1.Name = "lstRelay1"
        Me.lstRelay1.Size = New System.Drawing.Size(101, 23)
        Me.lstRelay1.TabIndex = 1
        '
        'tabPage
        '
        Me.tabPage.BackgroundImage = My.Resources.Resources.tile
        Me.tabPage.Controls.Add(Me.Label1)
        Me.tabPage.Controls.Add(Me.lstPage)
        Me.tabPage.Location = New System.Drawing.Point(4, 24)
        Me.tabPage.Name = "tabPage"
        Me.tabPage.Size = New System.Drawing.Size(466, 145)
        Me.tabPage.TabIndex = 6
        Me.tabPage.Text = "Set Page"
        Me.tabPage.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(210, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(218, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sets an MFC footswitch page"
        '
        'lstPage
        '
        Me.lstPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPage.FormattingEnabled = True
        Me.lstPage.Location = New System.Drawing.Point(54, 59)
        Me.lstPage.Name = "lstPage"
        Me.lstPage.Size = New System.Drawing.Size(122, 23)
        Me.lstPage.TabIndex = 2
        '
        'tabAxeFx
        '
        Me.tabAxeFx.BackgroundImage = My.Resources.Resources.tile
        Me.tabAxeFx.Controls.Add(Me.optAxeFxScene)
        Me.tabAxeFx.Controls.Add(Me.optAxeFxTempo)
        Me.tabAxeFx.Controls.Add(Me.optAxeFxPatch)
        Me.tabAxeFx.Controls.Add(Me.optAxeFxBlocks)
        Me.tabAxeFx.Controls.Add(Me.Label13)
        Me.tabAxeFx.Location = New System.Drawing.Point(4, 24)
        Me.tabAxeFx.Name = "tabAxeFx"
        Me.tabAxeFx.Size = New System.Drawing.Size(466, 145)
        Me.tabAxeFx.TabIndex = 7
        Me.tabAxeFx.Text = " Axe-Fx "
        Me.tabAxeFx.UseVisualStyleBackColor = True
        '
        'optAxeFxScene
        '
        Me.optAxeFxScene.AutoSize = True
        Me.optAxeFxScene.Enabled = False
        Me.optAxeFxScene.ForeColor = System.Drawing.Color.White
        Me.optAxeFxScene.Location = New System.Drawing.Point(40, 71)
        Me.optAxeFxScene.Name = "optAxeFxScene"
        Me.optAxeFxScene.Size = New System.Drawing.Size(171, 19)
        Me.optAxeFxScene.TabIndex = 2
        Me.optAxeFxScene.TabStop = True
        Me.optAxeFxScene.Text = "Get Axe-Fx III Scene Name"
        Me.optAxeFxScene.UseVisualStyleBackColor = True
        '
        'optAxeFxTempo
        '
        Me.optAxeFxTempo.AutoSize = True
        Me.optAxeFxTempo.ForeColor = System.Drawing.Color.White
        Me.optAxeFxTempo.Location = New System.Drawing.Point(40, 96)
        Me.optAxeFxTempo.Name = "optAxeFxTempo"
        Me.optAxeFxTempo.Size = New System.Drawing.Size(126, 19)
        Me.optAxeFxTempo.TabIndex = 3
        Me.optAxeFxTempo.TabStop = True
        Me.optAxeFxTempo.Text = "Get Axe-Fx Tempo"
        Me.ToolTip1.SetToolTip(Me.optAxeFxTempo, "Record the tempo of the current patch for backtracking purposes.")
        Me.optAxeFxTempo.UseVisualStyleBackColor = True
        '
        'optAxeFxPatch
        '
        Me.optAxeFxPatch.AutoSize = True
        Me.optAxeFxPatch.ForeColor = System.Drawing.Color.White
        Me.optAxeFxPatch.Location = New System.Drawing.Point(40, 46)
        Me.optAxeFxPatch.Name = "optAxeFxPatch"
        Me.optAxeFxPatch.Size = New System.Drawing.Size(155, 19)
        Me.optAxeFxPatch.TabIndex = 1
        Me.optAxeFxPatch.TabStop = True
        Me.optAxeFxPatch.Text = "Get Axe-Fx Patch Name"
        Me.optAxeFxPatch.UseVisualStyleBackColor = True
        '
        'optAxeFxBlocks
        '
        Me.optAxeFxBlocks.AutoSize = True
        Me.optAxeFxBlocks.Checked = True
        Me.optAxeFxBlocks.ForeColor = System.Drawing.Color.White
        Me.optAxeFxBlocks.Location = New System.Drawing.Point(40, 22)
        Me.optAxeFxBlocks.Name = "optAxeFxBlocks"
        Me.optAxeFxBlocks.Size = New System.Drawing.Size(175, 19)
        Me.optAxeFxBlocks.TabIndex = 0
        Me.optAxeFxBlocks.TabStop = True
        Me.optAxeFxBlocks.Text = "Get Axe-Fx Block (IA) States"
        Me.optAxeFxBlocks.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(272, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 63)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "These commands are actioned at the end of the book."
        '
        'tabMacro
        '
        Me.tabMacro.BackgroundImage = My.Resources.Resources.tile
        Me.tabMacro.Controls.Add(Me.Label4)
        Me.tabMacro.Controls.Add(Me.Label3)
        Me.tabMacro.Controls.Add(Me.spnMacro)
        Me.tabMacro.Controls.Add(Me.Label2)
        Me.tabMacro.Location = New System.Drawing.Point(4, 24)
        Me.tabMacro.Name = "tabMacro"
        Me.tabMacro.Size = New System.Drawing.Size(466, 145)
        Me.tabMacro.TabIndex = 5
        Me.tabMacro.Text = "Macro"
        Me.tabMacro.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(173, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 55)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Select your first book number here, then add more with ""Insert Hex"" on the main L" &
    "ibrary window."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(31, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Book number"
        '
        'spnMacro
        '
        Me.spnMacro.Location = New System.Drawing.Point(34, 43)
        Me.spnMacro.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnMacro.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnMacro.Name = "spnMacro"
        Me.spnMacro.Size = New System.Drawing.Size(59, 21)
        Me.spnMacro.TabIndex = 1
        Me.spnMacro.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(31, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(413, 54)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(360, 14)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(87, 48)
        Me.butOK.TabIndex = 2
        Me.butOK.Text = "Insert Command"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(360, 68)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(87, 27)
        Me.butCancel.TabIndex = 3
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'labInfo
        '
        Me.labInfo.BackColor = System.Drawing.Color.Transparent
        Me.labInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.Silver
        Me.labInfo.Location = New System.Drawing.Point(12, 14)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(282, 60)
        Me.labInfo.TabIndex = 0
        Me.labInfo.Text = "Library commands must NOT be placed inside MIDI messages.  They must be before, b" &
    "etween or after MIDI messages."
        '
        'frmLibCmdMac
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(474, 291)
        Me.Controls.Add(Me.labInfo)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLibCmdMac"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Library Commands"
        Me.tabMain.ResumeLayout(False)
        Me.tabPause.ResumeLayout(False)
        Me.tabPause.PerformLayout()
        CType(Me.spnPause, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFxState.ResumeLayout(False)
        Me.tabFxState.PerformLayout()
        CType(Me.spnSendMidi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBank.ResumeLayout(False)
        Me.tabBank.PerformLayout()
        Me.tabRelays.ResumeLayout(False)
        Me.tabRelays.PerformLayout()
        Me.tabPage.ResumeLayout(False)
        Me.tabAxeFx.ResumeLayout(False)
        Me.tabAxeFx.PerformLayout()
        Me.tabMacro.ResumeLayout(False)
        Me.tabMacro.PerformLayout()
        CType(Me.spnMacro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As TabControl
    Friend WithEvents tabPause As TabPage
    Friend WithEvents tabFxState As TabPage
    Friend WithEvents tabBank As TabPage
    Friend WithEvents tabRelays As TabPage
    Friend WithEvents tabMacro As TabPage
    Friend WithEvents butOK As Button
    Friend WithEvents butCancel As Button
    Friend WithEvents labInfo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents labMSec As Label
    Friend WithEvents spnPause As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents spnMacro As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lstEffect As ComboBox
    Friend WithEvents lstBank As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lstRelay4 As ComboBox
    Friend WithEvents lstRelay3 As ComboBox
    Friend WithEvents lstRelay2 As ComboBox
    Friend WithEvents lstRelay1 As ComboBox
    Friend WithEvents tabPage As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents lstPage As ComboBox
    Friend WithEvents tabAxeFx As TabPage
    Friend WithEvents optAxeFxPatch As RadioButton
    Friend WithEvents optAxeFxBlocks As RadioButton
    Friend WithEvents Label13 As Label
    Friend WithEvents optAxeFxTempo As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents spnSendMidi As NumericUpDown
    Friend WithEvents lstSendMIDI As ComboBox
    Friend WithEvents spnUpDown As NumericUpDown
    Friend WithEvents lstUpDown As ComboBox
    Friend WithEvents optFxLedSendMIDI As RadioButton
    Friend WithEvents optFxLedUpDown As RadioButton
    Friend WithEvents optFxLed19 As RadioButton
    Friend WithEvents optSetBank As RadioButton
    Friend WithEvents lstPatch As ComboBox
    Friend WithEvents optSetPatch As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents optAxeFxScene As RadioButton
End Class
