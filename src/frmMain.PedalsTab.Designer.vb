Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializePedalsTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tabEffects.Controls.Add(Me.spnEffectCCaNum)
        Me.tabEffects.Controls.Add(Me.lstPedalXY)
        Me.tabEffects.Controls.Add(Me.spnEffectLibOnB)
        Me.tabEffects.Controls.Add(Me.labTapCount)
        Me.tabEffects.Controls.Add(Me.spnEffectCCaOff)
        Me.tabEffects.Controls.Add(Me.lstMeGroup)
        Me.tabEffects.Controls.Add(Me.spnEffectLibOffB)
        Me.tabEffects.Controls.Add(Me.labPedalXY)
        Me.tabEffects.Controls.Add(Me.spnEffectCCaOn)
        Me.tabEffects.Controls.Add(Me.labEffectName)
        Me.tabEffects.Controls.Add(Me.chkEffectLibraryB)
        Me.tabEffects.Controls.Add(Me.labFswType)
        Me.tabEffects.Controls.Add(Me.chkEffectCCaNum)
        Me.tabEffects.Controls.Add(Me.labFxAbbrev)
        Me.tabEffects.Controls.Add(Me.spnEffectLibOnA)
        Me.tabEffects.Controls.Add(Me.lstFxAbbrev)
        Me.tabEffects.Controls.Add(Me.chkEffectCCaOff)
        Me.tabEffects.Controls.Add(Me.lstFxFswType)
        Me.tabEffects.Controls.Add(Me.spnEffectLibOffA)
        Me.tabEffects.Controls.Add(Me.txtEffectName)
        Me.tabEffects.Controls.Add(Me.chkEffectCCaOn)
        Me.tabEffects.Controls.Add(Me.lstTapCount)
        Me.tabEffects.Controls.Add(Me.chkEffectLibraryA)
        Me.tabEffects.Controls.Add(Me.chkEffectCCbNum)
        Me.tabEffects.Controls.Add(Me.spnEffectCCbNum)
        Me.tabEffects.Controls.Add(Me.chkEffectCCbOff)
        Me.tabEffects.Controls.Add(Me.spnEffectCCbOff)
        Me.tabEffects.Controls.Add(Me.spnEffectCCbOn)
        Me.tabEffects.Controls.Add(Me.chkEffectCCbOn)
        Me.tabEffects.Location = New System.Drawing.Point(4, 25)
        Me.tabEffects.Name = "tabEffects"
        Me.tabEffects.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEffects.Size = New System.Drawing.Size(825, 511)
        Me.tabEffects.TabIndex = 1
        Me.tabEffects.Text = " Effects "
        '
        'labTapInfo
        '
        Me.labTapInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTapInfo.ForeColor = System.Drawing.Color.Silver
        Me.labTapInfo.Location = New System.Drawing.Point(435, 13)
        Me.labTapInfo.Name = "labTapInfo"
        Me.labTapInfo.Size = New System.Drawing.Size(272, 41)
        Me.labTapInfo.TabIndex = 41
        Me.labTapInfo.Text = "Tap operates as a momentary footswitch: push for ON, release for OFF." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.labTapInfo.Visible = False
        '
        'lstAFX3Block
        '
        Me.lstAFX3Block.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstAFX3Block.Enabled = False
        Me.lstAFX3Block.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAFX3Block.FormattingEnabled = True
        Me.lstAFX3Block.Location = New System.Drawing.Point(597, 350)
        Me.lstAFX3Block.Name = "lstAFX3Block"
        Me.lstAFX3Block.Size = New System.Drawing.Size(136, 24)
        Me.lstAFX3Block.TabIndex = 40
        Me.lstAFX3Block.Visible = False
        '
        'labAFX3Block
        '
        Me.labAFX3Block.Cursor = System.Windows.Forms.Cursors.Help
        Me.labAFX3Block.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.labAFX3Block.ForeColor = System.Drawing.Color.Silver
        Me.labAFX3Block.Image = Global.FennoRel.My.Resources.Resources.info
        Me.labAFX3Block.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labAFX3Block.Location = New System.Drawing.Point(435, 381)
        Me.labAFX3Block.Name = "labAFX3Block"
        Me.labAFX3Block.Size = New System.Drawing.Size(198, 21)
        Me.labAFX3Block.TabIndex = 39
        Me.labAFX3Block.Text = "About Axe-FX III blocks ..."
        Me.labAFX3Block.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAFX3Block.Visible = False
        '
        'chkAFX3Block
        '
        Me.chkAFX3Block.AutoSize = True
        Me.chkAFX3Block.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAFX3Block.ForeColor = System.Drawing.Color.White
        Me.chkAFX3Block.Location = New System.Drawing.Point(438, 352)
        Me.chkAFX3Block.Name = "chkAFX3Block"
        Me.chkAFX3Block.Size = New System.Drawing.Size(119, 20)
        Me.chkAFX3Block.TabIndex = 38
        Me.chkAFX3Block.Text = "Axe-FX III Block"
        Me.ToolTip1.SetToolTip(Me.chkAFX3Block, "Send library book messages")
        Me.chkAFX3Block.UseVisualStyleBackColor = True
        Me.chkAFX3Block.Visible = False
        '
        'labFxSplit
        '
        Me.labFxSplit.BackColor = System.Drawing.SystemColors.Window
        Me.labFxSplit.Location = New System.Drawing.Point(49, 196)
        Me.labFxSplit.Name = "labFxSplit"
        Me.labFxSplit.Size = New System.Drawing.Size(295, 1)
        Me.labFxSplit.TabIndex = 37
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImage = Global.FennoRel.My.Resources.Resources.tile4
        Me.GroupBox1.Controls.Add(Me.chkToggleMomentary)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(438, 418)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 72)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " For All Toggle Effect Footswitches "
        '
        'chkToggleMomentary
        '
        Me.chkToggleMomentary.AutoSize = True
        Me.chkToggleMomentary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkToggleMomentary.ForeColor = System.Drawing.Color.White
        Me.chkToggleMomentary.Location = New System.Drawing.Point(20, 33)
        Me.chkToggleMomentary.Name = "chkToggleMomentary"
        Me.chkToggleMomentary.Size = New System.Drawing.Size(248, 20)
        Me.chkToggleMomentary.TabIndex = 1
        Me.chkToggleMomentary.Text = "Held down toggle acts as momentary"
        Me.chkToggleMomentary.UseVisualStyleBackColor = True
        '
        'labHeelInfo
        '
        Me.labHeelInfo.Cursor = System.Windows.Forms.Cursors.Help
        Me.labHeelInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.labHeelInfo.ForeColor = System.Drawing.Color.Silver
        Me.labHeelInfo.Image = Global.FennoRel.My.Resources.Resources.info
        Me.labHeelInfo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labHeelInfo.Location = New System.Drawing.Point(455, 323)
        Me.labHeelInfo.Name = "labHeelInfo"
        Me.labHeelInfo.Size = New System.Drawing.Size(178, 21)
        Me.labHeelInfo.TabIndex = 35
        Me.labHeelInfo.Text = "About heel effects ..."
        Me.labHeelInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labHeelInfo.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(46, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Select Effect"
        Me.ToolTip1.SetToolTip(Me.Label12, "Select one of the MFC's effects")
        '
        'chkEffectSendAfterPC
        '
        Me.chkEffectSendAfterPC.AutoSize = True
        Me.chkEffectSendAfterPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectSendAfterPC.ForeColor = System.Drawing.Color.White
        Me.chkEffectSendAfterPC.Location = New System.Drawing.Point(438, 300)
        Me.chkEffectSendAfterPC.Name = "chkEffectSendAfterPC"
        Me.chkEffectSendAfterPC.Size = New System.Drawing.Size(268, 20)
        Me.chkEffectSendAfterPC.TabIndex = 0
        Me.chkEffectSendAfterPC.Text = "Send initial effect state with patch change"
        Me.ToolTip1.SetToolTip(Me.chkEffectSendAfterPC, "Initial effect states are on the MFC Patches tab")
        Me.chkEffectSendAfterPC.UseVisualStyleBackColor = True
        '
        'scrEffect
        '
        Me.scrEffect.LargeChange = 1
        Me.scrEffect.Location = New System.Drawing.Point(49, 54)
        Me.scrEffect.Maximum = 14
        Me.scrEffect.Name = "scrEffect"
        Me.scrEffect.Size = New System.Drawing.Size(295, 19)
        Me.scrEffect.TabIndex = 3
        Me.scrEffect.TabStop = True
        '
        'grpEffectRelays
        '
        Me.grpEffectRelays.Controls.Add(Me.Label38)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOnRelay4)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOffRelay4)
        Me.grpEffectRelays.Controls.Add(Me.Label37)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOnRelay3)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOffRelay3)
        Me.grpEffectRelays.Controls.Add(Me.Label35)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOnRelay2)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOffRelay2)
        Me.grpEffectRelays.Controls.Add(Me.Label34)
        Me.grpEffectRelays.Controls.Add(Me.Label29)
        Me.grpEffectRelays.Controls.Add(Me.Label27)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOnRelay1)
        Me.grpEffectRelays.Controls.Add(Me.lstFxOffRelay1)
        Me.grpEffectRelays.Controls.Add(Me.chkEffectCCbRelays)
        Me.grpEffectRelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEffectRelays.ForeColor = System.Drawing.Color.White
        Me.grpEffectRelays.Location = New System.Drawing.Point(36, 300)
        Me.grpEffectRelays.Name = "grpEffectRelays"
        Me.grpEffectRelays.Size = New System.Drawing.Size(321, 190)
        Me.grpEffectRelays.TabIndex = 22
        Me.grpEffectRelays.TabStop = False
        Me.grpEffectRelays.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 155)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(61, 16)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Relay #4"
        '
        'lstFxOnRelay4
        '
        Me.lstFxOnRelay4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOnRelay4.FormattingEnabled = True
        Me.lstFxOnRelay4.Location = New System.Drawing.Point(192, 152)
        Me.lstFxOnRelay4.Name = "lstFxOnRelay4"
        Me.lstFxOnRelay4.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOnRelay4.TabIndex = 14
        '
        'lstFxOffRelay4
        '
        Me.lstFxOffRelay4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOffRelay4.FormattingEnabled = True
        Me.lstFxOffRelay4.Location = New System.Drawing.Point(75, 152)
        Me.lstFxOffRelay4.Name = "lstFxOffRelay4"
        Me.lstFxOffRelay4.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOffRelay4.TabIndex = 13
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 120)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 16)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "Relay #3"
        '
        'lstFxOnRelay3
        '
        Me.lstFxOnRelay3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOnRelay3.FormattingEnabled = True
        Me.lstFxOnRelay3.Location = New System.Drawing.Point(192, 118)
        Me.lstFxOnRelay3.Name = "lstFxOnRelay3"
        Me.lstFxOnRelay3.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOnRelay3.TabIndex = 11
        '
        'lstFxOffRelay3
        '
        Me.lstFxOffRelay3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOffRelay3.FormattingEnabled = True
        Me.lstFxOffRelay3.Location = New System.Drawing.Point(75, 118)
        Me.lstFxOffRelay3.Name = "lstFxOffRelay3"
        Me.lstFxOffRelay3.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOffRelay3.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 86)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 16)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "Relay #2"
        '
        'lstFxOnRelay2
        '
        Me.lstFxOnRelay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOnRelay2.FormattingEnabled = True
        Me.lstFxOnRelay2.Location = New System.Drawing.Point(192, 83)
        Me.lstFxOnRelay2.Name = "lstFxOnRelay2"
        Me.lstFxOnRelay2.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOnRelay2.TabIndex = 8
        '
        'lstFxOffRelay2
        '
        Me.lstFxOffRelay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOffRelay2.FormattingEnabled = True
        Me.lstFxOffRelay2.Location = New System.Drawing.Point(75, 84)
        Me.lstFxOffRelay2.Name = "lstFxOffRelay2"
        Me.lstFxOffRelay2.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOffRelay2.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 53)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 16)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Relay #1"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(192, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 17)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Effect ON"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(75, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(111, 17)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Effect OFF"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstFxOnRelay1
        '
        Me.lstFxOnRelay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOnRelay1.FormattingEnabled = True
        Me.lstFxOnRelay1.Location = New System.Drawing.Point(192, 50)
        Me.lstFxOnRelay1.Name = "lstFxOnRelay1"
        Me.lstFxOnRelay1.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOnRelay1.TabIndex = 5
        '
        'lstFxOffRelay1
        '
        Me.lstFxOffRelay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxOffRelay1.FormattingEnabled = True
        Me.lstFxOffRelay1.Location = New System.Drawing.Point(75, 50)
        Me.lstFxOffRelay1.Name = "lstFxOffRelay1"
        Me.lstFxOffRelay1.Size = New System.Drawing.Size(111, 24)
        Me.lstFxOffRelay1.TabIndex = 4
        '
        'chkEffectCCbRelays
        '
        Me.chkEffectCCbRelays.AutoSize = True
        Me.chkEffectCCbRelays.BackgroundImage = Global.FennoRel.My.Resources.Resources.tile
        Me.chkEffectCCbRelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCbRelays.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCbRelays.Location = New System.Drawing.Point(13, 0)
        Me.chkEffectCCbRelays.Name = "chkEffectCCbRelays"
        Me.chkEffectCCbRelays.Size = New System.Drawing.Size(85, 20)
        Me.chkEffectCCbRelays.TabIndex = 0
        Me.chkEffectCCbRelays.Text = "or Relays"
        Me.ToolTip1.SetToolTip(Me.chkEffectCCbRelays, "Set relay states instead of a second CC message")
        Me.chkEffectCCbRelays.UseVisualStyleBackColor = True
        '
        'labMeGroup
        '
        Me.labMeGroup.AutoSize = True
        Me.labMeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMeGroup.ForeColor = System.Drawing.Color.White
        Me.labMeGroup.Location = New System.Drawing.Point(543, 225)
        Me.labMeGroup.Name = "labMeGroup"
        Me.labMeGroup.Size = New System.Drawing.Size(48, 16)
        Me.labMeGroup.TabIndex = 31
        Me.labMeGroup.Text = "Group:"
        '
        'labEffect
        '
        Me.labEffect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEffect.ForeColor = System.Drawing.Color.White
        Me.labEffect.Location = New System.Drawing.Point(132, 32)
        Me.labEffect.Name = "labEffect"
        Me.labEffect.Size = New System.Drawing.Size(212, 22)
        Me.labEffect.TabIndex = 2
        Me.labEffect.Text = "Effect Fx1"
        Me.labEffect.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'spnEffectCCaNum
        '
        Me.spnEffectCCaNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCaNum.Location = New System.Drawing.Point(49, 122)
        Me.spnEffectCCaNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCaNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectCCaNum.Name = "spnEffectCCaNum"
        Me.spnEffectCCaNum.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCaNum.TabIndex = 7
        Me.spnEffectCCaNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lstPedalXY
        '
        Me.lstPedalXY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPedalXY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPedalXY.FormattingEnabled = True
        Me.lstPedalXY.Location = New System.Drawing.Point(597, 251)
        Me.lstPedalXY.Name = "lstPedalXY"
        Me.lstPedalXY.Size = New System.Drawing.Size(136, 24)
        Me.lstPedalXY.TabIndex = 34
        '
        'spnEffectLibOnB
        '
        Me.spnEffectLibOnB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectLibOnB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spnEffectLibOnB.Location = New System.Drawing.Point(271, 269)
        Me.spnEffectLibOnB.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnEffectLibOnB.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOnB.Name = "spnEffectLibOnB"
        Me.spnEffectLibOnB.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectLibOnB.TabIndex = 21
        Me.spnEffectLibOnB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOnB.Visible = False
        '
        'labTapCount
        '
        Me.labTapCount.ForeColor = System.Drawing.Color.White
        Me.labTapCount.Location = New System.Drawing.Point(416, 54)
        Me.labTapCount.Name = "labTapCount"
        Me.labTapCount.Size = New System.Drawing.Size(179, 61)
        Me.labTapCount.TabIndex = 23
        Me.labTapCount.Text = "Turn on Tap Effects after how many Tap presses (after a patch change)?"
        Me.labTapCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labTapCount, "Optionally turn on Tap Effects after a number of Tap presses")
        Me.labTapCount.Visible = False
        '
        'spnEffectCCaOff
        '
        Me.spnEffectCCaOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCaOff.Location = New System.Drawing.Point(160, 122)
        Me.spnEffectCCaOff.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCaOff.Name = "spnEffectCCaOff"
        Me.spnEffectCCaOff.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCaOff.TabIndex = 8
        '
        'lstMeGroup
        '
        Me.lstMeGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstMeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMeGroup.FormattingEnabled = True
        Me.lstMeGroup.Location = New System.Drawing.Point(597, 222)
        Me.lstMeGroup.Name = "lstMeGroup"
        Me.lstMeGroup.Size = New System.Drawing.Size(136, 24)
        Me.lstMeGroup.TabIndex = 32
        '
        'spnEffectLibOffB
        '
        Me.spnEffectLibOffB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectLibOffB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spnEffectLibOffB.Location = New System.Drawing.Point(160, 268)
        Me.spnEffectLibOffB.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnEffectLibOffB.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOffB.Name = "spnEffectLibOffB"
        Me.spnEffectLibOffB.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectLibOffB.TabIndex = 20
        Me.spnEffectLibOffB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOffB.Visible = False
        '
        'labPedalXY
        '
        Me.labPedalXY.AutoSize = True
        Me.labPedalXY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPedalXY.ForeColor = System.Drawing.Color.White
        Me.labPedalXY.Location = New System.Drawing.Point(464, 254)
        Me.labPedalXY.Name = "labPedalXY"
        Me.labPedalXY.Size = New System.Drawing.Size(127, 16)
        Me.labPedalXY.TabIndex = 33
        Me.labPedalXY.Text = "Switch Pedal X ↔ Y:"
        Me.ToolTip1.SetToolTip(Me.labPedalXY, "Switch to pedal Y when effect is ON," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Switch to pedal X when effect is OFF.")
        '
        'spnEffectCCaOn
        '
        Me.spnEffectCCaOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCaOn.Location = New System.Drawing.Point(271, 122)
        Me.spnEffectCCaOn.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCaOn.Name = "spnEffectCCaOn"
        Me.spnEffectCCaOn.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCaOn.TabIndex = 9
        Me.spnEffectCCaOn.Value = New Decimal(New Integer() {127, 0, 0, 0})
        '
        'labEffectName
        '
        Me.labEffectName.AutoSize = True
        Me.labEffectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEffectName.ForeColor = System.Drawing.Color.White
        Me.labEffectName.Location = New System.Drawing.Point(507, 121)
        Me.labEffectName.Name = "labEffectName"
        Me.labEffectName.Size = New System.Drawing.Size(84, 16)
        Me.labEffectName.TabIndex = 25
        Me.labEffectName.Text = "Effect Name:"
        Me.ToolTip1.SetToolTip(Me.labEffectName, "Maximum 5 text characters")
        '
        'chkEffectLibraryB
        '
        Me.chkEffectLibraryB.AutoSize = True
        Me.chkEffectLibraryB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectLibraryB.ForeColor = System.Drawing.Color.White
        Me.chkEffectLibraryB.Location = New System.Drawing.Point(49, 270)
        Me.chkEffectLibraryB.Name = "chkEffectLibraryB"
        Me.chkEffectLibraryB.Size = New System.Drawing.Size(83, 20)
        Me.chkEffectLibraryB.TabIndex = 19
        Me.chkEffectLibraryB.Text = "or Library"
        Me.ToolTip1.SetToolTip(Me.chkEffectLibraryB, "Send library book messages")
        Me.chkEffectLibraryB.UseVisualStyleBackColor = True
        Me.chkEffectLibraryB.Visible = False
        '
        'labFswType
        '
        Me.labFswType.AutoSize = True
        Me.labFswType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFswType.ForeColor = System.Drawing.Color.White
        Me.labFswType.Location = New System.Drawing.Point(482, 196)
        Me.labFswType.Name = "labFswType"
        Me.labFswType.Size = New System.Drawing.Size(109, 16)
        Me.labFswType.TabIndex = 29
        Me.labFswType.Text = "Footswitch Type:"
        '
        'chkEffectCCaNum
        '
        Me.chkEffectCCaNum.AutoSize = True
        Me.chkEffectCCaNum.Checked = True
        Me.chkEffectCCaNum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEffectCCaNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCaNum.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCaNum.Location = New System.Drawing.Point(49, 95)
        Me.chkEffectCCaNum.Name = "chkEffectCCaNum"
        Me.chkEffectCCaNum.Size = New System.Drawing.Size(96, 20)
        Me.chkEffectCCaNum.TabIndex = 4
        Me.chkEffectCCaNum.Text = "CC Number"
        Me.ToolTip1.SetToolTip(Me.chkEffectCCaNum, "Number for first CC message")
        Me.chkEffectCCaNum.UseVisualStyleBackColor = True
        '
        'labFxAbbrev
        '
        Me.labFxAbbrev.AutoSize = True
        Me.labFxAbbrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFxAbbrev.ForeColor = System.Drawing.Color.White
        Me.labFxAbbrev.Location = New System.Drawing.Point(504, 148)
        Me.labFxAbbrev.Name = "labFxAbbrev"
        Me.labFxAbbrev.Size = New System.Drawing.Size(87, 16)
        Me.labFxAbbrev.TabIndex = 27
        Me.labFxAbbrev.Text = "Abbreviation:"
        Me.labFxAbbrev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'spnEffectLibOnA
        '
        Me.spnEffectLibOnA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectLibOnA.Location = New System.Drawing.Point(271, 152)
        Me.spnEffectLibOnA.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnEffectLibOnA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOnA.Name = "spnEffectLibOnA"
        Me.spnEffectLibOnA.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectLibOnA.TabIndex = 12
        Me.spnEffectLibOnA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOnA.Visible = False
        '
        'lstFxAbbrev
        '
        Me.lstFxAbbrev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxAbbrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFxAbbrev.FormattingEnabled = True
        Me.lstFxAbbrev.Location = New System.Drawing.Point(597, 145)
        Me.lstFxAbbrev.Name = "lstFxAbbrev"
        Me.lstFxAbbrev.Size = New System.Drawing.Size(65, 24)
        Me.lstFxAbbrev.TabIndex = 28
        '
        'chkEffectCCaOff
        '
        Me.chkEffectCCaOff.AutoSize = True
        Me.chkEffectCCaOff.Checked = True
        Me.chkEffectCCaOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEffectCCaOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCaOff.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCaOff.Location = New System.Drawing.Point(160, 95)
        Me.chkEffectCCaOff.Name = "chkEffectCCaOff"
        Me.chkEffectCCaOff.Size = New System.Drawing.Size(81, 20)
        Me.chkEffectCCaOff.TabIndex = 5
        Me.chkEffectCCaOff.Text = "Off Value"
        Me.chkEffectCCaOff.UseVisualStyleBackColor = True
        '
        'lstFxFswType
        '
        Me.lstFxFswType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFxFswType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFxFswType.FormattingEnabled = True
        Me.lstFxFswType.Location = New System.Drawing.Point(597, 193)
        Me.lstFxFswType.Name = "lstFxFswType"
        Me.lstFxFswType.Size = New System.Drawing.Size(136, 24)
        Me.lstFxFswType.TabIndex = 30
        '
        'spnEffectLibOffA
        '
        Me.spnEffectLibOffA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectLibOffA.Location = New System.Drawing.Point(160, 152)
        Me.spnEffectLibOffA.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnEffectLibOffA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOffA.Name = "spnEffectLibOffA"
        Me.spnEffectLibOffA.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectLibOffA.TabIndex = 11
        Me.spnEffectLibOffA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectLibOffA.Visible = False
        '
        'txtEffectName
        '
        Me.txtEffectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEffectName.Location = New System.Drawing.Point(597, 118)
        Me.txtEffectName.MaxLength = 5
        Me.txtEffectName.Name = "txtEffectName"
        Me.txtEffectName.Size = New System.Drawing.Size(65, 22)
        Me.txtEffectName.TabIndex = 26
        '
        'chkEffectCCaOn
        '
        Me.chkEffectCCaOn.AutoSize = True
        Me.chkEffectCCaOn.Checked = True
        Me.chkEffectCCaOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEffectCCaOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCaOn.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCaOn.Location = New System.Drawing.Point(271, 95)
        Me.chkEffectCCaOn.Name = "chkEffectCCaOn"
        Me.chkEffectCCaOn.Size = New System.Drawing.Size(82, 20)
        Me.chkEffectCCaOn.TabIndex = 6
        Me.chkEffectCCaOn.Text = "On Value"
        Me.chkEffectCCaOn.UseVisualStyleBackColor = True
        '
        'lstTapCount
        '
        Me.lstTapCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTapCount.FormattingEnabled = True
        Me.lstTapCount.Location = New System.Drawing.Point(597, 70)
        Me.lstTapCount.Name = "lstTapCount"
        Me.lstTapCount.Size = New System.Drawing.Size(136, 24)
        Me.lstTapCount.TabIndex = 24
        Me.lstTapCount.Visible = False
        '
        'chkEffectLibraryA
        '
        Me.chkEffectLibraryA.AutoSize = True
        Me.chkEffectLibraryA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectLibraryA.ForeColor = System.Drawing.Color.White
        Me.chkEffectLibraryA.Location = New System.Drawing.Point(49, 154)
        Me.chkEffectLibraryA.Name = "chkEffectLibraryA"
        Me.chkEffectLibraryA.Size = New System.Drawing.Size(83, 20)
        Me.chkEffectLibraryA.TabIndex = 10
        Me.chkEffectLibraryA.Text = "or Library"
        Me.ToolTip1.SetToolTip(Me.chkEffectLibraryA, "Send library book messages")
        Me.chkEffectLibraryA.UseVisualStyleBackColor = True
        Me.chkEffectLibraryA.Visible = False
        '
        'chkEffectCCbNum
        '
        Me.chkEffectCCbNum.AutoSize = True
        Me.chkEffectCCbNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCbNum.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCbNum.Location = New System.Drawing.Point(49, 210)
        Me.chkEffectCCbNum.Name = "chkEffectCCbNum"
        Me.chkEffectCCbNum.Size = New System.Drawing.Size(96, 20)
        Me.chkEffectCCbNum.TabIndex = 13
        Me.chkEffectCCbNum.Text = "CC Number"
        Me.ToolTip1.SetToolTip(Me.chkEffectCCbNum, "Number for second CC message")
        Me.chkEffectCCbNum.UseVisualStyleBackColor = True
        '
        'spnEffectCCbNum
        '
        Me.spnEffectCCbNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCbNum.Location = New System.Drawing.Point(49, 236)
        Me.spnEffectCCbNum.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCbNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectCCbNum.Name = "spnEffectCCbNum"
        Me.spnEffectCCbNum.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCbNum.TabIndex = 16
        Me.spnEffectCCbNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEffectCCbNum.Visible = False
        '
        'chkEffectCCbOff
        '
        Me.chkEffectCCbOff.AutoSize = True
        Me.chkEffectCCbOff.Checked = True
        Me.chkEffectCCbOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEffectCCbOff.Enabled = False
        Me.chkEffectCCbOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCbOff.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCbOff.Location = New System.Drawing.Point(160, 210)
        Me.chkEffectCCbOff.Name = "chkEffectCCbOff"
        Me.chkEffectCCbOff.Size = New System.Drawing.Size(81, 20)
        Me.chkEffectCCbOff.TabIndex = 14
        Me.chkEffectCCbOff.Text = "Off Value"
        Me.chkEffectCCbOff.UseVisualStyleBackColor = True
        '
        'spnEffectCCbOff
        '
        Me.spnEffectCCbOff.Enabled = False
        Me.spnEffectCCbOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCbOff.Location = New System.Drawing.Point(160, 236)
        Me.spnEffectCCbOff.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCbOff.Name = "spnEffectCCbOff"
        Me.spnEffectCCbOff.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCbOff.TabIndex = 17
        Me.spnEffectCCbOff.Visible = False
        '
        'spnEffectCCbOn
        '
        Me.spnEffectCCbOn.Enabled = False
        Me.spnEffectCCbOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spnEffectCCbOn.Location = New System.Drawing.Point(271, 236)
        Me.spnEffectCCbOn.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCbOn.Name = "spnEffectCCbOn"
        Me.spnEffectCCbOn.Size = New System.Drawing.Size(59, 22)
        Me.spnEffectCCbOn.TabIndex = 18
        Me.spnEffectCCbOn.Value = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnEffectCCbOn.Visible = False
        '
        'chkEffectCCbOn
        '
        Me.chkEffectCCbOn.AutoSize = True
        Me.chkEffectCCbOn.Checked = True
        Me.chkEffectCCbOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEffectCCbOn.Enabled = False
        Me.chkEffectCCbOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffectCCbOn.ForeColor = System.Drawing.Color.White
        Me.chkEffectCCbOn.Location = New System.Drawing.Point(271, 210)
        Me.chkEffectCCbOn.Name = "chkEffectCCbOn"
        Me.chkEffectCCbOn.Size = New System.Drawing.Size(82, 20)
        Me.chkEffectCCbOn.TabIndex = 15
        Me.chkEffectCCbOn.Text = "On Value"
        Me.chkEffectCCbOn.UseVisualStyleBackColor = True
        '
        'tabPedals
        '
        Me.tabPedals.BackgroundImage = Global.FennoRel.My.Resources.Resources.tile
        Me.tabPedals.Controls.Add(Me.optPedalBS2)
        Me.tabPedals.Controls.Add(Me.labConnectedPedal)
        Me.tabPedals.Controls.Add(Me.optPedalController)
        Me.tabPedals.Controls.Add(Me.grpPedalY)
        Me.tabPedals.Controls.Add(Me.grpPedalX)
        Me.tabPedals.Controls.Add(Me.grpPedals)
        Me.tabPedals.Controls.Add(Me.Label28)
        Me.tabPedals.Controls.Add(Me.scrPedal)
        Me.tabPedals.Controls.Add(Me.labPedal)
        Me.tabPedals.Controls.Add(Me.labPedalInfo)
        Me.tabPedals.Controls.Add(Me.grpBS2)
        Me.tabPedals.Location = New System.Drawing.Point(4, 25)
        Me.tabPedals.Name = "tabPedals"
        Me.tabPedals.Size = New System.Drawing.Size(825, 511)
        Me.tabPedals.TabIndex = 4
        Me.tabPedals.Text = " Pedals "
        Me.tabPedals.UseVisualStyleBackColor = True
        '
        'optPedalBS2
        '
        Me.optPedalBS2.AutoSize = True
        Me.optPedalBS2.ForeColor = System.Drawing.Color.White
        Me.optPedalBS2.Location = New System.Drawing.Point(603, 56)
        Me.optPedalBS2.Name = "optPedalBS2"
        Me.optPedalBS2.Size = New System.Drawing.Size(152, 20)
        Me.optPedalBS2.TabIndex = 1
        Me.optPedalBS2.Text = "BS-2 Dual Footswitch"
        Me.ToolTip1.SetToolTip(Me.optPedalBS2, "Sold by BJ Devices")
        Me.optPedalBS2.UseVisualStyleBackColor = True
        '
        'labConnectedPedal
        '
        Me.labConnectedPedal.ForeColor = System.Drawing.Color.White
        Me.labConnectedPedal.Location = New System.Drawing.Point(347, 32)
        Me.labConnectedPedal.Name = "labConnectedPedal"
        Me.labConnectedPedal.Size = New System.Drawing.Size(251, 30)
        Me.labConnectedPedal.TabIndex = 13
        Me.labConnectedPedal.Text = "Connected Pedal #1 Device is: "
        Me.labConnectedPedal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'optPedalController
        '
        Me.optPedalController.AutoSize = True
        Me.optPedalController.Checked = True
        Me.optPedalController.ForeColor = System.Drawing.Color.White
        Me.optPedalController.Location = New System.Drawing.Point(604, 30)
        Me.optPedalController.Name = "optPedalController"
        Me.optPedalController.Size = New System.Drawing.Size(122, 20)
        Me.optPedalController.TabIndex = 0
        Me.optPedalController.TabStop = True
        Me.optPedalController.Text = "Pedal Controller"
        Me.optPedalController.UseVisualStyleBackColor = True
        '
        'grpPedalY
        '
        Me.grpPedalY.Controls.Add(Me.Label23)
        Me.grpPedalY.Controls.Add(Me.chkPedCcNumY)
        Me.grpPedalY.Controls.Add(Me.spnPedCcNumY)
        Me.grpPedalY.Controls.Add(Me.chkPedResetY2X)
        Me.grpPedalY.Controls.Add(Me.spnPedResetY)
        Me.grpPedalY.Controls.Add(Me.chkPedResetAfterPcY)
        Me.grpPedalY.Controls.Add(Me.labPedResetY)
        Me.grpPedalY.Controls.Add(Me.chkPedLastCcAfterPcY)
        Me.grpPedalY.Controls.Add(Me.chkPedCcDisableY)
        Me.grpPedalY.ForeColor = System.Drawing.Color.White
        Me.grpPedalY.Location = New System.Drawing.Point(403, 122)
        Me.grpPedalY.Name = "grpPedalY"
        Me.grpPedalY.Size = New System.Drawing.Size(295, 242)
        Me.grpPedalY.TabIndex = 5
        Me.grpPedalY.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 16)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "CC Number"
        '
        'chkPedCcNumY
        '
        Me.chkPedCcNumY.AutoSize = True
        Me.chkPedCcNumY.BackColor = System.Drawing.SystemColors.Window
        Me.chkPedCcNumY.BackgroundImage = CType(resources.GetObject("chkPedCcNumY.BackgroundImage"), System.Drawing.Image)
        Me.chkPedCcNumY.Checked = True
        Me.chkPedCcNumY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedCcNumY.ForeColor = System.Drawing.Color.White
        Me.chkPedCcNumY.Location = New System.Drawing.Point(19, 0)
        Me.chkPedCcNumY.Name = "chkPedCcNumY"
        Me.chkPedCcNumY.Size = New System.Drawing.Size(87, 20)
        Me.chkPedCcNumY.TabIndex = 0
        Me.chkPedCcNumY.Text = "Y Settings"
        Me.ToolTip1.SetToolTip(Me.chkPedCcNumY, "CC number for selected pedal")
        Me.chkPedCcNumY.UseVisualStyleBackColor = False
        '
        'spnPedCcNumY
        '
        Me.spnPedCcNumY.Location = New System.Drawing.Point(19, 52)
        Me.spnPedCcNumY.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPedCcNumY.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnPedCcNumY.Name = "spnPedCcNumY"
        Me.spnPedCcNumY.Size = New System.Drawing.Size(59, 22)
        Me.spnPedCcNumY.TabIndex = 3
        Me.spnPedCcNumY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkPedResetY2X
        '
        Me.chkPedResetY2X.AutoSize = True
        Me.chkPedResetY2X.Location = New System.Drawing.Point(19, 184)
        Me.chkPedResetY2X.Name = "chkPedResetY2X"
        Me.chkPedResetY2X.Size = New System.Drawing.Size(232, 20)
        Me.chkPedResetY2X.TabIndex = 8
        Me.chkPedResetY2X.Text = "Send reset if switching to X settings"
        Me.chkPedResetY2X.UseVisualStyleBackColor = True
        '
        'spnPedResetY
        '
        Me.spnPedResetY.Enabled = False
        Me.spnPedResetY.Location = New System.Drawing.Point(161, 52)
        Me.spnPedResetY.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPedResetY.Name = "spnPedResetY"
        Me.spnPedResetY.Size = New System.Drawing.Size(59, 22)
        Me.spnPedResetY.TabIndex = 4
        '
        'chkPedResetAfterPcY
        '
        Me.chkPedResetAfterPcY.AutoSize = True
        Me.chkPedResetAfterPcY.Location = New System.Drawing.Point(19, 97)
        Me.chkPedResetAfterPcY.Name = "chkPedResetAfterPcY"
        Me.chkPedResetAfterPcY.Size = New System.Drawing.Size(210, 20)
        Me.chkPedResetAfterPcY.TabIndex = 5
        Me.chkPedResetAfterPcY.Text = "Send reset with patch selection"
        Me.ToolTip1.SetToolTip(Me.chkPedResetAfterPcY, "Sends reset value when changing patches, if effects sent" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with a patch selection also set the p" &
        "edal to Y settings.")
        Me.chkPedResetAfterPcY.UseVisualStyleBackColor = True
        '
        'labPedResetY
        '
        Me.labPedResetY.AutoSize = True
        Me.labPedResetY.Location = New System.Drawing.Point(157, 27)
        Me.labPedResetY.Name = "labPedResetY"
        Me.labPedResetY.Size = New System.Drawing.Size(82, 16)
        Me.labPedResetY.TabIndex = 2
        Me.labPedResetY.Text = "Reset Value"
        '
        'chkPedLastCcAfterPcY
        '
        Me.chkPedLastCcAfterPcY.AutoSize = True
        Me.chkPedLastCcAfterPcY.Location = New System.Drawing.Point(19, 126)
        Me.chkPedLastCcAfterPcY.Name = "chkPedLastCcAfterPcY"
        Me.chkPedLastCcAfterPcY.Size = New System.Drawing.Size(275, 20)
        Me.chkPedLastCcAfterPcY.TabIndex = 6
        Me.chkPedLastCcAfterPcY.Text = "Send last pedal value with patch selection"
        Me.ToolTip1.SetToolTip(Me.chkPedLastCcAfterPcY, "Sends last value when changing patches, if effects sent" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with a patch selection also set the p" &
        "edal to Y settings.")
        Me.chkPedLastCcAfterPcY.UseVisualStyleBackColor = True
        '
        'chkPedCcDisableY
        '
        Me.chkPedCcDisableY.AutoSize = True
        Me.chkPedCcDisableY.Location = New System.Drawing.Point(19, 155)
        Me.chkPedCcDisableY.Name = "chkPedCcDisableY"
        Me.chkPedCcDisableY.Size = New System.Drawing.Size(197, 20)
        Me.chkPedCcDisableY.TabIndex = 7
        Me.chkPedCcDisableY.Text = "Send reset if disabling pedal"
        Me.ToolTip1.SetToolTip(Me.chkPedCcDisableY, "Sends reset value if manually disabling pedal")
        Me.chkPedCcDisableY.UseVisualStyleBackColor = True
        '
        'grpPedalX
        '
        Me.grpPedalX.Controls.Add(Me.Label21)
        Me.grpPedalX.Controls.Add(Me.chkPedCcNumX)
        Me.grpPedalX.Controls.Add(Me.spnPedCcNumX)
        Me.grpPedalX.Controls.Add(Me.chkPedResetX2Y)
        Me.grpPedalX.Controls.Add(Me.spnPedResetX)
        Me.grpPedalX.Controls.Add(Me.chkPedResetAfterPcX)
        Me.grpPedalX.Controls.Add(Me.chkPedLastCcAfterPcX)
        Me.grpPedalX.Controls.Add(Me.Label15)
        Me.grpPedalX.Controls.Add(Me.chkPedCcDisableX)
        Me.grpPedalX.Controls.Add(Me.labPedalXReset)
        Me.grpPedalX.ForeColor = System.Drawing.Color.White
        Me.grpPedalX.Location = New System.Drawing.Point(49, 122)
        Me.grpPedalX.Name = "grpPedalX"
        Me.grpPedalX.Size = New System.Drawing.Size(295, 242)
        Me.grpPedalX.TabIndex = 3
        Me.grpPedalX.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(15, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 16)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "CC Number"
        '
        'chkPedCcNumX
        '
        Me.chkPedCcNumX.AutoSize = True
        Me.chkPedCcNumX.BackColor = System.Drawing.SystemColors.Window
        Me.chkPedCcNumX.BackgroundImage = CType(resources.GetObject("chkPedCcNumX.BackgroundImage"), System.Drawing.Image)
        Me.chkPedCcNumX.Checked = True
        Me.chkPedCcNumX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedCcNumX.ForeColor = System.Drawing.Color.White
        Me.chkPedCcNumX.Location = New System.Drawing.Point(19, 0)
        Me.chkPedCcNumX.Name = "chkPedCcNumX"
        Me.chkPedCcNumX.Size = New System.Drawing.Size(86, 20)
        Me.chkPedCcNumX.TabIndex = 0
        Me.chkPedCcNumX.Text = "X Settings"
        Me.ToolTip1.SetToolTip(Me.chkPedCcNumX, "CC number for selected pedal")
        Me.chkPedCcNumX.UseVisualStyleBackColor = False
        '
        'spnPedCcNumX
        '
        Me.spnPedCcNumX.Location = New System.Drawing.Point(19, 52)
        Me.spnPedCcNumX.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPedCcNumX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnPedCcNumX.Name = "spnPedCcNumX"
        Me.spnPedCcNumX.Size = New System.Drawing.Size(59, 22)
        Me.spnPedCcNumX.TabIndex = 3
        Me.spnPedCcNumX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkPedResetX2Y
        '
        Me.chkPedResetX2Y.AutoSize = True
        Me.chkPedResetX2Y.Location = New System.Drawing.Point(19, 184)
        Me.chkPedResetX2Y.Name = "chkPedResetX2Y"
        Me.chkPedResetX2Y.Size = New System.Drawing.Size(233, 20)
        Me.chkPedResetX2Y.TabIndex = 8
        Me.chkPedResetX2Y.Text = "Send reset if switching to Y settings"
        Me.chkPedResetX2Y.UseVisualStyleBackColor = True
        '
        'spnPedResetX
        '
        Me.spnPedResetX.Location = New System.Drawing.Point(159, 52)
        Me.spnPedResetX.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPedResetX.Name = "spnPedResetX"
        Me.spnPedResetX.Size = New System.Drawing.Size(59, 22)
        Me.spnPedResetX.TabIndex = 4
        '
        'chkPedResetAfterPcX
        '
        Me.chkPedResetAfterPcX.AutoSize = True
        Me.chkPedResetAfterPcX.Location = New System.Drawing.Point(19, 97)
        Me.chkPedResetAfterPcX.Name = "chkPedResetAfterPcX"
        Me.chkPedResetAfterPcX.Size = New System.Drawing.Size(210, 20)
        Me.chkPedResetAfterPcX.TabIndex = 5
        Me.chkPedResetAfterPcX.Text = "Send reset with patch selection"
        Me.ToolTip1.SetToolTip(Me.chkPedResetAfterPcX, "Sends reset value when changing patches")
        Me.chkPedResetAfterPcX.UseVisualStyleBackColor = True
        '
        'chkPedLastCcAfterPcX
        '
        Me.chkPedLastCcAfterPcX.AutoSize = True
        Me.chkPedLastCcAfterPcX.Location = New System.Drawing.Point(19, 126)
        Me.chkPedLastCcAfterPcX.Name = "chkPedLastCcAfterPcX"
        Me.chkPedLastCcAfterPcX.Size = New System.Drawing.Size(275, 20)
        Me.chkPedLastCcAfterPcX.TabIndex = 6
        Me.chkPedLastCcAfterPcX.Text = "Send last pedal value with patch selection"
        Me.ToolTip1.SetToolTip(Me.chkPedLastCcAfterPcX, "Sends the last pedal value when changing patches")
        Me.chkPedLastCcAfterPcX.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(5, 211)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(275, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "NOTE: Pedal resets also reset the heel effect"
        Me.ToolTip1.SetToolTip(Me.Label15, "Heel effect will be set OFF if reset value is 0, otherwise heel effect will be se" &
        "t ON")
        '
        'chkPedCcDisableX
        '
        Me.chkPedCcDisableX.AutoSize = True
        Me.chkPedCcDisableX.Location = New System.Drawing.Point(19, 155)
        Me.chkPedCcDisableX.Name = "chkPedCcDisableX"
        Me.chkPedCcDisableX.Size = New System.Drawing.Size(197, 20)
        Me.chkPedCcDisableX.TabIndex = 7
        Me.chkPedCcDisableX.Text = "Send reset if disabling pedal"
        Me.ToolTip1.SetToolTip(Me.chkPedCcDisableX, "Sends reset value if manually disabling pedal")
        Me.chkPedCcDisableX.UseVisualStyleBackColor = True
        '
        'labPedalXReset
        '
        Me.labPedalXReset.Cursor = System.Windows.Forms.Cursors.Help
        Me.labPedalXReset.Image = Global.FennoRel.My.Resources.Resources.info
        Me.labPedalXReset.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.labPedalXReset.Location = New System.Drawing.Point(155, 27)
        Me.labPedalXReset.Name = "labPedalXReset"
        Me.labPedalXReset.Size = New System.Drawing.Size(108, 22)
        Me.labPedalXReset.TabIndex = 2
        Me.labPedalXReset.Text = "Reset Value"
        '
        'grpPedals
        '
        Me.grpPedals.Controls.Add(Me.pnlADC)
        Me.grpPedals.Controls.Add(Me.Label6)
        Me.grpPedals.Controls.Add(Me.spnPedalDeadToe)
        Me.grpPedals.Controls.Add(Me.spnPedalDeadHeel)
        Me.grpPedals.Controls.Add(Me.Label7)
        Me.grpPedals.ForeColor = System.Drawing.Color.White
        Me.grpPedals.Location = New System.Drawing.Point(49, 379)
        Me.grpPedals.Name = "grpPedals"
        Me.grpPedals.Size = New System.Drawing.Size(649, 114)
        Me.grpPedals.TabIndex = 6
        Me.grpPedals.TabStop = False
        Me.grpPedals.Text = " Pedal #1 Setup "
        '
        'pnlADC
        '
        Me.pnlADC.Controls.Add(Me.Label19)
        Me.pnlADC.Controls.Add(Me.Label18)
        Me.pnlADC.Controls.Add(Me.Label17)
        Me.pnlADC.Controls.Add(Me.chkPedalADC)
        Me.pnlADC.Controls.Add(Me.spnPedalAdcMin)
        Me.pnlADC.Controls.Add(Me.spnPedalAdcMax)
        Me.pnlADC.Location = New System.Drawing.Point(356, 20)
        Me.pnlADC.Name = "pnlADC"
        Me.pnlADC.Size = New System.Drawing.Size(269, 92)
        Me.pnlADC.TabIndex = 10
        Me.pnlADC.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(195, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 16)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Maximum"
        Me.ToolTip1.SetToolTip(Me.Label19, "Set part of the pedal movement for no change under the toe end (good to allow for" &
        " under-pedal switches and rubber stops)")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(119, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 16)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Minimum"
        Me.ToolTip1.SetToolTip(Me.Label18, "Set part of the pedal movement for no change under the toe end (good to allow for" &
        " under-pedal switches and rubber stops)")
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(-1, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(253, 49)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Pedals should be calibrated on the MFC itself, but if you know their range, you c" &
    "an set that here:"
        '
        'chkPedalADC
        '
        Me.chkPedalADC.ForeColor = System.Drawing.Color.White
        Me.chkPedalADC.Location = New System.Drawing.Point(1, 52)
        Me.chkPedalADC.Name = "chkPedalADC"
        Me.chkPedalADC.Size = New System.Drawing.Size(114, 37)
        Me.chkPedalADC.TabIndex = 1
        Me.chkPedalADC.Text = "Set Pedal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ADC Range"
        Me.ToolTip1.SetToolTip(Me.chkPedalADC, "Set heel effect OFF if value is 0, else set heel effect ON")
        Me.chkPedalADC.UseVisualStyleBackColor = True
        '
        'spnPedalAdcMin
        '
        Me.spnPedalAdcMin.Enabled = False
        Me.spnPedalAdcMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.spnPedalAdcMin.Location = New System.Drawing.Point(123, 62)
        Me.spnPedalAdcMin.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnPedalAdcMin.Name = "spnPedalAdcMin"
        Me.spnPedalAdcMin.Size = New System.Drawing.Size(59, 22)
        Me.spnPedalAdcMin.TabIndex = 3
        '
        'spnPedalAdcMax
        '
        Me.spnPedalAdcMax.Enabled = False
        Me.spnPedalAdcMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.spnPedalAdcMax.Location = New System.Drawing.Point(195, 62)
        Me.spnPedalAdcMax.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.spnPedalAdcMax.Minimum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.spnPedalAdcMax.Name = "spnPedalAdcMax"
        Me.spnPedalAdcMax.Size = New System.Drawing.Size(59, 22)
        Me.spnPedalAdcMax.TabIndex = 5
        Me.spnPedalAdcMax.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "% Padding Under Toe"
        Me.ToolTip1.SetToolTip(Me.Label6, "Set part of the pedal movement for no change under the toe end (good to allow for" &
        " under-pedal switches and rubber stops)")
        '
        'spnPedalDeadToe
        '
        Me.spnPedalDeadToe.Location = New System.Drawing.Point(196, 33)
        Me.spnPedalDeadToe.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnPedalDeadToe.Name = "spnPedalDeadToe"
        Me.spnPedalDeadToe.Size = New System.Drawing.Size(59, 22)
        Me.spnPedalDeadToe.TabIndex = 1
        '
        'spnPedalDeadHeel
        '
        Me.spnPedalDeadHeel.Location = New System.Drawing.Point(196, 71)
        Me.spnPedalDeadHeel.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnPedalDeadHeel.Name = "spnPedalDeadHeel"
        Me.spnPedalDeadHeel.Size = New System.Drawing.Size(59, 22)
        Me.spnPedalDeadHeel.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "% Padding Under Heel"
        Me.ToolTip1.SetToolTip(Me.Label7, "Set part of the pedal movement for no change under the heel end (good to allow fo" &
        "r under-pedal switches and rubber stops)")
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(46, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 22)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Select Pedal"
        '
        'scrPedal
        '
        Me.scrPedal.LargeChange = 1
        Me.scrPedal.Location = New System.Drawing.Point(49, 54)
        Me.scrPedal.Maximum = 1
        Me.scrPedal.Name = "scrPedal"
        Me.scrPedal.Size = New System.Drawing.Size(295, 19)
        Me.scrPedal.TabIndex = 2
        Me.scrPedal.TabStop = True
        '
        'labPedal
        '
        Me.labPedal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPedal.ForeColor = System.Drawing.Color.White
        Me.labPedal.Location = New System.Drawing.Point(146, 32)
        Me.labPedal.Name = "labPedal"
        Me.labPedal.Size = New System.Drawing.Size(198, 22)
        Me.labPedal.TabIndex = 1
        Me.labPedal.Text = "Pedal #1 Default"
        Me.labPedal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labPedalInfo
        '
        Me.labPedalInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPedalInfo.ForeColor = System.Drawing.Color.Silver
        Me.labPedalInfo.Location = New System.Drawing.Point(49, 94)
        Me.labPedalInfo.Name = "labPedalInfo"
        Me.labPedalInfo.Size = New System.Drawing.Size(762, 38)
        Me.labPedalInfo.TabIndex = 4
        Me.labPedalInfo.Text = "X settings are used by default when you select  a patch.  Effect footswitches can" &
    " switch a pedal between X and Y settings."
        '
        'grpBS2
        '
        Me.grpBS2.Controls.Add(Me.labPedalOverrideWarning)
        Me.grpBS2.Controls.Add(Me.optBS2Page)
        Me.grpBS2.Controls.Add(Me.optBS2UpDown2)
        Me.grpBS2.Controls.Add(Me.optBS2UpDown1)
        Me.grpBS2.Controls.Add(Me.optBS2Patch)
        Me.grpBS2.Controls.Add(Me.labBS2)
        Me.grpBS2.Controls.Add(Me.optBS2Bank)
        Me.grpBS2.ForeColor = System.Drawing.Color.White
        Me.grpBS2.Location = New System.Drawing.Point(48, 94)
        Me.grpBS2.Name = "grpBS2"
        Me.grpBS2.Size = New System.Drawing.Size(649, 270)
        Me.grpBS2.TabIndex = 12
        Me.grpBS2.TabStop = False
    End Sub

End Class
