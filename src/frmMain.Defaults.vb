' Fills the form's selection lists with fixed entries and resets the shared Data byte array and
' its companion tables to default values. LoadLists only appends items, so each list's item order
' decides which number a selected index maps to, and a second call would add every entry again.
' LoadDefaults starts by clearing Data with Array.Clear. It then writes the model byte, override
' arrays, several fixed-stride record tables and the bank and effect names (through SetBankName,
' SetFxName and SetFxAbbrev), and ends with GetFreeBytes(True) and the pedal flags.
Partial Public Class frmMain
    Inherits Form

#Region "Form Level"
    ''' <summary>
    ''' Populates every fixed list on the form. Nothing is cleared first, so this must run only once
    ''' per form instance or the lists will hold duplicate rows.
    ''' </summary>
    Private Sub LoadLists()
        Dim yy As Integer

        ' Four display modes are added in a fixed order, so SelectedIndex 0 to 3 identifies the
        ' mode by position.
        With Me.cmbPatchDisplay
            .Items.Add("MFC Bank & Patch")
            .Items.Add("MIDI Program Number")
            .Items.Add("Axe-FX Program Number")
            .Items.Add("MFC Patch & Axe-FX Name")
        End With

        ' Index equals the press count. 0 is "(Off)", 1 is the singular "1 press", and 2 and 3
        ' come from the Case Else branch as "2 presses" and "3 presses".
        For yy = 0 To 3 : With Me.lstTapCount : Select Case yy
                    Case Is = 0 : .Items.Add("(Off)")
                    Case Is = 1 : .Items.Add("1 press")
                    Case Else : .Items.Add(yy.ToString & " presses")
                End Select : End With
        Next
        ' Eight entries: index 0 is "None" and indexes 1 to 7 are "Group 1" to "Group 7", so a
        ' stored group number can be used directly as the index.
        For yy = 0 To 7 : With Me.lstMeGroup : Select Case yy
                    Case Is = 0 : .Items.Add("None")
                    Case Else : .Items.Add("Group " & yy.ToString)
                End Select : End With : Next

        ' Adds the 94 printable ASCII characters from "!" (33) to "~" (126), so an index is the
        ' character code minus 33. For example "A" (65) sits at index 32, and the digit and letter
        ' abbreviations written in LoadDefaults all fall inside this range.
        For yy = 33 To 126 : With Me.lstFxAbbrev
                .Items.Add(Chr(yy))
            End With : Next

        ' Footswitch types occupy indexes 0 to 3 in this order.
        With Me.lstFxFswType
            .Items.Add("Toggle")
            .Items.Add("Persistent Toggle")
            .Items.Add("Momentary")
            .Items.Add("Select")
        End With

        ' Four model entries at indexes 0 to 3; their order is the only link between index and
        ' model.
        With Me.lstAxeFxModel
            .Items.Add("Axe-FX II")
            .Items.Add("Axe-FX II XL")
            .Items.Add("Axe-FX II XL+")
            .Items.Add("Axe-FX III")
        End With


        ' Twelve relay lists, four each for the FxOff, FxOn and Pc groups, all filled the same way
        ' by LoadRelayList so their indexes line up across groups.
        LoadRelayList(Me.lstFxOffRelay1)
        LoadRelayList(Me.lstFxOffRelay2)
        LoadRelayList(Me.lstFxOffRelay3)
        LoadRelayList(Me.lstFxOffRelay4)

        LoadRelayList(Me.lstFxOnRelay1)
        LoadRelayList(Me.lstFxOnRelay2)
        LoadRelayList(Me.lstFxOnRelay3)
        LoadRelayList(Me.lstFxOnRelay4)

        LoadRelayList(Me.lstPcRelay1)
        LoadRelayList(Me.lstPcRelay2)
        LoadRelayList(Me.lstPcRelay3)
        LoadRelayList(Me.lstPcRelay4)


        ' "No Change" goes in first, so for lstPageBank index 0 means no change and bank n sits at
        ' index n + 1.
        Me.lstPageBank.Items.Add("No Change")

        ' One loop fills three lists with offset ranges. lstBankMin gets banks 0 to 14, lstBankMax
        ' gets banks 1 to 15, and lstPageBank gets all 16. So lstBankMax index 0 is bank 1, while
        ' lstBankMin index 0 is bank 0.
        For yy = 0 To 15
            If yy < 15 Then Me.lstBankMin.Items.Add("Bank " & BankLetter(yy))
            If yy > 0 Then Me.lstBankMax.Items.Add("Bank " & BankLetter(yy))
            Me.lstPageBank.Items.Add("Bank " & BankLetter(yy))
        Next

        ' Same offset scheme for patches: lstPatchMin holds patches 0 to 8 and lstPatchMax holds
        ' patches 1 to 9. This keeps a minimum below the top value and a maximum above the bottom
        ' one.
        For yy = 0 To 9
            If yy < 9 Then Me.lstPatchMin.Items.Add("Patch " & yy.ToString)
            If yy > 0 Then Me.lstPatchMax.Items.Add("Patch " & yy.ToString)
        Next

        ' All Axe-FX III Blocks
        With Me.lstAFX3Block
            ' 256 entries numbered 0 to 255 in order, so SelectedIndex always equals the number in
            ' the item's prefix; numbers without a label still get an entry to keep that
            ' alignment.
            .Items.Add("0:   ")
            .Items.Add("1: ")
            .Items.Add("2: Control")
            .Items.Add("3: ")
            .Items.Add("4: ")
            .Items.Add("5: ")
            .Items.Add("6: ")
            .Items.Add("7: ")
            .Items.Add("8: ")
            .Items.Add("9: ")
            .Items.Add("10: ")
            .Items.Add("11: ")
            .Items.Add("12: ")
            .Items.Add("13: ")
            .Items.Add("14: ")
            .Items.Add("15: ")
            .Items.Add("16: ")
            .Items.Add("17: ")
            .Items.Add("18: ")
            .Items.Add("19: ")
            .Items.Add("20: ")
            .Items.Add("21: ")
            .Items.Add("22: ")
            .Items.Add("23: ")
            .Items.Add("24: ")
            .Items.Add("25: ")
            .Items.Add("26: ")
            .Items.Add("27: ")
            .Items.Add("28: ")
            .Items.Add("29: ")
            .Items.Add("30: ")
            .Items.Add("31: ")
            .Items.Add("32: ")
            .Items.Add("33: ")
            .Items.Add("34: ")
            .Items.Add("35: Tuner")
            .Items.Add("36: IR Capture")
            .Items.Add("37: Input 1")
            .Items.Add("38: Input 2")
            .Items.Add("39: Input 3")
            .Items.Add("40: Input 4")
            .Items.Add("41: USB Input")
            .Items.Add("42: Output 1")
            .Items.Add("43: Output 2")
            .Items.Add("44: Output 3")
            .Items.Add("45: Output 4")
            .Items.Add("46: Comp 1")
            .Items.Add("47: Comp 2")
            .Items.Add("48: Comp 3")
            .Items.Add("49: Comp 4")
            .Items.Add("50: GEQ 1")
            .Items.Add("51: GEQ 2")
            .Items.Add("52: GEQ 3")
            .Items.Add("53: GEQ 4")
            .Items.Add("54: PEQ 1")
            .Items.Add("55: PEQ 2")
            .Items.Add("56: PEQ 3")
            .Items.Add("57: PEQ 4")
            .Items.Add("58: Amp 1")
            .Items.Add("59: Amp 2")
            .Items.Add("60: Amp 3")
            .Items.Add("61: Amp 4")
            .Items.Add("62: Cab 1")
            .Items.Add("63: Cab 2")
            .Items.Add("64: Cab 3")
            .Items.Add("65: Cab 4")
            .Items.Add("66: Reverb 1")
            .Items.Add("67: Reverb 2")
            .Items.Add("68: Reverb 3")
            .Items.Add("69: Reverb 4")
            .Items.Add("70: Delay 1")
            .Items.Add("71: Delay 2")
            .Items.Add("72: Delay 3")
            .Items.Add("73: Delay 4")
            .Items.Add("74: Multitap 1")
            .Items.Add("75: Multitap 2")
            .Items.Add("76: Multitap 3")
            .Items.Add("77: Multitap 4")
            .Items.Add("78: Chorus 1")
            .Items.Add("79: Chorus 2")
            .Items.Add("80: Chorus 3")
            .Items.Add("81: Chorus 4")
            .Items.Add("82: Flanger 1")
            .Items.Add("83: Flanger 2")
            .Items.Add("84: Flanger 3")
            .Items.Add("85: Flanger 4")
            .Items.Add("86: Rotary 1")
            .Items.Add("87: Rotary 2")
            .Items.Add("88: Rotary 3")
            .Items.Add("89: Rotary 4")
            .Items.Add("90: Phaser 1")
            .Items.Add("91: Phaser 2")
            .Items.Add("92: Phaser 3")
            .Items.Add("93: Phaser 4")
            .Items.Add("94: Wah 1")
            .Items.Add("95: Wah 2")
            .Items.Add("96: Wah 3")
            .Items.Add("97: Wah 4")
            .Items.Add("98: Formant 1")
            .Items.Add("99: Formant 2")
            .Items.Add("100: Formant 3")
            .Items.Add("101: Formant 4")
            .Items.Add("102: Volume 1")
            .Items.Add("103: Volume 2")
            .Items.Add("104: Volume 3")
            .Items.Add("105: Volume 4")
            .Items.Add("106: Tremolo 1")
            .Items.Add("107: Tremolo 2")
            .Items.Add("108: Tremolo 3")
            .Items.Add("109: Tremolo 4")
            .Items.Add("110: Pitch 1")
            .Items.Add("111: Pitch 2")
            .Items.Add("112: Pitch 3")
            .Items.Add("113: Pitch 4")
            .Items.Add("114: Filter 1")
            .Items.Add("115: Filter 2")
            .Items.Add("116: Filter 3")
            .Items.Add("117: Filter 4")
            .Items.Add("118: Drive 1")
            .Items.Add("119: Drive 2")
            .Items.Add("120: Drive 3")
            .Items.Add("121: Drive 4")
            .Items.Add("122: Enhancer 1")
            .Items.Add("123: Enhancer 2")
            .Items.Add("124: Enhancer 3")
            .Items.Add("125: Enhancer 4")
            .Items.Add("126: Mixer 1")
            .Items.Add("127: Mixer 2")
            .Items.Add("128: Mixer 3")
            .Items.Add("129: Mixer 4")
            .Items.Add("130: Synth 1")
            .Items.Add("131: Synth 2")
            .Items.Add("132: Synth 3")
            .Items.Add("133: Synth 4")
            .Items.Add("134: Vocoder 1")
            .Items.Add("135: Vocoder 2")
            .Items.Add("136: Vocoder 3")
            .Items.Add("137: Vocoder 4")
            .Items.Add("138: Megatap 1")
            .Items.Add("139: Megatap 2")
            .Items.Add("140: Megatap 3")
            .Items.Add("141: Megatap 4")
            .Items.Add("142: Crossover 1")
            .Items.Add("143: Crossover 2")
            .Items.Add("144: Crossover 3")
            .Items.Add("145: Crossover 4")
            .Items.Add("146: Gate 1")
            .Items.Add("147: Gate 2")
            .Items.Add("148: Gate 3")
            .Items.Add("149: Gate 4")
            .Items.Add("150: Ringmod 1")
            .Items.Add("151: Ringmod 2")
            .Items.Add("152: Ringmod 3")
            .Items.Add("153: Ringmod 4")
            .Items.Add("154: Multicomp 1")
            .Items.Add("155: Multicomp 2")
            .Items.Add("156: Multicomp 3")
            .Items.Add("157: Multicomp 4")
            .Items.Add("158: Tentap 1")
            .Items.Add("159: Tentap 2")
            .Items.Add("160: Tentap 3")
            .Items.Add("161: Tentap 4")
            .Items.Add("162: Resonator 1")
            .Items.Add("163: Resonator 2")
            .Items.Add("164: Resonator 3")
            .Items.Add("165: Resonator 4")
            .Items.Add("166: Looper 1")
            .Items.Add("167: Looper 2")
            .Items.Add("168: Looper 3")
            .Items.Add("169: Looper 4")
            .Items.Add("170: Tonematch 1")
            .Items.Add("171: Tonematch 2")
            .Items.Add("172: Tonematch 3")
            .Items.Add("173: Tonematch 4")
            .Items.Add("174: RTA 1")
            .Items.Add("175: RTA 2")
            .Items.Add("176: RTA 3")
            .Items.Add("177: RTA 4")
            .Items.Add("178: Plex 1")
            .Items.Add("179: Plex 2")
            .Items.Add("180: Plex 3")
            .Items.Add("181: Plex 4")
            .Items.Add("182: Send 1")
            .Items.Add("183: Send 2")
            .Items.Add("184: Send 3")
            .Items.Add("185: Send 4")
            .Items.Add("186: Return 1")
            .Items.Add("187: Return 2")
            .Items.Add("188: Return 3")
            .Items.Add("189: Return 4")
            .Items.Add("190: MIDI")
            .Items.Add("191: Multiplexer 1")
            .Items.Add("192: Multiplexer 2")
            .Items.Add("193: Multiplexer 3")
            .Items.Add("194: Multiplexer 4")
            .Items.Add("195: IR Player 1")
            .Items.Add("196: IR Player 2")
            .Items.Add("197: IR Player 3")
            .Items.Add("198: IR Player 4")
            .Items.Add("199: Foot Controller")
            .Items.Add("200: Preset FC")
            ' The unlabeled entries run to 255 so the list ends at index 255.
            .Items.Add("201: ")
            .Items.Add("202: ")
            .Items.Add("203: ")
            .Items.Add("204: ")
            .Items.Add("205: ")
            .Items.Add("206: ")
            .Items.Add("207: ")
            .Items.Add("208: ")
            .Items.Add("209: ")
            .Items.Add("210: ")
            .Items.Add("211: ")
            .Items.Add("212: ")
            .Items.Add("213: ")
            .Items.Add("214: ")
            .Items.Add("215: ")
            .Items.Add("216: ")
            .Items.Add("217: ")
            .Items.Add("218: ")
            .Items.Add("219: ")
            .Items.Add("220: ")
            .Items.Add("221: ")
            .Items.Add("222: ")
            .Items.Add("223: ")
            .Items.Add("224: ")
            .Items.Add("225: ")
            .Items.Add("226: ")
            .Items.Add("227: ")
            .Items.Add("228: ")
            .Items.Add("229: ")
            .Items.Add("230: ")
            .Items.Add("231: ")
            .Items.Add("232: ")
            .Items.Add("233: ")
            .Items.Add("234: ")
            .Items.Add("235: ")
            .Items.Add("236: ")
            .Items.Add("237: ")
            .Items.Add("238: ")
            .Items.Add("239: ")
            .Items.Add("240: ")
            .Items.Add("241: ")
            .Items.Add("242: ")
            .Items.Add("243: ")
            .Items.Add("244: ")
            .Items.Add("245: ")
            .Items.Add("246: ")
            .Items.Add("247: ")
            .Items.Add("248: ")
            .Items.Add("249: ")
            .Items.Add("250: ")
            .Items.Add("251: ")
            .Items.Add("252: ")
            .Items.Add("253: ")
            .Items.Add("254: ")
            .Items.Add("255: ")
        End With


    End Sub

    ''' <summary>
    ''' Resets all shared configuration state to defaults. Array.Clear runs first, so any byte not
    ''' written below stays 0. Some ranges are written more than once, and the later write is the
    ''' one that stands.
    ''' </summary>
    Private Sub LoadDefaults()
        Dim xx, yy As Integer

        ' The UI checkbox is reset along with the data.
        Me.chkSavePatchFx.Checked = True

        ' Set defaults & publicly used options
        Array.Clear(Data, 0, Data.Length)
        ' Data(1) takes the number inside the matching strModel string, so a model string ending
        ' in 8 stores 8. Any model string not listed here falls to the Else branch and stores 0.
        Data(0) = 4
        If strModel = "TB-12" Then
            Data(1) = 12
        ElseIf strModel = "TB-11P" Then
            Data(1) = 11
        ElseIf strModel = "TB-8" Then
            Data(1) = 8
        ElseIf strModel = "TB-6P" Then
            Data(1) = 6
        ElseIf strModel = "TB-5" Then
            Data(1) = 5
        Else
            Data(1) = 0
        End If

        ' Clear Override Values
        For xx = 0 To 35
            ' The four override arrays share the first index 0 to 35, giving 36 entries each;
            ' every one is zeroed, including both columns of the two-column arrays.
            BankPatchFsw(xx, 0) = 0
            BankPatchFsw(xx, 1) = 0
            SendMidiFsw(xx, 0) = 0
            SendMidiFsw(xx, 1) = 0
            SetRelayFsw(xx, 0) = 0
            SetRelayFsw(xx, 1) = 0
            UpDownFsw(xx) = 0
        Next

        For xx = 0 To 3
            For yy = 0 To 4
                ' Fills four five-byte groups from 547 to 566 with 32. For example xx = 2, yy = 1
                ' writes Data(558).
                Data(547 + yy + xx * 5) = 32
            Next
        Next

        ' The description arrays are cleared from index 1 upward; index 0 is not touched here.
        For xx = 1 To LIB_MAX_INDEX
            DescLib(xx) = ""
        Next
        For xx = 1 To OVR_MAX_INDEX
            DescOvr(xx) = ""
        Next
        ' All four OnceWarning flags start False after defaults are loaded.
        OnceWarning.bLibMax = False
        OnceWarning.bSecretCc = False
        OnceWarning.bOvrSpace = False
        OnceWarning.bMacroDelete = False


        ' Set defaults for device
        Data(2) = 16
        Data(3) = 255
        Data(4) = 255
        Data(5) = 255
        Data(6) = 0
        ' Data(7) to Data(104) form fourteen seven-byte records starting at 7 + 7k. Most follow
        ' the pattern 255, 0, 127, 255, 0, 127 with a varying last byte. The first nine end in 8
        ' and the tenth ends in 0. The eleventh, at 77, starts 255, 255 and ends in 2, the twelfth
        ' ends in 12, and the last two end in 0.
        Data(7) = 255
        Data(8) = 0
        Data(9) = 127
        Data(10) = 255
        Data(11) = 0
        Data(12) = 127
        Data(13) = 8
        Data(14) = 255
        Data(15) = 0
        Data(16) = 127
        Data(17) = 255
        Data(18) = 0
        Data(19) = 127
        Data(20) = 8
        Data(21) = 255
        Data(22) = 0
        Data(23) = 127
        Data(24) = 255
        Data(25) = 0
        Data(26) = 127
        Data(27) = 8
        Data(28) = 255
        Data(29) = 0
        Data(30) = 127
        Data(31) = 255
        Data(32) = 0
        Data(33) = 127
        Data(34) = 8
        Data(35) = 255
        Data(36) = 0
        Data(37) = 127
        Data(38) = 255
        Data(39) = 0
        Data(40) = 127
        Data(41) = 8
        Data(42) = 255
        Data(43) = 0
        Data(44) = 127
        Data(45) = 255
        Data(46) = 0
        Data(47) = 127
        Data(48) = 8
        Data(49) = 255
        Data(50) = 0
        Data(51) = 127
        Data(52) = 255
        Data(53) = 0
        Data(54) = 127
        Data(55) = 8
        Data(56) = 255
        Data(57) = 0
        Data(58) = 127
        Data(59) = 255
        Data(60) = 0
        Data(61) = 127
        Data(62) = 8
        Data(63) = 255
        Data(64) = 0
        Data(65) = 127
        Data(66) = 255
        Data(67) = 0
        Data(68) = 127
        Data(69) = 8
        Data(70) = 255
        Data(71) = 0
        Data(72) = 127
        Data(73) = 255
        Data(74) = 0
        Data(75) = 127
        Data(76) = 0
        Data(77) = 255
        Data(78) = 255
        Data(79) = 127
        Data(80) = 255
        Data(81) = 0
        Data(82) = 127
        Data(83) = 2
        Data(84) = 255
        Data(85) = 0
        Data(86) = 127
        Data(87) = 255
        Data(88) = 0
        Data(89) = 127
        Data(90) = 12
        Data(91) = 255
        Data(92) = 0
        Data(93) = 127
        Data(94) = 255
        Data(95) = 0
        Data(96) = 127
        Data(97) = 0
        Data(98) = 255
        Data(99) = 0
        Data(100) = 127
        Data(101) = 255
        Data(102) = 0
        Data(103) = 127
        Data(104) = 0
        ' Data(105) to Data(114) are not written and keep the zero from Array.Clear. Data(115) to
        ' Data(129) are three five-byte groups, each ending in 4.
        Data(115) = 7
        Data(116) = 127
        Data(117) = 255
        Data(118) = 0
        Data(119) = 4
        Data(120) = 255
        Data(121) = 0
        Data(122) = 255
        Data(123) = 0
        Data(124) = 4
        Data(125) = 255
        Data(126) = 0
        Data(127) = 255
        Data(128) = 0
        Data(129) = 4
        ' Builds two 160-byte tables. Data(130..289) counts 0 to 127 and then wraps back through 0
        ' to 31 because of Mod 128; for example xx = 130 stores 2 at Data(260). Data(290..449) is
        ' zeroed.
        For xx = 0 To 159
            Data(130 + xx) = CType(xx Mod 128, Byte)
            Data(290 + xx) = 0
        Next
        ' Fixed single bytes at 450 to 457 precede the zeroed span 458 to 533.
        Data(450) = 0
        Data(451) = 85
        Data(452) = 85
        Data(453) = 85
        Data(454) = 0
        Data(455) = 0
        Data(456) = 0
        Data(457) = 228
        For xx = 458 To 533
            Data(xx) = 0
        Next
        ' After the 240 at Data(534) come two four-byte groups at 535 and 539, each 255, 0, 127,
        ' 64. Data(543) and Data(544) are set to 1 inside the same loop.
        Data(534) = 240
        For xx = 0 To 1
            Data(535 + (xx * 4)) = 255
            Data(536 + (xx * 4)) = 0
            Data(537 + (xx * 4)) = 127
            Data(538 + (xx * 4)) = 64
            Data(543 + xx) = 1
        Next
        Data(545) = 0
        Data(546) = 0

        For xx = 0 To 35
            Data(458 + xx) = 0
            Data(458 + xx + 36) = 0
        Next

        For xx = 0 To 3
            Data(530 + xx) = 0
        Next

        ' Bank names get a leading space before the label from BankLetter, one per bank 0 to 15.
        For xx = 0 To 15
            SetBankName(CType(xx, Byte), " Bank " & BankLetter(xx))
        Next
        ' Effect slots 0 to 8 are named " Fx1" to " Fx9" with abbreviations "1" to "9", since
        ' Chr(49 + xx) yields the digits 1 to 9.
        For xx = 0 To 8
            SetFxName(CType(xx, Byte), " Fx" & Chr(49 + xx))
            SetFxAbbrev(CType(xx, Byte), Chr(49 + xx))
        Next
        ' Slot 9 is given its own fixed name and abbreviation, outside the numbered pattern.
        SetFxName(9, "TapFX")
        SetFxAbbrev(9, "T")
        For xx = 0 To 1
            Data(535 + xx * 4) = 255
            Data(535 + xx * 4 + 1) = 0
            Data(535 + xx * 4 + 2) = 127
            Data(535 + xx * 4 + 3) = 64
        Next
        ' Slots 10 to 18 get names "Ovr 1" to "Ovr 9" and lowercase abbreviations "a" to "i"
        ' (Chr(97 + xx)).
        For xx = 0 To 8
            SetFxName(CType(xx + 10, Byte), "Ovr " & Chr(49 + xx))
            SetFxAbbrev(CType(xx + 10, Byte), Chr(97 + xx))
        Next
        ' Slots 19 to 24 continue the numbering as "Ovr10" to "Ovr15", using Chr(48 + xx) for the
        ' last digit, and take abbreviations "j" to "o" (Chr(106 + xx)). Together with the loops
        ' above this names 25 slots, 0 to 24.
        For xx = 0 To 5
            SetFxName(CType(xx + 19, Byte), "Ovr1" & Chr(48 + xx))
            SetFxAbbrev(CType(xx + 19, Byte), Chr(106 + xx))
        Next

        ' Seven three-byte groups fill 851 to 871 with 0, 255, 255, ending right where the next
        ' table starts.
        For xx = 0 To 6
            Data(851 + xx * 3) = 0
            Data(851 + xx * 3 + 1) = 255
            Data(851 + xx * 3 + 2) = 255
        Next
        ' Sets the first byte of each of 25 two-byte pairs from 872 to 921 to 255; the second byte
        ' of each pair stays 0.
        For xx = 0 To 24
            Data(872 + xx * 2) = 255
        Next
        ' Fifteen seven-byte records from 922 to 1026 use the same 255, 0, 127, 255, 0, 127, 0
        ' shape as the records at 7; record xx starts at 922 + 7 * xx, so xx = 14 starts at 1020.
        For xx = 0 To 14
            Data(922 + xx * 7) = 255
            Data(922 + xx * 7 + 1) = 0
            Data(922 + xx * 7 + 2) = 127
            Data(922 + xx * 7 + 3) = 255
            Data(922 + xx * 7 + 4) = 0
            Data(922 + xx * 7 + 5) = 127
            Data(922 + xx * 7 + 6) = 0
        Next
        ' Three five-byte groups from 1027 to 1041. Only offsets 0 and 2 of each group are set to
        ' 255, and the rest stay 0.
        For xx = 0 To 2
            Data(1027 + xx * 5) = 255
            Data(1027 + xx * 5 + 2) = 255
        Next

        ' Called after every Data write above, except the three pedal bytes set at the end of this
        ' method.
        GetFreeBytes(True)

        ' Set pedals to disabled
        bPedalSet(0) = False
        bPedalSet(1) = False
        bPedalSet(2) = False

        ' The last three bytes written are 2043 to 2045. No statement in this method writes 1042
        ' to 2042, so those stay at the zero left by Array.Clear unless a called setter writes
        ' there.
        Data(2043) = 255
        Data(2044) = 255
        Data(2045) = 255

    End Sub
#End Region

End Class
