<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModelSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModelSelect))
        Me.imgModels = New System.Windows.Forms.ImageList(Me.components)
        Me.butTB12 = New System.Windows.Forms.Button()
        Me.butTB11P = New System.Windows.Forms.Button()
        Me.butTB8 = New System.Windows.Forms.Button()
        Me.butTB6P = New System.Windows.Forms.Button()
        Me.butTB5 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butOpen = New System.Windows.Forms.Button()
        Me.mnuFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMRU1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMRU2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMRU3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMRU4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMRU5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgModels
        '
        Me.imgModels.ImageStream = CType(resources.GetObject("imgModels.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgModels.TransparentColor = System.Drawing.Color.Transparent
        Me.imgModels.Images.SetKeyName(0, "tb5")
        Me.imgModels.Images.SetKeyName(1, "tb6p")
        Me.imgModels.Images.SetKeyName(2, "tb8")
        Me.imgModels.Images.SetKeyName(3, "tb11p")
        Me.imgModels.Images.SetKeyName(4, "tb12")
        Me.imgModels.Images.SetKeyName(5, "folder.gif")
        '
        'butTB12
        '
        Me.butTB12.BackColor = System.Drawing.SystemColors.Control
        Me.butTB12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTB12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butTB12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTB12.ImageIndex = 4
        Me.butTB12.ImageList = Me.imgModels
        Me.butTB12.Location = New System.Drawing.Point(311, 22)
        Me.butTB12.Name = "butTB12"
        Me.butTB12.Size = New System.Drawing.Size(185, 98)
        Me.butTB12.TabIndex = 3
        Me.butTB12.Text = "TB-12"
        Me.butTB12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butTB12.UseVisualStyleBackColor = False
        '
        'butTB11P
        '
        Me.butTB11P.BackColor = System.Drawing.SystemColors.Control
        Me.butTB11P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTB11P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butTB11P.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTB11P.ImageIndex = 3
        Me.butTB11P.ImageList = Me.imgModels
        Me.butTB11P.Location = New System.Drawing.Point(503, 22)
        Me.butTB11P.Name = "butTB11P"
        Me.butTB11P.Size = New System.Drawing.Size(185, 98)
        Me.butTB11P.TabIndex = 4
        Me.butTB11P.Text = "TB-11P"
        Me.butTB11P.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butTB11P.UseVisualStyleBackColor = False
        '
        'butTB8
        '
        Me.butTB8.BackColor = System.Drawing.SystemColors.Control
        Me.butTB8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTB8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butTB8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTB8.ImageIndex = 2
        Me.butTB8.ImageList = Me.imgModels
        Me.butTB8.Location = New System.Drawing.Point(311, 127)
        Me.butTB8.Name = "butTB8"
        Me.butTB8.Size = New System.Drawing.Size(185, 98)
        Me.butTB8.TabIndex = 5
        Me.butTB8.Text = "TB-8"
        Me.butTB8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butTB8.UseVisualStyleBackColor = False
        '
        'butTB6P
        '
        Me.butTB6P.BackColor = System.Drawing.SystemColors.Control
        Me.butTB6P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTB6P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butTB6P.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTB6P.ImageIndex = 1
        Me.butTB6P.ImageList = Me.imgModels
        Me.butTB6P.Location = New System.Drawing.Point(503, 127)
        Me.butTB6P.Name = "butTB6P"
        Me.butTB6P.Size = New System.Drawing.Size(185, 98)
        Me.butTB6P.TabIndex = 6
        Me.butTB6P.Text = "TB-6P"
        Me.butTB6P.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butTB6P.UseVisualStyleBackColor = False
        '
        'butTB5
        '
        Me.butTB5.BackColor = System.Drawing.SystemColors.Control
        Me.butTB5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTB5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butTB5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butTB5.ImageIndex = 0
        Me.butTB5.ImageList = Me.imgModels
        Me.butTB5.Location = New System.Drawing.Point(311, 231)
        Me.butTB5.Name = "butTB5"
        Me.butTB5.Size = New System.Drawing.Size(185, 98)
        Me.butTB5.TabIndex = 7
        Me.butTB5.Text = "TB-5"
        Me.butTB5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butTB5.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(43, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select your BJ Devices MIDI Foot Controller to start."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(43, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 47)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Please take normal precautions when using this software:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(43, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 143)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "(1) Always keep a backup of any important settings files." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(2) Save your" & _
    " changes often." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you have any problems, let me know at: info@vendor.example"
        '
        'butOpen
        '
        Me.butOpen.BackColor = System.Drawing.SystemColors.Control
        Me.butOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOpen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butOpen.ImageKey = "folder.gif"
        Me.butOpen.ImageList = Me.imgModels
        Me.butOpen.Location = New System.Drawing.Point(503, 231)
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(185, 98)
        Me.butOpen.TabIndex = 8
        Me.butOpen.Text = "Open Settings File ..."
        Me.butOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.butOpen.UseVisualStyleBackColor = False
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMRU1, Me.mnuMRU2, Me.mnuMRU3, Me.mnuMRU4, Me.mnuMRU5, Me.mnuSep, Me.mnuSelect})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(118, 142)
        '
        'mnuMRU1
        '
        Me.mnuMRU1.Name = "mnuMRU1"
        Me.mnuMRU1.Size = New System.Drawing.Size(117, 22)
        Me.mnuMRU1.Text = "MRU1"
        '
        'mnuMRU2
        '
        Me.mnuMRU2.Name = "mnuMRU2"
        Me.mnuMRU2.Size = New System.Drawing.Size(117, 22)
        Me.mnuMRU2.Text = "MRU2"
        '
        'mnuMRU3
        '
        Me.mnuMRU3.Name = "mnuMRU3"
        Me.mnuMRU3.Size = New System.Drawing.Size(117, 22)
        Me.mnuMRU3.Text = "MRU3"
        '
        'mnuMRU4
        '
        Me.mnuMRU4.Name = "mnuMRU4"
        Me.mnuMRU4.Size = New System.Drawing.Size(117, 22)
        Me.mnuMRU4.Text = "MRU4"
        '
        'mnuMRU5
        '
        Me.mnuMRU5.Name = "mnuMRU5"
        Me.mnuMRU5.Size = New System.Drawing.Size(117, 22)
        Me.mnuMRU5.Text = "MRU5"
        '
        'mnuSep
        '
        Me.mnuSep.Name = "mnuSep"
        Me.mnuSep.Size = New System.Drawing.Size(114, 6)
        '
        'mnuSelect
        '
        Me.mnuSelect.Name = "mnuSelect"
        Me.mnuSelect.Size = New System.Drawing.Size(117, 22)
        Me.mnuSelect.Text = "Select ..."
        '
        'frmModelSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(707, 349)
        Me.Controls.Add(Me.butOpen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butTB5)
        Me.Controls.Add(Me.butTB6P)
        Me.Controls.Add(Me.butTB8)
        Me.Controls.Add(Me.butTB11P)
        Me.Controls.Add(Me.butTB12)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmModelSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Your TB Model"
        Me.mnuFile.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgModels As System.Windows.Forms.ImageList
    Friend WithEvents butTB12 As System.Windows.Forms.Button
    Friend WithEvents butTB11P As System.Windows.Forms.Button
    Friend WithEvents butTB8 As System.Windows.Forms.Button
    Friend WithEvents butTB6P As System.Windows.Forms.Button
    Friend WithEvents butTB5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butOpen As System.Windows.Forms.Button
    Friend WithEvents mnuFile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuMRU1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMRU2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMRU3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMRU4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMRU5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelect As System.Windows.Forms.ToolStripMenuItem
End Class
