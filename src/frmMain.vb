<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    '-----------------------------------------------------------------
    ' INCOMING WINDOWS MESSAGE
    '-----------------------------------------------------------------
    Const WM_KEYDOWN As Integer = &H100
    ''' <summary>
    ''' Win32 message code for a left mouse button press in a client area, as carried in
    ''' Message.Msg.
    ''' </summary>
    Const WM_LBUTTONDOWN As Integer = &H201
    ''' <summary>
    ''' Win32 message code for a right mouse button press in a client area.
    ''' </summary>
    Const WM_RBUTTONDOWN As Integer = &H204

    ''' <summary>
    ''' Plain integer state on the form that is not bound to any control or event; as a field it
    ''' starts at zero until some method assigns it.
    ''' </summary>
    Private EditFsw As Integer

    ''' <summary>
    ''' Holds components created with a container argument. Disposing the container disposes all of
    ''' them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field lets a method with a matching Handles clause receive that object's
    ''' events, and assigning a new object to the field moves those handlers over to it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this field holds a separator, so it draws a dividing line and has no click
    ''' action of its own.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkPedCcDisableX As CheckBox
    Friend WithEvents chkPedLastCcAfterPcX As CheckBox
    Friend WithEvents chkPedResetAfterPcX As CheckBox
    ''' <summary>
    ''' A NumericUpDown keeps its Value as a Decimal between Minimum and Maximum; setting Value
    ''' outside that range in code throws ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents spnPedResetX As NumericUpDown
    Friend WithEvents chkPedCcNumX As CheckBox
    Friend WithEvents spnPedCcNumX As NumericUpDown
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuHelpMain As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A single ToolTip shows text for any control that has been given text through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkPatchBase1 As CheckBox
    ''' <summary>
    ''' The file dialogs report the user's choice through the DialogResult returned by ShowDialog,
    ''' and FileName is only meaningful when that result is OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label15 As Label
    Friend WithEvents spnEffectLibOnA As NumericUpDown
    Friend WithEvents spnEffectLibOffA As NumericUpDown
    Friend WithEvents chkEffectLibraryA As CheckBox
    Friend WithEvents labOvrInfo As Label
    ''' <summary>
    ''' By dragging or clicking, a user can move an HScrollBar only up to Maximum minus LargeChange
    ''' plus one; with Maximum 127 and LargeChange 10 the thumb stops at 118, while code may still
    ''' set Value up to 127.
    ''' </summary>
    Friend WithEvents scrMIDI As HScrollBar
    Friend WithEvents labMIDI As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents scrPedal As HScrollBar
    Friend WithEvents labPedal As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    ''' <summary>
    ''' The two bounds are separate controls, so nothing in the controls themselves stops the
    ''' minimum from being set above the maximum.
    ''' </summary>
    Friend WithEvents spnPedalAdcMax As NumericUpDown
    Friend WithEvents spnPedalAdcMin As NumericUpDown
    Friend WithEvents chkPedalADC As CheckBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents spnPedalDeadHeel As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents spnPedalDeadToe As NumericUpDown
    Friend WithEvents labBankName As Label
    Friend WithEvents txtBankName As TextBox
    Friend WithEvents labPatchOverride As Label
    Friend WithEvents spnPcCcVal As NumericUpDown
    Friend WithEvents chkPcCcNum As CheckBox
    Friend WithEvents spnPcCcNum As NumericUpDown
    Friend WithEvents mnuFswAndHoldPageSelect As ToolStripMenuItem
    Friend WithEvents mnuFswAndHoldPageUp As ToolStripMenuItem
    Friend WithEvents mnuFswAndHoldPageDown As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    ''' <summary>
    ''' Despite its generic name, this field is a clickable menu item rather than a separator.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    ''' <summary>
    ''' Sixteen items follow, one for each letter A through P.
    ''' </summary>
    Friend WithEvents mnuFswOrHoldBankA As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankB As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankC As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankD As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankE As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankF As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankG As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankH As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankI As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankJ As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankK As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankL As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankM As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankN As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankO As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldBankP As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents mnuFswOrHoldPageSelect As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldPageUp As ToolStripMenuItem
    Friend WithEvents mnuFswOrHoldPageDown As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    ''' <summary>
    ''' A Label shows text the user cannot edit, so any value it displays must be written to its
    ''' Text property by code.
    ''' </summary>
    Friend WithEvents labAxeFxName As Label

End Class
