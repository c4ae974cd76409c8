<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendMidi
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labLibCount = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.spnMessage = New System.Windows.Forms.NumericUpDown()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.lstFswType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labFswType = New System.Windows.Forms.Label()
        CType(Me.spnMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Library books are used to send one or more MIDI messages."
        '
        'labLibCount
        '
        Me.labLibCount.BackColor = System.Drawing.Color.Transparent
        Me.labLibCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLibCount.ForeColor = System.Drawing.Color.Silver
        Me.labLibCount.Location = New System.Drawing.Point(12, 59)
        Me.labLibCount.Name = "labLibCount"
        Me.labLibCount.Size = New System.Drawing.Size(282, 59)
        Me.labLibCount.TabIndex = 1
        Me.labLibCount.Text = "You currently have 250 library books, but you can select any book number here and " & _
    "set up additional books later."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Send Library Book"
        '
        'spnMessage
        '
        Me.spnMessage.Location = New System.Drawing.Point(125, 126)
        Me.spnMessage.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.spnMessage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnMessage.Name = "spnMessage"
        Me.spnMessage.Size = New System.Drawing.Size(55, 21)
        Me.spnMessage.TabIndex = 3
        Me.spnMessage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(343, 20)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(86, 33)
        Me.butOK.TabIndex = 7
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(343, 59)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(86, 33)
        Me.butCancel.TabIndex = 8
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'lstFswType
        '
        Me.lstFswType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFswType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFswType.FormattingEnabled = True
        Me.lstFswType.Location = New System.Drawing.Point(125, 166)
        Me.lstFswType.Name = "lstFswType"
        Me.lstFswType.Size = New System.Drawing.Size(169, 24)
        Me.lstFswType.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(25, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Footswitch Type"
        '
        'labFswType
        '
        Me.labFswType.BackColor = System.Drawing.Color.Transparent
        Me.labFswType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFswType.ForeColor = System.Drawing.Color.Silver
        Me.labFswType.Location = New System.Drawing.Point(28, 202)
        Me.labFswType.Name = "labFswType"
        Me.labFswType.Size = New System.Drawing.Size(266, 64)
        Me.labFswType.TabIndex = 6
        Me.labFswType.Text = "Footswitch sends the library book message when turned on.  Press again to send the" & _
    " next library book (250) and turn off."
        '
        'frmSendMidi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(450, 271)
        Me.Controls.Add(Me.labFswType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstFswType)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.spnMessage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labLibCount)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendMidi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send MIDI Message(s)"
        CType(Me.spnMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labLibCount As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents spnMessage As System.Windows.Forms.NumericUpDown
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents lstFswType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labFswType As System.Windows.Forms.Label
End Class
