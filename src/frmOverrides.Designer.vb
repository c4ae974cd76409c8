<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOverrides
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOverrides))
        Me.labCount = New System.Windows.Forms.Label()
        Me.butClear = New System.Windows.Forms.Button()
        Me.butMulti = New System.Windows.Forms.Button()
        Me.lstPatches = New System.Windows.Forms.ListBox()
        Me.spnOvrEffect01 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect06 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect02 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect02 = New System.Windows.Forms.CheckBox()
        Me.chkOvrEffect05 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect03 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect07 = New System.Windows.Forms.CheckBox()
        Me.chkOvrEffect03 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect04 = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrEffect13 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect04 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect05 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect08 = New System.Windows.Forms.CheckBox()
        Me.chkOvrEffect01 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect06 = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrEffect12 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect09 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect07 = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrEffect11 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect10 = New System.Windows.Forms.CheckBox()
        Me.chkOvrEffect13 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect10 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect11 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect08 = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrEffect09 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect12 = New System.Windows.Forms.CheckBox()
        Me.spnOvrPedal0 = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrPedal1 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrPedal0 = New System.Windows.Forms.CheckBox()
        Me.chkOvrMIDI = New System.Windows.Forms.CheckBox()
        Me.spnOvrMIDI = New System.Windows.Forms.NumericUpDown()
        Me.spnOvrPatch = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkOvrPedal2 = New System.Windows.Forms.CheckBox()
        Me.spnOvrPedal2 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrEffect14 = New System.Windows.Forms.CheckBox()
        Me.spnOvrEffect14 = New System.Windows.Forms.NumericUpDown()
        Me.chkOvrPedal1 = New System.Windows.Forms.CheckBox()
        Me.chkOvrPatch = New System.Windows.Forms.CheckBox()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.labPedalWarning = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        CType(Me.spnOvrEffect01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrPedal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrPedal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrMIDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.spnOvrPedal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnOvrEffect14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labCount
        '
        Me.labCount.AutoSize = True
        Me.labCount.BackColor = System.Drawing.Color.Transparent
        Me.labCount.ForeColor = System.Drawing.Color.White
        Me.labCount.Location = New System.Drawing.Point(97, 105)
        Me.labCount.Name = "labCount"
        Me.labCount.Size = New System.Drawing.Size(97, 13)
        Me.labCount.TabIndex = 3
        Me.labCount.Text = "0 patches selected"
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.SystemColors.ControlLight
        Me.butClear.Enabled = False
        Me.butClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butClear.Location = New System.Drawing.Point(100, 28)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(94, 23)
        Me.butClear.TabIndex = 1
        Me.butClear.Text = "Clear All"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'butMulti
        '
        Me.butMulti.BackColor = System.Drawing.SystemColors.ControlLight
        Me.butMulti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butMulti.Location = New System.Drawing.Point(100, 57)
        Me.butMulti.Name = "butMulti"
        Me.butMulti.Size = New System.Drawing.Size(94, 23)
        Me.butMulti.TabIndex = 2
        Me.butMulti.Text = "Multi-Select ..."
        Me.butMulti.UseVisualStyleBackColor = False
        '
        'lstPatches
        '
        Me.lstPatches.FormattingEnabled = True
        Me.lstPatches.Location = New System.Drawing.Point(16, 28)
        Me.lstPatches.Name = "lstPatches"
        Me.lstPatches.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstPatches.Size = New System.Drawing.Size(69, 212)
        Me.lstPatches.TabIndex = 0
        '
        'spnOvrEffect01
        '
        Me.spnOvrEffect01.Enabled = False
        Me.spnOvrEffect01.Location = New System.Drawing.Point(131, 31)
        Me.spnOvrEffect01.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect01.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect01.Name = "spnOvrEffect01"
        Me.spnOvrEffect01.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect01.TabIndex = 1
        Me.spnOvrEffect01.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect06
        '
        Me.chkOvrEffect06.AutoSize = True
        Me.chkOvrEffect06.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect06.Location = New System.Drawing.Point(20, 126)
        Me.chkOvrEffect06.Name = "chkOvrEffect06"
        Me.chkOvrEffect06.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect06.TabIndex = 10
        Me.chkOvrEffect06.Text = "Fx6 override:"
        Me.chkOvrEffect06.UseVisualStyleBackColor = False
        '
        'spnOvrEffect02
        '
        Me.spnOvrEffect02.Enabled = False
        Me.spnOvrEffect02.Location = New System.Drawing.Point(131, 50)
        Me.spnOvrEffect02.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect02.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect02.Name = "spnOvrEffect02"
        Me.spnOvrEffect02.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect02.TabIndex = 3
        Me.spnOvrEffect02.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect02
        '
        Me.chkOvrEffect02.AutoSize = True
        Me.chkOvrEffect02.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect02.Location = New System.Drawing.Point(20, 51)
        Me.chkOvrEffect02.Name = "chkOvrEffect02"
        Me.chkOvrEffect02.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect02.TabIndex = 2
        Me.chkOvrEffect02.Text = "Fx2 override:"
        Me.chkOvrEffect02.UseVisualStyleBackColor = False
        '
        'chkOvrEffect05
        '
        Me.chkOvrEffect05.AutoSize = True
        Me.chkOvrEffect05.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect05.Location = New System.Drawing.Point(20, 107)
        Me.chkOvrEffect05.Name = "chkOvrEffect05"
        Me.chkOvrEffect05.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect05.TabIndex = 8
        Me.chkOvrEffect05.Text = "Fx5 override:"
        Me.chkOvrEffect05.UseVisualStyleBackColor = False
        '
        'spnOvrEffect03
        '
        Me.spnOvrEffect03.Enabled = False
        Me.spnOvrEffect03.Location = New System.Drawing.Point(131, 69)
        Me.spnOvrEffect03.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect03.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect03.Name = "spnOvrEffect03"
        Me.spnOvrEffect03.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect03.TabIndex = 5
        Me.spnOvrEffect03.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect07
        '
        Me.chkOvrEffect07.AutoSize = True
        Me.chkOvrEffect07.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect07.Location = New System.Drawing.Point(20, 145)
        Me.chkOvrEffect07.Name = "chkOvrEffect07"
        Me.chkOvrEffect07.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect07.TabIndex = 12
        Me.chkOvrEffect07.Text = "Fx7 override:"
        Me.chkOvrEffect07.UseVisualStyleBackColor = False
        '
        'chkOvrEffect03
        '
        Me.chkOvrEffect03.AutoSize = True
        Me.chkOvrEffect03.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect03.Location = New System.Drawing.Point(20, 70)
        Me.chkOvrEffect03.Name = "chkOvrEffect03"
        Me.chkOvrEffect03.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect03.TabIndex = 4
        Me.chkOvrEffect03.Text = "Fx3 override:"
        Me.chkOvrEffect03.UseVisualStyleBackColor = False
        '
        'spnOvrEffect04
        '
        Me.spnOvrEffect04.Enabled = False
        Me.spnOvrEffect04.Location = New System.Drawing.Point(131, 88)
        Me.spnOvrEffect04.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect04.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect04.Name = "spnOvrEffect04"
        Me.spnOvrEffect04.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect04.TabIndex = 7
        Me.spnOvrEffect04.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrEffect13
        '
        Me.spnOvrEffect13.Enabled = False
        Me.spnOvrEffect13.Location = New System.Drawing.Point(344, 51)
        Me.spnOvrEffect13.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect13.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect13.Name = "spnOvrEffect13"
        Me.spnOvrEffect13.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect13.TabIndex = 25
        Me.spnOvrEffect13.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect04
        '
        Me.chkOvrEffect04.AutoSize = True
        Me.chkOvrEffect04.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect04.Location = New System.Drawing.Point(20, 88)
        Me.chkOvrEffect04.Name = "chkOvrEffect04"
        Me.chkOvrEffect04.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect04.TabIndex = 6
        Me.chkOvrEffect04.Text = "Fx4 override:"
        Me.chkOvrEffect04.UseVisualStyleBackColor = False
        '
        'spnOvrEffect05
        '
        Me.spnOvrEffect05.Enabled = False
        Me.spnOvrEffect05.Location = New System.Drawing.Point(131, 107)
        Me.spnOvrEffect05.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect05.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect05.Name = "spnOvrEffect05"
        Me.spnOvrEffect05.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect05.TabIndex = 9
        Me.spnOvrEffect05.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect08
        '
        Me.chkOvrEffect08.AutoSize = True
        Me.chkOvrEffect08.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect08.Location = New System.Drawing.Point(20, 164)
        Me.chkOvrEffect08.Name = "chkOvrEffect08"
        Me.chkOvrEffect08.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect08.TabIndex = 14
        Me.chkOvrEffect08.Text = "Fx8 override:"
        Me.chkOvrEffect08.UseVisualStyleBackColor = False
        '
        'chkOvrEffect01
        '
        Me.chkOvrEffect01.AutoSize = True
        Me.chkOvrEffect01.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect01.Location = New System.Drawing.Point(20, 32)
        Me.chkOvrEffect01.Name = "chkOvrEffect01"
        Me.chkOvrEffect01.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect01.TabIndex = 0
        Me.chkOvrEffect01.Text = "Fx1 override:"
        Me.chkOvrEffect01.UseVisualStyleBackColor = False
        '
        'spnOvrEffect06
        '
        Me.spnOvrEffect06.Enabled = False
        Me.spnOvrEffect06.Location = New System.Drawing.Point(131, 126)
        Me.spnOvrEffect06.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect06.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect06.Name = "spnOvrEffect06"
        Me.spnOvrEffect06.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect06.TabIndex = 11
        Me.spnOvrEffect06.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrEffect12
        '
        Me.spnOvrEffect12.Enabled = False
        Me.spnOvrEffect12.Location = New System.Drawing.Point(344, 32)
        Me.spnOvrEffect12.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect12.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect12.Name = "spnOvrEffect12"
        Me.spnOvrEffect12.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect12.TabIndex = 23
        Me.spnOvrEffect12.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect09
        '
        Me.chkOvrEffect09.AutoSize = True
        Me.chkOvrEffect09.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect09.Location = New System.Drawing.Point(20, 183)
        Me.chkOvrEffect09.Name = "chkOvrEffect09"
        Me.chkOvrEffect09.Size = New System.Drawing.Size(87, 17)
        Me.chkOvrEffect09.TabIndex = 16
        Me.chkOvrEffect09.Text = "Fx9 override:"
        Me.chkOvrEffect09.UseVisualStyleBackColor = False
        '
        'spnOvrEffect07
        '
        Me.spnOvrEffect07.Enabled = False
        Me.spnOvrEffect07.Location = New System.Drawing.Point(131, 145)
        Me.spnOvrEffect07.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect07.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect07.Name = "spnOvrEffect07"
        Me.spnOvrEffect07.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect07.TabIndex = 13
        Me.spnOvrEffect07.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrEffect11
        '
        Me.spnOvrEffect11.Enabled = False
        Me.spnOvrEffect11.Location = New System.Drawing.Point(131, 221)
        Me.spnOvrEffect11.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect11.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect11.Name = "spnOvrEffect11"
        Me.spnOvrEffect11.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect11.TabIndex = 21
        Me.spnOvrEffect11.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect10
        '
        Me.chkOvrEffect10.AutoSize = True
        Me.chkOvrEffect10.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect10.Location = New System.Drawing.Point(20, 202)
        Me.chkOvrEffect10.Name = "chkOvrEffect10"
        Me.chkOvrEffect10.Size = New System.Drawing.Size(89, 17)
        Me.chkOvrEffect10.TabIndex = 18
        Me.chkOvrEffect10.Text = "Tap override:"
        Me.chkOvrEffect10.UseVisualStyleBackColor = False
        '
        'chkOvrEffect13
        '
        Me.chkOvrEffect13.AutoSize = True
        Me.chkOvrEffect13.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect13.Location = New System.Drawing.Point(225, 51)
        Me.chkOvrEffect13.Name = "chkOvrEffect13"
        Me.chkOvrEffect13.Size = New System.Drawing.Size(108, 17)
        Me.chkOvrEffect13.TabIndex = 24
        Me.chkOvrEffect13.Text = "Heel #1 override:"
        Me.chkOvrEffect13.UseVisualStyleBackColor = False
        '
        'spnOvrEffect10
        '
        Me.spnOvrEffect10.Enabled = False
        Me.spnOvrEffect10.Location = New System.Drawing.Point(131, 202)
        Me.spnOvrEffect10.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect10.Name = "spnOvrEffect10"
        Me.spnOvrEffect10.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect10.TabIndex = 19
        Me.spnOvrEffect10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect11
        '
        Me.chkOvrEffect11.AutoSize = True
        Me.chkOvrEffect11.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect11.Location = New System.Drawing.Point(20, 221)
        Me.chkOvrEffect11.Name = "chkOvrEffect11"
        Me.chkOvrEffect11.Size = New System.Drawing.Size(105, 17)
        Me.chkOvrEffect11.TabIndex = 20
        Me.chkOvrEffect11.Text = "Tap FX override:"
        Me.chkOvrEffect11.UseVisualStyleBackColor = False
        '
        'spnOvrEffect08
        '
        Me.spnOvrEffect08.Enabled = False
        Me.spnOvrEffect08.Location = New System.Drawing.Point(131, 164)
        Me.spnOvrEffect08.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect08.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect08.Name = "spnOvrEffect08"
        Me.spnOvrEffect08.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect08.TabIndex = 15
        Me.spnOvrEffect08.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrEffect09
        '
        Me.spnOvrEffect09.Enabled = False
        Me.spnOvrEffect09.Location = New System.Drawing.Point(131, 183)
        Me.spnOvrEffect09.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect09.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect09.Name = "spnOvrEffect09"
        Me.spnOvrEffect09.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect09.TabIndex = 17
        Me.spnOvrEffect09.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrEffect12
        '
        Me.chkOvrEffect12.AutoSize = True
        Me.chkOvrEffect12.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect12.Location = New System.Drawing.Point(225, 32)
        Me.chkOvrEffect12.Name = "chkOvrEffect12"
        Me.chkOvrEffect12.Size = New System.Drawing.Size(108, 17)
        Me.chkOvrEffect12.TabIndex = 22
        Me.chkOvrEffect12.Text = "Heel #0 override:"
        Me.ToolTip1.SetToolTip(Me.chkOvrEffect12, "Heel effect for onboard pedal")
        Me.chkOvrEffect12.UseVisualStyleBackColor = False
        '
        'spnOvrPedal0
        '
        Me.spnOvrPedal0.BackColor = System.Drawing.Color.Red
        Me.spnOvrPedal0.Enabled = False
        Me.spnOvrPedal0.ForeColor = System.Drawing.Color.White
        Me.spnOvrPedal0.Location = New System.Drawing.Point(344, 107)
        Me.spnOvrPedal0.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.spnOvrPedal0.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrPedal0.Name = "spnOvrPedal0"
        Me.spnOvrPedal0.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrPedal0.TabIndex = 29
        Me.spnOvrPedal0.Tag = "Pedal"
        Me.spnOvrPedal0.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrPedal1
        '
        Me.spnOvrPedal1.Enabled = False
        Me.spnOvrPedal1.Location = New System.Drawing.Point(344, 126)
        Me.spnOvrPedal1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.spnOvrPedal1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrPedal1.Name = "spnOvrPedal1"
        Me.spnOvrPedal1.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrPedal1.TabIndex = 31
        Me.spnOvrPedal1.Tag = "Pedal"
        Me.spnOvrPedal1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOvrPedal0
        '
        Me.chkOvrPedal0.AutoSize = True
        Me.chkOvrPedal0.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrPedal0.Location = New System.Drawing.Point(225, 108)
        Me.chkOvrPedal0.Name = "chkOvrPedal0"
        Me.chkOvrPedal0.Size = New System.Drawing.Size(113, 17)
        Me.chkOvrPedal0.TabIndex = 28
        Me.chkOvrPedal0.Tag = "Pedal"
        Me.chkOvrPedal0.Text = "Pedal #0 override:"
        Me.ToolTip1.SetToolTip(Me.chkOvrPedal0, "Onboard pedal")
        Me.chkOvrPedal0.UseVisualStyleBackColor = False
        '
        'chkOvrMIDI
        '
        Me.chkOvrMIDI.AutoSize = True
        Me.chkOvrMIDI.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrMIDI.Location = New System.Drawing.Point(225, 183)
        Me.chkOvrMIDI.Name = "chkOvrMIDI"
        Me.chkOvrMIDI.Size = New System.Drawing.Size(93, 17)
        Me.chkOvrMIDI.TabIndex = 34
        Me.chkOvrMIDI.Text = "MIDI override:"
        Me.chkOvrMIDI.UseVisualStyleBackColor = False
        '
        'spnOvrMIDI
        '
        Me.spnOvrMIDI.Enabled = False
        Me.spnOvrMIDI.Location = New System.Drawing.Point(344, 182)
        Me.spnOvrMIDI.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.spnOvrMIDI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrMIDI.Name = "spnOvrMIDI"
        Me.spnOvrMIDI.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrMIDI.TabIndex = 35
        Me.spnOvrMIDI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'spnOvrPatch
        '
        Me.spnOvrPatch.Enabled = False
        Me.spnOvrPatch.Location = New System.Drawing.Point(344, 220)
        Me.spnOvrPatch.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.spnOvrPatch.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrPatch.Name = "spnOvrPatch"
        Me.spnOvrPatch.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrPatch.TabIndex = 37
        Me.spnOvrPatch.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.labCount)
        Me.GroupBox1.Controls.Add(Me.lstPatches)
        Me.GroupBox1.Controls.Add(Me.butClear)
        Me.GroupBox1.Controls.Add(Me.butMulti)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 251)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Patches "
        '
        'GroupBox3
        '
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.chkOvrPedal2)
        Me.GroupBox3.Controls.Add(Me.spnOvrPedal2)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect14)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect14)
        Me.GroupBox3.Controls.Add(Me.chkOvrPedal1)
        Me.GroupBox3.Controls.Add(Me.chkOvrPatch)
        Me.GroupBox3.Controls.Add(Me.spnOvrPedal0)
        Me.GroupBox3.Controls.Add(Me.chkOvrMIDI)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect01)
        Me.GroupBox3.Controls.Add(Me.spnOvrMIDI)
        Me.GroupBox3.Controls.Add(Me.spnOvrPedal1)
        Me.GroupBox3.Controls.Add(Me.spnOvrPatch)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect06)
        Me.GroupBox3.Controls.Add(Me.chkOvrPedal0)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect12)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect02)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect09)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect02)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect08)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect05)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect11)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect03)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect10)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect07)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect13)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect03)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect10)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect04)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect11)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect13)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect07)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect04)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect09)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect05)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect12)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect08)
        Me.GroupBox3.Controls.Add(Me.spnOvrEffect06)
        Me.GroupBox3.Controls.Add(Me.chkOvrEffect01)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(240, 25)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(406, 251)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Overrides "
        '
        'chkOvrPedal2
        '
        Me.chkOvrPedal2.AutoSize = True
        Me.chkOvrPedal2.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrPedal2.Location = New System.Drawing.Point(225, 146)
        Me.chkOvrPedal2.Name = "chkOvrPedal2"
        Me.chkOvrPedal2.Size = New System.Drawing.Size(113, 17)
        Me.chkOvrPedal2.TabIndex = 32
        Me.chkOvrPedal2.Tag = "Pedal"
        Me.chkOvrPedal2.Text = "Pedal #2 override:"
        Me.chkOvrPedal2.UseVisualStyleBackColor = False
        Me.chkOvrPedal2.Visible = False
        '
        'spnOvrPedal2
        '
        Me.spnOvrPedal2.Enabled = False
        Me.spnOvrPedal2.Location = New System.Drawing.Point(344, 145)
        Me.spnOvrPedal2.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.spnOvrPedal2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrPedal2.Name = "spnOvrPedal2"
        Me.spnOvrPedal2.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrPedal2.TabIndex = 33
        Me.spnOvrPedal2.Tag = "Pedal"
        Me.spnOvrPedal2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrPedal2.Visible = False
        '
        'chkOvrEffect14
        '
        Me.chkOvrEffect14.AutoSize = True
        Me.chkOvrEffect14.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrEffect14.Location = New System.Drawing.Point(225, 70)
        Me.chkOvrEffect14.Name = "chkOvrEffect14"
        Me.chkOvrEffect14.Size = New System.Drawing.Size(108, 17)
        Me.chkOvrEffect14.TabIndex = 26
        Me.chkOvrEffect14.Text = "Heel #2 override:"
        Me.chkOvrEffect14.UseVisualStyleBackColor = False
        Me.chkOvrEffect14.Visible = False
        '
        'spnOvrEffect14
        '
        Me.spnOvrEffect14.Enabled = False
        Me.spnOvrEffect14.Location = New System.Drawing.Point(344, 70)
        Me.spnOvrEffect14.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.spnOvrEffect14.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect14.Name = "spnOvrEffect14"
        Me.spnOvrEffect14.Size = New System.Drawing.Size(48, 20)
        Me.spnOvrEffect14.TabIndex = 27
        Me.spnOvrEffect14.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOvrEffect14.Visible = False
        '
        'chkOvrPedal1
        '
        Me.chkOvrPedal1.AutoSize = True
        Me.chkOvrPedal1.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrPedal1.Location = New System.Drawing.Point(225, 127)
        Me.chkOvrPedal1.Name = "chkOvrPedal1"
        Me.chkOvrPedal1.Size = New System.Drawing.Size(113, 17)
        Me.chkOvrPedal1.TabIndex = 30
        Me.chkOvrPedal1.Tag = "Pedal"
        Me.chkOvrPedal1.Text = "Pedal #1 override:"
        Me.chkOvrPedal1.UseVisualStyleBackColor = False
        '
        'chkOvrPatch
        '
        Me.chkOvrPatch.AutoSize = True
        Me.chkOvrPatch.BackColor = System.Drawing.Color.Transparent
        Me.chkOvrPatch.Location = New System.Drawing.Point(225, 221)
        Me.chkOvrPatch.Name = "chkOvrPatch"
        Me.chkOvrPatch.Size = New System.Drawing.Size(98, 17)
        Me.chkOvrPatch.TabIndex = 36
        Me.chkOvrPatch.Text = "Patch override:"
        Me.chkOvrPatch.UseVisualStyleBackColor = False
        '
        'butSave
        '
        Me.butSave.BackColor = System.Drawing.SystemColors.ControlLight
        Me.butSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSave.Location = New System.Drawing.Point(574, 291)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(72, 23)
        Me.butSave.TabIndex = 5
        Me.butSave.Text = "OK"
        Me.butSave.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(496, 291)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(72, 23)
        Me.butCancel.TabIndex = 4
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(12, 296)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Optional Description"
        Me.ToolTip1.SetToolTip(Me.Label8, "For your own info only.  It is not displayed on your MFC.")
        '
        'labPedalWarning
        '
        Me.labPedalWarning.BackColor = System.Drawing.Color.Transparent
        Me.labPedalWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPedalWarning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labPedalWarning.Location = New System.Drawing.Point(53, 9)
        Me.labPedalWarning.Name = "labPedalWarning"
        Me.labPedalWarning.Size = New System.Drawing.Size(593, 22)
        Me.labPedalWarning.TabIndex = 6
        Me.labPedalWarning.Text = "WARNING: Pedal overrides must be the same TYPE as the default pedal (control pedal" & _
            " or BS-2)"
        Me.labPedalWarning.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labPedalWarning, "Override a control pedal with a control pedal, or override a BS-2 with a BS-2")
        Me.labPedalWarning.Visible = False
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(120, 293)
        Me.txtDesc.MaxLength = 80
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(339, 20)
        Me.txtDesc.TabIndex = 3
        '
        'frmOverrides
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(663, 328)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.labPedalWarning)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOverrides"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Override Selections"
        CType(Me.spnOvrEffect01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrPedal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrPedal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrMIDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrPatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.spnOvrPedal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnOvrEffect14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labCount As System.Windows.Forms.Label
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents butMulti As System.Windows.Forms.Button
    Friend WithEvents lstPatches As System.Windows.Forms.ListBox
    Friend WithEvents spnOvrEffect01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect06 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrEffect05 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect07 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrEffect03 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrEffect13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect04 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect08 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrEffect01 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrEffect12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect09 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect07 As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrEffect11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrEffect13 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect11 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect08 As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrEffect09 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect12 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrPedal0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrPedal1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrPedal0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrMIDI As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrMIDI As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnOvrPatch As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkOvrPedal1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrPatch As System.Windows.Forms.CheckBox
    Friend WithEvents chkOvrPedal2 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrPedal2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOvrEffect14 As System.Windows.Forms.CheckBox
    Friend WithEvents spnOvrEffect14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDesc As TextBox
    Friend WithEvents labPedalWarning As Label
End Class
