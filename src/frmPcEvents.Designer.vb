<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPcEvents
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
        Me.Label21 = New System.Windows.Forms.Label()
        Me.labFirst = New System.Windows.Forms.Label()
        Me.labLast = New System.Windows.Forms.Label()
        Me.lstEvents = New System.Windows.Forms.ListBox()
        Me.butUp = New System.Windows.Forms.Button()
        Me.butDown = New System.Windows.Forms.Button()
        Me.butDefault = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(12, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(341, 59)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Select the order of events below when a patch is selected (including backtracking" & _
    ").  The list shows all possible events, but of course they only happen if they a" & _
    "re configured."
        '
        'labFirst
        '
        Me.labFirst.BackColor = System.Drawing.Color.Transparent
        Me.labFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFirst.ForeColor = System.Drawing.Color.White
        Me.labFirst.Location = New System.Drawing.Point(30, 77)
        Me.labFirst.Name = "labFirst"
        Me.labFirst.Size = New System.Drawing.Size(354, 87)
        Me.labFirst.TabIndex = 1
        Me.labFirst.Text = "These events always occur FIRST:"
        Me.labFirst.UseMnemonic = False
        '
        'labLast
        '
        Me.labLast.BackColor = System.Drawing.Color.Transparent
        Me.labLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLast.ForeColor = System.Drawing.Color.White
        Me.labLast.Location = New System.Drawing.Point(27, 335)
        Me.labLast.Name = "labLast"
        Me.labLast.Size = New System.Drawing.Size(350, 92)
        Me.labLast.TabIndex = 8
        Me.labLast.Text = "These events always occur LAST:"
        Me.labLast.UseMnemonic = False
        '
        'lstEvents
        '
        Me.lstEvents.FormattingEnabled = True
        Me.lstEvents.ItemHeight = 15
        Me.lstEvents.Location = New System.Drawing.Point(15, 167)
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.Size = New System.Drawing.Size(227, 154)
        Me.lstEvents.TabIndex = 2
        '
        'butUp
        '
        Me.butUp.Enabled = False
        Me.butUp.Location = New System.Drawing.Point(268, 167)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(109, 23)
        Me.butUp.TabIndex = 3
        Me.butUp.Text = "Move Up"
        Me.butUp.UseVisualStyleBackColor = True
        '
        'butDown
        '
        Me.butDown.Location = New System.Drawing.Point(268, 196)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(109, 23)
        Me.butDown.TabIndex = 4
        Me.butDown.Text = "Move Down"
        Me.butDown.UseVisualStyleBackColor = True
        '
        'butDefault
        '
        Me.butDefault.Location = New System.Drawing.Point(268, 225)
        Me.butDefault.Name = "butDefault"
        Me.butDefault.Size = New System.Drawing.Size(109, 23)
        Me.butDefault.TabIndex = 5
        Me.butDefault.Text = "Default Order"
        Me.butDefault.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(268, 269)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(109, 23)
        Me.butCancel.TabIndex = 6
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(268, 298)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(109, 23)
        Me.butOK.TabIndex = 7
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'labInfo
        '
        Me.labInfo.BackColor = System.Drawing.Color.Transparent
        Me.labInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.labInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labInfo.Location = New System.Drawing.Point(0, 428)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Padding = New System.Windows.Forms.Padding(4, 0, 2, 0)
        Me.labInfo.Size = New System.Drawing.Size(396, 75)
        Me.labInfo.TabIndex = 9
        Me.labInfo.Text = "info"
        '
        'frmPcEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(396, 503)
        Me.Controls.Add(Me.labInfo)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butDefault)
        Me.Controls.Add(Me.butDown)
        Me.Controls.Add(Me.butUp)
        Me.Controls.Add(Me.lstEvents)
        Me.Controls.Add(Me.labLast)
        Me.Controls.Add(Me.labFirst)
        Me.Controls.Add(Me.Label21)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPcEvents"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Patch Change Events"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents labFirst As System.Windows.Forms.Label
    Friend WithEvents labLast As System.Windows.Forms.Label
    Friend WithEvents lstEvents As System.Windows.Forms.ListBox
    Friend WithEvents butUp As System.Windows.Forms.Button
    Friend WithEvents butDown As System.Windows.Forms.Button
    Friend WithEvents butDefault As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents labInfo As System.Windows.Forms.Label
End Class
