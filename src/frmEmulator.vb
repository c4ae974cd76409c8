Imports FennoRel.Module1

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmulator
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components
            ' must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base cleanup still happens if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents scrPedal2 As System.Windows.Forms.VScrollBar
    Friend WithEvents labFsw12b As System.Windows.Forms.Label
    Friend WithEvents labFsw06b As System.Windows.Forms.Label
    Friend WithEvents labFsw06a As System.Windows.Forms.Label
    Friend WithEvents labPage As System.Windows.Forms.Label
    Friend WithEvents labPedal1 As System.Windows.Forms.Label
    Friend WithEvents labPedal2 As System.Windows.Forms.Label
    Friend WithEvents labHeel01 As System.Windows.Forms.Label
    Friend WithEvents labHeel02 As System.Windows.Forms.Label
    Friend WithEvents imgLED As System.Windows.Forms.ImageList
    Friend WithEvents rtbMidi As TransparentRichTextBox
    Friend WithEvents labUp1 As System.Windows.Forms.Label
    Friend WithEvents labDown1 As System.Windows.Forms.Label
    Friend WithEvents labDown2 As System.Windows.Forms.Label
    Friend WithEvents labUp2 As System.Windows.Forms.Label

#Region "Emulator Variables"
    Private bCodeEvent As Boolean = False
    Private MidiOutDevice() As MidiModule.MIDIOUTCAPS
    ''' <summary>
    ''' Field initializers run when the form is constructed, so Data must already hold the preset by
    ''' then. The low nibble of Data(534) gives a range of 0 to 15.
    ''' </summary>
    Private BankNow As Byte = (Data(dBankRange) And &HF)   'Store bank 0 - 9 (based on 0) from preset
    Private bBankToggle As Boolean = False
    ''' <summary>
    ''' This depends on BankNow being declared above it, because initializers run in declaration
    ''' order. If Data(104) is zero, the patch is the first one in the bank. Example: bank 3 with
    ''' Data(104) = &amp;H25 gives 30 + 5 = 35.
    ''' </summary>
    Private PatchNow As Byte = ((BankNow * 10) + IIf(Data(cPatchRange), Data(cPatchRange) And &HF, 0))  'Store patch 0 - 99 (based on 0) from preset
    ''' <summary>
    ''' Starting equal to PatchNow means no patch change is seen before the first selection.
    ''' </summary>
    Private PatchPrev As Byte = PatchNow
    Private bPatchSelected As Boolean = False
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 4 relays (0 to 3). The same applies to the
    ''' arrays below, for example 36 send slots and 14 effects.
    ''' </summary>
    Private RelayState(3) As Boolean
    Private SendIsGroup(35) As Boolean
    Private SendGroupNow(2) As Byte
    Private SendGroupPrev(2) As Byte
    Private SendIsToggle(35) As Boolean
    Private SendToggleNow(35) As Boolean
    Private SendTogglePrev(35) As Boolean
    Private PageNow As Byte = 0      '## 0-based page
    Private PagePrev As Byte = 0     '## 0-based page
    Private FxNow(13) As Boolean
    Private FxPrev(13) As Boolean
    Private PedalNow(2) As Byte
    Private PedalPrev(2) As Byte
    ''' <summary>
    ''' The low nibble keeps the MIDI channel in the range 0 to 15.
    ''' </summary>
    Private Chan As Byte = Data(2) And &HF
    Private TapCount As Int32 = 0
    Private IsPedalY(2) As Boolean    '## Is Pedal X/Y or Vol
    Private IsPedalBS2(2) As Boolean  '## Is Pedal a Digitech BSx enhanced
    Private bEmulatorLoaded As Boolean = False
    Private bAddSep As Boolean = False
    Private HasPageName(3) As Boolean   '## True if page name has been setup
    ''' <summary>
    ''' Sized so there is exactly one entry per page, indexed 0 to PAGE_COUNT - 1.
    ''' </summary>
    Private PageExists(PAGE_COUNT - 1) As Boolean     '## True if at least 1 preset on this page
    Private GetAxeFx As Int32  'records last group button START press 0=guitar 1=Live1 2=live2 3=Live3 4=Rehearsal
    Private bPageSelectMode As Boolean = False
    ''' <summary>
    ''' This is a 3 x 3 grid, indexed 0 to 2 in each dimension.
    ''' </summary>
    Private UpDown(2, 2) As Byte '## Live View up/down pedal emulation
    Private bPatchSelActive As Boolean = False

#End Region

End Class
