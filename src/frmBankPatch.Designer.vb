<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankPatch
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
        Me.chkSetBank = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkSetBank
        '
        Me.chkSetBank.AutoSize = True
        Me.chkSetBank.BackColor = System.Drawing.Color.Transparent
        Me.chkSetBank.ForeColor = System.Drawing.Color.White
        Me.chkSetBank.Location = New System.Drawing.Point(132, 12)
        Me.chkSetBank.Name = "chkSetBank"
        Me.chkSetBank.Size = New System.Drawing.Size(101, 19)
        Me.chkSetBank.TabIndex = 0
        Me.chkSetBank.Text = "Set Bank Also"
        Me.chkSetBank.UseVisualStyleBackColor = False
        '
        'frmBankPatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.tile4
        Me.ClientSize = New System.Drawing.Size(368, 452)
        Me.Controls.Add(Me.chkSetBank)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankPatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select MFC Patch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkSetBank As System.Windows.Forms.CheckBox
End Class
