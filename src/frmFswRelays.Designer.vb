<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFswRelays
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
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lstFswRelay4 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lstFswRelay3 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lstFswRelay2 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lstFswRelay1 = New System.Windows.Forms.ComboBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.labPatchOverride = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(48, 145)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(55, 15)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "Relay #4"
        '
        'lstFswRelay4
        '
        Me.lstFswRelay4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFswRelay4.FormattingEnabled = True
        Me.lstFswRelay4.Location = New System.Drawing.Point(115, 142)
        Me.lstFswRelay4.Name = "lstFswRelay4"
        Me.lstFswRelay4.Size = New System.Drawing.Size(111, 23)
        Me.lstFswRelay4.TabIndex = 15
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(48, 111)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(55, 15)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Relay #3"
        '
        'lstFswRelay3
        '
        Me.lstFswRelay3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFswRelay3.FormattingEnabled = True
        Me.lstFswRelay3.Location = New System.Drawing.Point(115, 108)
        Me.lstFswRelay3.Name = "lstFswRelay3"
        Me.lstFswRelay3.Size = New System.Drawing.Size(111, 23)
        Me.lstFswRelay3.TabIndex = 13
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(48, 77)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 15)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "Relay #2"
        '
        'lstFswRelay2
        '
        Me.lstFswRelay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFswRelay2.FormattingEnabled = True
        Me.lstFswRelay2.Location = New System.Drawing.Point(115, 74)
        Me.lstFswRelay2.Name = "lstFswRelay2"
        Me.lstFswRelay2.Size = New System.Drawing.Size(111, 23)
        Me.lstFswRelay2.TabIndex = 11
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(48, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 15)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "Relay #1"
        '
        'lstFswRelay1
        '
        Me.lstFswRelay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFswRelay1.FormattingEnabled = True
        Me.lstFswRelay1.Location = New System.Drawing.Point(115, 40)
        Me.lstFswRelay1.Name = "lstFswRelay1"
        Me.lstFswRelay1.Size = New System.Drawing.Size(111, 23)
        Me.lstFswRelay1.TabIndex = 9
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.butOK.Enabled = False
        Me.butOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butOK.Location = New System.Drawing.Point(293, 40)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(92, 32)
        Me.butOK.TabIndex = 16
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butCancel.Location = New System.Drawing.Point(293, 78)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(92, 32)
        Me.butCancel.TabIndex = 17
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'labPatchOverride
        '
        Me.labPatchOverride.BackColor = System.Drawing.Color.Transparent
        Me.labPatchOverride.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPatchOverride.ForeColor = System.Drawing.Color.Silver
        Me.labPatchOverride.Location = New System.Drawing.Point(112, 192)
        Me.labPatchOverride.Name = "labPatchOverride"
        Me.labPatchOverride.Size = New System.Drawing.Size(233, 44)
        Me.labPatchOverride.TabIndex = 18
        Me.labPatchOverride.Text = "Relays set with a footswitch are NOT reset when changing patches."
        '
        'frmFswRelays
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.FennoRel.My.Resources.Resources.tile4
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(421, 254)
        Me.Controls.Add(Me.labPatchOverride)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lstFswRelay4)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lstFswRelay3)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lstFswRelay2)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lstFswRelay1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFswRelays"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Relays"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lstFswRelay4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lstFswRelay3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents lstFswRelay2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lstFswRelay1 As System.Windows.Forms.ComboBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents labPatchOverride As System.Windows.Forms.Label
End Class
