Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabMIDI As System.Windows.Forms.TabPage
    Friend WithEvents tabPC As System.Windows.Forms.TabPage
    Friend WithEvents tabEffects As System.Windows.Forms.TabPage
    Friend WithEvents tabPedals As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents spnMidiLSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMidiMSB As System.Windows.Forms.CheckBox
    Friend WithEvents spnMidiMSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnMidiChan As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents spnMidiPC As System.Windows.Forms.NumericUpDown
    Friend WithEvents labPatchPC As System.Windows.Forms.Label
    Friend WithEvents labPatch As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents scrPatchNum As System.Windows.Forms.HScrollBar
    Friend WithEvents chkMidiLSB As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatchF1 As System.Windows.Forms.CheckBox
    Friend WithEvents spnEffectCCaNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEffectSendAfterPC As System.Windows.Forms.CheckBox
    Friend WithEvents labEffect As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents scrEffect As System.Windows.Forms.HScrollBar
    Friend WithEvents chkEffectCCbRelays As System.Windows.Forms.CheckBox
    Friend WithEvents chkEffectCCbOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkEffectCCbOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkEffectCCbNum As System.Windows.Forms.CheckBox
    Friend WithEvents spnEffectCCbOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnEffectCCbOff As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnEffectCCbNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEffectCCaOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkEffectCCaOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkEffectCCaNum As System.Windows.Forms.CheckBox
    Friend WithEvents spnEffectCCaOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents spnEffectCCaOff As System.Windows.Forms.NumericUpDown
End Class
