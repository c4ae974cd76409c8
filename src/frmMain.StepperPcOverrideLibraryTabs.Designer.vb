Partial Class frmMain
    Inherits System.Windows.Forms.Form
    Implements System.Windows.Forms.IMessageFilter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeStepperPcOverrideLibraryTabs()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.grpBS2.Text = " BS-2 Dual Footswitch Controls: "
        Me.grpBS2.Visible = False
        Me.labPedalOverrideWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPedalOverrideWarning.ForeColor = System.Drawing.Color.Silver
        Me.labPedalOverrideWarning.Location = New System.Drawing.Point(515, 39)
        Me.labPedalOverrideWarning.Name = "labPedalOverrideWarning"
        Me.labPedalOverrideWarning.Size = New System.Drawing.Size(128, 212)
        Me.labPedalOverrideWarning.TabIndex = 0
        Me.labPedalOverrideWarning.Text = "When using pedal overrides, make sure you use the same TYPE of pedal!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Override a controller pedal with a controller pedal, " & _
        "or override a BS-2 with a BS-2."
        Me.labPedalOverrideWarning.Visible = False
        '
        'optBS2Page
        '
        Me.optBS2Page.AutoSize = True
        Me.optBS2Page.Location = New System.Drawing.Point(18, 91)
        Me.optBS2Page.Name = "optBS2Page"
        Me.optBS2Page.Size = New System.Drawing.Size(118, 20)
        Me.optBS2Page.TabIndex = 2
        Me.optBS2Page.Text = "Page Up/Down"
        Me.optBS2Page.UseVisualStyleBackColor = True
        '
        'optBS2UpDown2
        '
        Me.optBS2UpDown2.AutoSize = True
        Me.optBS2UpDown2.Location = New System.Drawing.Point(18, 143)
        Me.optBS2UpDown2.Name = "optBS2UpDown2"
        Me.optBS2UpDown2.Size = New System.Drawing.Size(91, 20)
        Me.optBS2UpDown2.TabIndex = 4
        Me.optBS2UpDown2.Text = "Stepper #2"
        Me.optBS2UpDown2.UseVisualStyleBackColor = True
        Me.optBS2UpDown2.Visible = False
        '
        'optBS2UpDown1
        '
        Me.optBS2UpDown1.AutoSize = True
        Me.optBS2UpDown1.Location = New System.Drawing.Point(19, 117)
        Me.optBS2UpDown1.Name = "optBS2UpDown1"
        Me.optBS2UpDown1.Size = New System.Drawing.Size(91, 20)
        Me.optBS2UpDown1.TabIndex = 3
        Me.optBS2UpDown1.Text = "Stepper #1"
        Me.optBS2UpDown1.UseVisualStyleBackColor = True
        Me.optBS2UpDown1.Visible = False
        '
        'optBS2Patch
        '
        Me.optBS2Patch.AutoSize = True
        Me.optBS2Patch.Location = New System.Drawing.Point(19, 65)
        Me.optBS2Patch.Name = "optBS2Patch"
        Me.optBS2Patch.Size = New System.Drawing.Size(119, 20)
        Me.optBS2Patch.TabIndex = 1
        Me.optBS2Patch.Text = "Patch Up/Down"
        Me.optBS2Patch.UseVisualStyleBackColor = True
        '
        'labBS2
        '
        Me.labBS2.Image = My.Resources.Resources.bs2
        Me.labBS2.Location = New System.Drawing.Point(258, 18)
        Me.labBS2.Name = "labBS2"
        Me.labBS2.Size = New System.Drawing.Size(231, 233)
        Me.labBS2.TabIndex = 5
        '
        'optBS2Bank
        '
        Me.optBS2Bank.AutoSize = True
        Me.optBS2Bank.Checked = True
        Me.optBS2Bank.Location = New System.Drawing.Point(19, 39)
        Me.optBS2Bank.Name = "optBS2Bank"
        Me.optBS2Bank.Size = New System.Drawing.Size(116, 20)
        Me.optBS2Bank.TabIndex = 0
        Me.optBS2Bank.TabStop = True
        Me.optBS2Bank.Text = "Bank Up/Down"
        Me.optBS2Bank.UseVisualStyleBackColor = True
        '
        'tabUpDown
        '
        Me.tabUpDown.BackgroundImage = My.Resources.Resources.tile
        Me.tabUpDown.Controls.Add(Me.labUpDownWarningLib0)
        Me.tabUpDown.Controls.Add(Me.labUpDownWarningStep0)
        Me.tabUpDown.Controls.Add(Me.Label10)
        Me.tabUpDown.Controls.Add(Me.chkUpDownLoop)
        Me.tabUpDown.Controls.Add(Me.Label40)
        Me.tabUpDown.Controls.Add(Me.spnUpDownStep)
        Me.tabUpDown.Controls.Add(Me.Label20)
        Me.tabUpDown.Controls.Add(Me.spnUpDownStart)
        Me.tabUpDown.Controls.Add(Me.Label31)
        Me.tabUpDown.Controls.Add(Me.Label22)
        Me.tabUpDown.Controls.Add(Me.spnUpDownCcNum)
        Me.tabUpDown.Controls.Add(Me.spnDownLimit)
        Me.tabUpDown.Controls.Add(Me.spnUpLimit)
        Me.tabUpDown.Controls.Add(Me.chkCcUpDown)
        Me.tabUpDown.Controls.Add(Me.chkLibraryUpDown)
        Me.tabUpDown.Controls.Add(Me.chkRelayUpDown)
        Me.tabUpDown.Controls.Add(Me.chkUpDownStartSend)
        Me.tabUpDown.Controls.Add(Me.Label9)
        Me.tabUpDown.Controls.Add(Me.scrUpDown)
        Me.tabUpDown.Controls.Add(Me.labUpDownNumber)
        Me.tabUpDown.Location = New System.Drawing.Point(4, 25)
        Me.tabUpDown.Name = "tabUpDown"
        Me.tabUpDown.Size = New System.Drawing.Size(825, 511)
        Me.tabUpDown.TabIndex = 11
        Me.tabUpDown.Text = " Stepper "
        Me.tabUpDown.UseVisualStyleBackColor = True
        '
        'labUpDownWarningLib0
        '
        Me.labUpDownWarningLib0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUpDownWarningLib0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labUpDownWarningLib0.Location = New System.Drawing.Point(473, 277)
        Me.labUpDownWarningLib0.Name = "labUpDownWarningLib0"
        Me.labUpDownWarningLib0.Size = New System.Drawing.Size(238, 56)
        Me.labUpDownWarningLib0.TabIndex = 20
        Me.labUpDownWarningLib0.Text = "WARNING: Library book numbers should be 1 or higher."
        '
        'labUpDownWarningStep0
        '
        Me.labUpDownWarningStep0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUpDownWarningStep0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labUpDownWarningStep0.Location = New System.Drawing.Point(473, 193)
        Me.labUpDownWarningStep0.Name = "labUpDownWarningStep0"
        Me.labUpDownWarningStep0.Size = New System.Drawing.Size(224, 71)
        Me.labUpDownWarningStep0.TabIndex = 19
        Me.labUpDownWarningStep0.Text = "WARNING: Stepper will do nothing if upper and lower limits are the same, or step " & _
        "amount is zero."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(473, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(285, 129)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'chkUpDownLoop
        '
        Me.chkUpDownLoop.AutoSize = True
        Me.chkUpDownLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpDownLoop.ForeColor = System.Drawing.Color.White
        Me.chkUpDownLoop.Location = New System.Drawing.Point(88, 355)
        Me.chkUpDownLoop.Name = "chkUpDownLoop"
        Me.chkUpDownLoop.Size = New System.Drawing.Size(276, 20)
        Me.chkUpDownLoop.TabIndex = 17
        Me.chkUpDownLoop.Text = "Wrap around between Up and Down limits"
        Me.chkUpDownLoop.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(99, 251)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(87, 16)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "Step Amount:"
        Me.ToolTip1.SetToolTip(Me.Label40, "How much the value changes when you press Up and Down footswitches")
        '
        'spnUpDownStep
        '
        Me.spnUpDownStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnUpDownStep.Location = New System.Drawing.Point(192, 249)
        Me.spnUpDownStep.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnUpDownStep.Name = "spnUpDownStep"
        Me.spnUpDownStep.Size = New System.Drawing.Size(59, 22)
        Me.spnUpDownStep.TabIndex = 13
        Me.spnUpDownStep.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(110, 279)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 16)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Start Value:"
        Me.ToolTip1.SetToolTip(Me.Label20, "Up and Down start from this value when a patch is selected")
        '
        'spnUpDownStart
        '
        Me.spnUpDownStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnUpDownStart.Location = New System.Drawing.Point(192, 277)
        Me.spnUpDownStart.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.spnUpDownStart.Name = "spnUpDownStart"
        Me.spnUpDownStart.Size = New System.Drawing.Size(59, 22)
        Me.spnUpDownStart.TabIndex = 15
        Me.spnUpDownStart.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(127, 195)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 16)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Up Limit:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(111, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 16)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Down Limit:"
        '
        'spnUpDownCcNum
        '
        Me.spnUpDownCcNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnUpDownCcNum.Location = New System.Drawing.Point(192, 114)
        Me.spnUpDownCcNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnUpDownCcNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnUpDownCcNum.Name = "spnUpDownCcNum"
        Me.spnUpDownCcNum.Size = New System.Drawing.Size(59, 22)
        Me.spnUpDownCcNum.TabIndex = 4
        Me.spnUpDownCcNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnDownLimit
        '
        Me.spnDownLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnDownLimit.Location = New System.Drawing.Point(192, 221)
        Me.spnDownLimit.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnDownLimit.Name = "spnDownLimit"
        Me.spnDownLimit.Size = New System.Drawing.Size(59, 22)
        Me.spnDownLimit.TabIndex = 11
        '
        'spnUpLimit
        '
        Me.spnUpLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnUpLimit.Location = New System.Drawing.Point(192, 193)
        Me.spnUpLimit.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnUpLimit.Name = "spnUpLimit"
        Me.spnUpLimit.Size = New System.Drawing.Size(59, 22)
        Me.spnUpLimit.TabIndex = 9
        Me.spnUpLimit.Value = New Decimal(New Integer() {127, 0, 0, 0})
        '
        'chkCcUpDown
        '
        Me.chkCcUpDown.AutoSize = True
        Me.chkCcUpDown.Checked = True
        Me.chkCcUpDown.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCcUpDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCcUpDown.ForeColor = System.Drawing.Color.White
        Me.chkCcUpDown.Location = New System.Drawing.Point(88, 115)
        Me.chkCcUpDown.Name = "chkCcUpDown"
        Me.chkCcUpDown.Size = New System.Drawing.Size(96, 20)
        Me.chkCcUpDown.TabIndex = 3
        Me.chkCcUpDown.Text = "CC Number"
        Me.chkCcUpDown.UseVisualStyleBackColor = True
        '
        'chkLibraryUpDown
        '
        Me.chkLibraryUpDown.AutoSize = True
        Me.chkLibraryUpDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLibraryUpDown.ForeColor = System.Drawing.Color.White
        Me.chkLibraryUpDown.Location = New System.Drawing.Point(88, 141)
        Me.chkLibraryUpDown.Name = "chkLibraryUpDown"
        Me.chkLibraryUpDown.Size = New System.Drawing.Size(118, 20)
        Me.chkLibraryUpDown.TabIndex = 5
        Me.chkLibraryUpDown.Text = "or Library Book"
        Me.ToolTip1.SetToolTip(Me.chkLibraryUpDown, "Send library book messages")
        Me.chkLibraryUpDown.UseVisualStyleBackColor = True
        '
        'chkRelayUpDown
        '
        Me.chkRelayUpDown.AutoSize = True
        Me.chkRelayUpDown.BackgroundImage = My.Resources.Resources.tile
        Me.chkRelayUpDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRelayUpDown.ForeColor = System.Drawing.Color.Silver
        Me.chkRelayUpDown.Location = New System.Drawing.Point(88, 167)
        Me.chkRelayUpDown.Name = "chkRelayUpDown"
        Me.chkRelayUpDown.Size = New System.Drawing.Size(337, 20)
        Me.chkRelayUpDown.TabIndex = 6
        Me.chkRelayUpDown.Text = "or Relays (not used, but available if needed in future)"
        Me.ToolTip1.SetToolTip(Me.chkRelayUpDown, "To scroll through up to 16 different relay combinations")
        Me.chkRelayUpDown.UseVisualStyleBackColor = True
        Me.chkRelayUpDown.Visible = False
        '
        'chkUpDownStartSend
        '
        Me.chkUpDownStartSend.AutoSize = True
        Me.chkUpDownStartSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpDownStartSend.ForeColor = System.Drawing.Color.White
        Me.chkUpDownStartSend.Location = New System.Drawing.Point(88, 329)
        Me.chkUpDownStartSend.Name = "chkUpDownStartSend"
        Me.chkUpDownStartSend.Size = New System.Drawing.Size(232, 20)
        Me.chkUpDownStartSend.TabIndex = 16
        Me.chkUpDownStartSend.Text = "Send start value with patch change"
        Me.ToolTip1.SetToolTip(Me.chkUpDownStartSend, "Start value is always sent after a patch change," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "if re-selecting the current patch (a patch reset)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and when backtracking.")
        Me.chkUpDownStartSend.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(46, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 22)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Select Up/Down"
        '
        'scrUpDown
        '
        Me.scrUpDown.LargeChange = 1
        Me.scrUpDown.Location = New System.Drawing.Point(49, 54)
        Me.scrUpDown.Maximum = 1
        Me.scrUpDown.Name = "scrUpDown"
        Me.scrUpDown.Size = New System.Drawing.Size(295, 19)
        Me.scrUpDown.TabIndex = 2
        Me.scrUpDown.TabStop = True
        '
        'labUpDownNumber
        '
        Me.labUpDownNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUpDownNumber.ForeColor = System.Drawing.Color.White
        Me.labUpDownNumber.Location = New System.Drawing.Point(164, 32)
        Me.labUpDownNumber.Name = "labUpDownNumber"
        Me.labUpDownNumber.Size = New System.Drawing.Size(180, 22)
        Me.labUpDownNumber.TabIndex = 1
        Me.labUpDownNumber.Text = "Up/Down 1"
        Me.labUpDownNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabPC
        '
        Me.tabPC.BackgroundImage = My.Resources.Resources.tile
        Me.tabPC.Controls.Add(Me.pnlPC)
        Me.tabPC.Controls.Add(Me.GroupBox3)
        Me.tabPC.Location = New System.Drawing.Point(4, 25)
        Me.tabPC.Name = "tabPC"
        Me.tabPC.Size = New System.Drawing.Size(825, 511)
        Me.tabPC.TabIndex = 3
        Me.tabPC.Text = " Patch Select "
        Me.tabPC.UseVisualStyleBackColor = True
        '
        'pnlPC
        '
        Me.pnlPC.BackgroundImage = My.Resources.Resources.tile4
        Me.pnlPC.Controls.Add(Me.Label24)
        Me.pnlPC.Controls.Add(Me.grpPcRelays)
        Me.pnlPC.Controls.Add(Me.spnPcCcNum)
        Me.pnlPC.Controls.Add(Me.chkPcCcNum)
        Me.pnlPC.Controls.Add(Me.spnPcCcVal)
        Me.pnlPC.Controls.Add(Me.labPatchOverride)
        Me.pnlPC.Controls.Add(Me.scrPatchChange)
        Me.pnlPC.Controls.Add(Me.Label30)
        Me.pnlPC.Controls.Add(Me.labPatchSet)
        Me.pnlPC.Controls.Add(Me.chkPcLib)
        Me.pnlPC.Controls.Add(Me.spnPcLib)
        Me.pnlPC.Location = New System.Drawing.Point(17, 23)
        Me.pnlPC.Name = "pnlPC"
        Me.pnlPC.Size = New System.Drawing.Size(366, 403)
        Me.pnlPC.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(29, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(124, 22)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Patch Selection"
        '
        'grpPcRelays
        '
        Me.grpPcRelays.Controls.Add(Me.Label41)
        Me.grpPcRelays.Controls.Add(Me.lstPcRelay4)
        Me.grpPcRelays.Controls.Add(Me.Label42)
        Me.grpPcRelays.Controls.Add(Me.lstPcRelay3)
        Me.grpPcRelays.Controls.Add(Me.chkPcRelays)
        Me.grpPcRelays.Controls.Add(Me.Label43)
        Me.grpPcRelays.Controls.Add(Me.lstPcRelay2)
        Me.grpPcRelays.Controls.Add(Me.Label44)
        Me.grpPcRelays.Controls.Add(Me.lstPcRelay1)
        Me.grpPcRelays.ForeColor = System.Drawing.Color.White
        Me.grpPcRelays.Location = New System.Drawing.Point(20, 213)
        Me.grpPcRelays.Name = "grpPcRelays"
        Me.grpPcRelays.Size = New System.Drawing.Size(223, 174)
        Me.grpPcRelays.TabIndex = 11
        Me.grpPcRelays.TabStop = False
        Me.grpPcRelays.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(22, 137)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 16)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "Relay #4"
        '
        'lstPcRelay4
        '
        Me.lstPcRelay4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPcRelay4.FormattingEnabled = True
        Me.lstPcRelay4.Location = New System.Drawing.Point(90, 134)
        Me.lstPcRelay4.Name = "lstPcRelay4"
        Me.lstPcRelay4.Size = New System.Drawing.Size(111, 24)
        Me.lstPcRelay4.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(22, 103)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(61, 16)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Relay #3"
        '
        'lstPcRelay3
        '
        Me.lstPcRelay3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPcRelay3.FormattingEnabled = True
        Me.lstPcRelay3.Location = New System.Drawing.Point(90, 100)
        Me.lstPcRelay3.Name = "lstPcRelay3"
        Me.lstPcRelay3.Size = New System.Drawing.Size(111, 24)
        Me.lstPcRelay3.TabIndex = 5
        '
        'chkPcRelays
        '
        Me.chkPcRelays.AutoSize = True
        Me.chkPcRelays.BackgroundImage = My.Resources.Resources.tile4
        Me.chkPcRelays.ForeColor = System.Drawing.Color.White
        Me.chkPcRelays.Location = New System.Drawing.Point(12, 0)
        Me.chkPcRelays.Name = "chkPcRelays"
        Me.chkPcRelays.Size = New System.Drawing.Size(85, 20)
        Me.chkPcRelays.TabIndex = 10
        Me.chkPcRelays.Text = "or Relays"
        Me.ToolTip1.SetToolTip(Me.chkPcRelays, "Set relay states instead of a second CC message")
        Me.chkPcRelays.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(22, 69)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(61, 16)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Relay #2"
        '
        'lstPcRelay2
        '
        Me.lstPcRelay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPcRelay2.FormattingEnabled = True
        Me.lstPcRelay2.Location = New System.Drawing.Point(90, 66)
        Me.lstPcRelay2.Name = "lstPcRelay2"
        Me.lstPcRelay2.Size = New System.Drawing.Size(111, 24)
        Me.lstPcRelay2.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(22, 35)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(61, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Relay #1"
        '
        'lstPcRelay1
        '
        Me.lstPcRelay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPcRelay1.FormattingEnabled = True
        Me.lstPcRelay1.Location = New System.Drawing.Point(90, 32)
        Me.lstPcRelay1.Name = "lstPcRelay1"
        Me.lstPcRelay1.Size = New System.Drawing.Size(111, 24)
        Me.lstPcRelay1.TabIndex = 1
        '
        'spnPcCcNum
        '
        Me.spnPcCcNum.Enabled = False
        Me.spnPcCcNum.Location = New System.Drawing.Point(162, 112)
        Me.spnPcCcNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPcCcNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnPcCcNum.Name = "spnPcCcNum"
        Me.spnPcCcNum.Size = New System.Drawing.Size(59, 22)
        Me.spnPcCcNum.TabIndex = 5
        Me.spnPcCcNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkPcCcNum
        '
        Me.chkPcCcNum.AutoSize = True
        Me.chkPcCcNum.ForeColor = System.Drawing.Color.White
        Me.chkPcCcNum.Location = New System.Drawing.Point(32, 112)
        Me.chkPcCcNum.Name = "chkPcCcNum"
        Me.chkPcCcNum.Size = New System.Drawing.Size(96, 20)
        Me.chkPcCcNum.TabIndex = 4
        Me.chkPcCcNum.Text = "CC Number"
        Me.chkPcCcNum.UseVisualStyleBackColor = True
        '
        'spnPcCcVal
        '
        Me.spnPcCcVal.Enabled = False
        Me.spnPcCcVal.Location = New System.Drawing.Point(162, 143)
        Me.spnPcCcVal.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPcCcVal.Name = "spnPcCcVal"
        Me.spnPcCcVal.Size = New System.Drawing.Size(59, 22)
        Me.spnPcCcVal.TabIndex = 7
        '
        'labPatchOverride
        '
        Me.labPatchOverride.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPatchOverride.ForeColor = System.Drawing.Color.Silver
        Me.labPatchOverride.Location = New System.Drawing.Point(29, 78)
        Me.labPatchOverride.Name = "labPatchOverride"
        Me.labPatchOverride.Size = New System.Drawing.Size(310, 17)
        Me.labPatchOverride.TabIndex = 3
        Me.labPatchOverride.Text = "This mesage is sent when a patch is selected."
        '
        'scrPatchChange
        '
        Me.scrPatchChange.LargeChange = 5
        Me.scrPatchChange.Location = New System.Drawing.Point(32, 31)
        Me.scrPatchChange.Maximum = 29
        Me.scrPatchChange.Name = "scrPatchChange"
        Me.scrPatchChange.Size = New System.Drawing.Size(295, 19)
        Me.scrPatchChange.TabIndex = 2
        Me.scrPatchChange.TabStop = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(51, 146)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 16)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "CC Value"
        '
        'labPatchSet
        '
        Me.labPatchSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPatchSet.ForeColor = System.Drawing.Color.White
        Me.labPatchSet.Location = New System.Drawing.Point(147, 9)
        Me.labPatchSet.Name = "labPatchSet"
        Me.labPatchSet.Size = New System.Drawing.Size(180, 22)
        Me.labPatchSet.TabIndex = 1
        Me.labPatchSet.Text = "Default"
        Me.labPatchSet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPcLib
        '
        Me.chkPcLib.AutoSize = True
        Me.chkPcLib.ForeColor = System.Drawing.Color.White
        Me.chkPcLib.Location = New System.Drawing.Point(32, 176)
        Me.chkPcLib.Name = "chkPcLib"
        Me.chkPcLib.Size = New System.Drawing.Size(83, 20)
        Me.chkPcLib.TabIndex = 8
        Me.chkPcLib.Text = "or Library"
        Me.chkPcLib.UseVisualStyleBackColor = True
        '
        'spnPcLib
        '
        Me.spnPcLib.Enabled = False
        Me.spnPcLib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spnPcLib.Location = New System.Drawing.Point(162, 175)
        Me.spnPcLib.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnPcLib.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnPcLib.Name = "spnPcLib"
        Me.spnPcLib.Size = New System.Drawing.Size(59, 22)
        Me.spnPcLib.TabIndex = 9
        Me.spnPcLib.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstPcGotoPage)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.butPcEvents)
        Me.GroupBox3.Controls.Add(Me.spnWaitAfterPC)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(464, 101)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(233, 232)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " After Selecting a Patch "
        '
        'lstPcGotoPage
        '
        Me.lstPcGotoPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPcGotoPage.FormattingEnabled = True
        Me.lstPcGotoPage.Location = New System.Drawing.Point(24, 135)
        Me.lstPcGotoPage.Name = "lstPcGotoPage"
        Me.lstPcGotoPage.Size = New System.Drawing.Size(185, 24)
        Me.lstPcGotoPage.TabIndex = 3
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(21, 115)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(78, 16)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Go to page:"
        Me.ToolTip1.SetToolTip(Me.Label39, "Unless a patch footswitch is used to:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "> ""and hold for page ..."", " & _
                "or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "> ""also go to page ...""")
        '
        'butPcEvents
        '
        Me.butPcEvents.BackColor = System.Drawing.Color.Gainsboro
        Me.butPcEvents.ForeColor = System.Drawing.Color.Black
        Me.butPcEvents.Location = New System.Drawing.Point(24, 177)
        Me.butPcEvents.Name = "butPcEvents"
        Me.butPcEvents.Size = New System.Drawing.Size(185, 33)
        Me.butPcEvents.TabIndex = 4
        Me.butPcEvents.Text = "Patch Change Events ..."
        Me.butPcEvents.UseVisualStyleBackColor = False
        '
        'spnWaitAfterPC
        '
        Me.spnWaitAfterPC.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.spnWaitAfterPC.Location = New System.Drawing.Point(24, 68)
        Me.spnWaitAfterPC.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnWaitAfterPC.Name = "spnWaitAfterPC"
        Me.spnWaitAfterPC.Size = New System.Drawing.Size(59, 22)
        Me.spnWaitAfterPC.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(21, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 53)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Wait for how many milliseconds after selecting a patch?"
        Me.ToolTip1.SetToolTip(Me.Label3, "Older equipment may need a short time to ""settle"" after" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a patch change, before accepting more" & _
                " MIDI messages.")
        '
        'tabOverrides
        '
        Me.tabOverrides.BackgroundImage = My.Resources.Resources.tile
        Me.tabOverrides.Controls.Add(Me.labDescOvr)
        Me.tabOverrides.Controls.Add(Me.labOvrFree)
        Me.tabOverrides.Controls.Add(Me.labOvrOverrides)
        Me.tabOverrides.Controls.Add(Me.labOvrPatches)
        Me.tabOverrides.Controls.Add(Me.lstOvrOverrides)
        Me.tabOverrides.Controls.Add(Me.lstOvrPatches)
        Me.tabOverrides.Controls.Add(Me.butOvrEdit)
        Me.tabOverrides.Controls.Add(Me.butOvrMoveNext)
        Me.tabOverrides.Controls.Add(Me.butOvrMovePrev)
        Me.tabOverrides.Controls.Add(Me.butOvrDelete)
        Me.tabOverrides.Controls.Add(Me.butOvrAdd)
        Me.tabOverrides.Controls.Add(Me.scrOverride)
        Me.tabOverrides.Controls.Add(Me.labOverrides)
        Me.tabOverrides.Location = New System.Drawing.Point(4, 25)
        Me.tabOverrides.Name = "tabOverrides"
        Me.tabOverrides.Size = New System.Drawing.Size(825, 511)
        Me.tabOverrides.TabIndex = 7
        Me.tabOverrides.Text = " Overrides "
        Me.tabOverrides.UseVisualStyleBackColor = True
        '
        'labDescOvr
        '
        Me.labDescOvr.AutoSize = True
        Me.labDescOvr.BackColor = System.Drawing.Color.Transparent
        Me.labDescOvr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDescOvr.ForeColor = System.Drawing.Color.White
        Me.labDescOvr.Location = New System.Drawing.Point(56, 97)
        Me.labDescOvr.Name = "labDescOvr"
        Me.labDescOvr.Size = New System.Drawing.Size(82, 16)
        Me.labDescOvr.TabIndex = 2
        Me.labDescOvr.Text = "(description)"
        Me.labDescOvr.UseMnemonic = False
        Me.labDescOvr.Visible = False
        '
        'labOvrFree
        '
        Me.labOvrFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOvrFree.ForeColor = System.Drawing.Color.Silver
        Me.labOvrFree.Location = New System.Drawing.Point(426, 358)
        Me.labOvrFree.Name = "labOvrFree"
        Me.labOvrFree.Size = New System.Drawing.Size(138, 22)
        Me.labOvrFree.TabIndex = 7
        Me.labOvrFree.Text = "1000 bytes free"
        Me.labOvrFree.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labOvrFree, "An override with one patch and one override uses 3 bytes," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "An override wit" & _
                "h unlimited patches and overrides uses 30 bytes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This space is available" & _
                " for both overrides and library book messages.")
        '
        'labOvrOverrides
        '
        Me.labOvrOverrides.AutoSize = True
        Me.labOvrOverrides.ForeColor = System.Drawing.Color.White
        Me.labOvrOverrides.Location = New System.Drawing.Point(186, 135)
        Me.labOvrOverrides.Name = "labOvrOverrides"
        Me.labOvrOverrides.Size = New System.Drawing.Size(67, 16)
        Me.labOvrOverrides.TabIndex = 5
        Me.labOvrOverrides.Text = "Overrides"
        '
        'labOvrPatches
        '
        Me.labOvrPatches.AutoSize = True
        Me.labOvrPatches.ForeColor = System.Drawing.Color.White
        Me.labOvrPatches.Location = New System.Drawing.Point(56, 135)
        Me.labOvrPatches.Name = "labOvrPatches"
        Me.labOvrPatches.Size = New System.Drawing.Size(57, 16)
        Me.labOvrPatches.TabIndex = 3
        Me.labOvrPatches.Text = "Patches"
        '
        'lstOvrOverrides
        '
        Me.lstOvrOverrides.BackColor = System.Drawing.Color.LightGray
        Me.lstOvrOverrides.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOvrOverrides.ForeColor = System.Drawing.Color.DimGray
        Me.lstOvrOverrides.FormattingEnabled = True
        Me.lstOvrOverrides.ItemHeight = 16
        Me.lstOvrOverrides.Location = New System.Drawing.Point(179, 156)
        Me.lstOvrOverrides.Name = "lstOvrOverrides"
        Me.lstOvrOverrides.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOvrOverrides.Size = New System.Drawing.Size(165, 224)
        Me.lstOvrOverrides.TabIndex = 6
        '
        'lstOvrPatches
        '
        Me.lstOvrPatches.BackColor = System.Drawing.Color.LightGray
        Me.lstOvrPatches.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOvrPatches.ForeColor = System.Drawing.Color.DimGray
        Me.lstOvrPatches.FormattingEnabled = True
        Me.lstOvrPatches.ItemHeight = 16
        Me.lstOvrPatches.Location = New System.Drawing.Point(49, 156)
        Me.lstOvrPatches.Name = "lstOvrPatches"
        Me.lstOvrPatches.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstOvrPatches.Size = New System.Drawing.Size(107, 224)
        Me.lstOvrPatches.TabIndex = 4
        '
        'butOvrEdit
        '
        Me.butOvrEdit.BackColor = System.Drawing.Color.Gainsboro
        Me.butOvrEdit.Enabled = False
        Me.butOvrEdit.ForeColor = System.Drawing.Color.Black
        Me.butOvrEdit.Location = New System.Drawing.Point(426, 189)
        Me.butOvrEdit.Name = "butOvrEdit"
        Me.butOvrEdit.Size = New System.Drawing.Size(138, 27)
        Me.butOvrEdit.TabIndex = 9
        Me.butOvrEdit.Text = "Edit Override"
        Me.butOvrEdit.UseVisualStyleBackColor = False
        '
        'butOvrMoveNext
        '
        Me.butOvrMoveNext.BackColor = System.Drawing.Color.Gainsboro
        Me.butOvrMoveNext.Enabled = False
        Me.butOvrMoveNext.ForeColor = System.Drawing.Color.Black
        Me.butOvrMoveNext.Location = New System.Drawing.Point(426, 256)
        Me.butOvrMoveNext.Name = "butOvrMoveNext"
        Me.butOvrMoveNext.Size = New System.Drawing.Size(138, 27)
        Me.butOvrMoveNext.TabIndex = 11
        Me.butOvrMoveNext.Text = "Move →"
        Me.butOvrMoveNext.UseVisualStyleBackColor = False
        '
        'butOvrMovePrev
        '
        Me.butOvrMovePrev.BackColor = System.Drawing.Color.Gainsboro
        Me.butOvrMovePrev.Enabled = False
        Me.butOvrMovePrev.ForeColor = System.Drawing.Color.Black
        Me.butOvrMovePrev.Location = New System.Drawing.Point(426, 223)
        Me.butOvrMovePrev.Name = "butOvrMovePrev"
        Me.butOvrMovePrev.Size = New System.Drawing.Size(138, 27)
        Me.butOvrMovePrev.TabIndex = 10
        Me.butOvrMovePrev.Text = "← Move"
        Me.butOvrMovePrev.UseVisualStyleBackColor = False
        '
        'butOvrDelete
        '
        Me.butOvrDelete.BackColor = System.Drawing.Color.Gainsboro
        Me.butOvrDelete.Enabled = False
        Me.butOvrDelete.ForeColor = System.Drawing.Color.Black
        Me.butOvrDelete.Location = New System.Drawing.Point(426, 290)
        Me.butOvrDelete.Name = "butOvrDelete"
        Me.butOvrDelete.Size = New System.Drawing.Size(138, 27)
        Me.butOvrDelete.TabIndex = 12
        Me.butOvrDelete.Text = "Delete Override"
        Me.butOvrDelete.UseVisualStyleBackColor = False
        '
        'butOvrAdd
        '
        Me.butOvrAdd.BackColor = System.Drawing.Color.Gainsboro
        Me.butOvrAdd.ForeColor = System.Drawing.Color.Black
        Me.butOvrAdd.Location = New System.Drawing.Point(426, 156)
        Me.butOvrAdd.Name = "butOvrAdd"
        Me.butOvrAdd.Size = New System.Drawing.Size(138, 27)
        Me.butOvrAdd.TabIndex = 8
        Me.butOvrAdd.Text = "Add Override"
        Me.butOvrAdd.UseVisualStyleBackColor = False
        '
        'scrOverride
        '
        Me.scrOverride.Enabled = False
        Me.scrOverride.LargeChange = 1
        Me.scrOverride.Location = New System.Drawing.Point(49, 54)
        Me.scrOverride.Maximum = 0
        Me.scrOverride.Name = "scrOverride"
        Me.scrOverride.Size = New System.Drawing.Size(295, 19)
        Me.scrOverride.TabIndex = 1
        Me.scrOverride.TabStop = True
        '
        'labOverrides
        '
        Me.labOverrides.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOverrides.ForeColor = System.Drawing.Color.White
        Me.labOverrides.Location = New System.Drawing.Point(196, 32)
        Me.labOverrides.Name = "labOverrides"
        Me.labOverrides.Size = New System.Drawing.Size(148, 22)
        Me.labOverrides.TabIndex = 0
        Me.labOverrides.Text = "Overrides"
        Me.labOverrides.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labOverrides, "This is just a collection of overrides." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The override number doesn'" & _
                "t link" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to anything in the editor. Overrides" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "apply to " & _
                "the patches listed below.")
        Me.labOverrides.Visible = False
        '
        'tabLibrary
        '
        Me.tabLibrary.BackgroundImage = My.Resources.Resources.tile
        Me.tabLibrary.Controls.Add(Me.spnStartupBook)
        Me.tabLibrary.Controls.Add(Me.chkStartupBook)
        Me.tabLibrary.Controls.Add(Me.labLibFree)
        Me.tabLibrary.Controls.Add(Me.Label36)
        Me.tabLibrary.Controls.Add(Me.butLibEdit)
        Me.tabLibrary.Controls.Add(Me.butLibMoveNext)
        Me.tabLibrary.Controls.Add(Me.butLibMovePrev)
        Me.tabLibrary.Controls.Add(Me.butLibDelete)
        Me.tabLibrary.Controls.Add(Me.butLibAdd)
        Me.tabLibrary.Controls.Add(Me.scrLibrary)
        Me.tabLibrary.Controls.Add(Me.txtLibrary)
        Me.tabLibrary.Controls.Add(Me.pnlLib)
        Me.tabLibrary.Location = New System.Drawing.Point(4, 25)
        Me.tabLibrary.Name = "tabLibrary"
        Me.tabLibrary.Size = New System.Drawing.Size(825, 511)
        Me.tabLibrary.TabIndex = 8
        Me.tabLibrary.Text = " Library "
        Me.tabLibrary.UseVisualStyleBackColor = True
        '
        'spnStartupBook
        '
        Me.spnStartupBook.Enabled = False
        Me.spnStartupBook.Location = New System.Drawing.Point(285, 403)
        Me.spnStartupBook.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnStartupBook.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnStartupBook.Name = "spnStartupBook"
        Me.spnStartupBook.Size = New System.Drawing.Size(59, 22)
        Me.spnStartupBook.TabIndex = 10
        Me.spnStartupBook.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkStartupBook
        '
        Me.chkStartupBook.AutoSize = True
        Me.chkStartupBook.ForeColor = System.Drawing.Color.White
        Me.chkStartupBook.Location = New System.Drawing.Point(49, 404)
        Me.chkStartupBook.Name = "chkStartupBook"
        Me.chkStartupBook.Size = New System.Drawing.Size(211, 20)
        Me.chkStartupBook.TabIndex = 9
        Me.chkStartupBook.Text = "Send a Library Book at Startup:"
        Me.chkStartupBook.UseVisualStyleBackColor = True
        '
        'labLibFree
        '
        Me.labLibFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLibFree.ForeColor = System.Drawing.Color.Silver
        Me.labLibFree.Location = New System.Drawing.Point(426, 358)
        Me.labLibFree.Name = "labLibFree"
        Me.labLibFree.Size = New System.Drawing.Size(138, 22)
        Me.labLibFree.TabIndex = 11
        Me.labLibFree.Text = "1000 bytes free"
        Me.labLibFree.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labLibFree, "This space is available for both overrides and library book messages.")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(56, 135)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 16)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Message(s)"
        '
        'butLibEdit
        '
        Me.butLibEdit.BackColor = System.Drawing.Color.Gainsboro
        Me.butLibEdit.Enabled = False
        Me.butLibEdit.ForeColor = System.Drawing.Color.Black
        Me.butLibEdit.Location = New System.Drawing.Point(426, 189)
        Me.butLibEdit.Name = "butLibEdit"
        Me.butLibEdit.Size = New System.Drawing.Size(138, 27)
        Me.butLibEdit.TabIndex = 5
        Me.butLibEdit.Text = "Edit Book"
        Me.butLibEdit.UseVisualStyleBackColor = False
        '
        'butLibMoveNext
        '
        Me.butLibMoveNext.BackColor = System.Drawing.Color.Gainsboro
        Me.butLibMoveNext.Enabled = False
        Me.butLibMoveNext.ForeColor = System.Drawing.Color.Black
        Me.butLibMoveNext.Location = New System.Drawing.Point(426, 256)
        Me.butLibMoveNext.Name = "butLibMoveNext"
        Me.butLibMoveNext.Size = New System.Drawing.Size(138, 27)
        Me.butLibMoveNext.TabIndex = 7
        Me.butLibMoveNext.Text = "Move →"
        Me.butLibMoveNext.UseVisualStyleBackColor = False
        '
        'butLibMovePrev
        '
        Me.butLibMovePrev.BackColor = System.Drawing.Color.Gainsboro
        Me.butLibMovePrev.Enabled = False
        Me.butLibMovePrev.ForeColor = System.Drawing.Color.Black
        Me.butLibMovePrev.Location = New System.Drawing.Point(426, 223)
        Me.butLibMovePrev.Name = "butLibMovePrev"
        Me.butLibMovePrev.Size = New System.Drawing.Size(138, 27)
        Me.butLibMovePrev.TabIndex = 6
        Me.butLibMovePrev.Text = "← Move"
        Me.butLibMovePrev.UseVisualStyleBackColor = False
        '
        'butLibDelete
        '
        Me.butLibDelete.BackColor = System.Drawing.Color.Gainsboro
        Me.butLibDelete.Enabled = False
        Me.butLibDelete.ForeColor = System.Drawing.Color.Black
        Me.butLibDelete.Location = New System.Drawing.Point(426, 290)
        Me.butLibDelete.Name = "butLibDelete"
        Me.butLibDelete.Size = New System.Drawing.Size(138, 27)
        Me.butLibDelete.TabIndex = 8
        Me.butLibDelete.Text = "Delete Book"
        Me.butLibDelete.UseVisualStyleBackColor = False
        '
        'butLibAdd
        '
        Me.butLibAdd.BackColor = System.Drawing.Color.Gainsboro
        Me.butLibAdd.ForeColor = System.Drawing.Color.Black
        Me.butLibAdd.Location = New System.Drawing.Point(426, 156)
        Me.butLibAdd.Name = "butLibAdd"
        Me.butLibAdd.Size = New System.Drawing.Size(138, 27)
        Me.butLibAdd.TabIndex = 4
        Me.butLibAdd.Text = "Add Book"
        Me.butLibAdd.UseVisualStyleBackColor = False
        '
        'scrLibrary
        '
        Me.scrLibrary.Enabled = False
        Me.scrLibrary.LargeChange = 1
        Me.scrLibrary.Location = New System.Drawing.Point(49, 54)
        Me.scrLibrary.Maximum = 0
        Me.scrLibrary.Name = "scrLibrary"
        Me.scrLibrary.Size = New System.Drawing.Size(295, 19)
        Me.scrLibrary.TabIndex = 1
        Me.scrLibrary.TabStop = True
        '
        'txtLibrary
        '
        Me.txtLibrary.BackColor = System.Drawing.Color.LightGray
        Me.txtLibrary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibrary.ForeColor = System.Drawing.Color.DimGray
        Me.txtLibrary.Location = New System.Drawing.Point(49, 156)
        Me.txtLibrary.Multiline = True
        Me.txtLibrary.Name = "txtLibrary"
        Me.txtLibrary.ReadOnly = True
        Me.txtLibrary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLibrary.Size = New System.Drawing.Size(295, 164)
        Me.txtLibrary.TabIndex = 3
        '
        'pnlLib
        '
        Me.pnlLib.BackgroundImage = My.Resources.Resources.tile4
        Me.pnlLib.Controls.Add(Me.butDisplay)
        Me.pnlLib.Controls.Add(Me.labLibNow)
        Me.pnlLib.Controls.Add(Me.labDescLib)
        Me.pnlLib.Location = New System.Drawing.Point(17, 23)
        Me.pnlLib.Name = "pnlLib"
        Me.pnlLib.Size = New System.Drawing.Size(366, 337)
        Me.pnlLib.TabIndex = 0
        '
        'butDisplay
        '
        Me.butDisplay.Enabled = False
        Me.butDisplay.Location = New System.Drawing.Point(214, 303)
        Me.butDisplay.Name = "butDisplay"
        Me.butDisplay.Size = New System.Drawing.Size(113, 27)
        Me.butDisplay.TabIndex = 2
        Me.butDisplay.Text = "Translate ..."
        Me.ToolTip1.SetToolTip(Me.butDisplay, "Shows interpretation of MIDI messages and MFC commands")
        Me.butDisplay.UseVisualStyleBackColor = True
        '
        'labLibNow
        '
        Me.labLibNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLibNow.ForeColor = System.Drawing.Color.White
        Me.labLibNow.Location = New System.Drawing.Point(170, 9)
        Me.labLibNow.Name = "labLibNow"
        Me.labLibNow.Size = New System.Drawing.Size(157, 22)
        Me.labLibNow.TabIndex = 0
        Me.labLibNow.Text = "Book 0 of 0"
        Me.labLibNow.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labLibNow.Visible = False
        '
        'labDescLib
        '
        Me.labDescLib.BackColor = System.Drawing.Color.Transparent
        Me.labDescLib.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDescLib.ForeColor = System.Drawing.Color.White
        Me.labDescLib.Location = New System.Drawing.Point(39, 64)
        Me.labDescLib.Name = "labDescLib"
        Me.labDescLib.Size = New System.Drawing.Size(288, 48)
        Me.labDescLib.TabIndex = 1
        Me.labDescLib.Text = "(description)"
        Me.labDescLib.UseMnemonic = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(833, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.mnuFileMru0, Me.mnuFileMru1, Me.mnuFileMru2, Me.mnuFileMru3, Me.mnuFileMru4, Me.mnuFileMru5, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+N"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+N"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NewToolStripMenuItem.Text = "&New ..."
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+O"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.OpenToolStripMenuItem.Text = "&Open ..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+S"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+A"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As ..."
        '
        'mnuFileMru0
        '
        Me.mnuFileMru0.Name = "mnuFileMru0"
        Me.mnuFileMru0.Size = New System.Drawing.Size(165, 6)
        Me.mnuFileMru0.Visible = False
        '
        'mnuFileMru1
        '
        Me.mnuFileMru1.Name = "mnuFileMru1"
        Me.mnuFileMru1.Size = New System.Drawing.Size(168, 22)
        Me.mnuFileMru1.Text = "MRU1"
        Me.mnuFileMru1.Visible = False
        '
        'mnuFileMru2
        '
        Me.mnuFileMru2.Name = "mnuFileMru2"
        Me.mnuFileMru2.Size = New System.Drawing.Size(168, 22)
        Me.mnuFileMru2.Text = "MRU2"
        Me.mnuFileMru2.Visible = False
        '
        'mnuFileMru3
        '
        Me.mnuFileMru3.Name = "mnuFileMru3"
        Me.mnuFileMru3.Size = New System.Drawing.Size(168, 22)
        Me.mnuFileMru3.Text = "MRU3"
        Me.mnuFileMru3.Visible = False
        '
        'mnuFileMru4
        '
        Me.mnuFileMru4.Name = "mnuFileMru4"
        Me.mnuFileMru4.Size = New System.Drawing.Size(168, 22)
        Me.mnuFileMru4.Text = "MRU4"
        Me.mnuFileMru4.Visible = False
        '
        'mnuFileMru5
        '
        Me.mnuFileMru5.Name = "mnuFileMru5"
        Me.mnuFileMru5.Size = New System.Drawing.Size(168, 22)
        Me.mnuFileMru5.Text = "MRU5"
        Me.mnuFileMru5.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(165, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeyDisplayString = "Alt+F4"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasicOperationToolStripMenuItem, Me.AdvancedOptionsToolStripMenuItem, Me.ToolStripMenuItem6, Me.RunEmulatorToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.EditToolStripMenuItem.Text = "&Settings"
        '
        'BasicOperationToolStripMenuItem
        '
        Me.BasicOperationToolStripMenuItem.Checked = True
        Me.BasicOperationToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BasicOperationToolStripMenuItem.Name = "BasicOperationToolStripMenuItem"
        Me.BasicOperationToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.BasicOperationToolStripMenuItem.Text = "&Basic Operation"
        '
        'AdvancedOptionsToolStripMenuItem
        '
        Me.AdvancedOptionsToolStripMenuItem.Name = "AdvancedOptionsToolStripMenuItem"
        Me.AdvancedOptionsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AdvancedOptionsToolStripMenuItem.Text = "&Advanced Options"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(174, 6)
        '
        'RunEmulatorToolStripMenuItem
        '
        Me.RunEmulatorToolStripMenuItem.Name = "RunEmulatorToolStripMenuItem"
        Me.RunEmulatorToolStripMenuItem.ShortcutKeyDisplayString = "F5"
        Me.RunEmulatorToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.RunEmulatorToolStripMenuItem.Text = "Run &Emulator ..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpMain, Me.mnuHelpFootswitch, Me.mnuHelpOverrides, Me.mnuHelpLibrary, Me.ToolStripMenuItem2, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuHelpMain
        '
        Me.mnuHelpMain.Name = "mnuHelpMain"
        Me.mnuHelpMain.ShortcutKeyDisplayString = "F1"
        Me.mnuHelpMain.Size = New System.Drawing.Size(176, 22)
        Me.mnuHelpMain.Text = "User &Guide"
        '
        'mnuHelpFootswitch
        '
        Me.mnuHelpFootswitch.Name = "mnuHelpFootswitch"
        Me.mnuHelpFootswitch.Size = New System.Drawing.Size(176, 22)
        Me.mnuHelpFootswitch.Text = "&Footswitch Tutorial"
        '
        'mnuHelpOverrides
        '
        Me.mnuHelpOverrides.Name = "mnuHelpOverrides"
        Me.mnuHelpOverrides.Size = New System.Drawing.Size(176, 22)
        Me.mnuHelpOverrides.Text = "&Overrides Tutorial"
        '
        'mnuHelpLibrary
        '
        Me.mnuHelpLibrary.Name = "mnuHelpLibrary"
        Me.mnuHelpLibrary.Size = New System.Drawing.Size(176, 22)
        Me.mnuHelpLibrary.Text = "&Library Tutorial"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'imgModels
        '
        Me.imgModels.ImageStream = CType(resources.GetObject("imgModels.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgModels.TransparentColor = System.Drawing.Color.White
        Me.imgModels.Images.SetKeyName(0, "tb5")
        Me.imgModels.Images.SetKeyName(1, "tb6p")
        Me.imgModels.Images.SetKeyName(2, "tb8")
        Me.imgModels.Images.SetKeyName(3, "tb11p")
        Me.imgModels.Images.SetKeyName(4, "tb12")
        '
        'mnuFsw
        '
        Me.mnuFsw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswPatch, Me.mnuFswEffect, Me.mnuFswBank, Me.mnuFswPage, Me.mnuFswMainSep0, Me.mnuFsw2ndPatch, Me.mnuFswAlsoGoto, Me.mnuFswAndHold, Me.mnuFswOrHold, Me.mnuFswMainSep1, Me.mnuFswPageLed, Me.mnuFswMainSep2, Me.mnuFswNone})
        Me.mnuFsw.Name = "mnuFsw"
        Me.mnuFsw.Size = New System.Drawing.Size(158, 242)
        '
        'mnuFswPatch
        '
        Me.mnuFswPatch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswPatch0, Me.mnuFswPatch1, Me.mnuFswPatch2, Me.mnuFswPatch3, Me.mnuFswPatch4, Me.mnuFswPatch5, Me.mnuFswPatch6, Me.mnuFswPatch7, Me.mnuFswPatch8, Me.mnuFswPatch9, Me.mnuFswPatchSep0, Me.mnuFswPatchBacktrack, Me.mnuFswPatchUp, Me.mnuFswPatchDown, Me.mnuFswPatchBank})
        Me.mnuFswPatch.Name = "mnuFswPatch"
        Me.mnuFswPatch.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswPatch.Text = "Patch"
        '
        'mnuFswPatch0
        '
        Me.mnuFswPatch0.Name = "mnuFswPatch0"
        Me.mnuFswPatch0.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch0.Tag = "0"
        Me.mnuFswPatch0.Text = "Patch 0"
        '
        'mnuFswPatch1
        '
        Me.mnuFswPatch1.Name = "mnuFswPatch1"
        Me.mnuFswPatch1.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch1.Tag = "1"
        Me.mnuFswPatch1.Text = "Patch 1"
        '
        'mnuFswPatch2
        '
        Me.mnuFswPatch2.Name = "mnuFswPatch2"
        Me.mnuFswPatch2.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch2.Tag = "2"
        Me.mnuFswPatch2.Text = "Patch 2"
        '
        'mnuFswPatch3
        '
        Me.mnuFswPatch3.Name = "mnuFswPatch3"
        Me.mnuFswPatch3.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch3.Tag = "3"
        Me.mnuFswPatch3.Text = "Patch 3"
        '
        'mnuFswPatch4
        '
        Me.mnuFswPatch4.Name = "mnuFswPatch4"
        Me.mnuFswPatch4.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch4.Tag = "4"
        Me.mnuFswPatch4.Text = "Patch 4"
        '
        'mnuFswPatch5
        '
        Me.mnuFswPatch5.Name = "mnuFswPatch5"
        Me.mnuFswPatch5.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch5.Tag = "5"
        Me.mnuFswPatch5.Text = "Patch 5"
        '
        'mnuFswPatch6
        '
        Me.mnuFswPatch6.Name = "mnuFswPatch6"
        Me.mnuFswPatch6.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch6.Tag = "6"
        Me.mnuFswPatch6.Text = "Patch 6"
        '
        'mnuFswPatch7
        '
        Me.mnuFswPatch7.Name = "mnuFswPatch7"
        Me.mnuFswPatch7.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch7.Tag = "7"
        Me.mnuFswPatch7.Text = "Patch 7"
        '
        'mnuFswPatch8
        '
        Me.mnuFswPatch8.Name = "mnuFswPatch8"
        Me.mnuFswPatch8.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch8.Tag = "8"
        Me.mnuFswPatch8.Text = "Patch 8"
        '
        'mnuFswPatch9
        '
        Me.mnuFswPatch9.Name = "mnuFswPatch9"
        Me.mnuFswPatch9.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatch9.Tag = "9"
        Me.mnuFswPatch9.Text = "Patch 9"
        '
        'mnuFswPatchSep0
        '
        Me.mnuFswPatchSep0.Name = "mnuFswPatchSep0"
        Me.mnuFswPatchSep0.Size = New System.Drawing.Size(135, 6)
        '
        'mnuFswPatchBacktrack
        '
        Me.mnuFswPatchBacktrack.Name = "mnuFswPatchBacktrack"
        Me.mnuFswPatchBacktrack.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatchBacktrack.Tag = "P<"
        Me.mnuFswPatchBacktrack.Text = "Backtrack"
        '
        'mnuFswPatchUp
        '
        Me.mnuFswPatchUp.Name = "mnuFswPatchUp"
        Me.mnuFswPatchUp.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatchUp.Tag = "P+"
        Me.mnuFswPatchUp.Text = "Patch Up"
        '
        'mnuFswPatchDown
        '
        Me.mnuFswPatchDown.Name = "mnuFswPatchDown"
        Me.mnuFswPatchDown.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatchDown.Tag = "P-"
        Me.mnuFswPatchDown.Text = "Patch Down"
        '
        'mnuFswPatchBank
        '
        Me.mnuFswPatchBank.Name = "mnuFswPatchBank"
        Me.mnuFswPatchBank.Size = New System.Drawing.Size(138, 22)
        Me.mnuFswPatchBank.Text = "Select ..."
        '
        'mnuFswEffect
        '
        Me.mnuFswEffect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFswEffect1, Me.mnuFswEffect2, Me.mnuFswEffect3, Me.mnuFswEffect4, Me.mnuFswEffect5, Me.mnuFswEffect6, Me.mnuFswEffect7, Me.mnuFswEffect8, Me.mnuFswEffect9, Me.mnuFswEffectTap, Me.mnuFswEffectSep0, Me.mnuFswEffectRelay1, Me.mnuFswEffectRelay2, Me.mnuFswEffectRelay3, Me.mnuFswEffectRelay4, Me.mnuFswEffectRelays, Me.mnuFswEffectSep1, Me.mnuFswFxUp1, Me.mnuFswFxDown1, Me.mnuFswEffectSep2, Me.mnuFswFxUp2, Me.mnuFswFxDown2, Me.mnuFswEffectSep3, Me.mnuFswSendMIDI})
        Me.mnuFswEffect.Name = "mnuFswEffect"
        Me.mnuFswEffect.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect.Text = "Effect"
        '
        'mnuFswEffect1
        '
        Me.mnuFswEffect1.Name = "mnuFswEffect1"
        Me.mnuFswEffect1.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect1.Tag = "1"
        Me.mnuFswEffect1.Text = "Effect 1"
        '
        'mnuFswEffect2
        '
        Me.mnuFswEffect2.Name = "mnuFswEffect2"
        Me.mnuFswEffect2.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect2.Tag = "2"
        Me.mnuFswEffect2.Text = "Effect 2"
        '
        'mnuFswEffect3
        '
        Me.mnuFswEffect3.Name = "mnuFswEffect3"
        Me.mnuFswEffect3.Size = New System.Drawing.Size(157, 22)
        Me.mnuFswEffect3.Tag = "3"
        Me.mnuFswEffect3.Text = "Effect 3"
        '
        'mnuFswEffect4
        '
        Me.mnuFswEffect4.Name = "mnuFswEffect4"
    End Sub
End Class
