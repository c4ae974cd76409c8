Partial Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter


    Friend WithEvents chkPedLastCcAfterPcY As System.Windows.Forms.CheckBox
    Friend WithEvents chkPedResetAfterPcY As System.Windows.Forms.CheckBox
    Friend WithEvents spnPedResetY As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPedCcNumY As System.Windows.Forms.CheckBox
    Friend WithEvents spnPedCcNumY As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPedResetX2Y As System.Windows.Forms.CheckBox
    Friend WithEvents chkPedResetY2X As System.Windows.Forms.CheckBox
    Friend WithEvents grpPedalY As System.Windows.Forms.GroupBox
    Friend WithEvents grpPedalX As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lstFxAbbrev As System.Windows.Forms.ComboBox
    Friend WithEvents imgModels As System.Windows.Forms.ImageList
    Friend WithEvents tabFsw As System.Windows.Forms.TabPage
    Friend WithEvents labFsw12b As System.Windows.Forms.Label
    Friend WithEvents labFsw12a As System.Windows.Forms.Label
    Friend WithEvents butFsw12 As System.Windows.Forms.Button
    Friend WithEvents labFsw11b As System.Windows.Forms.Label
    Friend WithEvents labFsw11a As System.Windows.Forms.Label
    Friend WithEvents butFsw11 As System.Windows.Forms.Button
    Friend WithEvents labFsw10b As System.Windows.Forms.Label
    Friend WithEvents labFsw10a As System.Windows.Forms.Label
    Friend WithEvents butFsw10 As System.Windows.Forms.Button
    Friend WithEvents labFsw09b As System.Windows.Forms.Label
    Friend WithEvents labFsw09a As System.Windows.Forms.Label
    Friend WithEvents butFsw09 As System.Windows.Forms.Button
    Friend WithEvents labFsw08b As System.Windows.Forms.Label
    Friend WithEvents labFsw08a As System.Windows.Forms.Label
    Friend WithEvents butFsw08 As System.Windows.Forms.Button
    Friend WithEvents labFsw07b As System.Windows.Forms.Label
    Friend WithEvents labFsw07a As System.Windows.Forms.Label
    Friend WithEvents butFsw07 As System.Windows.Forms.Button
    Friend WithEvents labFsw06b As System.Windows.Forms.Label
    Friend WithEvents labFsw06a As System.Windows.Forms.Label
    Friend WithEvents butFsw06 As System.Windows.Forms.Button
    Friend WithEvents labFsw05b As System.Windows.Forms.Label
    Friend WithEvents labFsw05a As System.Windows.Forms.Label
    Friend WithEvents butFsw05 As System.Windows.Forms.Button
    Friend WithEvents labFsw04b As System.Windows.Forms.Label
    Friend WithEvents labFsw04a As System.Windows.Forms.Label
    Friend WithEvents butFsw04 As System.Windows.Forms.Button
    Friend WithEvents labFsw03b As System.Windows.Forms.Label
    Friend WithEvents labFsw03a As System.Windows.Forms.Label
    Friend WithEvents butFsw03 As System.Windows.Forms.Button
End Class
