<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibrary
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
        Me.labSpace = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.labError = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optAdjustment = New System.Windows.Forms.RadioButton()
        Me.chkNullRPN = New System.Windows.Forms.CheckBox()
        Me.chkRunStatus = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.butDisplay = New System.Windows.Forms.Button()
        Me.butAxeFx = New System.Windows.Forms.Button()
        Me.labAxeFxTempo = New System.Windows.Forms.Label()
        Me.labHelp = New System.Windows.Forms.Label()
        Me.butCommand = New System.Windows.Forms.Button()
        Me.butHex = New System.Windows.Forms.Button()
        Me.spnDec = New System.Windows.Forms.NumericUpDown()
        Me.labHex = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabHex = New System.Windows.Forms.TabPage()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.tabPC = New System.Windows.Forms.TabPage()
        Me.butPC = New System.Windows.Forms.Button()
        Me.chkLSB = New System.Windows.Forms.CheckBox()
        Me.chkMSB = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.spnPCNum = New System.Windows.Forms.NumericUpDown()
        Me.spnBankLSB = New System.Windows.Forms.NumericUpDown()
        Me.spnBankMSB = New System.Windows.Forms.NumericUpDown()
        Me.spnChannelPC = New System.Windows.Forms.NumericUpDown()
        Me.tabCC = New System.Windows.Forms.TabPage()
        Me.labMidiBank = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.spnCCNum = New System.Windows.Forms.NumericUpDown()
        Me.butCC = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.spnCCVal = New System.Windows.Forms.NumericUpDown()
        Me.spnChannelCC = New System.Windows.Forms.NumericUpDown()
        Me.tabRPN = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.spnChannelRPN = New System.Windows.Forms.NumericUpDown()
        Me.spnDataLSB = New System.Windows.Forms.NumericUpDown()
        Me.chkDataLSB = New System.Windows.Forms.CheckBox()
        Me.labDataMSB = New System.Windows.Forms.Label()
        Me.spnDataMSB = New System.Windows.Forms.NumericUpDown()
        Me.labLsbRPN = New System.Windows.Forms.Label()
        Me.spnLsbRPN = New System.Windows.Forms.NumericUpDown()
        Me.labMsbRPN = New System.Windows.Forms.Label()
        Me.optRPN = New System.Windows.Forms.RadioButton()
        Me.optNRPN = New System.Windows.Forms.RadioButton()
        Me.spnMsbRPN = New System.Windows.Forms.NumericUpDown()
        Me.butRPN = New System.Windows.Forms.Button()
        Me.tabNotes = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.butNote = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.spnNoteChannel = New System.Windows.Forms.NumericUpDown()
        Me.spnNoteVelocity = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.spnNoteNumber = New System.Windows.Forms.NumericUpDown()
        Me.tabAxeFX = New System.Windows.Forms.TabPage()
        Me.spnTempo = New System.Windows.Forms.NumericUpDown()
        Me.optAxeFxSetTempo = New System.Windows.Forms.RadioButton()
        Me.optAxeFxChecksum = New System.Windows.Forms.RadioButton()
        Me.labAxeFx = New System.Windows.Forms.Label()
        Me.labConvert = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        CType(Me.spnDec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabHex.SuspendLayout()
        Me.tabPC.SuspendLayout()
        CType(Me.spnPCNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnBankLSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnBankMSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnChannelPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCC.SuspendLayout()
        CType(Me.spnCCNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnCCVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnChannelCC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRPN.SuspendLayout()
        CType(Me.spnChannelRPN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDataLSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDataMSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnLsbRPN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnMsbRPN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotes.SuspendLayout()
        CType(Me.spnNoteChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnNoteVelocity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnNoteNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAxeFX.SuspendLayout()
        CType(Me.spnTempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labSpace
        '
        Me.labSpace.BackColor = System.Drawing.Color.Transparent
        Me.labSpace.ForeColor = System.Drawing.Color.Silver
        Me.labSpace.Location = New System.Drawing.Point(369, 290)
        Me.labSpace.Name = "labSpace"
        Me.labSpace.Size = New System.Drawing.Size(115, 21)
        Me.labSpace.TabIndex = 8
        Me.labSpace.Text = "Free bytes:"
        Me.labSpace.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.txtMessage.HideSelection = False
        Me.txtMessage.Location = New System.Drawing.Point(24, 112)
        Me.txtMessage.MaxLength = 1024
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(339, 175)
        Me.txtMessage.TabIndex = 2
        '
        'butOK
        '
        Me.butOK.Enabled = False
        Me.butOK.Location = New System.Drawing.Point(390, 112)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(94, 31)
        Me.butOK.TabIndex = 3
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(390, 149)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(94, 31)
        Me.butCancel.TabIndex = 4
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'labError
        '
        Me.labError.BackColor = System.Drawing.Color.Red
        Me.labError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labError.ForeColor = System.Drawing.Color.White
        Me.labError.Location = New System.Drawing.Point(196, 88)
        Me.labError.Name = "labError"
        Me.labError.Size = New System.Drawing.Size(167, 21)
        Me.labError.TabIndex = 1
        Me.labError.Text = "Invalid Hex"
        Me.labError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.labError, "A book with an error is not saved!")
        Me.labError.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(95, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Program Number"
        Me.ToolTip1.SetToolTip(Me.Label3, "This is the true MIDI Program number, from 0 to 127")
        '
        'optAdjustment
        '
        Me.optAdjustment.AutoSize = True
        Me.optAdjustment.ForeColor = System.Drawing.Color.White
        Me.optAdjustment.Location = New System.Drawing.Point(20, 63)
        Me.optAdjustment.Name = "optAdjustment"
        Me.optAdjustment.Size = New System.Drawing.Size(86, 19)
        Me.optAdjustment.TabIndex = 2
        Me.optAdjustment.Text = "Adjustment"
        Me.ToolTip1.SetToolTip(Me.optAdjustment, "Send a different value for the previous (N)RPN, provided no null was sent")
        Me.optAdjustment.UseVisualStyleBackColor = True
        '
        'chkNullRPN
        '
        Me.chkNullRPN.AutoSize = True
        Me.chkNullRPN.ForeColor = System.Drawing.Color.White
        Me.chkNullRPN.Location = New System.Drawing.Point(20, 114)
        Me.chkNullRPN.Name = "chkNullRPN"
        Me.chkNullRPN.Size = New System.Drawing.Size(109, 19)
        Me.chkNullRPN.TabIndex = 4
        Me.chkNullRPN.Text = "Send Null RPN"
        Me.ToolTip1.SetToolTip(Me.chkNullRPN, "Prevents further adjustments to your (N)RPN ")
        Me.chkNullRPN.UseVisualStyleBackColor = True
        '
        'chkRunStatus
        '
        Me.chkRunStatus.AutoSize = True
        Me.chkRunStatus.ForeColor = System.Drawing.Color.White
        Me.chkRunStatus.Location = New System.Drawing.Point(20, 89)
        Me.chkRunStatus.Name = "chkRunStatus"
        Me.chkRunStatus.Size = New System.Drawing.Size(135, 19)
        Me.chkRunStatus.TabIndex = 3
        Me.chkRunStatus.Text = "Use Running Status"
        Me.ToolTip1.SetToolTip(Me.chkRunStatus, "Sends a shorter MIDI message, supported by most equipment")
        Me.chkRunStatus.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(21, 313)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Optional Description"
        Me.ToolTip1.SetToolTip(Me.Label8, "For your own info only.  It is not displayed on your MFC.")
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(111, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Note Velocity"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label9, "Set 0 for Note Off")
        '
        'butDisplay
        '
        Me.butDisplay.Enabled = False
        Me.butDisplay.Location = New System.Drawing.Point(390, 223)
        Me.butDisplay.Name = "butDisplay"
        Me.butDisplay.Size = New System.Drawing.Size(94, 31)
        Me.butDisplay.TabIndex = 6
        Me.butDisplay.Text = "Translate ..."
        Me.ToolTip1.SetToolTip(Me.butDisplay, "Shows interpretation of MIDI messages and MFC commands")
        Me.butDisplay.UseVisualStyleBackColor = True
        '
        'butAxeFx
        '
        Me.butAxeFx.Location = New System.Drawing.Point(386, 73)
        Me.butAxeFx.Name = "butAxeFx"
        Me.butAxeFx.Size = New System.Drawing.Size(94, 46)
        Me.butAxeFx.TabIndex = 5
        Me.butAxeFx.Text = "Insert Axe-FX Checksum"
        Me.butAxeFx.UseVisualStyleBackColor = True
        '
        'labAxeFxTempo
        '
        Me.labAxeFxTempo.AutoSize = True
        Me.labAxeFxTempo.BackColor = System.Drawing.Color.Transparent
        Me.labAxeFxTempo.ForeColor = System.Drawing.Color.White
        Me.labAxeFxTempo.Location = New System.Drawing.Point(176, 89)
        Me.labAxeFxTempo.Name = "labAxeFxTempo"
        Me.labAxeFxTempo.Size = New System.Drawing.Size(134, 15)
        Me.labAxeFxTempo.TabIndex = 4
        Me.labAxeFxTempo.Text = "bpm = 500 ms per beat"
        Me.labAxeFxTempo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labAxeFxTempo.Visible = False
        '
        'labHelp
        '
        Me.labHelp.BackColor = System.Drawing.Color.Transparent
        Me.labHelp.ForeColor = System.Drawing.Color.Silver
        Me.labHelp.Location = New System.Drawing.Point(21, 23)
        Me.labHelp.Name = "labHelp"
        Me.labHelp.Size = New System.Drawing.Size(463, 72)
        Me.labHelp.TabIndex = 0
        Me.labHelp.Text = "Enter hex pairs separated by spaces, for example: F0 01 02 74 F7 B0 04 7F" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Each l" & _
    "ibrary book can contain more than one MIDI message (the example shows a SysEx an" & _
    "d CC message)."
        '
        'butCommand
        '
        Me.butCommand.Location = New System.Drawing.Point(390, 186)
        Me.butCommand.Name = "butCommand"
        Me.butCommand.Size = New System.Drawing.Size(94, 31)
        Me.butCommand.TabIndex = 5
        Me.butCommand.Text = "Commands ..."
        Me.butCommand.UseVisualStyleBackColor = True
        '
        'butHex
        '
        Me.butHex.Location = New System.Drawing.Point(386, 73)
        Me.butHex.Name = "butHex"
        Me.butHex.Size = New System.Drawing.Size(94, 46)
        Me.butHex.TabIndex = 2
        Me.butHex.Text = "Insert Hex"
        Me.butHex.UseVisualStyleBackColor = True
        '
        'spnDec
        '
        Me.spnDec.Location = New System.Drawing.Point(111, 39)
        Me.spnDec.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnDec.Name = "spnDec"
        Me.spnDec.Size = New System.Drawing.Size(59, 21)
        Me.spnDec.TabIndex = 0
        '
        'labHex
        '
        Me.labHex.AutoSize = True
        Me.labHex.ForeColor = System.Drawing.Color.White
        Me.labHex.Location = New System.Drawing.Point(176, 41)
        Me.labHex.Name = "labHex"
        Me.labHex.Size = New System.Drawing.Size(101, 15)
        Me.labHex.TabIndex = 1
        Me.labHex.Text = "decimal = hex 00"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabHex)
        Me.TabControl1.Controls.Add(Me.tabPC)
        Me.TabControl1.Controls.Add(Me.tabCC)
        Me.TabControl1.Controls.Add(Me.tabRPN)
        Me.TabControl1.Controls.Add(Me.tabNotes)
        Me.TabControl1.Controls.Add(Me.tabAxeFX)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 382)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(504, 169)
        Me.TabControl1.TabIndex = 11
        '
        'tabHex
        '
        Me.tabHex.BackgroundImage = My.Resources.Resources.tile
        Me.tabHex.Controls.Add(Me.labStatus)
        Me.tabHex.Controls.Add(Me.spnDec)
        Me.tabHex.Controls.Add(Me.labHex)
        Me.tabHex.Controls.Add(Me.butHex)
        Me.tabHex.Location = New System.Drawing.Point(4, 24)
        Me.tabHex.Name = "tabHex"
        Me.tabHex.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHex.Size = New System.Drawing.Size(496, 141)
        Me.tabHex.TabIndex = 0
        Me.tabHex.Text = " Insert Hex "
        Me.tabHex.UseVisualStyleBackColor = True
        '
        'labStatus
        '
        Me.labStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labStatus.Location = New System.Drawing.Point(38, 81)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(288, 38)
        Me.labStatus.TabIndex = 7
        Me.labStatus.Text = "Values from 128 to 255 are status bytes used for MIDI channel and system messages"
        Me.labStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labStatus.Visible = False
        '
        'tabPC
        '
        Me.tabPC.BackgroundImage = My.Resources.Resources.tile
        Me.tabPC.Controls.Add(Me.butPC)
        Me.tabPC.Controls.Add(Me.chkLSB)
        Me.tabPC.Controls.Add(Me.chkMSB)
        Me.tabPC.Controls.Add(Me.Label3)
        Me.tabPC.Controls.Add(Me.Label2)
        Me.tabPC.Controls.Add(Me.spnPCNum)
        Me.tabPC.Controls.Add(Me.spnBankLSB)
        Me.tabPC.Controls.Add(Me.spnBankMSB)
        Me.tabPC.Controls.Add(Me.spnChannelPC)
        Me.tabPC.Location = New System.Drawing.Point(4, 24)
        Me.tabPC.Name = "tabPC"
        Me.tabPC.Size = New System.Drawing.Size(496, 141)
        Me.tabPC.TabIndex = 2
        Me.tabPC.Text = " Program Change "
        Me.tabPC.UseVisualStyleBackColor = True
        '
        'butPC
        '
        Me.butPC.Location = New System.Drawing.Point(386, 73)
        Me.butPC.Name = "butPC"
        Me.butPC.Size = New System.Drawing.Size(94, 46)
        Me.butPC.TabIndex = 8
        Me.butPC.Text = "Insert Prog Change"
        Me.butPC.UseVisualStyleBackColor = True
        '
        'chkLSB
        '
        Me.chkLSB.AutoSize = True
        Me.chkLSB.ForeColor = System.Drawing.Color.White
        Me.chkLSB.Location = New System.Drawing.Point(89, 77)
        Me.chkLSB.Name = "chkLSB"
        Me.chkLSB.Size = New System.Drawing.Size(109, 19)
        Me.chkLSB.TabIndex = 4
        Me.chkLSB.Text = "MIDI Bank LSB"
        Me.chkLSB.UseVisualStyleBackColor = True
        '
        'chkMSB
        '
        Me.chkMSB.AutoSize = True
        Me.chkMSB.ForeColor = System.Drawing.Color.White
        Me.chkMSB.Location = New System.Drawing.Point(89, 50)
        Me.chkMSB.Name = "chkMSB"
        Me.chkMSB.Size = New System.Drawing.Size(113, 19)
        Me.chkMSB.TabIndex = 2
        Me.chkMSB.Text = "MIDI Bank MSB"
        Me.chkMSB.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(116, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "MIDI Channel"
        '
        'spnPCNum
        '
        Me.spnPCNum.Location = New System.Drawing.Point(218, 103)
        Me.spnPCNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPCNum.Name = "spnPCNum"
        Me.spnPCNum.Size = New System.Drawing.Size(59, 21)
        Me.spnPCNum.TabIndex = 7
        '
        'spnBankLSB
        '
        Me.spnBankLSB.Enabled = False
        Me.spnBankLSB.Location = New System.Drawing.Point(218, 76)
        Me.spnBankLSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnBankLSB.Name = "spnBankLSB"
        Me.spnBankLSB.Size = New System.Drawing.Size(59, 21)
        Me.spnBankLSB.TabIndex = 5
        '
        'spnBankMSB
        '
        Me.spnBankMSB.Enabled = False
        Me.spnBankMSB.Location = New System.Drawing.Point(218, 49)
        Me.spnBankMSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnBankMSB.Name = "spnBankMSB"
        Me.spnBankMSB.Size = New System.Drawing.Size(59, 21)
        Me.spnBankMSB.TabIndex = 3
        '
        'spnChannelPC
        '
        Me.spnChannelPC.Location = New System.Drawing.Point(218, 22)
        Me.spnChannelPC.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.spnChannelPC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnChannelPC.Name = "spnChannelPC"
        Me.spnChannelPC.Size = New System.Drawing.Size(59, 21)
        Me.spnChannelPC.TabIndex = 1
        Me.spnChannelPC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabCC
        '
        Me.tabCC.BackgroundImage = My.Resources.Resources.tile
        Me.tabCC.Controls.Add(Me.labMidiBank)
        Me.tabCC.Controls.Add(Me.Label6)
        Me.tabCC.Controls.Add(Me.spnCCNum)
        Me.tabCC.Controls.Add(Me.butCC)
        Me.tabCC.Controls.Add(Me.Label4)
        Me.tabCC.Controls.Add(Me.Label5)
        Me.tabCC.Controls.Add(Me.spnCCVal)
        Me.tabCC.Controls.Add(Me.spnChannelCC)
        Me.tabCC.Location = New System.Drawing.Point(4, 24)
        Me.tabCC.Name = "tabCC"
        Me.tabCC.Size = New System.Drawing.Size(496, 141)
        Me.tabCC.TabIndex = 3
        Me.tabCC.Text = "Control Change"
        Me.tabCC.UseVisualStyleBackColor = True
        '
        'labMidiBank
        '
        Me.labMidiBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labMidiBank.Location = New System.Drawing.Point(8, 102)
        Me.labMidiBank.Name = "labMidiBank"
        Me.labMidiBank.Size = New System.Drawing.Size(372, 38)
        Me.labMidiBank.TabIndex = 6
        Me.labMidiBank.Text = "CC numbers 0 and 32 are reserved for MIDI banks, and can produce unpredictable re" & _
    "sults if used as control changes."
        Me.labMidiBank.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMidiBank.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(131, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "CC Number"
        '
        'spnCCNum
        '
        Me.spnCCNum.Location = New System.Drawing.Point(218, 49)
        Me.spnCCNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnCCNum.Name = "spnCCNum"
        Me.spnCCNum.Size = New System.Drawing.Size(59, 21)
        Me.spnCCNum.TabIndex = 3
        Me.spnCCNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'butCC
        '
        Me.butCC.Location = New System.Drawing.Point(386, 73)
        Me.butCC.Name = "butCC"
        Me.butCC.Size = New System.Drawing.Size(94, 46)
        Me.butCC.TabIndex = 7
        Me.butCC.Text = "Insert Controller"
        Me.butCC.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(145, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "CC Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(120, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "MIDI Channel"
        '
        'spnCCVal
        '
        Me.spnCCVal.Location = New System.Drawing.Point(218, 76)
        Me.spnCCVal.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnCCVal.Name = "spnCCVal"
        Me.spnCCVal.Size = New System.Drawing.Size(59, 21)
        Me.spnCCVal.TabIndex = 5
        '
        'spnChannelCC
        '
        Me.spnChannelCC.Location = New System.Drawing.Point(218, 22)
        Me.spnChannelCC.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.spnChannelCC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnChannelCC.Name = "spnChannelCC"
        Me.spnChannelCC.Size = New System.Drawing.Size(59, 21)
        Me.spnChannelCC.TabIndex = 1
        Me.spnChannelCC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabRPN
        '
        Me.tabRPN.BackgroundImage = My.Resources.Resources.tile
        Me.tabRPN.Controls.Add(Me.Label7)
        Me.tabRPN.Controls.Add(Me.spnChannelRPN)
        Me.tabRPN.Controls.Add(Me.spnDataLSB)
        Me.tabRPN.Controls.Add(Me.chkDataLSB)
        Me.tabRPN.Controls.Add(Me.labDataMSB)
        Me.tabRPN.Controls.Add(Me.spnDataMSB)
        Me.tabRPN.Controls.Add(Me.labLsbRPN)
        Me.tabRPN.Controls.Add(Me.spnLsbRPN)
        Me.tabRPN.Controls.Add(Me.labMsbRPN)
        Me.tabRPN.Controls.Add(Me.optAdjustment)
        Me.tabRPN.Controls.Add(Me.chkNullRPN)
        Me.tabRPN.Controls.Add(Me.optRPN)
        Me.tabRPN.Controls.Add(Me.optNRPN)
        Me.tabRPN.Controls.Add(Me.chkRunStatus)
        Me.tabRPN.Controls.Add(Me.spnMsbRPN)
        Me.tabRPN.Controls.Add(Me.butRPN)
        Me.tabRPN.Location = New System.Drawing.Point(4, 24)
        Me.tabRPN.Name = "tabRPN"
        Me.tabRPN.Size = New System.Drawing.Size(496, 141)
        Me.tabRPN.TabIndex = 4
        Me.tabRPN.Text = "(N)RPN"
        Me.tabRPN.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(179, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "MIDI Channel"
        '
        'spnChannelRPN
        '
        Me.spnChannelRPN.Location = New System.Drawing.Point(267, 14)
        Me.spnChannelRPN.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.spnChannelRPN.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnChannelRPN.Name = "spnChannelRPN"
        Me.spnChannelRPN.Size = New System.Drawing.Size(59, 21)
        Me.spnChannelRPN.TabIndex = 6
        Me.spnChannelRPN.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnDataLSB
        '
        Me.spnDataLSB.Location = New System.Drawing.Point(267, 113)
        Me.spnDataLSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnDataLSB.Name = "spnDataLSB"
        Me.spnDataLSB.Size = New System.Drawing.Size(59, 21)
        Me.spnDataLSB.TabIndex = 14
        '
        'chkDataLSB
        '
        Me.chkDataLSB.AutoSize = True
        Me.chkDataLSB.Checked = True
        Me.chkDataLSB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDataLSB.ForeColor = System.Drawing.Color.White
        Me.chkDataLSB.Location = New System.Drawing.Point(183, 114)
        Me.chkDataLSB.Name = "chkDataLSB"
        Me.chkDataLSB.Size = New System.Drawing.Size(78, 19)
        Me.chkDataLSB.TabIndex = 13
        Me.chkDataLSB.Text = "Data LSB"
        Me.chkDataLSB.UseVisualStyleBackColor = True
        '
        'labDataMSB
        '
        Me.labDataMSB.AutoSize = True
        Me.labDataMSB.ForeColor = System.Drawing.Color.White
        Me.labDataMSB.Location = New System.Drawing.Point(198, 90)
        Me.labDataMSB.Name = "labDataMSB"
        Me.labDataMSB.Size = New System.Drawing.Size(63, 15)
        Me.labDataMSB.TabIndex = 11
        Me.labDataMSB.Text = "Data MSB"
        '
        'spnDataMSB
        '
        Me.spnDataMSB.Location = New System.Drawing.Point(267, 88)
        Me.spnDataMSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnDataMSB.Name = "spnDataMSB"
        Me.spnDataMSB.Size = New System.Drawing.Size(59, 21)
        Me.spnDataMSB.TabIndex = 12
        '
        'labLsbRPN
        '
        Me.labLsbRPN.ForeColor = System.Drawing.Color.White
        Me.labLsbRPN.Location = New System.Drawing.Point(170, 65)
        Me.labLsbRPN.Name = "labLsbRPN"
        Me.labLsbRPN.Size = New System.Drawing.Size(91, 17)
        Me.labLsbRPN.TabIndex = 9
        Me.labLsbRPN.Text = "NRPN LSB"
        Me.labLsbRPN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'spnLsbRPN
        '
        Me.spnLsbRPN.Location = New System.Drawing.Point(267, 63)
        Me.spnLsbRPN.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnLsbRPN.Name = "spnLsbRPN"
        Me.spnLsbRPN.Size = New System.Drawing.Size(59, 21)
        Me.spnLsbRPN.TabIndex = 10
        '
        'labMsbRPN
        '
        Me.labMsbRPN.ForeColor = System.Drawing.Color.White
        Me.labMsbRPN.Location = New System.Drawing.Point(167, 40)
        Me.labMsbRPN.Name = "labMsbRPN"
        Me.labMsbRPN.Size = New System.Drawing.Size(94, 17)
        Me.labMsbRPN.TabIndex = 7
        Me.labMsbRPN.Text = "NRPN MSB"
        Me.labMsbRPN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'optRPN
        '
        Me.optRPN.AutoSize = True
        Me.optRPN.ForeColor = System.Drawing.Color.White
        Me.optRPN.Location = New System.Drawing.Point(20, 38)
        Me.optRPN.Name = "optRPN"
        Me.optRPN.Size = New System.Drawing.Size(51, 19)
        Me.optRPN.TabIndex = 1
        Me.optRPN.Text = "RPN"
        Me.optRPN.UseVisualStyleBackColor = True
        '
        'optNRPN
        '
        Me.optNRPN.AutoSize = True
        Me.optNRPN.Checked = True
        Me.optNRPN.ForeColor = System.Drawing.Color.White
        Me.optNRPN.Location = New System.Drawing.Point(20, 14)
        Me.optNRPN.Name = "optNRPN"
        Me.optNRPN.Size = New System.Drawing.Size(60, 19)
        Me.optNRPN.TabIndex = 0
        Me.optNRPN.TabStop = True
        Me.optNRPN.Text = "NRPN"
        Me.optNRPN.UseVisualStyleBackColor = True
        '
        'spnMsbRPN
        '
        Me.spnMsbRPN.Location = New System.Drawing.Point(267, 38)
        Me.spnMsbRPN.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnMsbRPN.Name = "spnMsbRPN"
        Me.spnMsbRPN.Size = New System.Drawing.Size(59, 21)
        Me.spnMsbRPN.TabIndex = 8
        '
        'butRPN
        '
        Me.butRPN.Location = New System.Drawing.Point(386, 73)
        Me.butRPN.Name = "butRPN"
        Me.butRPN.Size = New System.Drawing.Size(94, 46)
        Me.butRPN.TabIndex = 15
        Me.butRPN.Text = "Insert NRPN"
        Me.butRPN.UseVisualStyleBackColor = True
        '
        'tabNotes
        '
        Me.tabNotes.BackgroundImage = My.Resources.Resources.tile
        Me.tabNotes.Controls.Add(Me.Label11)
        Me.tabNotes.Controls.Add(Me.butNote)
        Me.tabNotes.Controls.Add(Me.Label1)
        Me.tabNotes.Controls.Add(Me.spnNoteChannel)
        Me.tabNotes.Controls.Add(Me.Label9)
        Me.tabNotes.Controls.Add(Me.spnNoteVelocity)
        Me.tabNotes.Controls.Add(Me.Label10)
        Me.tabNotes.Controls.Add(Me.spnNoteNumber)
        Me.tabNotes.Location = New System.Drawing.Point(4, 24)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(496, 141)
        Me.tabNotes.TabIndex = 5
        Me.tabNotes.Text = " Notes "
        Me.tabNotes.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(62, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(286, 15)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Use notes with pause commands to play  a melody."
        '
        'butNote
        '
        Me.butNote.Location = New System.Drawing.Point(386, 73)
        Me.butNote.Name = "butNote"
        Me.butNote.Size = New System.Drawing.Size(94, 46)
        Me.butNote.TabIndex = 17
        Me.butNote.Text = "Insert Note"
        Me.butNote.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(120, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "MIDI Channel"
        '
        'spnNoteChannel
        '
        Me.spnNoteChannel.Location = New System.Drawing.Point(218, 22)
        Me.spnNoteChannel.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.spnNoteChannel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnNoteChannel.Name = "spnNoteChannel"
        Me.spnNoteChannel.Size = New System.Drawing.Size(59, 21)
        Me.spnNoteChannel.TabIndex = 12
        Me.spnNoteChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnNoteVelocity
        '
        Me.spnNoteVelocity.Location = New System.Drawing.Point(218, 76)
        Me.spnNoteVelocity.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnNoteVelocity.Name = "spnNoteVelocity"
        Me.spnNoteVelocity.Size = New System.Drawing.Size(59, 21)
        Me.spnNoteVelocity.TabIndex = 16
        Me.spnNoteVelocity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(108, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 17)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Note Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'spnNoteNumber
        '
        Me.spnNoteNumber.Location = New System.Drawing.Point(218, 49)
        Me.spnNoteNumber.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnNoteNumber.Name = "spnNoteNumber"
        Me.spnNoteNumber.Size = New System.Drawing.Size(59, 21)
        Me.spnNoteNumber.TabIndex = 14
        Me.spnNoteNumber.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'tabAxeFX
        '
        Me.tabAxeFX.BackgroundImage = My.Resources.Resources.tile
        Me.tabAxeFX.Controls.Add(Me.labAxeFxTempo)
        Me.tabAxeFX.Controls.Add(Me.spnTempo)
        Me.tabAxeFX.Controls.Add(Me.optAxeFxSetTempo)
        Me.tabAxeFX.Controls.Add(Me.optAxeFxChecksum)
        Me.tabAxeFX.Controls.Add(Me.labAxeFx)
        Me.tabAxeFX.Controls.Add(Me.butAxeFx)
        Me.tabAxeFX.Location = New System.Drawing.Point(4, 24)
        Me.tabAxeFX.Name = "tabAxeFX"
        Me.tabAxeFX.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAxeFX.Size = New System.Drawing.Size(496, 141)
        Me.tabAxeFX.TabIndex = 1
        Me.tabAxeFX.Text = " Axe-FX "
        Me.tabAxeFX.UseVisualStyleBackColor = True
        '
        'spnTempo
        '
        Me.spnTempo.Location = New System.Drawing.Point(111, 87)
        Me.spnTempo.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnTempo.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.spnTempo.Name = "spnTempo"
        Me.spnTempo.Size = New System.Drawing.Size(59, 21)
        Me.spnTempo.TabIndex = 3
        Me.spnTempo.Value = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spnTempo.Visible = False
        '
        'optAxeFxSetTempo
        '
        Me.optAxeFxSetTempo.AutoSize = True
        Me.optAxeFxSetTempo.ForeColor = System.Drawing.Color.White
        Me.optAxeFxSetTempo.Location = New System.Drawing.Point(20, 87)
        Me.optAxeFxSetTempo.Name = "optAxeFxSetTempo"
        Me.optAxeFxSetTempo.Size = New System.Drawing.Size(85, 19)
        Me.optAxeFxSetTempo.TabIndex = 2
        Me.optAxeFxSetTempo.Tag = "1"
        Me.optAxeFxSetTempo.Text = "Set Tempo"
        Me.optAxeFxSetTempo.UseVisualStyleBackColor = True
        '
        'optAxeFxChecksum
        '
        Me.optAxeFxChecksum.AutoSize = True
        Me.optAxeFxChecksum.ForeColor = System.Drawing.Color.White
        Me.optAxeFxChecksum.Location = New System.Drawing.Point(20, 37)
        Me.optAxeFxChecksum.Name = "optAxeFxChecksum"
        Me.optAxeFxChecksum.Size = New System.Drawing.Size(83, 19)
        Me.optAxeFxChecksum.TabIndex = 1
        Me.optAxeFxChecksum.Tag = "0"
        Me.optAxeFxChecksum.Text = "Checksum"
        Me.optAxeFxChecksum.UseVisualStyleBackColor = True
        '
        'labAxeFx
        '
        Me.labAxeFx.ForeColor = System.Drawing.Color.Silver
        Me.labAxeFx.Location = New System.Drawing.Point(107, 20)
        Me.labAxeFx.Name = "labAxeFx"
        Me.labAxeFx.Size = New System.Drawing.Size(373, 50)
        Me.labAxeFx.TabIndex = 0
        Me.labAxeFx.Text = "A checksum is common in system exclusive messages, placed immedately before the e" & _
    "nd byte F7.  Set the current text position to the checksum location, then click" & _
    " [Insert Axe-FX Checksum]."
        '
        'labConvert
        '
        Me.labConvert.BackColor = System.Drawing.Color.Transparent
        Me.labConvert.ForeColor = System.Drawing.Color.Silver
        Me.labConvert.Location = New System.Drawing.Point(196, 290)
        Me.labConvert.Name = "labConvert"
        Me.labConvert.Size = New System.Drawing.Size(167, 21)
        Me.labConvert.TabIndex = 7
        Me.labConvert.Text = "00 hex = decimal 0"
        Me.labConvert.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labConvert.Visible = False
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(24, 331)
        Me.txtDesc.MaxLength = 80
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(460, 21)
        Me.txtDesc.TabIndex = 10
        '
        'frmLibrary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(504, 551)
        Me.Controls.Add(Me.butDisplay)
        Me.Controls.Add(Me.labError)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.labConvert)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.butCommand)
        Me.Controls.Add(Me.labHelp)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.labSpace)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLibrary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Library Book Editor"
        CType(Me.spnDec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabHex.ResumeLayout(False)
        Me.tabHex.PerformLayout()
        Me.tabPC.ResumeLayout(False)
        Me.tabPC.PerformLayout()
        CType(Me.spnPCNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnBankLSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnBankMSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnChannelPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCC.ResumeLayout(False)
        Me.tabCC.PerformLayout()
        CType(Me.spnCCNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnCCVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnChannelCC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRPN.ResumeLayout(False)
        Me.tabRPN.PerformLayout()
        CType(Me.spnChannelRPN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDataLSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDataMSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnLsbRPN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnMsbRPN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        Me.tabNotes.PerformLayout()
        CType(Me.spnNoteChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnNoteVelocity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnNoteNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAxeFX.ResumeLayout(False)
        Me.tabAxeFX.PerformLayout()
        CType(Me.spnTempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labSpace As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents labError As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labHelp As System.Windows.Forms.Label
    Friend WithEvents butCommand As System.Windows.Forms.Button
    Friend WithEvents butHex As System.Windows.Forms.Button
    Friend WithEvents spnDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents labHex As System.Windows.Forms.Label
    Friend WithEvents butAxeFx As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabHex As System.Windows.Forms.TabPage
    Friend WithEvents tabAxeFX As System.Windows.Forms.TabPage
    Friend WithEvents tabPC As System.Windows.Forms.TabPage
    Friend WithEvents tabCC As System.Windows.Forms.TabPage
    Friend WithEvents labAxeFx As System.Windows.Forms.Label
    Friend WithEvents butPC As System.Windows.Forms.Button
    Friend WithEvents chkLSB As System.Windows.Forms.CheckBox
    Friend WithEvents chkMSB As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents spnPCNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnBankLSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnBankMSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnChannelPC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents spnCCNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents butCC As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents spnCCVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnChannelCC As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMidiBank As System.Windows.Forms.Label
    Friend WithEvents labConvert As System.Windows.Forms.Label
    Friend WithEvents tabRPN As System.Windows.Forms.TabPage
    Friend WithEvents optAdjustment As System.Windows.Forms.RadioButton
    Friend WithEvents chkNullRPN As System.Windows.Forms.CheckBox
    Friend WithEvents optRPN As System.Windows.Forms.RadioButton
    Friend WithEvents optNRPN As System.Windows.Forms.RadioButton
    Friend WithEvents chkRunStatus As System.Windows.Forms.CheckBox
    Friend WithEvents spnMsbRPN As System.Windows.Forms.NumericUpDown
    Friend WithEvents butRPN As System.Windows.Forms.Button
    Friend WithEvents spnDataLSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDataLSB As System.Windows.Forms.CheckBox
    Friend WithEvents labDataMSB As System.Windows.Forms.Label
    Friend WithEvents spnDataMSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents labLsbRPN As System.Windows.Forms.Label
    Friend WithEvents spnLsbRPN As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMsbRPN As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents spnChannelRPN As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optAxeFxSetTempo As System.Windows.Forms.RadioButton
    Friend WithEvents optAxeFxChecksum As System.Windows.Forms.RadioButton
    Friend WithEvents labAxeFxTempo As System.Windows.Forms.Label
    Friend WithEvents spnTempo As System.Windows.Forms.NumericUpDown
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents butNote As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents spnNoteChannel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents spnNoteVelocity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents spnNoteNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents butDisplay As System.Windows.Forms.Button
End Class
