''' <summary>
''' Defines the byte layout of a 2048-byte settings image held in Data, as address constants, bit
''' masks and action codes, together with the editor's shared state and helper routines. The helpers
''' read and write fixed-width names inside Data and format numbers, patches, relays and footswitch
''' actions as text. GetFreeBytes and GetPatchOverrides read override and library records from the
''' Tmp arrays, so those arrays and the counts at dOvrCount and dLibCount must be filled first.
''' GetPatchOverrides copies the per-patch region of Data into Actual, then layers on every override
''' record that matches a given patch. SetDirtyState and GetFreeBytes also write to frmMain.
''' </summary>
Module Module1
    ''---Bit Field constants---
    Public Const bit0 = &H1
    Public Const bit1 = &H2
    Public Const bit2 = &H4
    Public Const bit3 = &H8
    Public Const bit4 = &H10
    Public Const bit5 = &H20
    Public Const bit6 = &H40
    Public Const bit7 = &H80
    ''----------------------------------------------
    '' ---Constants for SETTINGS FILE---
    Public SETTINGS_VERSION As Byte = 4
    Public strModel As String = ""
    Public FSW_PER_PAGE As Integer
    Public PAGE_COUNT As Integer
    Public HAS_ONBOARD_PEDAL As Boolean
    ''' <summary>
    ''' Adding these 1000 bytes to eLibMessages (1042) reaches 2042, the address of ePedal0Min;
    ''' GetFreeBytes subtracts the space in use from this total.
    ''' </summary>
    Public Const LIB_OVR_BYTES As Integer = 1000
    Public Const LIB_MAX_INDEX As Integer = 250
    ''-- CC Numbers --
    'Fx that use off-custom-on get an index number instead
    Public Const CC_IS_RELAYS = &H80
    ''' <summary>
    ''' The values &amp;H80 to &amp;H94 and &amp;HFF lie above the 0-127 range of a normal CC
    ''' number, so a CC-number byte can carry these special codes. SetValid and PedalIsBS2 test for
    ''' them.
    ''' </summary>
    Public Const CC_IS_LIBRARY = &H81
    Public Const CC_IS_AFX3BLOCK = &H82
    Public Const CC_IS_CC = &H83
    Public Const CC_IS_BS2_BANK_UPDOWN = &H90
    Public Const CC_IS_BS2_PATCH_UPDOWN = &H91
    Public Const CC_IS_BS2_PAGE_UPDOWN = &H92
    Public Const CC_IS_BS2_UPDOWN1 = &H93
    Public Const CC_IS_BS2_UPDOWN2 = &H94
    'This indicates the FX is not used
    Public Const CC_NONE = &HFF
    ''' ---Override and patch constants---
    Public Const OVR_MAX_INDEX As Integer = 250
    Public Const PATCHES_PER_BANK As Integer = 10
    ''' <summary>
    ''' 160 patches are 16 banks of PATCHES_PER_BANK, so BankLetter runs A to P and a 160-bit bitmap
    ''' fills 20 bytes.
    ''' </summary>
    Public Const PATCH_COUNT As Integer = 160
    Public Const MAX_PATCH As Integer = PATCH_COUNT - 1
    ''' ---Footswitch constants---
    Public Const FSW_NONE = 0
    ''' <summary>
    ''' GetFswActionType classifies actions by numeric range, so these values must stay in ascending
    ''' groups: patches 1-13, effects and relays 16-31, bank and page controls 32-60, up/down 61-62
    ''' and library MIDI 63. The bank codes 32-47 hold the bank number in their low nibble.
    ''' </summary>
    Public Const FSW_PC_PATCH0 = 1
    Public Const FSW_PC_PATCH9 = 10
    Public Const FSW_PC_PATCH_PREV = 11
    Public Const FSW_PC_PATCH_UP = 12
    Public Const FSW_PC_PATCH_DOWN = 13
    Public Const FSW_FX_EFFECT1 = 16
    Public Const FSW_FX_EFFECT9 = 24
    Public Const FSW_FX_TAP = 26
    Public Const FSW_FX_RELAYS = 27
    Public Const FSW_FX_RELAY1 = 28
    Public Const FSW_FX_RELAY2 = 29
    Public Const FSW_FX_RELAY3 = 30
    Public Const FSW_FX_RELAY4 = 31
    Public Const FSW_FN_BANK00 = 32
    Public Const FSW_FN_BANK15 = 47
    Public Const FSW_FN_BANKUP = 48
    Public Const FSW_FN_BANKDOWN = 49
    Public Const FSW_FN_BANKTOGGLE = 50
    Public Const FSW_FN_BANKNOW = 51
    Public Const FSW_FN_PAGESELECT = 53
    Public Const FSW_FN_PAGEUP = 54
    Public Const FSW_FN_PAGEDOWN = 55
    Public Const FSW_FN_PAGE1 = 56
    Public Const FSW_FN_PAGE2 = 57
    Public Const FSW_FN_PAGE3 = 58
    Public Const FSW_FN_PAGE4 = 59
    Public Const FSW_FN_PAGEPREV = 60
    Public Const FSW_FX_DOWN = 61
    Public Const FSW_FX_UP = 62
    Public Const FSW_LIB_MIDI = 63
    '''---Byte Address Constants---
    '---Patch and Override settings---
    Public Const cSetVersion = 0
    ''' <summary>
    ''' Addresses from cSetVersion up to OverrideMax (129) form the per-patch region that
    ''' GetPatchOverrides copies into Actual and then overwrites.
    ''' </summary>
    Public Const cSetModel = 1
    Public Const cMidiChan = 2
    'flags for CmbPatchChangePreset and CmbEffectsSelectPreset
    Public Const flgProgBase1 = bit4 'see BankPatchSelection for 10 patch options
    Public Const flgMyFeatures = bit5
    'CmbPatchChangePreset
    Public Const bitsPatchMask = bit6 Or bit7
    Public Const bitsMfcPatch = &H0
    Public Const bitsMidiProg = bit6
    Public Const bitsAxeFxProg = bit7
    Public Const bitsMfcWithAfx = bit6 Or bit7
    Public Const cMidiMSB = 3
    Public Const cMidiLSB = 4
    Public Const cPatchCcNum = 5
    Public Const cPatchCcVal = 6
    Public Const DEF_FX_COUNT = 14
    ''' <summary>
    ''' Each effect slot takes BYTES_PER_FX (7) bytes: CC a number, off and on values, CC b number,
    ''' off and on values, then a flags byte. Slot k starts at 7 + 7k, so slot 8 starts at 63
    ''' (cFx9CCaNum).
    ''' </summary>
    Public Const cFx1CCaNum = 7
    Public Const cFx1CCaValOff = 8
    Public Const cFx1CCaValOn = 9
    Public Const cFx1CCbNum = 10
    Public Const cFx1CCbValOff = 11
    Public Const cFx1CCbValOn = 12
    Public Const cFx1Flags = 13
    'cFx*Flags flags
    Public Const flgSendAfterPC = bit3
    ''' <summary>
    ''' A two-bit mode field in bits 4-5 of a cFx*Flags byte; compare it with flgFxToggle,
    ''' flgFxPersistent, flgFxMomentary or flgFxSelect after masking.
    ''' </summary>
    Public Const flgFxMask = bit4 Or bit5
    Public Const flgFxToggle = &H0
    Public Const flgFxPersistent = bit4
    Public Const flgFxMomentary = bit5
    Public Const flgFxSelect = bit4 Or bit5
    Public Const flgPedalYMask = bit6 Or bit7
    Public Const BYTES_PER_FX = 7
    Public Const cFx2CCaNum = 14
    Public Const cFx3CCaNum = 21
    Public Const cFx4CCaNum = 28
    Public Const cFx5CCaNum = 35
    Public Const cFx6CCaNum = 42
    Public Const cFx7CCaNum = 49
    Public Const cFx8CCaNum = 56
    Public Const cFx9CCaNum = 63
    ''' <summary>
    ''' The tap and heel entries continue the 7-byte slot pattern (slots 9 to 13 at 70, 77, 84, 91
    ''' and 98), so DEF_FX_COUNT slots span 7-104. The seventh byte of several of these slots has
    ''' its own name, such as cMfcFlags at 90, cPatchSettings at 97 and cPatchRange at 104.
    ''' </summary>
    Public Const cTapFxCCaNum = 70
    Public Const cTapFxFlags = 76
    Public Const cTapCCaNum = 77
    Public Const cTapTarget = 83 '0=off,1=half-on,2=full-on
    Public Const cHeel0CCaNum = 84
    Public Const cMfcFlags = 90
    Public Const flgAdvEnable = bit0
    'Bank Select/Program Change valid only when 0xB1 || 0xB7 w/ Pedal Heel
    Public Const flgBankProgChange = bit1
    Public Const flgBackFX = bit2
    Public Const flgBackBank = bit3
    Public Const flgToggleMomentary = bit4
    Public Const flgNoPatchReset = bit5 'Previously called FxReset
    Public Const flgGetAfxScene = bit6
    Public Const flgBackPedals = bit7
    Public Const cHeel1CCaNum = 91
    Public Const cPatchSettings = 97
    Public Const cHeel2CCaNum = 98
    Public Const cPatchRange = 104
    ''' <summary>
    ''' Ten one-character abbreviations at 105-114, one for each of effect slots 0-9.
    ''' </summary>
    Public Const cFxAbbrev = 105
    Public Const DEF_PEDALS_COUNT = 3
    '---Default Pedals VA and VB settings
    Public Const cPedal0CcNumX = 115
    ''' <summary>
    ''' Three pedals of BYTES_PER_PEDAL (5) bytes each start at 115, 120 and 125. The last byte,
    ''' 129, is OverrideMax.
    ''' </summary>
    Public Const cPedal0CcValX = 116
    Public Const cPedal0CcNumY = 117
    Public Const cPedal0CcValY = 118
    Public Const cPedal0Flags = 119
    ''' <summary>
    ''' The low nibble of a pedal flags byte applies to the X controller and the high nibble to Y,
    ''' with the same four meanings in each nibble.
    ''' </summary>
    Public Const flgPedResetAfterPcX = bit0
    Public Const flgPedLastAfterPcX = bit1
    Public Const flgPedResetDisableX = bit2
    Public Const flgPedResetSwitchX = bit3
    Public Const flgPedResetAfterPcY = bit4
    Public Const flgPedLastAfterPcY = bit5
    Public Const flgPedResetDisableY = bit6
    Public Const flgPedResetSwitchY = bit7
    Public Const cPedal1CcNumX = 120
    Public Const cPedal1CcValX = 121
    Public Const cPedal1CcNumY = 122
    Public Const cPedal1CcValY = 123
    Public Const cPedal1Flags = 124
    Public Const cPedal2CcNumX = 125
    Public Const cPedal2CcValX = 126
    Public Const cPedal2CcNumY = 127
    Public Const cPedal2CcValY = 128
    Public Const cPedal2Flags = 129
    Public Const BYTES_PER_PEDAL = 5
    Public Const OverrideMax = 129
    '---User Settings--- 500-bytes*
    Public Const dProgram = 130
    ''' <summary>
    ''' dProgram (130) plus PATCH_COUNT reaches this address (290), and another 160 bytes reach
    ''' dPcPause (450).
    ''' </summary>
    Public Const dEffectsInit = 290 'initial settings for external Fx
    Public Const dPcPause = 450
    Public Const dPedalPadding = 451
    Public Const dOvrCount = 454
    Public Const dLibCount = 455
    Public Const dAxeFx = 456 'flags indicate which AxeFx items to punt
    ''' <summary>
    ''' The low three bits hold the model index 0-3, matching AfxModelIndex, while bits 3-7 are the
    ''' independent feature flags below.
    ''' </summary>
    Public Const mskAxeFxIndex = bit2 Or bit1 Or bit0
    Public Const AXE_FX_INDEX = 0
    Public Const AXE_FX_XL_INDEX = 1
    Public Const AXE_FX_XL_PLUS_INDEX = 2
    Public Const AXE_FX_III_INDEX = 3
    Public Const flgAxeFxTuner = bit7
    Public Const flgAxeFxTempoBT = bit6 'bit 5-6: bit 6 = bpm position
    Public Const flgAxeFxTempoTap = bit5 'bit 5-6: bit 5 = BT controls tap
    Public Const flgAxeFxPatchName = bit4
    Public Const flgAxeFxBlocks = bit3
    '---Secondary PC events---
    Public Const dPcEvents = 457
    ''' <summary>
    ''' Two 36-byte footswitch blocks follow dPcEvents: 458-493 and 494-529.
    ''' </summary>
    Public Const dFswIndex1 = dPcEvents + 1
    Public Const dFswIndex2 = dFswIndex1 + 36
    ''' <summary>
    ''' The action code sits in the low six bits (0-63, covering every FSW_ constant), and the top
    ''' two bits are flags whose meaning depends on the action type, as the flag groups below show.
    ''' </summary>
    Public Const mskFswAction = bit0 Or bit1 Or bit2 Or bit3 Or bit4 Or bit5
    Public Const mskFswFlags = bit6 Or bit7
    '--flags for BankPatchFsw
    Public Const flgFswOrHold = bit6
    Public Const flgFswAndHold = bit7
    ''' <summary>
    ''' The same two top bits are reused by each flag group below, so they can only be read
    ''' correctly after the action type is known.
    ''' </summary>
    Public Const mskFswAlso = bit6 Or bit7 '$C0
    '--flags for SendMidiFsw
    Public Const flgSendMidiSelect = &H0
    Public Const flgSendMidiMomentary = bit6
    Public Const flgSendMidiToggle = bit7
    '--flags for UpDownFsw----
    Public Const flgFswUpDown1 = &H0
    Public Const flgFswUpDown2 = bit6
    Public Const flgFswUpDown3 = bit7
    Public Const flgFswUpDown4 = bit6 Or bit7
    '--flags for ActionCount
    Public Const flgFswBankPatch = bit6
    Public Const flgFswPatch2 = bit7
    ''' <summary>
    ''' Four page bytes at 530-533: the footswitch is in the high nibble, the colour in bits 0-2 and
    ''' flashing in bit 3.
    ''' </summary>
    Public Const dPageLeds = dFswIndex2 + 36
    Public Const mskPageFsw = bit4 Or bit5 Or bit6 Or bit7
    Public Const mskPageColour = bit0 Or bit1 Or bit2
    Public Const flgPageFlash = bit3
    Public Const dBankRange = dPageLeds + 4
    Public Const DEF_UPDOWN_COUNT = 2
    ''' <summary>
    ''' The first up/down block takes 535-538 (CC, lower limit, upper limit, start), and the second
    ''' takes the next BYTES_PER_UP_DOWN bytes.
    ''' </summary>
    Public Const dUpDown1Cc As Integer = dBankRange + 1
    Public Const dUpDown1LimitDown As Integer = dUpDown1Cc + 1
    Public Const dUpDown1LimitUp As Integer = dUpDown1LimitDown + 1
    Public Const dUpDown1Start As Integer = dUpDown1LimitUp + 1
    Public Const BYTES_PER_UP_DOWN As Integer = 4
    ''' <summary>
    ''' The step bytes come after both 4-byte blocks, at 543 and 544, so dPageBankIndex is 545 and
    ''' ConfigMax is 546.
    ''' </summary>
    Public Const dUpDown1Step As Integer = dUpDown1Start + 5
    Public Const dPageBankIndex = dUpDown1Step + 2
    Public Const ConfigMax = dPageBankIndex + 1
    '---LibFx Data---640 bytes
    '--Alphanumeric Data for User Friendliness
    Public Const ePageNames = ConfigMax + 1
    ''' <summary>
    ''' Name storage: four 5-byte page names from 547, then sixteen 9-byte bank names from 567
    ''' (eBankNames), then effect names from 711 (eFxName).
    ''' </summary>
    Public Const BYTES_PER_PAGE_NAME = 5
    Public Const END_FSW = ePageNames
    Public Const MAX_PAGE_NAME = BYTES_PER_PAGE_NAME
    ''' <summary>
    ''' These aliases give a second name to bytes already defined above, so writing either name
    ''' changes the same byte.
    ''' </summary>
    Public Const PAGEBANK_SELECT = cTapTarget 'bits 4-7 flag which pages have a bank
    Public Const PAGEBANK = dPageBankIndex
    Public Const eBankNames = ePageNames + BYTES_PER_PAGE_NAME * 4
    Public Const BYTES_PER_BANK_NAME = 9
    Public Const eFxName = eBankNames + BYTES_PER_BANK_NAME * 16
    Public Const BYTES_PER_FX_NAME = 5
    ''' <summary>
    ''' The ten 5-byte effect names end at 760, but eOvrFxAbbrev reserves room for 25 names, placing
    ''' it at 836.
    ''' </summary>
    Public Const LAST_BASIC_DATA = eFxName + BYTES_PER_FX_NAME * 10 - 1
    ''' <summary>
    ''' Fifteen override abbreviations take 836-850; GetFxAbbrev maps indexes 10-24 onto them.
    ''' </summary>
    Public Const eOvrFxAbbrev = eFxName + BYTES_PER_FX_NAME * 25
    Public Const eOvrFx15Abbrev As Integer = eOvrFxAbbrev + 14
    ''' <summary>
    ''' Seven 3-byte MIDI records would take 851-871, up to eOvrPatch at 872; GetPatchOverrides
    ''' selects them with a 3-bit number 1-7.
    ''' </summary>
    Public Const eOvrMIDI = eOvrFx15Abbrev + 1
    Public Const BYTES_PER_MIDI = 3
    Public Const eStartupLibLSN = eOvrMIDI
    Public Const eStartupLibMSN As Integer = eStartupLibLSN + 3 'may be 1 to 15
    Public Const eOvrPatch = 18 + eStartupLibMSN
    Public Const BYTES_PER_PC = 2
    ''' <summary>
    ''' Twenty-five 2-byte PC records take 872-921, then fifteen 7-byte override effect records take
    ''' 922-1026. The last byte of the fifteenth record, 1026, is eOvrFx15Flags.
    ''' </summary>
    Public Const OVR_PC_COUNT = 25 '21 patches + 2 libs + special
    Public Const eOvrFX = eOvrPatch + BYTES_PER_PC * OVR_PC_COUNT
    Public Const OVR_FX_COUNT = 15 'max number of Fx allowed for override
    Public Const eOvrFX15 = eOvrFX + 7 * (OVR_FX_COUNT - 1)
    Public Const eOvrFx15Flags = eOvrFX15 + 6
    ''' <summary>
    ''' Three 5-byte override pedal records take 1027-1041, then library messages start at 1042.
    ''' </summary>
    Public Const eOvrPedals = eOvrFx15Flags + 1
    Public Const eLibMessages = eOvrPedals + BYTES_PER_PEDAL * 3
    Public Const ePedal0Min As Integer = 2042
    Public Const ePedal0Max As Integer = 2043
    '---Global Variables

    '--Public Ovr and Lib Settings---
    Public bOvrEdit As Boolean
    Public OvrHeader As Byte
    Public bOvrSaved As Boolean
    Public EditLibMsgSize As Byte
    Public bLibSaved As Boolean
    Public EditLibFreeBytes As Integer
    Public bStartupSelect As Boolean
    ''' <summary>
    ''' Kept in step with the "* " title prefix by SetDirtyState.
    ''' </summary>
    Public bSettingsDirty As Boolean
    'The patch definitions
    Public clrPatchOn As Color = Color.FromArgb(&HF0, 0, 0)
    Public clrPatchOff As Color = Color.FromArgb(&H99, 0, 0)
    'Custom FX Color definitions
    Public clrEffectOn As Color = Color.FromArgb(0, &HC0, &H30)
    Public clrEffectOff As Color = Color.FromArgb(0, &H40, 0)
    'Bank definitions
    Public clrBankOn As Color = Color.DarkGoldenrod
    Public clrBankOff As Color = Color.FromArgb(&H66, &H33, 0)
    'Page and None colour definitions
    Public clrPage As Color = Color.FromArgb(0, &H40, &HA0)
    Public clrNone As Color = Color.DimGray
    ''' <summary>
    ''' Selects which check SetValid applies to a byte.
    ''' </summary>
    Public Enum ValidRange
        CCNum
        CCVal
        LibMsg
    End Enum
    Public Enum AfxModelIndex
        II = 0
        II_XL = 1
        II_XLplus = 2
        III = 3
    End Enum
    'Effects Relay Data
    Public R1_OFF = Convert.ToByte("00010000", 2)
    Public R1_ON = Convert.ToByte("00010001", 2)
    Public R2_OFF = Convert.ToByte("00100000", 2)
    Public R2_ON = Convert.ToByte("00100010", 2)
    Public R3_OFF = Convert.ToByte("01000000", 2)
    Public R3_ON = Convert.ToByte("01000100", 2)
    Public R4_OFF = Convert.ToByte("10000000", 2)
    Public R4_ON = Convert.ToByte("10001000", 2)
    Public REL_ALL_OFF = Convert.ToByte("11110000", 2)
    Public REL_ALL_ON = Convert.ToByte("11111111", 2)
    Public R1_ONLY = Convert.ToByte("11110001", 2)
    Public R2_ONLY = Convert.ToByte("11110010", 2)
    Public R3_ONLY = Convert.ToByte("11110100", 2)
    Public R4_ONLY = Convert.ToByte("11111000", 2)
    Public REL_NONE = Convert.ToByte("00000000", 2)

    ''--My global variables---
    Public Data(0 To 2047) As Byte 'stores data from the EEP file
    ''' <summary>
    ''' Data covers the full 2048-byte image. Every address constant above indexes into it.
    ''' </summary>
    Public bPedalSet(0 To 2) As Boolean 'used to determine if a Pedal is BS2
    Public BankPatchSelection As Byte
    Public BankPatchSelected As Boolean
    Public BankPatchInUse(0 To 0 + PATCH_COUNT - 1) As Boolean
    Public BankPatchSetBank As Boolean
    ''' <summary>
    ''' Each footswitch table has 36 rows, the same count as the 36-byte dFswIndex1 and dFswIndex2
    ''' blocks.
    ''' </summary>
    Public BankPatchFsw(0 To 1 + 34, 0 To 1) As Byte
    Public SendMidiFsw(0 To 1 + 34, 0 To 1) As Byte
    Public SetRelayFsw(0 To 1 + 34, 0 To 1) As Byte
    Public UpDownFsw(0 To 35) As Byte
    Public MidiMsgLibNum As Byte
    Public MidiMsgSendType As Integer 'short/long preset or system exclusive
    '--Used for testing or editing Override and LibFX msgs
    Public FswSetRelays As Byte
    ''' <summary>
    ''' One entry per override record (indexes 0-250) holding its header byte, a patch list of up to
    ''' 20 bytes and a 9-byte effect list. GetFreeBytes and GetPatchOverrides decode these.
    ''' </summary>
    Public TmpOvrHeader(0 To OVR_MAX_INDEX) As Byte
    ''' <summary>
    ''' Twenty bytes hold either a list of patch selectors or a 160-bit bitmap with one bit per
    ''' patch.
    ''' </summary>
    Public TmpOvrPatchList(0 To OVR_MAX_INDEX, 0 To 19) As Byte
    Public TmpOvrFxList(0 To OVR_MAX_INDEX, 0 To 8) As Byte
    ''' <summary>
    ''' The per-patch region 0-129 after overrides for one patch are applied, built by
    ''' GetPatchOverrides.
    ''' </summary>
    Public Actual(0 To OverrideMax) As Byte
    ''' <summary>
    ''' Summary of the last matching override. Bytes 0-6 each hold two 4-bit effect-record numbers,
    ''' byte 7 holds three 2-bit pedal-record numbers, and byte 8 holds a 3-bit MIDI number above a
    ''' 5-bit PC number.
    ''' </summary>
    Public OvrSummary(0 To 8) As Byte
    Public OvrPatchList(0 To 19) As Byte
    Public OvrFxList(0 To 8) As Byte
    Public EditDesc As String = ""
    ''' <summary>
    ''' GetFreeBytes counts each library message as its TmpLibHeader value plus one byte.
    ''' </summary>
    Public TmpLibHeader(0 To LIB_MAX_INDEX) As Byte
    Public TmpLibData(0 To LIB_MAX_INDEX, 0 To 254) As Byte
    Public EditLibMsgData(0 To 254) As Byte
    Public DescOvr(0 To OVR_MAX_INDEX) As String
    Public DescLib(0 To LIB_MAX_INDEX) As String

    ''' <summary>
    ''' Reads name number ind, of size bytes, from the table at address. Bit 7 is masked off each
    ''' byte and anything outside printable ASCII becomes a space. For example, GetName(eBankNames,
    ''' BYTES_PER_BANK_NAME, 2) reads 585-593.
    ''' </summary>
    Public Function GetName(ByVal address As Integer, ByVal size As Integer, ByVal ind As Byte) As String
        Dim i As Integer, c As Byte, s As String = ""
        For i = 0 To size - 1
            ' Bit 7 of a name byte is kept separate from the character, as SetBankName shows, so
            ' it is stripped here.
            c = Data(address + i + ind * size) And (bit0 Or bit1 Or bit2 Or bit3 Or bit4 Or bit5 Or bit6)
            If c < 32 Or c >= 127 Then c = 32
            s = s & Chr(c)
        Next
        Return s
    End Function
    ''' <summary>
    ''' Writes a bank name of at most nine characters into its 9-byte slot, padding the rest with
    ''' spaces.
    ''' </summary>
    Public Sub SetBankName(ByVal ind As Byte, ByVal strName As String)
        Dim i, n As Integer
        n = Len(strName)
        If n > 9 Then n = 9
        ' Every byte is first cleared to a space (bit5 is &H20) while bit 7 is kept, so a shorter
        ' new name leaves no old characters behind.
        For i = 0 To 9 - 1
            Data(eBankNames + i + ind * BYTES_PER_BANK_NAME) = bit5 Or (Data(eBankNames + i + ind * BYTES_PER_BANK_NAME) And bit7)
        Next
        ' Each character is combined with the existing bit 7, so bank flags stored in the name
        ' bytes survive renaming.
        For i = 0 To n - 1
            Data(eBankNames + i + ind * BYTES_PER_BANK_NAME) = Asc(strName.Substring(i, 1)) Or (Data(eBankNames + i + ind * BYTES_PER_BANK_NAME) And bit7)
        Next
    End Sub
    ''' <summary>
    ''' Indexes 0-9 read the per-patch abbreviations at cFxAbbrev. Higher indexes read the override
    ''' abbreviations, so index 12 reads 836 + 2 = 838.
    ''' </summary>
    Public Function GetFxAbbrev(ByVal ind As Byte) As String
        If ind <= 9 Then
            Return Chr(Data(cFxAbbrev + ind))
        Else
            Return Chr(Data(eOvrFxAbbrev + ind - PATCHES_PER_BANK))
        End If
    End Function
    ''' <summary>
    ''' Mirrors GetFxAbbrev's index mapping. Only the first character of strName is stored, so the
    ''' string must not be empty.
    ''' </summary>
    Public Sub SetFxAbbrev(ByVal ind As Byte, ByVal strName As String)
        If ind <= 9 Then
            Data(cFxAbbrev + ind) = Asc(strName.Substring(0, 1))
        Else
            Data(eOvrFxAbbrev + ind - PATCHES_PER_BANK) = Asc(strName.Substring(0, 1))
        End If
    End Sub
    ''' <summary>
    ''' Unlike SetBankName, this writes plain characters over all five bytes and does not keep bit
    ''' 7.
    ''' </summary>
    Public Sub SetFxName(ByVal ind As Byte, ByVal strName As String)
        Dim i, n As Integer
        n = Len(strName)
        If n > 5 Then n = 5
        For i = 0 To 4
            Data(eFxName + i + ind * BYTES_PER_FX_NAME) = Asc(" "c)
        Next
        For i = 0 To n - 1
            Data(eFxName + i + ind * BYTES_PER_FX_NAME) = Asc(strName.Substring(i, 1))
        Next
    End Sub
    ''' <summary>
    ''' Plural(1, "byte", "s") gives "1 byte", while counts of 0 or 3 get the suffix.
    ''' </summary>
    Public Function Plural(ByVal count As Integer, ByVal desc As String, ByVal suffix As String) As String
        Return count.ToString & " " & desc & IIf(count = 1, "", suffix)
    End Function
    ''' <summary>
    ''' Converts a patch index to bank letter plus position, so 23 becomes "C3".
    ''' </summary>
    Public Function MfcPatch(ByVal ind As Byte) As String
        Return BankLetter(ind \ PATCHES_PER_BANK) & (ind Mod PATCHES_PER_BANK).ToString
    End Function
    ''' <summary>
    ''' Bank 0 is "A". Banks 0-15 give A-P.
    ''' </summary>
    Public Function BankLetter(ByVal bank As Integer) As String
        Return Chr(Asc("A"c) + bank)
    End Function
    Public Function Ordinal(ByVal num As Integer) As String
        ' 11, 12 and 13 (and 111, 112, ...) take "th" despite their last digit, so they are
        ' checked before the last-digit test.
        Select Case num Mod 100
            Case 11, 12, 13
                Return num.ToString & "th"
        End Select
        Select Case num Mod 10
            Case 1
                Return num.ToString & "st"
            Case 2
                Return num.ToString & "nd"
            Case 3
                Return num.ToString & "rd"
            Case Else
                Return num.ToString & "th"
        End Select
    End Function
    ''' <summary>
    ''' Returns LIB_OVR_BYTES minus the bytes used by all library messages and override records,
    ''' computed from the Tmp header arrays rather than by reading Data.
    ''' </summary>
    Public Function GetFreeBytes(ByVal bShowLabel As Boolean) As Integer
        Dim i As Integer, j As Integer
        ' Starts with one byte per library message for its length byte, then adds each message's
        ' data length.
        j = Data(dLibCount)
        For i = 0 To Data(dLibCount) - 1
            j += TmpLibHeader(i)
        Next
        For i = 0 To Data(dOvrCount) - 1
            j += 1 '--Override Header byte
            ' The high nibble n of an override header gives n + 1 patch-list bytes.
            j += ((TmpOvrHeader(i) >> 4) And 15) + 1 '--Patch list
            ' n = 15 (OVR_FX_COUNT) means a 20-byte bitmap instead of a list, so 16 becomes 20.
            ' Header &HFF therefore costs 1 + 20 + 8 + 1 = 30 bytes, while &H52 costs 1 + 6 + 2 =
            ' 9.
            If ((TmpOvrHeader(i) >> 4) And 15) = OVR_FX_COUNT Then j += 4
            ' The low three bits count effect entries. 7 means eight raw summary bytes, hence the
            ' extra byte on the next line.
            j += TmpOvrHeader(i) And 7 '--FX/PageFlags list
            If (TmpOvrHeader(i) And 7) = 7 Then j += 1 'special PageFlags byte
            If TmpOvrHeader(i) And bit3 Then j += 1 'MIDI
        Next
        ' Both labels receive the same free-space text.
        If bShowLabel Then 'Update just once per selection change
            frmMain.labLibFree.Text = Plural(LIB_OVR_BYTES - j, "byte", "s") & " free"
            frmMain.labOvrFree.Text = frmMain.labLibFree.Text
        End If
        Return LIB_OVR_BYTES - j
    End Function
    ''' <summary>
    ''' Pads to two hex digits and adds a trailing space, so 10 becomes "0A ".
    ''' </summary>
    Public Function HexPair(ByVal val As Byte) As String
        Return Right("0" & Hex(val), 2) & " "
    End Function
    ''' <summary>
    ''' Replaces Data(DataAddr) with FailValue when it is out of range for DataType, and leaves it
    ''' unchanged otherwise.
    ''' </summary>
    Public Sub SetValid(ByVal DataAddr As Integer, ByVal FailValue As Byte, ByVal DataType As Module1.ValidRange)
        Dim Value As Byte = Data(DataAddr)
        Select Case DataType
            Case ValidRange.CCNum
                ' A CC number passes only if it is 1-31, 33-127, &H80, &H81 or CC_NONE. Zero, 32
                ' and &H82-&HFE are replaced, which includes the BS2 codes.
                If Value = 0 Or Value = bit5 Or (Value >= CC_IS_AFX3BLOCK And Value < CC_NONE) Then
                    Data(DataAddr) = FailValue
                End If
            Case ValidRange.CCVal
                ' A CC value passes if it is 0-127 or CC_NONE (255).
                If Value >= 128 And Value < CC_NONE Then Data(DataAddr) = FailValue
            Case ValidRange.LibMsg
                ' Library numbers 0-250 pass.
                If Value > LIB_MAX_INDEX Then Data(DataAddr) = FailValue
        End Select
    End Sub
    Public Function HighestByte(ByVal a As Byte, ByVal b As Byte) As Byte
        If a > b Then Return a Else Return b
    End Function
    ''' <summary>
    ''' Opens sURL through the shell. The busy cursor is restored in Finally even when the launch
    ''' fails, and the failure is shown as a message instead of propagating.
    ''' </summary>
    Public Sub OpenWebPage(ByVal frm As Form, ByVal sURL As String)
        Try
            frm.Cursor = Cursors.AppStarting
            System.Diagnostics.Process.Start(sURL)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            frm.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The item order matters: GetRelaysValue treats index 1 as OFF and index 2 as ON.
    ''' </summary>
    Public Sub LoadRelayList(ByVal lst As ComboBox)
        lst.Items.Clear()
        lst.Items.Add("No Change")
        lst.Items.Add("OFF")
        lst.Items.Add("ON")
        lst.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Builds a relay byte in the R1_ON format. For example, relay 1 ON and relay 3 OFF with the
    ''' others at No Change gives bit4, bit0 and bit6, which is &amp;H51.
    ''' </summary>
    Public Function GetRelaysValue(ByVal Rly1 As ComboBox, ByVal Rly2 As ComboBox, ByVal Rly3 As ComboBox, ByVal Rly4 As ComboBox) As Byte
        Dim Value As Byte = 0
        If Rly1.SelectedIndex >= 1 Then Value = Value Or bit4 'is not No Change
        If Rly1.SelectedIndex = 2 Then Value = Value Or bit0
        If Rly2.SelectedIndex >= 1 Then Value = Value Or bit5 'is not No Change
        If Rly2.SelectedIndex = 2 Then Value = Value Or bit1
        If Rly3.SelectedIndex >= 1 Then Value = Value Or bit6 'is not No Change
        If Rly3.SelectedIndex = 2 Then Value = Value Or bit2
        If Rly4.SelectedIndex >= 1 Then Value = Value Or bit7 'is not No Change
        If Rly4.SelectedIndex = 2 Then Value = Value Or bit3
        Return Value
    End Function
    ''' <summary>
    ''' Shared flags let each warning be shown only once per run. The structure serves only to group
    ''' them.
    ''' </summary>
    Public Structure OnceWarning
        Public Shared bSecretCc As Boolean = False
        Public Shared bLibMax As Boolean = False
        Public Shared bOvrSpace As Boolean = False
        Public Shared bMacroDelete As Boolean = False
        Public Shared bInconsistentChar As Boolean = False
        Public Shared bPatchAndScene As Boolean = False
        Public Shared bAfxSetTempo As Boolean = False
    End Structure
    ''' <summary>
    ''' Shows one information message, at most once per run, if strText contains a backslash or any
    ''' character above 'z'. An empty string skips the loop.
    ''' </summary>
    Public Sub WarnInconsistentChar(ByVal strText As String)
        Dim i, n As Integer
        Dim c As String
        If OnceWarning.bInconsistentChar Then Exit Sub
        n = Len(strText) - 1
        For i = 0 To n
            c = strText.Substring(i, 1)
            ' Character codes above 122 include {, |, } and ~ as well as all non-ASCII characters.
            If c = "\" Or Asc(c) > 122 Then
                MessageBox.Show("Some special characters may not display as expected.  Check your LCD after loading these settings into your MFC.", _
                    My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                OnceWarning.bInconsistentChar = True
                Exit For
            End If
        Next
    End Sub
    Public Enum FswActionType
        None = 0
        Patch = 1
        Effect = 2
        Control = 3
        UpDown = 4
        Midi = 5
    End Enum
    ''' <summary>
    ''' Case order matters. 0 is None, 1-13 are Patch and 14-31 are Effect. 63 must be tested before
    ''' "&gt;= 61" so library MIDI is not taken as UpDown, which covers 61, 62 and anything above
    ''' 63. Values 32-60 fall through to Control.
    ''' </summary>
    Public Function GetFswActionType(ByVal action As Integer) As FswActionType
        Select Case action
            Case FSW_NONE
                Return FswActionType.None
            Case Is <= FSW_PC_PATCH_DOWN
                Return FswActionType.Patch
            Case Is <= FSW_FX_RELAY4
                Return FswActionType.Effect
            Case FSW_LIB_MIDI
                Return FswActionType.Midi
            Case Is >= FSW_FX_DOWN
                Return FswActionType.UpDown
            Case Else
                Return FswActionType.Control
        End Select
    End Function
    Public Function ControlDesc(ByVal CtrlAction As Integer) As String
        Select Case CtrlAction
            ' The low nibble of codes 32-47 is the bank number, so 37 (&H25) gives "Bank F".
            ' Unlisted codes, such as 52, give "???".
            Case FSW_FN_BANK00 To FSW_FN_BANK15
                Return "Bank " & BankLetter(CtrlAction And (bit0 Or bit1 Or bit2 Or bit3))
            Case FSW_FN_BANKUP
                Return "Bank Up"
            Case FSW_FN_BANKDOWN
                Return "Bank Down"
            Case FSW_FN_BANKTOGGLE
                Return "Bank +1"
            Case FSW_FN_BANKNOW
                Return "Bank Now"
            Case FSW_FN_PAGE1
                Return "Page 1"
            Case FSW_FN_PAGE2
                Return "Page 2"
            Case FSW_FN_PAGE3
                Return "Page 3"
            Case FSW_FN_PAGE4
                Return "Page 4"
            Case FSW_FN_PAGEPREV
                Return "Prev Page"
            Case FSW_FN_PAGEUP
                Return "Page Up"
            Case FSW_FN_PAGEDOWN
                Return "Page Down"
            Case FSW_FN_PAGESELECT
                Return "Page Select"
            Case Else
                Return "???"
        End Select
    End Function
    Public Function RelayString(ByVal r As Byte) As String
        Dim s As String = ""
        ' Each relay position shows the placeholder character if it is unchanged, X if it is
        ' switched off, or its digit if it is switched on. For example, &H51 gives 1, placeholder,
        ' X, placeholder.
        If (r And bit4) = 0 Then s &= "۰" Else If (r And bit0) = 0 Then s &= "X" Else s &= "1"
        If (r And bit5) = 0 Then s &= "۰" Else If (r And bit1) = 0 Then s &= "X" Else s &= "2"
        If (r And bit6) = 0 Then s &= "۰" Else If (r And bit2) = 0 Then s &= "X" Else s &= "3"
        If (r And bit7) = 0 Then s &= "۰" Else If (r And bit3) = 0 Then s &= "X" Else s &= "4"
        Return s
    End Function
    ''--- frmMain module (but also used for Xml) ---
    Public Sub SetDirtyState(ByVal state As Boolean)
        ' Adds or removes a single "* " prefix on the main window title. Indexing Text(0) requires
        ' the title to be non-empty.
        If state = True Then
            If frmMain.Text(0) <> "*"c Then frmMain.Text = "* " & frmMain.Text
        Else
            If Left(frmMain.Text, 2) = "* " Then frmMain.Text = Mid(frmMain.Text, 3)
        End If
        bSettingsDirty = state
    End Sub
    ''' <summary>
    ''' Only backslash is treated as a separator. A name with none is returned whole, and a name
    ''' ending in a backslash gives an empty string.
    ''' </summary>
    Public Function FilenameOnly(ByVal strFilename As String) As String
        Dim i As Integer
        i = InStrRev(strFilename, "\")
        If i = 0 Then Return strFilename
        Return Mid(strFilename, i + 1)
    End Function
    ''' <summary>
    ''' Only slots 1-5 exist; any other index gives "".
    ''' </summary>
    Public Function GetMru(ByVal ind As Integer) As String
        Select Case ind
            Case 1
                Return My.Settings.MRU1
            Case 2
                Return My.Settings.MRU2
            Case 3
                Return My.Settings.MRU3
            Case 4
                Return My.Settings.MRU4
            Case 5
                Return My.Settings.MRU5
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Sets Actual to the per-patch region of Data with every matching override applied in record
    ''' order. A later match overwrites the same slots, and OvrSummary ends up describing the last
    ''' match.
    ''' </summary>
    Public Sub GetPatchOverrides(ByVal PatchNow As Byte)
        Dim i As Integer
        Dim hdr, flg As Byte
        Dim patch As Boolean
        Dim j As Integer
        Dim v As Byte
        For i = 0 To OverrideMax
            Actual(i) = Data(i)
        Next
        ' If no override matches, OvrSummary stays all zero and Actual stays an exact copy of Data
        ' 0-129.
        Array.Clear(OvrSummary, 0, OvrSummary.Length)
        For i = 0 To Data(dOvrCount) - 1
            patch = False
            hdr = TmpOvrHeader(i)
            ' A high nibble of 15 means the patch list is a bitmap. For example, patch 23 is bit 7
            ' of byte 2.
            If (hdr >> 4 And &HF) = OVR_FX_COUNT Then
                v = TmpOvrPatchList(i, PatchNow \ 8)
                patch = (v And (&H1 << (PatchNow And &H7))) <> 0
            Else
                ' Otherwise there are n + 1 selectors. Values 0-159 name one patch, 160-175 a
                ' whole bank (162 matches patches 20-29) and 176-185 one position in every bank
                ' (179 matches every patch ending in 3). Other values never match.
                For j = 0 To (hdr >> 4 And &HF)
                    v = TmpOvrPatchList(i, j)
                    Select Case v
                        Case 0 To PATCH_COUNT - 1
                            patch = (v = PatchNow)
                        Case PATCH_COUNT To PATCH_COUNT + &HF
                            patch = (PatchNow \ PATCHES_PER_BANK = v - PATCH_COUNT)
                        Case PATCH_COUNT + &H10 To PATCH_COUNT + &H19
                            patch = (PatchNow Mod PATCHES_PER_BANK = v - PATCH_COUNT - &H10)
                    End Select
                    If patch Then Exit For
                Next
            End If
            If patch Then
                For j = 0 To 8
                    OvrSummary(j) = 0
                Next
                ' A count of 7 means the fx list already holds eight OvrSummary bytes, copied as
                ' they are. The MIDI byte, if any, follows at index 8.
                If (hdr And &H7) = 7 Then '8th byte
                    For j = 0 To 7
                        OvrSummary(j) = TmpOvrFxList(i, j)
                    Next
                    If hdr And bit3 Then OvrSummary(8) = TmpOvrFxList(i, 8)
                Else
                    ' Each packed entry holds a summary nibble index in its high nibble and a
                    ' record number in its low nibble. An odd index fills the high nibble of byte
                    ' index\2, so &H53 puts 3 into the high nibble of OvrSummary(2).
                    For j = 0 To (hdr And 7) - 1
                        v = TmpOvrFxList(i, j) >> 4 And &HF
                        If v And bit0 Then
                            OvrSummary(v \ 2) = ((TmpOvrFxList(i, j) And &HF) << 4) Or (OvrSummary(v \ 2) And &HF)
                        Else
                            OvrSummary(v \ 2) = (OvrSummary(v \ 2) And &HF0) Or (TmpOvrFxList(i, j) And &HF)
                        End If
                    Next
                    ' The MIDI byte follows the packed entries, at index equal to the entry count.
                    If hdr And bit3 Then
                        j = hdr And &H7
                        OvrSummary(8) = TmpOvrFxList(i, j)
                    End If
                End If
                ' Low nibble selects slot 2j and high nibble slot 2j+1. A nonzero number f copies
                ' the 7-byte record at eOvrFX + (f-1)*7 over that slot. For example, j = 2 with
                ' high nibble 3 writes 42-48 from 936-942.
                For j = 0 To 6
                    flg = OvrSummary(j) And &HF
                    If flg Then '--Override Fx1
                        For v = 0 To BYTES_PER_FX - 1
                            Actual(cFx1CCaNum + v + BYTES_PER_FX * 2 * j) = Data(eOvrFX + (flg - 1) * BYTES_PER_FX + v)
                        Next
                        ' Only slots 0-9 have an abbreviation byte at cFxAbbrev, so higher slots
                        ' get no abbreviation copy.
                        If j * 2 <= 9 Then Actual(cFxAbbrev + j * 2) = Data(eOvrFxAbbrev + flg - 1)
                    End If
                    flg = OvrSummary(j) >> 4 And &HF
                    If flg Then
                        For v = 0 To BYTES_PER_FX - 1
                            Actual(cFx1CCaNum + v + BYTES_PER_FX * (2 * j + 1)) = Data(eOvrFX + (flg - 1) * BYTES_PER_FX + v)
                        Next
                        If j * 2 + 1 <= 9 Then Actual(cFxAbbrev + j * 2 + 1) = Data(eOvrFxAbbrev + flg - 1)
                    End If
                Next
                ' Bits 0-1, 2-3 and 4-5 of byte 7 pick an override pedal record 1-3 for pedals 0,
                ' 1 and 2.
                flg = OvrSummary(7) And &H3
                If flg Then
                    ' The record is applied only when it and the current pedal agree on being a
                    ' BS2 type, so an override never switches a pedal between BS2 and ordinary CC
                    ' use.
                    If PedalIsBS2(Data(cPedal0CcNumX)) = PedalIsBS2(Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL)) Then
                        For j = 0 To BYTES_PER_PEDAL - 1
                            Actual(cPedal0CcNumX + j) = Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL + j)
                        Next
                    End If
                End If
                flg = OvrSummary(7) >> 2 And &H3
                If flg Then
                    If PedalIsBS2(Data(cPedal1CcNumX)) = PedalIsBS2(Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL)) Then
                        For j = 0 To BYTES_PER_PEDAL - 1
                            Actual(cPedal1CcNumX + j) = Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL + j)
                        Next
                    End If
                End If
                flg = OvrSummary(7) >> 4 And &H3
                If flg Then
                    If PedalIsBS2(Data(cPedal2CcNumX)) = PedalIsBS2(Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL)) Then
                        For j = 0 To BYTES_PER_PEDAL - 1
                            Actual(cPedal2CcNumX + j) = Data(eOvrPedals + (flg - 1) * BYTES_PER_PEDAL + j)
                        Next
                    End If
                End If
                ' The top three bits pick a MIDI record 1-7. Its first byte supplies only the
                ' low-nibble channel, and the next two bytes go to cMidiMSB and cMidiLSB.
                flg = OvrSummary(8) >> 5
                If flg Then
                    Actual(cMidiChan) = Data(eOvrMIDI + (flg - 1) * BYTES_PER_MIDI) And &HF
                    For j = 1 To BYTES_PER_MIDI - 1
                        Actual(cMidiChan + j) = Data(eOvrMIDI + (flg - 1) * BYTES_PER_MIDI + j)
                    Next
                End If
                ' The low five bits pick a PC record. Only 1-25 (OVR_PC_COUNT) are used and 26-31
                ' are ignored. For example, &H43 selects MIDI record 2 and PC record 3 at 876-877.
                flg = OvrSummary(8) And (bit0 Or bit1 Or bit2 Or bit3 Or bit4)
                If flg > 0 And flg <= OVR_PC_COUNT Then
                    For j = 0 To BYTES_PER_PC - 1
                        Actual(cPatchCcNum + j) = Data(eOvrPatch + (flg - 1) * BYTES_PER_PC + j)
                    Next
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' True only for the five codes &amp;H90-&amp;H94 (CC_IS_BS2_BANK_UPDOWN to CC_IS_BS2_UPDOWN2).
    ''' </summary>
    Public Function PedalIsBS2(ByVal PedalCcNum As Byte) As Boolean
        If PedalCcNum >= CC_IS_BS2_BANK_UPDOWN And PedalCcNum <= CC_IS_BS2_UPDOWN2 Then
            Return True
        End If
        Return False
    End Function
End Module
