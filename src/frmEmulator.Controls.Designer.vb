Partial Class frmEmulator
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbMidiOutDevices As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents labFsw07a As System.Windows.Forms.Label
    Friend WithEvents labFsw08a As System.Windows.Forms.Label
    Friend WithEvents labFsw10a As System.Windows.Forms.Label
    Friend WithEvents labFsw09a As System.Windows.Forms.Label
    Friend WithEvents labFsw11a As System.Windows.Forms.Label
    Friend WithEvents labFsw05a As System.Windows.Forms.Label
    Friend WithEvents labFsw04a As System.Windows.Forms.Label
    Friend WithEvents labFsw03a As System.Windows.Forms.Label
    Friend WithEvents labFsw02a As System.Windows.Forms.Label
    Friend WithEvents labFsw01a As System.Windows.Forms.Label
    Friend WithEvents labFsw05b As System.Windows.Forms.Label
    Friend WithEvents labFsw04b As System.Windows.Forms.Label
    Friend WithEvents labFsw03b As System.Windows.Forms.Label
    Friend WithEvents labFsw02b As System.Windows.Forms.Label
    Friend WithEvents labFsw01b As System.Windows.Forms.Label
    Friend WithEvents labFsw12a As System.Windows.Forms.Label
    Friend WithEvents scrPedal0 As System.Windows.Forms.VScrollBar
    Friend WithEvents labPedal0 As System.Windows.Forms.Label
    Friend WithEvents scrPedal1 As System.Windows.Forms.VScrollBar
    Friend WithEvents labHeel0 As System.Windows.Forms.Label
    Friend WithEvents labHeel1 As System.Windows.Forms.Label
    Friend WithEvents labHeel00 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labLcd1 As System.Windows.Forms.Label
    Friend WithEvents labLcd2 As System.Windows.Forms.Label
    Friend WithEvents chkPedal0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPedal1 As System.Windows.Forms.CheckBox
    Friend WithEvents mnuRtb As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRtbCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRtbCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRtbClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labFsw11b As System.Windows.Forms.Label
    Friend WithEvents labFsw10b As System.Windows.Forms.Label
    Friend WithEvents labFsw09b As System.Windows.Forms.Label
    Friend WithEvents labFsw08b As System.Windows.Forms.Label
    Friend WithEvents labFsw07b As System.Windows.Forms.Label
    Friend WithEvents labPedal0XY As System.Windows.Forms.Label
    Friend WithEvents labPedal1XY As System.Windows.Forms.Label
    Friend WithEvents labPedal2XY As System.Windows.Forms.Label
    Friend WithEvents chkPedal2 As System.Windows.Forms.CheckBox
    Friend WithEvents labHeel2 As System.Windows.Forms.Label

End Class
