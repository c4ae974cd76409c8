Imports System.Runtime.InteropServices

''' <summary>
''' The emulator's MIDI output, through winmm's midiOut functions. One output device is open at
''' a time; every call is harmless when none is.
''' </summary>
Module MidiModule

    ''' <summary>
    ''' No callback is registered with the driver, so nothing signals when a long message finishes;
    ''' SendMidiMessageLong polls for that instead.
    ''' </summary>
    Private Const CALLBACK_NULL As Integer = 0
    ''' <summary>
    ''' midiOutUnprepareHeader returns this code while the driver still holds the buffer.
    ''' </summary>
    Private Const MIDIERR_STILLPLAYING As Integer = 65

    ''' <summary>
    ''' Status bytes with the channel nibble at zero; MidiSendShortMsg ORs the 0-based channel into
    ''' the low four bits.
    ''' </summary>
    Public Enum midiStatus As Integer
        ContinController = &HB0
        ProgramChange = &HC0
    End Enum

    ''' <summary>
    ''' Ansi layout with a fixed 32-character name matches the midiOutGetDevCapsA buffer, so
    ''' Marshal.SizeOf gives the size that call expects.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure MIDIOUTCAPS
        Public wMid As Short
        Public wPid As Short
        Public vDriverVersion As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public szPname As String
        Public wTechnology As Short
        Public wVoices As Short
        Public wNotes As Short
        Public wChannelMask As Short
        Public dwSupport As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure MIDIHDR
        Public lpData As IntPtr
        Public dwBufferLength As Integer
        Public dwBytesRecorded As Integer
        Public dwUser As IntPtr
        Public dwFlags As Integer
        Public lpNext As IntPtr
        Public reserved As IntPtr
        Public dwOffset As Integer
        ''' <summary>
        ''' StructureToPtr needs this array to hold exactly 8 entries, which SendMidiMessageLong
        ''' allocates before marshalling.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public dwReserved() As IntPtr
    End Structure

    Private Declare Function midiOutGetNumDevs Lib "winmm.dll" () As Integer
    Private Declare Ansi Function midiOutGetDevCaps Lib "winmm.dll" Alias "midiOutGetDevCapsA" (ByVal uDeviceID As Integer, ByRef lpCaps As MIDIOUTCAPS, ByVal cbMidiOutCaps As Integer) As Integer
    Private Declare Function midiOutOpen Lib "winmm.dll" (ByRef lphmo As IntPtr, ByVal uDeviceID As Integer, ByVal dwCallback As IntPtr, ByVal dwInstance As IntPtr, ByVal dwFlags As Integer) As Integer
    Private Declare Function midiOutReset Lib "winmm.dll" (ByVal hmo As IntPtr) As Integer
    Private Declare Function midiOutClose Lib "winmm.dll" (ByVal hmo As IntPtr) As Integer
    Private Declare Function midiOutShortMsg Lib "winmm.dll" (ByVal hmo As IntPtr, ByVal dwMsg As Integer) As Integer
    Private Declare Function midiOutPrepareHeader Lib "winmm.dll" (ByVal hmo As IntPtr, ByVal lpMidiOutHdr As IntPtr, ByVal cbMidiOutHdr As Integer) As Integer
    Private Declare Function midiOutUnprepareHeader Lib "winmm.dll" (ByVal hmo As IntPtr, ByVal lpMidiOutHdr As IntPtr, ByVal cbMidiOutHdr As Integer) As Integer
    Private Declare Function midiOutLongMsg Lib "winmm.dll" (ByVal hmo As IntPtr, ByVal lpMidiOutHdr As IntPtr, ByVal cbMidiOutHdr As Integer) As Integer

    ''' <summary>
    ''' Zero means no device is open; every sender and MidiClose checks it first.
    ''' </summary>
    Private hMidiOut As IntPtr = IntPtr.Zero

    ''' <summary>
    ''' Fills the list with the output devices: item 0 is the MIDI mapper (device -1), item k the
    ''' device k - 1.
    ''' </summary>
    Public Sub LoadMidiDeviceNames(cmb As ComboBox)
        Dim caps As New MIDIOUTCAPS
        cmb.Items.Clear()
        cmb.Items.Add("MIDI Mapper")
        ' With no devices the list holds only the mapper entry.
        For i As Integer = 0 To midiOutGetNumDevs() - 1
            caps.szPname = ""
            midiOutGetDevCaps(i, caps, Marshal.SizeOf(caps))
            ' Appending "" turns a Nothing name into an empty string.
            cmb.Items.Add(caps.szPname & "")
        Next
    End Sub

    Public Sub MidiOpen(id As Integer)
        ' On failure the handle goes back to zero, so later sends are skipped.
        If midiOutOpen(hMidiOut, id, IntPtr.Zero, IntPtr.Zero, CALLBACK_NULL) <> 0 Then hMidiOut = IntPtr.Zero
    End Sub

    Public Sub MidiClose()
        If hMidiOut = IntPtr.Zero Then Exit Sub
        ' Reset silences playing notes and returns pending buffers before the device is closed.
        midiOutReset(hMidiOut)
        midiOutClose(hMidiOut)
        hMidiOut = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' Sends one short message; chan is 0-based.
    ''' </summary>
    Public Sub MidiSendShortMsg(chan As Byte, status As midiStatus, d1 As Byte, d2 As Byte)
        If hMidiOut = IntPtr.Zero Then Exit Sub
        ' For ContinController, chan 3, d1 7 and d2 100, the packed value is &HB3 Or &H700 Or
        ' &H640000 = &H6407B3. A chan above 15 wraps, so 17 sends on channel 1.
        midiOutShortMsg(hMidiOut, (status Or (chan And &HF)) Or (CInt(d1) << 8) Or (CInt(d2) << 16))
    End Sub

    ''' <summary>
    ''' Sends raw bytes (SysEx and/or short messages) as one long message.
    ''' </summary>
    Public Sub SendMidiMessageLong(msg() As Byte)
        If hMidiOut = IntPtr.Zero Or msg.Length = 0 Then Exit Sub
        Dim hdr As New MIDIHDR
        Dim size As Integer = Marshal.SizeOf(GetType(MIDIHDR))
        ' The bytes and the header go to unmanaged memory because the driver reads them through
        ' the pointers until unprepare succeeds.
        Dim pData As IntPtr = Marshal.AllocHGlobal(msg.Length)
        Dim pHdr As IntPtr = Marshal.AllocHGlobal(size)
        Try
            Marshal.Copy(msg, 0, pData, msg.Length)
            hdr.lpData = pData
            hdr.dwBufferLength = msg.Length
            hdr.dwBytesRecorded = msg.Length
            hdr.dwReserved = New IntPtr(7) {}
            ' False because pHdr is fresh memory with no earlier structure to release.
            Marshal.StructureToPtr(hdr, pHdr, False)
            ' The message is sent only when the header was prepared.
            If midiOutPrepareHeader(hMidiOut, pHdr, size) = 0 Then
                midiOutLongMsg(hMidiOut, pHdr, size)
                ' Waiting here makes the call block until the driver has finished with the
                ' buffers, so freeing them below cannot pull memory out from under playback.
                Do While midiOutUnprepareHeader(hMidiOut, pHdr, size) = MIDIERR_STILLPLAYING
                    Threading.Thread.Sleep(1)
                Loop
            End If
        Finally
            ' Both blocks are freed even when copying or sending throws.
            Marshal.FreeHGlobal(pHdr)
            Marshal.FreeHGlobal(pData)
        End Try
    End Sub

End Module
