Partial Class frmEmulator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmulator))
        Me.cmbMidiOutDevices = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.labFsw07a = New System.Windows.Forms.Label()
        Me.labFsw08a = New System.Windows.Forms.Label()
        Me.labFsw10a = New System.Windows.Forms.Label()
        Me.labFsw09a = New System.Windows.Forms.Label()
        Me.labFsw11a = New System.Windows.Forms.Label()
        Me.labFsw05a = New System.Windows.Forms.Label()
        Me.labFsw04a = New System.Windows.Forms.Label()
        Me.labFsw03a = New System.Windows.Forms.Label()
        Me.labFsw02a = New System.Windows.Forms.Label()
        Me.labFsw01a = New System.Windows.Forms.Label()
        Me.labFsw05b = New System.Windows.Forms.Label()
        Me.labFsw04b = New System.Windows.Forms.Label()
        Me.labFsw03b = New System.Windows.Forms.Label()
        Me.labFsw02b = New System.Windows.Forms.Label()
        Me.labFsw01b = New System.Windows.Forms.Label()
        Me.labFsw12a = New System.Windows.Forms.Label()
        Me.scrPedal0 = New System.Windows.Forms.VScrollBar()
        Me.labPedal0 = New System.Windows.Forms.Label()
        Me.scrPedal1 = New System.Windows.Forms.VScrollBar()
        Me.labHeel0 = New System.Windows.Forms.Label()
        Me.labHeel1 = New System.Windows.Forms.Label()
        Me.labHeel00 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkPedal0 = New System.Windows.Forms.CheckBox()
        Me.chkPedal1 = New System.Windows.Forms.CheckBox()
        Me.chkPedal2 = New System.Windows.Forms.CheckBox()
        Me.labLcd1 = New System.Windows.Forms.Label()
        Me.labLcd2 = New System.Windows.Forms.Label()
        Me.mnuRtb = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRtbCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRtbCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRtbClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.labFsw11b = New System.Windows.Forms.Label()
        Me.labFsw10b = New System.Windows.Forms.Label()
        Me.labFsw09b = New System.Windows.Forms.Label()
        Me.labFsw08b = New System.Windows.Forms.Label()
        Me.labFsw07b = New System.Windows.Forms.Label()
        Me.labPedal0XY = New System.Windows.Forms.Label()
        Me.labPedal1XY = New System.Windows.Forms.Label()
        Me.labPedal2XY = New System.Windows.Forms.Label()
        Me.labHeel2 = New System.Windows.Forms.Label()
        Me.scrPedal2 = New System.Windows.Forms.VScrollBar()
        Me.labFsw12b = New System.Windows.Forms.Label()
        Me.labFsw06b = New System.Windows.Forms.Label()
        Me.labFsw06a = New System.Windows.Forms.Label()
        Me.labPage = New System.Windows.Forms.Label()
        Me.imgLED = New System.Windows.Forms.ImageList(Me.components)
        Me.labPedal1 = New System.Windows.Forms.Label()
        Me.labPedal2 = New System.Windows.Forms.Label()
        Me.labHeel01 = New System.Windows.Forms.Label()
        Me.labHeel02 = New System.Windows.Forms.Label()
        Me.labUp1 = New System.Windows.Forms.Label()
        Me.labDown1 = New System.Windows.Forms.Label()
        Me.labDown2 = New System.Windows.Forms.Label()
        Me.labUp2 = New System.Windows.Forms.Label()
        Me.rtbMidi = New FennoRel.TransparentRichTextBox()
        Me.mnuRtb.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbMidiOutDevices
        '
        Me.cmbMidiOutDevices.BackColor = System.Drawing.Color.Black
        Me.cmbMidiOutDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMidiOutDevices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbMidiOutDevices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMidiOutDevices.ForeColor = System.Drawing.Color.White
        Me.cmbMidiOutDevices.FormattingEnabled = True
        Me.cmbMidiOutDevices.Location = New System.Drawing.Point(76, 17)
        Me.cmbMidiOutDevices.Name = "cmbMidiOutDevices"
        Me.cmbMidiOutDevices.Size = New System.Drawing.Size(202, 21)
        Me.cmbMidiOutDevices.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "MIDI Out:"
        '
        'labFsw07a
        '
        Me.labFsw07a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw07a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw07a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw07a.ForeColor = System.Drawing.Color.White
        Me.labFsw07a.Location = New System.Drawing.Point(15, 52)
        Me.labFsw07a.Name = "labFsw07a"
        Me.labFsw07a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw07a.TabIndex = 9
        Me.labFsw07a.Tag = "0"
        Me.labFsw07a.Text = "A1"
        Me.labFsw07a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw08a
        '
        Me.labFsw08a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw08a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw08a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw08a.ForeColor = System.Drawing.Color.White
        Me.labFsw08a.Location = New System.Drawing.Point(118, 52)
        Me.labFsw08a.Name = "labFsw08a"
        Me.labFsw08a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw08a.TabIndex = 10
        Me.labFsw08a.Tag = "1"
        Me.labFsw08a.Text = "A2"
        Me.labFsw08a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw10a
        '
        Me.labFsw10a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw10a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw10a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw10a.ForeColor = System.Drawing.Color.White
        Me.labFsw10a.Location = New System.Drawing.Point(324, 52)
        Me.labFsw10a.Name = "labFsw10a"
        Me.labFsw10a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw10a.TabIndex = 12
        Me.labFsw10a.Tag = "3"
        Me.labFsw10a.Text = "A4"
        Me.labFsw10a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw09a
        '
        Me.labFsw09a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw09a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw09a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw09a.ForeColor = System.Drawing.Color.White
        Me.labFsw09a.Location = New System.Drawing.Point(221, 52)
        Me.labFsw09a.Name = "labFsw09a"
        Me.labFsw09a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw09a.TabIndex = 11
        Me.labFsw09a.Tag = "2"
        Me.labFsw09a.Text = "A3"
        Me.labFsw09a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw11a
        '
        Me.labFsw11a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw11a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw11a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw11a.ForeColor = System.Drawing.Color.White
        Me.labFsw11a.Location = New System.Drawing.Point(427, 52)
        Me.labFsw11a.Name = "labFsw11a"
        Me.labFsw11a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw11a.TabIndex = 13
        Me.labFsw11a.Tag = "4"
        Me.labFsw11a.Text = "A5"
        Me.labFsw11a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw05a
        '
        Me.labFsw05a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw05a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw05a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw05a.ForeColor = System.Drawing.Color.White
        Me.labFsw05a.Location = New System.Drawing.Point(427, 104)
        Me.labFsw05a.Name = "labFsw05a"
        Me.labFsw05a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw05a.TabIndex = 19
        Me.labFsw05a.Tag = "9"
        Me.labFsw05a.Text = "5"
        Me.labFsw05a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw04a
        '
        Me.labFsw04a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw04a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw04a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw04a.ForeColor = System.Drawing.Color.White
        Me.labFsw04a.Location = New System.Drawing.Point(324, 104)
        Me.labFsw04a.Name = "labFsw04a"
        Me.labFsw04a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw04a.TabIndex = 18
        Me.labFsw04a.Tag = "8"
        Me.labFsw04a.Text = "4"
        Me.labFsw04a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw03a
        '
        Me.labFsw03a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw03a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw03a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw03a.ForeColor = System.Drawing.Color.White
        Me.labFsw03a.Location = New System.Drawing.Point(221, 104)
        Me.labFsw03a.Name = "labFsw03a"
        Me.labFsw03a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw03a.TabIndex = 17
        Me.labFsw03a.Tag = "7"
        Me.labFsw03a.Text = "3"
        Me.labFsw03a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw02a
        '
        Me.labFsw02a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw02a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw02a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw02a.ForeColor = System.Drawing.Color.White
        Me.labFsw02a.Location = New System.Drawing.Point(118, 104)
        Me.labFsw02a.Name = "labFsw02a"
        Me.labFsw02a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw02a.TabIndex = 16
        Me.labFsw02a.Tag = "6"
        Me.labFsw02a.Text = "2"
        Me.labFsw02a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw01a
        '
        Me.labFsw01a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw01a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw01a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw01a.ForeColor = System.Drawing.Color.White
        Me.labFsw01a.Location = New System.Drawing.Point(15, 104)
        Me.labFsw01a.Name = "labFsw01a"
        Me.labFsw01a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw01a.TabIndex = 15
        Me.labFsw01a.Tag = "5"
        Me.labFsw01a.Text = "1"
        Me.labFsw01a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFsw05b
        '
        Me.labFsw05b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw05b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw05b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw05b.ForeColor = System.Drawing.Color.White
        Me.labFsw05b.Location = New System.Drawing.Point(427, 122)
        Me.labFsw05b.Name = "labFsw05b"
        Me.labFsw05b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw05b.TabIndex = 25
        Me.labFsw05b.Tag = "4"
        Me.labFsw05b.Text = "5"
        Me.labFsw05b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw04b
        '
        Me.labFsw04b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw04b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw04b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw04b.ForeColor = System.Drawing.Color.White
        Me.labFsw04b.Location = New System.Drawing.Point(324, 122)
        Me.labFsw04b.Name = "labFsw04b"
        Me.labFsw04b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw04b.TabIndex = 24
        Me.labFsw04b.Tag = "3"
        Me.labFsw04b.Text = "4"
        Me.labFsw04b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw03b
        '
        Me.labFsw03b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw03b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw03b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw03b.ForeColor = System.Drawing.Color.White
        Me.labFsw03b.Location = New System.Drawing.Point(221, 122)
        Me.labFsw03b.Name = "labFsw03b"
        Me.labFsw03b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw03b.TabIndex = 23
        Me.labFsw03b.Tag = "2"
        Me.labFsw03b.Text = "3"
        Me.labFsw03b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw02b
        '
        Me.labFsw02b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw02b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw02b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw02b.ForeColor = System.Drawing.Color.White
        Me.labFsw02b.Location = New System.Drawing.Point(118, 122)
        Me.labFsw02b.Name = "labFsw02b"
        Me.labFsw02b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw02b.TabIndex = 22
        Me.labFsw02b.Tag = "1"
        Me.labFsw02b.Text = "2"
        Me.labFsw02b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw01b
        '
        Me.labFsw01b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw01b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw01b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw01b.ForeColor = System.Drawing.Color.White
        Me.labFsw01b.Location = New System.Drawing.Point(15, 122)
        Me.labFsw01b.Name = "labFsw01b"
        Me.labFsw01b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw01b.TabIndex = 21
        Me.labFsw01b.Tag = "0"
        Me.labFsw01b.Text = "1"
        Me.labFsw01b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw12a
        '
        Me.labFsw12a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw12a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw12a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw12a.ForeColor = System.Drawing.Color.White
        Me.labFsw12a.Location = New System.Drawing.Point(530, 52)
        Me.labFsw12a.Name = "labFsw12a"
        Me.labFsw12a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw12a.TabIndex = 29
        Me.labFsw12a.Tag = ""
        Me.labFsw12a.Text = "Backtrack"
        Me.labFsw12a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'scrPedal0
        '
        Me.scrPedal0.Location = New System.Drawing.Point(692, 8)
        Me.scrPedal0.Maximum = 136
        Me.scrPedal0.Name = "scrPedal0"
        Me.scrPedal0.Size = New System.Drawing.Size(23, 133)
        Me.scrPedal0.TabIndex = 4
        Me.scrPedal0.TabStop = True
        Me.scrPedal0.Tag = "0"
        Me.scrPedal0.Value = 127
        '
        'labPedal0
        '
        Me.labPedal0.AutoSize = True
        Me.labPedal0.BackColor = System.Drawing.Color.Transparent
        Me.labPedal0.ForeColor = System.Drawing.Color.White
        Me.labPedal0.Location = New System.Drawing.Point(653, 10)
        Me.labPedal0.Name = "labPedal0"
        Me.labPedal0.Size = New System.Drawing.Size(39, 15)
        Me.labPedal0.TabIndex = 32
        Me.labPedal0.Text = "Pedal"
        Me.labPedal0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'scrPedal1
        '
        Me.scrPedal1.Location = New System.Drawing.Point(762, 8)
        Me.scrPedal1.Maximum = 136
        Me.scrPedal1.Name = "scrPedal1"
        Me.scrPedal1.Size = New System.Drawing.Size(23, 133)
        Me.scrPedal1.TabIndex = 7
        Me.scrPedal1.TabStop = True
        Me.scrPedal1.Tag = "1"
        Me.scrPedal1.Value = 127
        '
        'labHeel0
        '
        Me.labHeel0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHeel0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeel0.ForeColor = System.Drawing.Color.White
        Me.labHeel0.Location = New System.Drawing.Point(666, 124)
        Me.labHeel0.Name = "labHeel0"
        Me.labHeel0.Size = New System.Drawing.Size(23, 17)
        Me.labHeel0.TabIndex = 34
        Me.labHeel0.Tag = "12"
        Me.labHeel0.Text = "0"
        Me.labHeel0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHeel1
        '
        Me.labHeel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHeel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeel1.ForeColor = System.Drawing.Color.White
        Me.labHeel1.Location = New System.Drawing.Point(739, 124)
        Me.labHeel1.Name = "labHeel1"
        Me.labHeel1.Size = New System.Drawing.Size(23, 17)
        Me.labHeel1.TabIndex = 35
        Me.labHeel1.Tag = "12"
        Me.labHeel1.Text = "1"
        Me.labHeel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHeel00
        '
        Me.labHeel00.AutoSize = True
        Me.labHeel00.BackColor = System.Drawing.Color.Transparent
        Me.labHeel00.ForeColor = System.Drawing.Color.White
        Me.labHeel00.Location = New System.Drawing.Point(656, 104)
        Me.labHeel00.Name = "labHeel00"
        Me.labHeel00.Size = New System.Drawing.Size(33, 15)
        Me.labHeel00.TabIndex = 36
        Me.labHeel00.Text = "Heel"
        Me.labHeel00.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'chkPedal0
        '
        Me.chkPedal0.AutoSize = True
        Me.chkPedal0.BackColor = System.Drawing.Color.Transparent
        Me.chkPedal0.Checked = True
        Me.chkPedal0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedal0.ForeColor = System.Drawing.Color.White
        Me.chkPedal0.Location = New System.Drawing.Point(656, 25)
        Me.chkPedal0.Name = "chkPedal0"
        Me.chkPedal0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPedal0.Size = New System.Drawing.Size(33, 19)
        Me.chkPedal0.TabIndex = 5
        Me.chkPedal0.Tag = "0"
        Me.chkPedal0.Text = "0"
        Me.ToolTip1.SetToolTip(Me.chkPedal0, "Pedal Enable")
        Me.chkPedal0.UseVisualStyleBackColor = False
        '
        'chkPedal1
        '
        Me.chkPedal1.AutoSize = True
        Me.chkPedal1.BackColor = System.Drawing.Color.Transparent
        Me.chkPedal1.Checked = True
        Me.chkPedal1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedal1.ForeColor = System.Drawing.Color.White
        Me.chkPedal1.Location = New System.Drawing.Point(729, 25)
        Me.chkPedal1.Name = "chkPedal1"
        Me.chkPedal1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPedal1.Size = New System.Drawing.Size(33, 19)
        Me.chkPedal1.TabIndex = 6
        Me.chkPedal1.Tag = "1"
        Me.chkPedal1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.chkPedal1, "Pedal Enable")
        Me.chkPedal1.UseVisualStyleBackColor = False
        '
        'chkPedal2
        '
        Me.chkPedal2.AutoSize = True
        Me.chkPedal2.BackColor = System.Drawing.Color.Transparent
        Me.chkPedal2.Checked = True
        Me.chkPedal2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedal2.ForeColor = System.Drawing.Color.White
        Me.chkPedal2.Location = New System.Drawing.Point(799, 25)
        Me.chkPedal2.Name = "chkPedal2"
        Me.chkPedal2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPedal2.Size = New System.Drawing.Size(33, 19)
        Me.chkPedal2.TabIndex = 51
        Me.chkPedal2.Tag = "2"
        Me.chkPedal2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.chkPedal2, "Pedal Enable")
        Me.chkPedal2.UseVisualStyleBackColor = False
        '
        'labLcd1
        '
        Me.labLcd1.BackColor = System.Drawing.Color.RoyalBlue
        Me.labLcd1.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLcd1.ForeColor = System.Drawing.Color.White
        Me.labLcd1.Location = New System.Drawing.Point(324, 12)
        Me.labLcd1.Name = "labLcd1"
        Me.labLcd1.Size = New System.Drawing.Size(126, 15)
        Me.labLcd1.TabIndex = 39
        Me.labLcd1.Text = "           ....."
        Me.labLcd1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labLcd2
        '
        Me.labLcd2.BackColor = System.Drawing.Color.RoyalBlue
        Me.labLcd2.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLcd2.ForeColor = System.Drawing.Color.White
        Me.labLcd2.Location = New System.Drawing.Point(324, 27)
        Me.labLcd2.Name = "labLcd2"
        Me.labLcd2.Size = New System.Drawing.Size(126, 15)
        Me.labLcd2.TabIndex = 40
        Me.labLcd2.Text = "           ....."
        Me.labLcd2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mnuRtb
        '
        Me.mnuRtb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRtbCopy, Me.mnuRtbCopyAll, Me.ToolStripMenuItem1, Me.mnuRtbClear})
        Me.mnuRtb.Name = "mnuRtbMidi"
        Me.mnuRtb.Size = New System.Drawing.Size(180, 76)
        '
        'mnuRtbCopy
        '
        Me.mnuRtbCopy.Name = "mnuRtbCopy"
        Me.mnuRtbCopy.ShortcutKeyDisplayString = "Ctrl+C"
        Me.mnuRtbCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuRtbCopy.Size = New System.Drawing.Size(179, 22)
        Me.mnuRtbCopy.Text = "Copy"
        '
        'mnuRtbCopyAll
        '
        Me.mnuRtbCopyAll.Name = "mnuRtbCopyAll"
        Me.mnuRtbCopyAll.ShortcutKeyDisplayString = "Ctrl+A"
        Me.mnuRtbCopyAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuRtbCopyAll.Size = New System.Drawing.Size(179, 22)
        Me.mnuRtbCopyAll.Text = "Copy All"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 6)
        '
        'mnuRtbClear
        '
        Me.mnuRtbClear.Name = "mnuRtbClear"
        Me.mnuRtbClear.ShortcutKeyDisplayString = "Del"
        Me.mnuRtbClear.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuRtbClear.Size = New System.Drawing.Size(179, 22)
        Me.mnuRtbClear.Text = "Clear Messages"
        '
        'labFsw11b
        '
        Me.labFsw11b.BackColor = System.Drawing.Color.DimGray
        Me.labFsw11b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw11b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw11b.ForeColor = System.Drawing.Color.White
        Me.labFsw11b.Location = New System.Drawing.Point(427, 70)
        Me.labFsw11b.Name = "labFsw11b"
        Me.labFsw11b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw11b.TabIndex = 47
        Me.labFsw11b.Tag = "4"
        Me.labFsw11b.Text = "Patch Down"
        Me.labFsw11b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw10b
        '
        Me.labFsw10b.BackColor = System.Drawing.Color.RoyalBlue
        Me.labFsw10b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw10b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw10b.ForeColor = System.Drawing.Color.White
        Me.labFsw10b.Location = New System.Drawing.Point(324, 70)
        Me.labFsw10b.Name = "labFsw10b"
        Me.labFsw10b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw10b.TabIndex = 46
        Me.labFsw10b.Tag = "3"
        Me.labFsw10b.Text = "Page 2"
        Me.labFsw10b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw09b
        '
        Me.labFsw09b.BackColor = System.Drawing.Color.DimGray
        Me.labFsw09b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw09b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw09b.ForeColor = System.Drawing.Color.White
        Me.labFsw09b.Location = New System.Drawing.Point(221, 70)
        Me.labFsw09b.Name = "labFsw09b"
        Me.labFsw09b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw09b.TabIndex = 45
        Me.labFsw09b.Tag = "2"
        Me.labFsw09b.Text = "a3"
        Me.labFsw09b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw08b
        '
        Me.labFsw08b.BackColor = System.Drawing.Color.SaddleBrown
        Me.labFsw08b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw08b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw08b.ForeColor = System.Drawing.Color.White
        Me.labFsw08b.Location = New System.Drawing.Point(118, 70)
        Me.labFsw08b.Name = "labFsw08b"
        Me.labFsw08b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw08b.TabIndex = 44
        Me.labFsw08b.Tag = "1"
        Me.labFsw08b.Text = "Bank Now"
        Me.labFsw08b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw07b
        '
        Me.labFsw07b.BackColor = System.Drawing.Color.Goldenrod
        Me.labFsw07b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw07b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw07b.ForeColor = System.Drawing.Color.White
        Me.labFsw07b.Location = New System.Drawing.Point(15, 70)
        Me.labFsw07b.Name = "labFsw07b"
        Me.labFsw07b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw07b.TabIndex = 43
        Me.labFsw07b.Tag = "0"
        Me.labFsw07b.Text = "Bank +1"
        Me.labFsw07b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labPedal0XY
        '
        Me.labPedal0XY.AutoSize = True
        Me.labPedal0XY.BackColor = System.Drawing.Color.Transparent
        Me.labPedal0XY.ForeColor = System.Drawing.Color.White
        Me.labPedal0XY.Location = New System.Drawing.Point(674, 43)
        Me.labPedal0XY.Name = "labPedal0XY"
        Me.labPedal0XY.Size = New System.Drawing.Size(15, 15)
        Me.labPedal0XY.TabIndex = 49
        Me.labPedal0XY.Text = "X"
        '
        'labPedal1XY
        '
        Me.labPedal1XY.AutoSize = True
        Me.labPedal1XY.BackColor = System.Drawing.Color.Transparent
        Me.labPedal1XY.ForeColor = System.Drawing.Color.White
        Me.labPedal1XY.Location = New System.Drawing.Point(745, 43)
        Me.labPedal1XY.Name = "labPedal1XY"
        Me.labPedal1XY.Size = New System.Drawing.Size(15, 15)
        Me.labPedal1XY.TabIndex = 50
        Me.labPedal1XY.Text = "X"
        '
        'labPedal2XY
        '
        Me.labPedal2XY.AutoSize = True
        Me.labPedal2XY.BackColor = System.Drawing.Color.Transparent
        Me.labPedal2XY.ForeColor = System.Drawing.Color.White
        Me.labPedal2XY.Location = New System.Drawing.Point(815, 43)
        Me.labPedal2XY.Name = "labPedal2XY"
        Me.labPedal2XY.Size = New System.Drawing.Size(15, 15)
        Me.labPedal2XY.TabIndex = 54
        Me.labPedal2XY.Text = "X"
        '
        'labHeel2
        '
        Me.labHeel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHeel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeel2.ForeColor = System.Drawing.Color.White
        Me.labHeel2.Location = New System.Drawing.Point(809, 124)
        Me.labHeel2.Name = "labHeel2"
        Me.labHeel2.Size = New System.Drawing.Size(23, 17)
        Me.labHeel2.TabIndex = 53
        Me.labHeel2.Tag = "12"
        Me.labHeel2.Text = "2"
        Me.labHeel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'scrPedal2
        '
        Me.scrPedal2.Location = New System.Drawing.Point(832, 8)
        Me.scrPedal2.Maximum = 136
        Me.scrPedal2.Name = "scrPedal2"
        Me.scrPedal2.Size = New System.Drawing.Size(23, 133)
        Me.scrPedal2.TabIndex = 52
        Me.scrPedal2.TabStop = True
        Me.scrPedal2.Tag = "2"
        Me.scrPedal2.Value = 127
        '
        'labFsw12b
        '
        Me.labFsw12b.BackColor = System.Drawing.Color.DimGray
        Me.labFsw12b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw12b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw12b.ForeColor = System.Drawing.Color.White
        Me.labFsw12b.Location = New System.Drawing.Point(530, 70)
        Me.labFsw12b.Name = "labFsw12b"
        Me.labFsw12b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw12b.TabIndex = 55
        Me.labFsw12b.Tag = "4"
        Me.labFsw12b.Text = "Bank Up"
        Me.labFsw12b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw06b
        '
        Me.labFsw06b.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw06b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw06b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw06b.ForeColor = System.Drawing.Color.White
        Me.labFsw06b.Location = New System.Drawing.Point(530, 122)
        Me.labFsw06b.Name = "labFsw06b"
        Me.labFsw06b.Size = New System.Drawing.Size(97, 19)
        Me.labFsw06b.TabIndex = 57
        Me.labFsw06b.Tag = "4"
        Me.labFsw06b.Text = "6"
        Me.labFsw06b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFsw06a
        '
        Me.labFsw06a.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFsw06a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw06a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw06a.ForeColor = System.Drawing.Color.White
        Me.labFsw06a.Location = New System.Drawing.Point(530, 104)
        Me.labFsw06a.Name = "labFsw06a"
        Me.labFsw06a.Size = New System.Drawing.Size(97, 19)
        Me.labFsw06a.TabIndex = 56
        Me.labFsw06a.Tag = "9"
        Me.labFsw06a.Text = "6"
        Me.labFsw06a.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPage
        '
        Me.labPage.BackColor = System.Drawing.Color.Transparent
        Me.labPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPage.ForeColor = System.Drawing.Color.White
        Me.labPage.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.labPage.ImageKey = "led-red(blk).png"
        Me.labPage.ImageList = Me.imgLED
        Me.labPage.Location = New System.Drawing.Point(495, 18)
        Me.labPage.Name = "labPage"
        Me.labPage.Size = New System.Drawing.Size(86, 27)
        Me.labPage.TabIndex = 58
        Me.labPage.Text = "Page 1"
        '
        'imgLED
        '
        Me.imgLED.ImageStream = CType(resources.GetObject("imgLED.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLED.TransparentColor = System.Drawing.Color.Magenta
        Me.imgLED.Images.SetKeyName(0, "led-none.png")
        Me.imgLED.Images.SetKeyName(1, "led-red(blk).png")
        Me.imgLED.Images.SetKeyName(2, "led-green(blk).png")
        Me.imgLED.Images.SetKeyName(3, "led-yellow(blk).png")
        Me.imgLED.Images.SetKeyName(4, "led-blue(blk).png")
        Me.imgLED.Images.SetKeyName(5, "led-magenta(blk).png")
        Me.imgLED.Images.SetKeyName(6, "led-cyan(blk).png")
        Me.imgLED.Images.SetKeyName(7, "led-white(blk).png")
        '
        'labPedal1
        '
        Me.labPedal1.AutoSize = True
        Me.labPedal1.BackColor = System.Drawing.Color.Transparent
        Me.labPedal1.ForeColor = System.Drawing.Color.White
        Me.labPedal1.Location = New System.Drawing.Point(723, 10)
        Me.labPedal1.Name = "labPedal1"
        Me.labPedal1.Size = New System.Drawing.Size(39, 15)
        Me.labPedal1.TabIndex = 59
        Me.labPedal1.Text = "Pedal"
        Me.labPedal1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPedal2
        '
        Me.labPedal2.AutoSize = True
        Me.labPedal2.BackColor = System.Drawing.Color.Transparent
        Me.labPedal2.ForeColor = System.Drawing.Color.White
        Me.labPedal2.Location = New System.Drawing.Point(793, 10)
        Me.labPedal2.Name = "labPedal2"
        Me.labPedal2.Size = New System.Drawing.Size(39, 15)
        Me.labPedal2.TabIndex = 60
        Me.labPedal2.Text = "Pedal"
        Me.labPedal2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHeel01
        '
        Me.labHeel01.AutoSize = True
        Me.labHeel01.BackColor = System.Drawing.Color.Transparent
        Me.labHeel01.ForeColor = System.Drawing.Color.White
        Me.labHeel01.Location = New System.Drawing.Point(727, 104)
        Me.labHeel01.Name = "labHeel01"
        Me.labHeel01.Size = New System.Drawing.Size(33, 15)
        Me.labHeel01.TabIndex = 61
        Me.labHeel01.Text = "Heel"
        Me.labHeel01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHeel02
        '
        Me.labHeel02.AutoSize = True
        Me.labHeel02.BackColor = System.Drawing.Color.Transparent
        Me.labHeel02.ForeColor = System.Drawing.Color.White
        Me.labHeel02.Location = New System.Drawing.Point(799, 105)
        Me.labHeel02.Name = "labHeel02"
        Me.labHeel02.Size = New System.Drawing.Size(33, 15)
        Me.labHeel02.TabIndex = 62
        Me.labHeel02.Text = "Heel"
        Me.labHeel02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labUp1
        '
        Me.labUp1.BackColor = System.Drawing.SystemColors.Control
        Me.labUp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labUp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labUp1.Location = New System.Drawing.Point(692, 44)
        Me.labUp1.Name = "labUp1"
        Me.labUp1.Size = New System.Drawing.Size(59, 30)
        Me.labUp1.TabIndex = 68
        Me.labUp1.Tag = ""
        Me.labUp1.Text = "Up↑"
        Me.labUp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labUp1.Visible = False
        '
        'labDown1
        '
        Me.labDown1.BackColor = System.Drawing.SystemColors.Control
        Me.labDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDown1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labDown1.Location = New System.Drawing.Point(692, 73)
        Me.labDown1.Name = "labDown1"
        Me.labDown1.Size = New System.Drawing.Size(59, 30)
        Me.labDown1.TabIndex = 69
        Me.labDown1.Tag = ""
        Me.labDown1.Text = "Down↓"
        Me.labDown1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDown1.Visible = False
        '
        'labDown2
        '
        Me.labDown2.BackColor = System.Drawing.SystemColors.Control
        Me.labDown2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDown2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labDown2.Location = New System.Drawing.Point(824, 73)
        Me.labDown2.Name = "labDown2"
        Me.labDown2.Size = New System.Drawing.Size(59, 30)
        Me.labDown2.TabIndex = 71
        Me.labDown2.Tag = ""
        Me.labDown2.Text = "Down↓"
        Me.labDown2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDown2.Visible = False
        '
        'labUp2
        '
        Me.labUp2.BackColor = System.Drawing.SystemColors.Control
        Me.labUp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labUp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labUp2.Location = New System.Drawing.Point(824, 44)
        Me.labUp2.Name = "labUp2"
        Me.labUp2.Size = New System.Drawing.Size(59, 30)
        Me.labUp2.TabIndex = 70
        Me.labUp2.Tag = ""
        Me.labUp2.Text = "Up↑"
        Me.labUp2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labUp2.Visible = False
        '
        'rtbMidi
        '
        Me.rtbMidi.BackColor = System.Drawing.Color.Transparent
        Me.rtbMidi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMidi.ContextMenuStrip = Me.mnuRtb
        Me.rtbMidi.DetectUrls = False
        Me.rtbMidi.Dock = System.Windows.Forms.DockStyle.Right
        Me.rtbMidi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rtbMidi.ForeColor = System.Drawing.Color.White
        Me.rtbMidi.HideSelection = False
        Me.rtbMidi.Image = Nothing
        Me.rtbMidi.Location = New System.Drawing.Point(889, 0)
        Me.rtbMidi.Name = "rtbMidi"
        Me.rtbMidi.ReadOnly = True
        Me.rtbMidi.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbMidi.Size = New System.Drawing.Size(231, 154)
        Me.rtbMidi.TabIndex = 63
        Me.rtbMidi.Text = ""
        '
        'frmEmulator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.tile
        Me.ClientSize = New System.Drawing.Size(1120, 154)
        Me.Controls.Add(Me.labDown2)
        Me.Controls.Add(Me.labUp2)
        Me.Controls.Add(Me.labDown1)
        Me.Controls.Add(Me.labUp1)
        Me.Controls.Add(Me.rtbMidi)
        Me.Controls.Add(Me.labHeel02)
        Me.Controls.Add(Me.labHeel01)
        Me.Controls.Add(Me.labPedal2)
        Me.Controls.Add(Me.labPedal1)
        Me.Controls.Add(Me.labPage)
        Me.Controls.Add(Me.labFsw06b)
        Me.Controls.Add(Me.labFsw06a)
        Me.Controls.Add(Me.labFsw12b)
        Me.Controls.Add(Me.labPedal2XY)
        Me.Controls.Add(Me.chkPedal2)
        Me.Controls.Add(Me.labHeel2)
        Me.Controls.Add(Me.scrPedal2)
        Me.Controls.Add(Me.labPedal1XY)
        Me.Controls.Add(Me.labPedal0XY)
        Me.Controls.Add(Me.labFsw11b)
        Me.Controls.Add(Me.labFsw10b)
        Me.Controls.Add(Me.labFsw09b)
        Me.Controls.Add(Me.labFsw08b)
        Me.Controls.Add(Me.labFsw07b)
        Me.Controls.Add(Me.chkPedal1)
        Me.Controls.Add(Me.chkPedal0)
        Me.Controls.Add(Me.labLcd2)
        Me.Controls.Add(Me.labLcd1)
        Me.Controls.Add(Me.labHeel1)
        Me.Controls.Add(Me.labHeel0)
        Me.Controls.Add(Me.scrPedal1)
        Me.Controls.Add(Me.scrPedal0)
        Me.Controls.Add(Me.labFsw12a)
        Me.Controls.Add(Me.labFsw05b)
        Me.Controls.Add(Me.labFsw04b)
        Me.Controls.Add(Me.labFsw03b)
        Me.Controls.Add(Me.labFsw02b)
        Me.Controls.Add(Me.labFsw01b)
        Me.Controls.Add(Me.labFsw05a)
        Me.Controls.Add(Me.labFsw04a)
        Me.Controls.Add(Me.labFsw03a)
        Me.Controls.Add(Me.labFsw02a)
        Me.Controls.Add(Me.labFsw01a)
        Me.Controls.Add(Me.labFsw11a)
        Me.Controls.Add(Me.labFsw10a)
        Me.Controls.Add(Me.labFsw09a)
        Me.Controls.Add(Me.labFsw08a)
        Me.Controls.Add(Me.labFsw07a)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbMidiOutDevices)
        Me.Controls.Add(Me.labHeel00)
        Me.Controls.Add(Me.labPedal0)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEmulator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MFC Emulator"
        Me.mnuRtb.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
