Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements System.Windows.Forms.IMessageFilter


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeMidiPatchEffectTabs()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.butFsw09.Name = "butFsw09"
        Me.butFsw09.Size = New System.Drawing.Size(121, 37)
        Me.butFsw09.TabIndex = 3
        Me.butFsw09.Tag = "True"
        Me.butFsw09.Text = "9"
        Me.butFsw09.UseVisualStyleBackColor = False
        '
        'labFsw08b
        '
        Me.labFsw08b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw08b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw08b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw08b.ForeColor = System.Drawing.Color.White
        Me.labFsw08b.Location = New System.Drawing.Point(161, 181)
        Me.labFsw08b.Name = "labFsw08b"
        Me.labFsw08b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw08b.TabIndex = 22
        Me.labFsw08b.Text = "Patch 0"
        Me.labFsw08b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw08b.Visible = False
        '
        'labFsw08a
        '
        Me.labFsw08a.BackColor = System.Drawing.Color.LimeGreen
        Me.labFsw08a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw08a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw08a.ForeColor = System.Drawing.Color.White
        Me.labFsw08a.Location = New System.Drawing.Point(161, 162)
        Me.labFsw08a.Name = "labFsw08a"
        Me.labFsw08a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw08a.TabIndex = 21
        Me.labFsw08a.Text = "Effect 1"
        Me.labFsw08a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw08
        '
        Me.butFsw08.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw08.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw08.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw08.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw08.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw08.ForeColor = System.Drawing.Color.Black
        Me.butFsw08.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw08.Location = New System.Drawing.Point(161, 124)
        Me.butFsw08.Name = "butFsw08"
        Me.butFsw08.Size = New System.Drawing.Size(121, 37)
        Me.butFsw08.TabIndex = 2
        Me.butFsw08.Tag = "True"
        Me.butFsw08.Text = "8"
        Me.butFsw08.UseVisualStyleBackColor = False
        '
        'labFsw07b
        '
        Me.labFsw07b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw07b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw07b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw07b.ForeColor = System.Drawing.Color.White
        Me.labFsw07b.Location = New System.Drawing.Point(33, 181)
        Me.labFsw07b.Name = "labFsw07b"
        Me.labFsw07b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw07b.TabIndex = 20
        Me.labFsw07b.Text = "Patch 0"
        Me.labFsw07b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw07b.Visible = False
        '
        'labFsw07a
        '
        Me.labFsw07a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw07a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw07a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw07a.ForeColor = System.Drawing.Color.White
        Me.labFsw07a.Location = New System.Drawing.Point(33, 162)
        Me.labFsw07a.Name = "labFsw07a"
        Me.labFsw07a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw07a.TabIndex = 19
        Me.labFsw07a.Text = "Patch 1"
        Me.labFsw07a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw07
        '
        Me.butFsw07.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw07.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw07.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw07.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw07.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw07.ForeColor = System.Drawing.Color.Black
        Me.butFsw07.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw07.Location = New System.Drawing.Point(33, 124)
        Me.butFsw07.Name = "butFsw07"
        Me.butFsw07.Size = New System.Drawing.Size(121, 37)
        Me.butFsw07.TabIndex = 1
        Me.butFsw07.Tag = "True"
        Me.butFsw07.Text = "7"
        Me.butFsw07.UseVisualStyleBackColor = False
        '
        'labFsw06b
        '
        Me.labFsw06b.BackColor = System.Drawing.Color.RoyalBlue
        Me.labFsw06b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw06b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw06b.ForeColor = System.Drawing.Color.White
        Me.labFsw06b.Location = New System.Drawing.Point(673, 336)
        Me.labFsw06b.Name = "labFsw06b"
        Me.labFsw06b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw06b.TabIndex = 43
        Me.labFsw06b.Text = "&& Prev Page"
        Me.labFsw06b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw06b.Visible = False
        '
        'labFsw06a
        '
        Me.labFsw06a.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw06a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw06a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw06a.ForeColor = System.Drawing.Color.White
        Me.labFsw06a.Location = New System.Drawing.Point(673, 317)
        Me.labFsw06a.Name = "labFsw06a"
        Me.labFsw06a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw06a.TabIndex = 42
        Me.labFsw06a.Text = "Bank Start"
        Me.labFsw06a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw06
        '
        Me.butFsw06.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw06.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw06.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw06.ForeColor = System.Drawing.Color.Black
        Me.butFsw06.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw06.Location = New System.Drawing.Point(673, 279)
        Me.butFsw06.Name = "butFsw06"
        Me.butFsw06.Size = New System.Drawing.Size(121, 37)
        Me.butFsw06.TabIndex = 12
        Me.butFsw06.Tag = "True"
        Me.butFsw06.Text = "6"
        Me.butFsw06.UseVisualStyleBackColor = False
        '
        'labFsw05b
        '
        Me.labFsw05b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw05b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw05b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw05b.ForeColor = System.Drawing.Color.White
        Me.labFsw05b.Location = New System.Drawing.Point(545, 336)
        Me.labFsw05b.Name = "labFsw05b"
        Me.labFsw05b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw05b.TabIndex = 41
        Me.labFsw05b.Text = "Patch 0"
        Me.labFsw05b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw05b.Visible = False
        '
        'labFsw05a
        '
        Me.labFsw05a.BackColor = System.Drawing.Color.LimeGreen
        Me.labFsw05a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw05a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw05a.ForeColor = System.Drawing.Color.White
        Me.labFsw05a.Location = New System.Drawing.Point(545, 317)
        Me.labFsw05a.Name = "labFsw05a"
        Me.labFsw05a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw05a.TabIndex = 40
        Me.labFsw05a.Text = "Select 2 Down"
        Me.labFsw05a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw05
        '
        Me.butFsw05.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw05.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw05.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw05.ForeColor = System.Drawing.Color.Black
        Me.butFsw05.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw05.Location = New System.Drawing.Point(545, 279)
        Me.butFsw05.Name = "butFsw05"
        Me.butFsw05.Size = New System.Drawing.Size(121, 37)
        Me.butFsw05.TabIndex = 11
        Me.butFsw05.Tag = "True"
        Me.butFsw05.Text = "5"
        Me.butFsw05.UseVisualStyleBackColor = False
        '
        'labFsw04b
        '
        Me.labFsw04b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw04b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw04b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw04b.ForeColor = System.Drawing.Color.White
        Me.labFsw04b.Location = New System.Drawing.Point(417, 336)
        Me.labFsw04b.Name = "labFsw04b"
        Me.labFsw04b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw04b.TabIndex = 39
        Me.labFsw04b.Text = "Patch 0"
        Me.labFsw04b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw04b.Visible = False
        '
        'labFsw04a
        '
        Me.labFsw04a.BackColor = System.Drawing.Color.DarkViolet
        Me.labFsw04a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw04a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw04a.ForeColor = System.Drawing.Color.White
        Me.labFsw04a.Location = New System.Drawing.Point(417, 317)
        Me.labFsw04a.Name = "labFsw04a"
        Me.labFsw04a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw04a.TabIndex = 38
        Me.labFsw04a.Text = "MIDI (Book 250)"
        Me.labFsw04a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw04
        '
        Me.butFsw04.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw04.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw04.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw04.ForeColor = System.Drawing.Color.Black
        Me.butFsw04.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw04.Location = New System.Drawing.Point(417, 279)
        Me.butFsw04.Name = "butFsw04"
        Me.butFsw04.Size = New System.Drawing.Size(121, 37)
        Me.butFsw04.TabIndex = 10
        Me.butFsw04.Tag = "True"
        Me.butFsw04.Text = "4"
        Me.butFsw04.UseVisualStyleBackColor = False
        '
        'labFsw03b
        '
        Me.labFsw03b.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw03b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw03b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw03b.ForeColor = System.Drawing.Color.White
        Me.labFsw03b.Location = New System.Drawing.Point(289, 336)
        Me.labFsw03b.Name = "labFsw03b"
        Me.labFsw03b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw03b.TabIndex = 37
        Me.labFsw03b.Text = "Prev Page"
        Me.labFsw03b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw03b.Visible = False
        '
        'labFsw03a
        '
        Me.labFsw03a.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.labFsw03a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw03a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw03a.ForeColor = System.Drawing.Color.White
        Me.labFsw03a.Location = New System.Drawing.Point(289, 317)
        Me.labFsw03a.Name = "labFsw03a"
        Me.labFsw03a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw03a.TabIndex = 36
        Me.labFsw03a.Text = "Prev Page"
        Me.labFsw03a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw03
        '
        Me.butFsw03.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw03.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw03.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw03.ForeColor = System.Drawing.Color.Black
        Me.butFsw03.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw03.Location = New System.Drawing.Point(289, 279)
        Me.butFsw03.Name = "butFsw03"
        Me.butFsw03.Size = New System.Drawing.Size(121, 37)
        Me.butFsw03.TabIndex = 9
        Me.butFsw03.Tag = "True"
        Me.butFsw03.Text = "3"
        Me.butFsw03.UseVisualStyleBackColor = False
        '
        'labFsw02b
        '
        Me.labFsw02b.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labFsw02b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw02b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw02b.ForeColor = System.Drawing.Color.White
        Me.labFsw02b.Location = New System.Drawing.Point(161, 336)
        Me.labFsw02b.Name = "labFsw02b"
        Me.labFsw02b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw02b.TabIndex = 35
        Me.labFsw02b.Text = "none"
        Me.labFsw02b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw02b.Visible = False
        '
        'labFsw02a
        '
        Me.labFsw02a.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labFsw02a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw02a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw02a.ForeColor = System.Drawing.Color.White
        Me.labFsw02a.Location = New System.Drawing.Point(161, 317)
        Me.labFsw02a.Name = "labFsw02a"
        Me.labFsw02a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw02a.TabIndex = 34
        Me.labFsw02a.Text = "none"
        Me.labFsw02a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw02
        '
        Me.butFsw02.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw02.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw02.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw02.ForeColor = System.Drawing.Color.Black
        Me.butFsw02.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw02.Location = New System.Drawing.Point(161, 279)
        Me.butFsw02.Name = "butFsw02"
        Me.butFsw02.Size = New System.Drawing.Size(121, 37)
        Me.butFsw02.TabIndex = 8
        Me.butFsw02.Tag = "True"
        Me.butFsw02.Text = "2"
        Me.butFsw02.UseVisualStyleBackColor = False
        '
        'labFsw01b
        '
        Me.labFsw01b.BackColor = System.Drawing.Color.Maroon
        Me.labFsw01b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw01b.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw01b.ForeColor = System.Drawing.Color.White
        Me.labFsw01b.Location = New System.Drawing.Point(33, 336)
        Me.labFsw01b.Name = "labFsw01b"
        Me.labFsw01b.Size = New System.Drawing.Size(121, 18)
        Me.labFsw01b.TabIndex = 33
        Me.labFsw01b.Text = "Patch 0"
        Me.labFsw01b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFsw01b.Visible = False
        '
        'labFsw01a
        '
        Me.labFsw01a.BackColor = System.Drawing.Color.Maroon
        Me.labFsw01a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFsw01a.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFsw01a.ForeColor = System.Drawing.Color.White
        Me.labFsw01a.Location = New System.Drawing.Point(33, 317)
        Me.labFsw01a.Name = "labFsw01a"
        Me.labFsw01a.Size = New System.Drawing.Size(121, 18)
        Me.labFsw01a.TabIndex = 32
        Me.labFsw01a.Text = "Patch 1"
        Me.labFsw01a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFsw01
        '
        Me.butFsw01.BackColor = System.Drawing.Color.Gainsboro
        Me.butFsw01.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.butFsw01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.butFsw01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butFsw01.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFsw01.ForeColor = System.Drawing.Color.Black
        Me.butFsw01.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.butFsw01.Location = New System.Drawing.Point(33, 279)
        Me.butFsw01.Name = "butFsw01"
        Me.butFsw01.Size = New System.Drawing.Size(121, 37)
        Me.butFsw01.TabIndex = 7
        Me.butFsw01.Tag = "True"
        Me.butFsw01.Text = "1"
        Me.butFsw01.UseVisualStyleBackColor = False
        '
        'labBody
        '
        Me.labBody.BackColor = System.Drawing.Color.Black
        Me.labBody.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBody.ForeColor = System.Drawing.Color.White
        Me.labBody.Location = New System.Drawing.Point(33, 124)
        Me.labBody.Name = "labBody"
        Me.labBody.Size = New System.Drawing.Size(763, 241)
        Me.labBody.TabIndex = 31
        Me.labBody.Text = "model" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.labBody.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabFswPage
        '
        Me.tabFswPage.Controls.Add(Me.TabPage1)
        Me.tabFswPage.Controls.Add(Me.TabPage2)
        Me.tabFswPage.Controls.Add(Me.TabPage3)
        Me.tabFswPage.Controls.Add(Me.TabPage4)
        Me.tabFswPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabFswPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabFswPage.Location = New System.Drawing.Point(25, 86)
        Me.tabFswPage.Name = "tabFswPage"
        Me.tabFswPage.SelectedIndex = 0
        Me.tabFswPage.Size = New System.Drawing.Size(778, 285)
        Me.tabFswPage.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(770, WM_KEYDOWN)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Page 1 "
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(770, WM_KEYDOWN)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Page 2 "
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(770, WM_KEYDOWN)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Page 3 "
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Black
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(770, WM_KEYDOWN)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Page 4 "
        '
        'tabMIDI
        '
        Me.tabMIDI.BackColor = System.Drawing.Color.Transparent
        Me.tabMIDI.BackgroundImage = My.Resources.Resources.tile
        Me.tabMIDI.Controls.Add(Me.grpAxeFx)
        Me.tabMIDI.Controls.Add(Me.labOvrInfo)
        Me.tabMIDI.Controls.Add(Me.Panel1)
        Me.tabMIDI.Location = New System.Drawing.Point(4, 25)
        Me.tabMIDI.Name = "tabMIDI"
        Me.tabMIDI.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMIDI.Size = New System.Drawing.Size(825, 511)
        Me.tabMIDI.TabIndex = 0
        Me.tabMIDI.Text = " MIDI "
        Me.tabMIDI.UseVisualStyleBackColor = True
        '
        'grpAxeFx
        '
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxSceneName)
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxBlocks)
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxPatchName)
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxTempoTap)
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxTempoBT)
        Me.grpAxeFx.Controls.Add(Me.chkAxeFxTuner)
        Me.grpAxeFx.Controls.Add(Me.lstAxeFxModel)
        Me.grpAxeFx.Controls.Add(Me.Label4)
        Me.grpAxeFx.ForeColor = System.Drawing.Color.White
        Me.grpAxeFx.Location = New System.Drawing.Point(532, 45)
        Me.grpAxeFx.Name = "grpAxeFx"
        Me.grpAxeFx.Size = New System.Drawing.Size(240, WM_KEYDOWN)
        Me.grpAxeFx.TabIndex = 1
        Me.grpAxeFx.TabStop = False
        Me.grpAxeFx.Text = " Axe-Fx "
        '
        'chkAxeFxSceneName
        '
        Me.chkAxeFxSceneName.AutoSize = True
        Me.chkAxeFxSceneName.Enabled = False
        Me.chkAxeFxSceneName.Location = New System.Drawing.Point(30, 219)
        Me.chkAxeFxSceneName.Name = "chkAxeFxSceneName"
        Me.chkAxeFxSceneName.Size = New System.Drawing.Size(174, 20)
        Me.chkAxeFxSceneName.TabIndex = 7
        Me.chkAxeFxSceneName.Text = "Get Axe-Fx Scene Name"
        Me.chkAxeFxSceneName.UseVisualStyleBackColor = True
        '
        'chkAxeFxBlocks
        '
        Me.chkAxeFxBlocks.AutoSize = True
        Me.chkAxeFxBlocks.Location = New System.Drawing.Point(30, 167)
        Me.chkAxeFxBlocks.Name = "chkAxeFxBlocks"
        Me.chkAxeFxBlocks.Size = New System.Drawing.Size(126, 20)
        Me.chkAxeFxBlocks.TabIndex = 5
        Me.chkAxeFxBlocks.Text = "Get Block States"
        Me.chkAxeFxBlocks.UseVisualStyleBackColor = True
        '
        'chkAxeFxPatchName
        '
        Me.chkAxeFxPatchName.AutoSize = True
        Me.chkAxeFxPatchName.Location = New System.Drawing.Point(30, 193)
        Me.chkAxeFxPatchName.Name = "chkAxeFxPatchName"
        Me.chkAxeFxPatchName.Size = New System.Drawing.Size(174, 20)
        Me.chkAxeFxPatchName.TabIndex = 6
        Me.chkAxeFxPatchName.Text = "Get Axe-Fx Preset Name"
        Me.chkAxeFxPatchName.UseVisualStyleBackColor = True
        '
        'chkAxeFxTempoTap
        '
        Me.chkAxeFxTempoTap.AutoSize = True
        Me.chkAxeFxTempoTap.Location = New System.Drawing.Point(30, 115)
        Me.chkAxeFxTempoTap.Name = "chkAxeFxTempoTap"
        Me.chkAxeFxTempoTap.Size = New System.Drawing.Size(182, 20)
        Me.chkAxeFxTempoTap.TabIndex = 3
        Me.chkAxeFxTempoTap.Text = "Flash Tempo on Tap LED"
        Me.ToolTip1.SetToolTip(Me.chkAxeFxTempoTap, "when Tap FX is on")
        Me.chkAxeFxTempoTap.UseVisualStyleBackColor = True
        '
        'chkAxeFxTempoBT
        '
        Me.chkAxeFxTempoBT.AutoSize = True
        Me.chkAxeFxTempoBT.Location = New System.Drawing.Point(30, 141)
        Me.chkAxeFxTempoBT.Name = "chkAxeFxTempoBT"
        Me.chkAxeFxTempoBT.Size = New System.Drawing.Size(152, 20)
        Me.chkAxeFxTempoBT.TabIndex = 4
        Me.chkAxeFxTempoBT.Text = "Tempo Backtracking"
        Me.ToolTip1.SetToolTip(Me.chkAxeFxTempoBT, "(backtracking must be on)")
        Me.chkAxeFxTempoBT.UseVisualStyleBackColor = True
        '
        'chkAxeFxTuner
        '
        Me.chkAxeFxTuner.AutoSize = True
        Me.chkAxeFxTuner.Location = New System.Drawing.Point(31, 89)
        Me.chkAxeFxTuner.Name = "chkAxeFxTuner"
        Me.chkAxeFxTuner.Size = New System.Drawing.Size(144, 20)
        Me.chkAxeFxTuner.TabIndex = 2
        Me.chkAxeFxTuner.Text = "Show Axe-FX Tuner"
        Me.chkAxeFxTuner.UseVisualStyleBackColor = True
        '
        'lstAxeFxModel
        '
        Me.lstAxeFxModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstAxeFxModel.FormattingEnabled = True
        Me.lstAxeFxModel.Location = New System.Drawing.Point(30, 49)
        Me.lstAxeFxModel.Name = "lstAxeFxModel"
        Me.lstAxeFxModel.Size = New System.Drawing.Size(140, 24)
        Me.lstAxeFxModel.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Select model:"
        '
        'labOvrInfo
        '
        Me.labOvrInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOvrInfo.ForeColor = System.Drawing.Color.Silver
        Me.labOvrInfo.Location = New System.Drawing.Point(161, 348)
        Me.labOvrInfo.Name = "labOvrInfo"
        Me.labOvrInfo.Size = New System.Drawing.Size(498, 132)
        Me.labOvrInfo.TabIndex = 2
        Me.labOvrInfo.Text = resources.GetString("labOvrInfo.Text")
        Me.labOvrInfo.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.tile4
        Me.Panel1.Controls.Add(Me.labInfoCC)
        Me.Panel1.Controls.Add(Me.labMidiCcNum)
        Me.Panel1.Controls.Add(Me.spnMidiChan)
        Me.Panel1.Controls.Add(Me.optMidiCC)
        Me.Panel1.Controls.Add(Me.optMidiLib)
        Me.Panel1.Controls.Add(Me.optMidiPC)
        Me.Panel1.Controls.Add(Me.labMidiPcType)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.chkMidiLSB)
        Me.Panel1.Controls.Add(Me.labMIDI)
        Me.Panel1.Controls.Add(Me.spnMidiLSB)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.scrMIDI)
        Me.Panel1.Controls.Add(Me.spnMidiMSB)
        Me.Panel1.Controls.Add(Me.chkMidiMSB)
        Me.Panel1.Location = New System.Drawing.Point(17, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 278)
        Me.Panel1.TabIndex = 0
        '
        'labInfoCC
        '
        Me.labInfoCC.Cursor = System.Windows.Forms.Cursors.Help
        Me.labInfoCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.labInfoCC.ForeColor = System.Drawing.Color.Silver
        Me.labInfoCC.Image = My.Resources.Resources.info
        Me.labInfoCC.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labInfoCC.Location = New System.Drawing.Point(64, 103)
        Me.labInfoCC.Name = "labInfoCC"
        Me.labInfoCC.Size = New System.Drawing.Size(239, 19)
        Me.labInfoCC.TabIndex = 10
        Me.labInfoCC.Text = "About CC numbers and values ..."
        Me.labInfoCC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labInfoCC.Visible = False
        '
        'labMidiCcNum
        '
        Me.labMidiCcNum.AutoSize = True
        Me.labMidiCcNum.ForeColor = System.Drawing.Color.White
        Me.labMidiCcNum.Location = New System.Drawing.Point(135, 250)
        Me.labMidiCcNum.Name = "labMidiCcNum"
        Me.labMidiCcNum.Size = New System.Drawing.Size(80, 16)
        Me.labMidiCcNum.TabIndex = 13
        Me.labMidiCcNum.Text = "CC Number:"
        Me.labMidiCcNum.Visible = False
        '
        'spnMidiChan
        '
        Me.spnMidiChan.Location = New System.Drawing.Point(143, 78)
        Me.spnMidiChan.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.spnMidiChan.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnMidiChan.Name = "spnMidiChan"
        Me.spnMidiChan.Size = New System.Drawing.Size(59, 22)
        Me.spnMidiChan.TabIndex = 4
        Me.spnMidiChan.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optMidiCC
        '
        Me.optMidiCC.AutoSize = True
        Me.optMidiCC.ForeColor = System.Drawing.Color.White
        Me.optMidiCC.Location = New System.Drawing.Point(67, 185)
        Me.optMidiCC.Name = "optMidiCC"
        Me.optMidiCC.Size = New System.Drawing.Size(87, 20)
        Me.optMidiCC.TabIndex = 8
        Me.optMidiCC.Text = "CC values"
        Me.optMidiCC.UseVisualStyleBackColor = True
        Me.optMidiCC.Visible = False
        '
        'optMidiLib
        '
        Me.optMidiLib.AutoSize = True
        Me.optMidiLib.ForeColor = System.Drawing.Color.White
        Me.optMidiLib.Location = New System.Drawing.Point(67, 163)
        Me.optMidiLib.Name = "optMidiLib"
        Me.optMidiLib.Size = New System.Drawing.Size(156, 20)
        Me.optMidiLib.TabIndex = 7
        Me.optMidiLib.Text = "Library book numbers"
        Me.optMidiLib.UseVisualStyleBackColor = True
        Me.optMidiLib.Visible = False
        '
        'optMidiPC
        '
        Me.optMidiPC.AutoSize = True
        Me.optMidiPC.Checked = True
        Me.optMidiPC.ForeColor = System.Drawing.Color.White
        Me.optMidiPC.Location = New System.Drawing.Point(67, 141)
        Me.optMidiPC.Name = "optMidiPC"
        Me.optMidiPC.Size = New System.Drawing.Size(129, 20)
        Me.optMidiPC.TabIndex = 6
        Me.optMidiPC.TabStop = True
        Me.optMidiPC.Text = "MIDI PC numbers"
        Me.optMidiPC.UseVisualStyleBackColor = True
        Me.optMidiPC.Visible = False
        '
        'labMidiPcType
        '
        Me.labMidiPcType.AutoSize = True
        Me.labMidiPcType.ForeColor = System.Drawing.Color.White
        Me.labMidiPcType.Location = New System.Drawing.Point(39, 122)
        Me.labMidiPcType.Name = "labMidiPcType"
        Me.labMidiPcType.Size = New System.Drawing.Size(278, 16)
        Me.labMidiPcType.TabIndex = 5
        Me.labMidiPcType.Text = "Patch Numbers (on the MFC Patches tab) are:"
        Me.labMidiPcType.Visible = False
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(29, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(113, 22)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "MIDI Settings"
        '
        'chkMidiLSB
        '
        Me.chkMidiLSB.AutoSize = True
        Me.chkMidiLSB.BackColor = System.Drawing.Color.Transparent
        Me.chkMidiLSB.ForeColor = System.Drawing.Color.White
        Me.chkMidiLSB.Location = New System.Drawing.Point(41, 236)
        Me.chkMidiLSB.Name = "chkMidiLSB"
        Me.chkMidiLSB.Size = New System.Drawing.Size(174, 20)
        Me.chkMidiLSB.TabIndex = 12
        Me.chkMidiLSB.Text = "MIDI Program Bank LSB:"
        Me.ToolTip1.SetToolTip(Me.chkMidiLSB, "If selected, this MIDI Bank LSB will be sent prior to the patch number")
        Me.chkMidiLSB.UseVisualStyleBackColor = False
        '
        'labMIDI
        '
        Me.labMIDI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMIDI.ForeColor = System.Drawing.Color.White
        Me.labMIDI.Location = New System.Drawing.Point(144, 9)
        Me.labMIDI.Name = "labMIDI"
        Me.labMIDI.Size = New System.Drawing.Size(183, 22)
        Me.labMIDI.TabIndex = 1
        Me.labMIDI.Text = "Default"
        Me.labMIDI.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labMIDI.Visible = False
        '
        'spnMidiLSB
        '
        Me.spnMidiLSB.Enabled = False
        Me.spnMidiLSB.Location = New System.Drawing.Point(232, 235)
        Me.spnMidiLSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnMidiLSB.Name = "spnMidiLSB"
        Me.spnMidiLSB.Size = New System.Drawing.Size(59, 22)
        Me.spnMidiLSB.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(39, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "MIDI Channel:"
        Me.ToolTip1.SetToolTip(Me.Label5, "All MIDI PC and CC messages will be sent on this channel")
        '
        'scrMIDI
        '
        Me.scrMIDI.LargeChange = 1
        Me.scrMIDI.Location = New System.Drawing.Point(32, 31)
        Me.scrMIDI.Maximum = 7
        Me.scrMIDI.Name = "scrMIDI"
        Me.scrMIDI.Size = New System.Drawing.Size(295, 19)
        Me.scrMIDI.TabIndex = 2
        Me.scrMIDI.TabStop = True
        Me.scrMIDI.Visible = False
        '
        'spnMidiMSB
        '
        Me.spnMidiMSB.Enabled = False
        Me.spnMidiMSB.Location = New System.Drawing.Point(232, 209)
        Me.spnMidiMSB.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnMidiMSB.Name = "spnMidiMSB"
        Me.spnMidiMSB.Size = New System.Drawing.Size(59, 22)
        Me.spnMidiMSB.TabIndex = 11
        '
        'chkMidiMSB
        '
        Me.chkMidiMSB.AutoSize = True
        Me.chkMidiMSB.BackColor = System.Drawing.Color.Transparent
        Me.chkMidiMSB.ForeColor = System.Drawing.Color.White
        Me.chkMidiMSB.Location = New System.Drawing.Point(41, 211)
        Me.chkMidiMSB.Name = "chkMidiMSB"
        Me.chkMidiMSB.Size = New System.Drawing.Size(178, 20)
        Me.chkMidiMSB.TabIndex = 9
        Me.chkMidiMSB.Text = "MIDI Program Bank MSB:"
        Me.ToolTip1.SetToolTip(Me.chkMidiMSB, "If selected, this MIDI Bank MSB will be sent prior to the patch number")
        Me.chkMidiMSB.UseVisualStyleBackColor = False
        '
        'tabMFCPatch
        '
        Me.tabMFCPatch.BackgroundImage = My.Resources.Resources.tile
        Me.tabMFCPatch.Controls.Add(Me.labAxeFxName)
        Me.tabMFCPatch.Controls.Add(Me.chkAllowPcReset)
        Me.tabMFCPatch.Controls.Add(Me.pnlPatch)
        Me.tabMFCPatch.Controls.Add(Me.GroupBox2)
        Me.tabMFCPatch.Controls.Add(Me.grpBackTrack)
        Me.tabMFCPatch.Controls.Add(Me.cmbPatchDisplay)
        Me.tabMFCPatch.Controls.Add(Me.Label16)
        Me.tabMFCPatch.Controls.Add(Me.chkPatchBase1)
        Me.tabMFCPatch.Location = New System.Drawing.Point(4, 25)
        Me.tabMFCPatch.Name = "tabMFCPatch"
        Me.tabMFCPatch.Size = New System.Drawing.Size(825, 511)
        Me.tabMFCPatch.TabIndex = 9
        Me.tabMFCPatch.Text = " MFC Patches "
        Me.tabMFCPatch.UseVisualStyleBackColor = True
        '
        'labAxeFxName
        '
        Me.labAxeFxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAxeFxName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labAxeFxName.Location = New System.Drawing.Point(489, 81)
        Me.labAxeFxName.Name = "labAxeFxName"
        Me.labAxeFxName.Size = New System.Drawing.Size(223, 34)
        Me.labAxeFxName.TabIndex = 8
        Me.labAxeFxName.Text = "To Get Axe-FX Names, check that option on the MIDI tab. "
        Me.labAxeFxName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAxeFxName.Visible = False
        '
        'chkAllowPcReset
        '
        Me.chkAllowPcReset.AutoSize = True
        Me.chkAllowPcReset.Checked = True
        Me.chkAllowPcReset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllowPcReset.ForeColor = System.Drawing.Color.White
        Me.chkAllowPcReset.Location = New System.Drawing.Point(492, 152)
        Me.chkAllowPcReset.Name = "chkAllowPcReset"
        Me.chkAllowPcReset.Size = New System.Drawing.Size(272, 20)
        Me.chkAllowPcReset.TabIndex = 6
        Me.chkAllowPcReset.Text = "Allow reset for footswitches with 2 patches"
        Me.ToolTip1.SetToolTip(Me.chkAllowPcReset, "Selecting the current patch can reset effect changes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Un-check this if you want footswitches with " &
        "2 patches to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "always toggle between patches and NOT reset effect changes.")
        Me.chkAllowPcReset.UseVisualStyleBackColor = True
        '
        'pnlPatch
        '
        Me.pnlPatch.BackgroundImage = My.Resources.Resources.tile4
        Me.pnlPatch.Controls.Add(Me.scrPatchNum)
        Me.pnlPatch.Controls.Add(Me.labPatch)
        Me.pnlPatch.Controls.Add(Me.grpProgAndFx)
        Me.pnlPatch.Controls.Add(Me.Label8)
        Me.pnlPatch.Controls.Add(Me.txtBankName)
        Me.pnlPatch.Controls.Add(Me.labBankName)
        Me.pnlPatch.Location = New System.Drawing.Point(17, 23)
        Me.pnlPatch.Name = "pnlPatch"
        Me.pnlPatch.Size = New System.Drawing.Size(366, 295)
        Me.pnlPatch.TabIndex = 0
        '
        'scrPatchNum
        '
        Me.scrPatchNum.Location = New System.Drawing.Point(32, 31)
        Me.scrPatchNum.Maximum = 168
        Me.scrPatchNum.Name = "scrPatchNum"
        Me.scrPatchNum.Size = New System.Drawing.Size(295, 19)
        Me.scrPatchNum.TabIndex = 2
        Me.scrPatchNum.TabStop = True
        '
        'labPatch
        '
        Me.labPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPatch.ForeColor = System.Drawing.Color.White
        Me.labPatch.Location = New System.Drawing.Point(175, 9)
        Me.labPatch.Name = "labPatch"
        Me.labPatch.Size = New System.Drawing.Size(152, 22)
        Me.labPatch.TabIndex = 1
        Me.labPatch.Text = "Patch A0"
        Me.labPatch.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpProgAndFx
        '
        Me.grpProgAndFx.Controls.Add(Me.chkSavePatchFx)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF9)
        Me.grpProgAndFx.Controls.Add(Me.spnMidiPC)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF8)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF3)
        Me.grpProgAndFx.Controls.Add(Me.Label11)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF5)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF7)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF2)
        Me.grpProgAndFx.Controls.Add(Me.labPatchPC)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF4)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF6)
        Me.grpProgAndFx.Controls.Add(Me.chkPatchF1)
        Me.grpProgAndFx.Location = New System.Drawing.Point(32, 81)
        Me.grpProgAndFx.Name = "grpProgAndFx"
        Me.grpProgAndFx.Size = New System.Drawing.Size(295, 157)
        Me.grpProgAndFx.TabIndex = 3
        Me.grpProgAndFx.TabStop = False
        '
        'chkSavePatchFx
        '
        Me.chkSavePatchFx.AutoSize = True
        Me.chkSavePatchFx.BackgroundImage = My.Resources.Resources.tile4
        Me.chkSavePatchFx.Checked = True
        Me.chkSavePatchFx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSavePatchFx.ForeColor = System.Drawing.Color.White
        Me.chkSavePatchFx.Location = New System.Drawing.Point(17, 0)
        Me.chkSavePatchFx.Name = "chkSavePatchFx"
        Me.chkSavePatchFx.Size = New System.Drawing.Size(241, 20)
        Me.chkSavePatchFx.TabIndex = 0
        Me.chkSavePatchFx.Text = "Save Program Numbers and Effects"
        Me.ToolTip1.SetToolTip(Me.chkSavePatchFx, "You may prefer to NOT save patch numbers and initial" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "effect states if you a" &
        "re managing these on the MFC.")
        Me.chkSavePatchFx.UseVisualStyleBackColor = False
        '
        'chkPatchF9
        '
        Me.chkPatchF9.AutoSize = True
        Me.chkPatchF9.ForeColor = System.Drawing.Color.White
        Me.chkPatchF9.Location = New System.Drawing.Point(172, 125)
        Me.chkPatchF9.Name = "chkPatchF9"
        Me.chkPatchF9.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF9.TabIndex = 12
        Me.chkPatchF9.Text = "Fx9"
        Me.chkPatchF9.UseVisualStyleBackColor = True
        '
        'spnMidiPC
        '
        Me.spnMidiPC.Location = New System.Drawing.Point(191, 34)
        Me.spnMidiPC.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.spnMidiPC.Name = "spnMidiPC"
        Me.spnMidiPC.Size = New System.Drawing.Size(59, 22)
        Me.spnMidiPC.TabIndex = 2
        '
        'chkPatchF8
        '
        Me.chkPatchF8.AutoSize = True
        Me.chkPatchF8.ForeColor = System.Drawing.Color.White
        Me.chkPatchF8.Location = New System.Drawing.Point(123, 125)
        Me.chkPatchF8.Name = "chkPatchF8"
        Me.chkPatchF8.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF8.TabIndex = 11
        Me.chkPatchF8.Text = "Fx8"
        Me.chkPatchF8.UseVisualStyleBackColor = True
        '
        'chkPatchF3
        '
        Me.chkPatchF3.AutoSize = True
        Me.chkPatchF3.ForeColor = System.Drawing.Color.White
        Me.chkPatchF3.Location = New System.Drawing.Point(123, 99)
        Me.chkPatchF3.Name = "chkPatchF3"
        Me.chkPatchF3.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF3.TabIndex = 6
        Me.chkPatchF3.Text = "Fx3"
        Me.chkPatchF3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(14, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(205, 22)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Initial Effect States:"
        Me.ToolTip1.SetToolTip(Me.Label11, "Set the initial state for each of the effects")
        '
        'chkPatchF5
        '
        Me.chkPatchF5.AutoSize = True
        Me.chkPatchF5.ForeColor = System.Drawing.Color.White
        Me.chkPatchF5.Location = New System.Drawing.Point(225, 99)
        Me.chkPatchF5.Name = "chkPatchF5"
        Me.chkPatchF5.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF5.TabIndex = 8
        Me.chkPatchF5.Text = "Fx5"
        Me.chkPatchF5.UseVisualStyleBackColor = True
        '
        'chkPatchF7
        '
        Me.chkPatchF7.AutoSize = True
        Me.chkPatchF7.ForeColor = System.Drawing.Color.White
        Me.chkPatchF7.Location = New System.Drawing.Point(69, 125)
        Me.chkPatchF7.Name = "chkPatchF7"
        Me.chkPatchF7.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF7.TabIndex = 10
        Me.chkPatchF7.Text = "Fx7"
        Me.chkPatchF7.UseVisualStyleBackColor = True
        '
        'chkPatchF2
        '
        Me.chkPatchF2.AutoSize = True
        Me.chkPatchF2.ForeColor = System.Drawing.Color.White
        Me.chkPatchF2.Location = New System.Drawing.Point(69, 99)
        Me.chkPatchF2.Name = "chkPatchF2"
        Me.chkPatchF2.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF2.TabIndex = 5
        Me.chkPatchF2.Text = "Fx2"
        Me.chkPatchF2.UseVisualStyleBackColor = True
        '
        'labPatchPC
        '
        Me.labPatchPC.AutoSize = True
        Me.labPatchPC.ForeColor = System.Drawing.Color.White
        Me.labPatchPC.Location = New System.Drawing.Point(33, 36)
        Me.labPatchPC.Name = "labPatchPC"
        Me.labPatchPC.Size = New System.Drawing.Size(144, 16)
        Me.labPatchPC.TabIndex = 1
        Me.labPatchPC.Text = "MIDI Program Number:"
        Me.labPatchPC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPatchF4
        '
        Me.chkPatchF4.AutoSize = True
        Me.chkPatchF4.ForeColor = System.Drawing.Color.White
        Me.chkPatchF4.Location = New System.Drawing.Point(172, 99)
        Me.chkPatchF4.Name = "chkPatchF4"
        Me.chkPatchF4.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF4.TabIndex = 7
        Me.chkPatchF4.Text = "Fx4"
        Me.chkPatchF4.UseVisualStyleBackColor = True
        '
        'chkPatchF6
        '
        Me.chkPatchF6.AutoSize = True
        Me.chkPatchF6.ForeColor = System.Drawing.Color.White
        Me.chkPatchF6.Location = New System.Drawing.Point(17, 125)
        Me.chkPatchF6.Name = "chkPatchF6"
        Me.chkPatchF6.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF6.TabIndex = 9
        Me.chkPatchF6.Text = "Fx6"
        Me.chkPatchF6.UseVisualStyleBackColor = True
        '
        'chkPatchF1
        '
        Me.chkPatchF1.AutoSize = True
        Me.chkPatchF1.ForeColor = System.Drawing.Color.White
        Me.chkPatchF1.Location = New System.Drawing.Point(17, 99)
        Me.chkPatchF1.Name = "chkPatchF1"
        Me.chkPatchF1.Size = New System.Drawing.Size(48, 20)
        Me.chkPatchF1.TabIndex = 4
        Me.chkPatchF1.Text = "Fx1"
        Me.chkPatchF1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(29, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 22)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Select MFC Patch"
        Me.ToolTip1.SetToolTip(Me.Label8, "Select one of the MFC's 125 patches")
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(155, 253)
        Me.txtBankName.MaxLength = 9
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(95, 22)
        Me.txtBankName.TabIndex = 5
        '
        'labBankName
        '
        Me.labBankName.ForeColor = System.Drawing.Color.White
        Me.labBankName.Location = New System.Drawing.Point(33, WM_KEYDOWN)
        Me.labBankName.Name = "labBankName"
        Me.labBankName.Size = New System.Drawing.Size(116, 19)
        Me.labBankName.TabIndex = 4
        Me.labBankName.Text = "Bank A Name:"
        Me.labBankName.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.labBankName, "Maximum 9 text characters")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkBankProgChange)
        Me.GroupBox2.Controls.Add(Me.labPatchMin)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.lstPatchMax)
        Me.GroupBox2.Controls.Add(Me.lstPatchMin)
        Me.GroupBox2.Controls.Add(Me.labPatchMax)
        Me.GroupBox2.Controls.Add(Me.chkPatchRange)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.lstBankMax)
        Me.GroupBox2.Controls.Add(Me.lstBankMin)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(462, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 271)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Bank && Patch Ranges "
        '
        'chkBankProgChange
        '
        Me.chkBankProgChange.AutoSize = True
        Me.chkBankProgChange.ForeColor = System.Drawing.Color.White
        Me.chkBankProgChange.Location = New System.Drawing.Point(30, 97)
        Me.chkBankProgChange.Name = "chkBankProgChange"
        Me.chkBankProgChange.Size = New System.Drawing.Size(237, 20)
        Me.chkBankProgChange.TabIndex = 5
        Me.chkBankProgChange.Text = "Changing bank also changes patch"
        Me.chkBankProgChange.UseVisualStyleBackColor = True
        '
        'labPatchMin
        '
        Me.labPatchMin.AutoSize = True
        Me.labPatchMin.Location = New System.Drawing.Point(27, 235)
        Me.labPatchMin.Name = "labPatchMin"
        Me.labPatchMin.Size = New System.Drawing.Size(34, 16)
        Me.labPatchMin.TabIndex = 8
        Me.labPatchMin.Text = "from"
        Me.labPatchMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labPatchMin.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "from"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(153, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Limit Bank Up and Down"
        '
        'lstPatchMax
        '
        Me.lstPatchMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPatchMax.FormattingEnabled = True
        Me.lstPatchMax.Location = New System.Drawing.Point(171, 232)
        Me.lstPatchMax.Name = "lstPatchMax"
        Me.lstPatchMax.Size = New System.Drawing.Size(75, 24)
        Me.lstPatchMax.TabIndex = 11
        Me.lstPatchMax.Visible = False
        '
        'lstPatchMin
        '
        Me.lstPatchMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPatchMin.FormattingEnabled = True
        Me.lstPatchMin.Location = New System.Drawing.Point(65, 232)
        Me.lstPatchMin.Name = "lstPatchMin"
        Me.lstPatchMin.Size = New System.Drawing.Size(75, 24)
        Me.lstPatchMin.TabIndex = 9
        Me.lstPatchMin.Visible = False
        '
        'labPatchMax
        '
        Me.labPatchMax.AutoSize = True
        Me.labPatchMax.Location = New System.Drawing.Point(146, 235)
        Me.labPatchMax.Name = "labPatchMax"
        Me.labPatchMax.Size = New System.Drawing.Size(19, 16)
        Me.labPatchMax.TabIndex = 10
        Me.labPatchMax.Text = "to"
        Me.labPatchMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labPatchMax.Visible = False
        '
        'chkPatchRange
        '
        Me.chkPatchRange.AutoSize = True
        Me.chkPatchRange.Location = New System.Drawing.Point(30, 207)
        Me.chkPatchRange.Name = "chkPatchRange"
        Me.chkPatchRange.Size = New System.Drawing.Size(175, 20)
        Me.chkPatchRange.TabIndex = 7
        Me.chkPatchRange.Text = "Limit Patch Up and Down"
        Me.chkPatchRange.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Silver
        Me.Label32.Location = New System.Drawing.Point(27, 147)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(223, 57)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Patch up and down operates within bank limits, however, you can limit patches wit" &
    "hin the current bank:"
        '
        'lstBankMax
        '
        Me.lstBankMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstBankMax.FormattingEnabled = True
        Me.lstBankMax.Location = New System.Drawing.Point(171, 65)
        Me.lstBankMax.Name = "lstBankMax"
        Me.lstBankMax.Size = New System.Drawing.Size(75, 24)
        Me.lstBankMax.TabIndex = 4
        '
        'lstBankMin
        '
        Me.lstBankMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstBankMin.FormattingEnabled = True
        Me.lstBankMin.Location = New System.Drawing.Point(65, 65)
        Me.lstBankMin.Name = "lstBankMin"
        Me.lstBankMin.Size = New System.Drawing.Size(75, 24)
        Me.lstBankMin.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(146, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "to"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBackTrack
        '
        Me.grpBackTrack.Controls.Add(Me.chkBacktrackPedals)
        Me.grpBackTrack.Controls.Add(Me.chkBacktrackBank)
        Me.grpBackTrack.Controls.Add(Me.chkBacktrackFx)
        Me.grpBackTrack.ForeColor = System.Drawing.Color.White
        Me.grpBackTrack.Location = New System.Drawing.Point(45, 337)
        Me.grpBackTrack.Name = "grpBackTrack"
        Me.grpBackTrack.Size = New System.Drawing.Size(302, 124)
        Me.grpBackTrack.TabIndex = 0
        Me.grpBackTrack.TabStop = False
        Me.grpBackTrack.Text = " Backtracking "
        '
        'chkBacktrackPedals
        '
        Me.chkBacktrackPedals.AutoSize = True
        Me.chkBacktrackPedals.Location = New System.Drawing.Point(18, 60)
        Me.chkBacktrackPedals.Name = "chkBacktrackPedals"
        Me.chkBacktrackPedals.Size = New System.Drawing.Size(266, 20)
        Me.chkBacktrackPedals.TabIndex = 1
        Me.chkBacktrackPedals.Text = "Backtrack to previous pedal values also"
        Me.chkBacktrackPedals.UseVisualStyleBackColor = True
        '
        'chkBacktrackBank
        '
        Me.chkBacktrackBank.AutoSize = True
        Me.chkBacktrackBank.Location = New System.Drawing.Point(18, 86)
        Me.chkBacktrackBank.Name = "chkBacktrackBank"
        Me.chkBacktrackBank.Size = New System.Drawing.Size(231, 20)
        Me.chkBacktrackBank.TabIndex = 2
        Me.chkBacktrackBank.Text = "Backtrack between different banks"
        Me.chkBacktrackBank.UseVisualStyleBackColor = True
        '
        'chkBacktrackFx
        '
        Me.chkBacktrackFx.AutoSize = True
        Me.chkBacktrackFx.Location = New System.Drawing.Point(18, 34)
        Me.chkBacktrackFx.Name = "chkBacktrackFx"
        Me.chkBacktrackFx.Size = New System.Drawing.Size(259, 20)
        Me.chkBacktrackFx.TabIndex = 0
        Me.chkBacktrackFx.Text = "Backtrack to previous effect states also"
        Me.chkBacktrackFx.UseVisualStyleBackColor = True
        '
        'cmbPatchDisplay
        '
        Me.cmbPatchDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPatchDisplay.FormattingEnabled = True
        Me.cmbPatchDisplay.Location = New System.Drawing.Point(492, 54)
        Me.cmbPatchDisplay.Name = "cmbPatchDisplay"
        Me.cmbPatchDisplay.Size = New System.Drawing.Size(220, 24)
        Me.cmbPatchDisplay.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(489, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 16)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Show Patches As"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPatchBase1
        '
        Me.chkPatchBase1.AutoSize = True
        Me.chkPatchBase1.ForeColor = System.Drawing.Color.White
        Me.chkPatchBase1.Location = New System.Drawing.Point(492, 126)
        Me.chkPatchBase1.Name = "chkPatchBase1"
        Me.chkPatchBase1.Size = New System.Drawing.Size(270, 20)
        Me.chkPatchBase1.TabIndex = 4
        Me.chkPatchBase1.Text = "Show MIDI program numbers as 1-based"
        Me.ToolTip1.SetToolTip(Me.chkPatchBase1, "Affects program numbers in this editor as well as the MFC")
        Me.chkPatchBase1.UseVisualStyleBackColor = True
        '
        'tabEffects
        '
        Me.tabEffects.BackColor = System.Drawing.Color.Transparent
        Me.tabEffects.BackgroundImage = My.Resources.Resources.tile
        Me.tabEffects.Controls.Add(Me.labTapInfo)
        Me.tabEffects.Controls.Add(Me.lstAFX3Block)
        Me.tabEffects.Controls.Add(Me.labAFX3Block)
        Me.tabEffects.Controls.Add(Me.chkAFX3Block)
        Me.tabEffects.Controls.Add(Me.labFxSplit)
        Me.tabEffects.Controls.Add(Me.GroupBox1)
        Me.tabEffects.Controls.Add(Me.labHeelInfo)
        Me.tabEffects.Controls.Add(Me.Label12)
        Me.tabEffects.Controls.Add(Me.chkEffectSendAfterPC)
        Me.tabEffects.Controls.Add(Me.scrEffect)
        Me.tabEffects.Controls.Add(Me.grpEffectRelays)
        Me.tabEffects.Controls.Add(Me.labMeGroup)
        Me.tabEffects.Controls.Add(Me.labEffect)
    End Sub

End Class
