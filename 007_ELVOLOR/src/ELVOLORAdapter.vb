' Builds the raw byte messages that drive pan-tilt-zoom cameras in three command formats, behind
' one interface so callers can swap formats. Each request method returns an ArrayList of Byte
' arrays in the order they are built. The two Vicon classes return a two-byte address header
' followed by a four- or eight-byte command body. The VCC50i class returns whole frames that start
' with 0xFF and end with 0xEF. A move is started with doPTZOperation and ended with
' stopPTZOperation for the same action and address, while preset calls are one-shot. Each class
' keeps the array it is filling in a field but allocates a new array per message, so a list
' already returned is not altered by later calls.
Option Explicit On

Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Data

''' <summary>
''' Camera actions shared by all protocol classes; each class maps only the members it supports and
''' returns no bytes, or zero bytes, for the rest.
''' </summary>
Public enum PTZActions
    Pan_Tilt_Up
    Pan_Tilt_Down
    Pan_Tilt_Left
    Pan_Tilt_Right
    Pan_Tilt_UpLeft
    Pan_Tilt_UpRight
    Pan_Tilt_DownLeft
    Pan_Tilt_DownRight
    Zoom_Tele
    Zoom_Wide
    Focus_Far
    Focus_Near
    Shutter_Open
    Shutter_Close
    Manual_AE
    Auto_AE
    Manual_Focus
    Auto_Focus
    ''' <summary>
    ''' Members above UNDEFINED take their numeric values 0 to 17 from declaration order, so
    ''' inserting or reordering members changes those values; only UNDEFINED is pinned at 255.
    ''' </summary>
    UNDEFINED = 255
End Enum

''' <summary>
''' Common contract of the protocol classes: each call takes a camera address and returns the byte
''' arrays that make up the request, and speed is a 0–100 figure that only some implementations
''' scale and use.
''' </summary>
Public Interface IPTZProtocol
    Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList
    Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList
    Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList
    Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList
    Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList

    ''' <summary>
    ''' Returns how many preset slots the protocol exposes, computed by each shown implementation as
    ''' MAX_PRESET_ID - MIN_PRESET_ID + 1.
    ''' </summary>
    Function MaxPresetNumber() As Integer

    ''' <summary>
    ''' Every implementation in this file returns False here, since all of them emit binary bytes
    ''' rather than text.
    ''' </summary>
    ReadOnly Property IsASCII() As Boolean
End Interface

#Region "Protocol Vicon 422"

''' <summary>
''' Vicon format with a normal-command header and a four-byte body: byte 0 carries pan/tilt bits,
''' byte 1 lens bits, byte 3 preset bits, and byte 2 stays zero.
''' </summary>
Public Class Vicon422Protocol
    Implements IPTZProtocol

#Region "Protocol Operation Implementation"

    Private m_Motion As Boolean
    Private m_Message() As Byte

    ''' <summary>
    ''' Preset bounds are used only by MaxPresetNumber; SetPreset and GotoPreset do not check
    ''' against them.
    ''' </summary>
    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    Public Sub New(ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        ' Clearing is not encoded in this format, so an empty list is returned rather than
        ' Nothing, and callers can iterate it safely.
        Return New ArrayList()
    End Function

    ''' <summary>
    ''' speed is ignored in this format, and each call sets exactly one body byte.
    ''' </summary>
    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.doPTZOperation
        Dim messages As New ArrayList()

        ' ReDim takes the upper bound, so m_Message(1) gives two bytes and m_Message(3) gives
        ' four.
        ReDim m_Message(1)

        ' The address is split across the header: the high nibble goes into byte 0 and the low
        ' nibble into byte 1.
        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ' ReDim without Preserve allocates a new array. The header already in messages is
        ' therefore not overwritten by the body. Reusing the same array would make both list
        ' items the same bytes.
        ReDim m_Message(3)

        ' Actions with no case here (Manual_AE, Auto_AE, Manual_Focus, Auto_Focus, UNDEFINED)
        ' leave the body all zeros, which is the same body stopPTZOperation sends.
        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                m_Message(0) = CommandData1(Down:=True)
                ' DOWN
            Case PTZActions.Pan_Tilt_DownLeft
                m_Message(0) = CommandData1(Down:=True, Left:=True)
                ' DOWN - LEFT
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(0) = CommandData1(Down:=True, Right:=True)
                ' DOWN - RIGHT
            Case PTZActions.Focus_Far
                m_Message(1) = CommandData2(FocusFar:=True)
                ' FOCUS FAR
            Case PTZActions.Focus_Near
                m_Message(1) = CommandData2(FocusNear:=True)
                ' FOCUS NEAR
            Case PTZActions.Pan_Tilt_Left
                m_Message(0) = CommandData1(Left:=True)
                ' LEFT
            Case PTZActions.Pan_Tilt_Right
                m_Message(0) = CommandData1(Right:=True)
                ' RIGHT
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(0) = CommandData1(Up:=True, Right:=True)
                ' UP_RIGHT
            Case PTZActions.Shutter_Close
                m_Message(1) = CommandData2(IrisClose:=True)
                'IRIS - CLOSE
            Case PTZActions.Shutter_Open
                m_Message(1) = CommandData2(IrisOpen:=True)
                'IRIS - OPEN
            Case PTZActions.Pan_Tilt_UpLeft
                m_Message(0) = CommandData1(Up:=True, Left:=True)
                ' UP_LEFT
            Case PTZActions.Pan_Tilt_Up
                m_Message(0) = CommandData1(Up:=True)
                'UP
            Case PTZActions.Zoom_Wide
                m_Message(1) = CommandData2(ZoomOut:=True)
                'ZOOM - OUT(WIDE)
            Case PTZActions.Zoom_Tele
                m_Message(1) = CommandData2(ZoomIn:=True)
                ' ZOOM - IN(TELE)
        End Select

        messages.Add(m_Message)

        Return messages

    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ReDim m_Message(3)

        ' Only body byte 3 is set, so the pan/tilt and lens bytes are zero during a recall; for
        ' example, preset 3 gives 0x20 + 3 = 0x23.
        m_Message(3) = CommandData4(iPresetNumber, presetEnter:=False, presetRecall:=True)

        messages.Add(m_Message)

        Return messages
    End Function

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Inclusive count; for example, bounds 1 and 16 give 16.
        Return MAX_PRESET_ID - MIN_PRESET_ID + 1
    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ReDim m_Message(3)

        ' Differs from GotoPreset only in the flag: enter sets 0x40 instead of recall's 0x20, so
        ' preset 3 gives 0x43.
        m_Message(3) = CommandData4(iPresetNumber, presetEnter:=True, presetRecall:=False)

        messages.Add(m_Message)

        Return messages
    End Function

    ''' <summary>
    ''' pAction and speed are not used: a four-byte body of zeros clears every motion and lens bit
    ''' at once, whatever was started.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ReDim m_Message(3)

        messages.Add(m_Message)

        Return messages
    End Function

#End Region

#Region "Protocol Vicon 422 Helper Methods"

    ''' <summary>
    ''' Starts from 0x80 and copies address bits 7..4 into bits 3..0; for example, address 0xA7 has
    ''' bits 0x80 and 0x20 set, giving 0x80 + 8 + 2 = 0x8A, and bits above 0xFF are ignored.
    ''' </summary>
    Private Function GetHeaderByte0(ByVal address As Integer) As Byte
        Dim data As Byte = &H80

        data += CheckBit(address And &H80) * 8
        data += CheckBit(address And &H40) * 4
        data += CheckBit(address And &H20) * 2
        data += CheckBit(address And &H10) * 1

        Return data
    End Function

    ''' <summary>
    ''' Upper bits select the command type (0x10 normal, 0x40 otherwise, plus 0x20 for an alarm
    ''' acknowledge), and the four added terms together equal address And &amp;HF; for example,
    ''' address 0xA7 gives 0x10 + 7 = 0x17.
    ''' </summary>
    Private Function GetHeaderByte1(ByVal address As Integer, Optional ByVal NormalCommand As Boolean = True, Optional ByVal AlarmAck As Boolean = False) As Byte
        Dim data As Byte = &H0

        If (NormalCommand = True) Then
            data = &H10
        Else
            data = &H40
        End If

        If (AlarmAck = True) Then data += &H20

        data += address And &H8
        data += address And &H4
        data += address And &H2
        data += address And &H1

        Return data
    End Function

    ''' <summary>
    ''' Called only with a masked address, so this acts as a single-bit test that returns 1 when the
    ''' bit is set.
    ''' </summary>
    Private Function CheckBit(ByVal x As Integer) As Integer

        Return IIf(x > 0, 1, 0)
    End Function

    ''' <summary>
    ''' Each flag is a distinct bit, so adding them is the same as OR-ing; for example, Down plus
    ''' Left gives 0x08 + 0x40 = 0x48 and Up plus Right gives 0x30.
    ''' </summary>
    Public Function CommandData1( _
        Optional ByVal Down As Boolean = False, _
        Optional ByVal Up As Boolean = False, _
        Optional ByVal Left As Boolean = False, _
        Optional ByVal Right As Boolean = False, _
        Optional ByVal AutoPan As Boolean = False, _
        Optional ByVal AutoIris As Boolean = False _
        ) As Byte

        Dim data As Byte = &H0

        data = IIf(Left, &H40, &H0) + _
               IIf(Right, &H20, &H0) + _
               IIf(Up, &H10, &H0) + _
               IIf(Down, &H8, &H0) + _
               IIf(AutoPan, &H4, &H0) + _
               IIf(AutoIris, &H2, &H0)

        Return data

    End Function

    ''' <summary>
    ''' Lens flags use the same distinct-bit layout as CommandData1; doPTZOperation sets one flag
    ''' per call, for example ZoomIn alone gives 0x20.
    ''' </summary>
    Public Function CommandData2( _
        Optional ByVal ZoomOut As Boolean = False, _
        Optional ByVal ZoomIn As Boolean = False, _
        Optional ByVal FocusFar As Boolean = False, _
        Optional ByVal FocusNear As Boolean = False, _
        Optional ByVal IrisOpen As Boolean = False, _
        Optional ByVal IrisClose As Boolean = False _
        ) As Byte

        Dim data As Byte = &H0

        data = IIf(ZoomOut, &H40, &H0) + _
               IIf(ZoomIn, &H20, &H0) + _
               IIf(FocusFar, &H10, &H0) + _
               IIf(FocusNear, &H8, &H0) + _
               IIf(IrisOpen, &H4, &H0) + _
               IIf(IrisClose, &H2, &H0)

        Return data

    End Function

    Public Function CommandData3() As Byte

        Return 0

    End Function

    ''' <summary>
    ''' Enter and recall flags sit in bits 6 and 5, and the four added terms equal presetNumber And
    ''' &amp;HF, so only the low nibble survives; for example, preset 17 encodes like preset 1.
    ''' </summary>
    Public Function CommandData4( _
        ByVal presetNumber As Integer, _
        ByVal presetEnter As Boolean, _
        ByVal presetRecall As Boolean _
        ) As Byte

        Dim data As Byte = &H0
        data = IIf(presetEnter, &H40, &H0) + IIf(presetRecall, &H20, &H0)

        data += presetNumber And &H8
        data += presetNumber And &H4
        data += presetNumber And &H2
        data += presetNumber And &H1

        Return data

    End Function

#End Region

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property


End Class

#End Region

#Region "Vicon Protocol Extend"

''' <summary>
''' Vicon format variant whose motion commands use the 0x40 header and an eight-byte body carrying
''' speed in bytes 4 to 7; its preset commands keep the normal 0x10 header and four-byte body used
''' by Vicon422Protocol.
''' </summary>
Public Class Vicon422ProtocolExtend
    Implements IPTZProtocol

#Region "Protocol Operation Implementation"

    Private m_Motion As Boolean
    Private m_Message() As Byte

    ''' <summary>
    ''' The 0–100 input speed is scaled onto this 0–10 range, which is the range CommandData46 and
    ''' CommandData57 encode.
    ''' </summary>
    Private MIN_PTZ_SPEED As Integer = 0
    Private MAX_PTZ_SPEED As Integer = 10
    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

    Public Sub New(ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        Return New ArrayList()
    End Function

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.doPTZOperation
        ' The / operator divides in floating point and the Integer assignment rounds half to even,
        ' so speed 55 gives 5.5 and then 6, speed 45 gives 4 and speed 100 gives 10; inputs
        ' outside 0–100 land outside 0–10, where both speed helpers return 0.
        Dim ptzSpeed As Integer = MIN_PTZ_SPEED + (speed * (MAX_PTZ_SPEED - MIN_PTZ_SPEED) / 100)
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address, NormalCommand:=False)    ' Always 16-bit Protocol 

        messages.Add(m_Message)

        ' Upper bound 7 gives eight bytes; bytes 0 and 1 take direction and lens bits as in
        ' Vicon422Protocol, bytes 2 and 3 stay zero, and bytes 4 to 7 take speed.
        ReDim m_Message(7)  ' 8 Byte Message

        Select Case pAction
            Case PTZActions.Pan_Tilt_Down
                m_Message(0) = CommandData1(Down:=True)
                ' DOWN
            Case PTZActions.Pan_Tilt_DownLeft
                m_Message(0) = CommandData1(Down:=True, Left:=True)
                ' DOWN - LEFT
            Case PTZActions.Pan_Tilt_DownRight
                m_Message(0) = CommandData1(Down:=True, Right:=True)
                ' DOWN - RIGHT
            Case PTZActions.Focus_Far
                m_Message(1) = CommandData2(FocusFar:=True)
                ' FOCUS FAR
            Case PTZActions.Focus_Near
                m_Message(1) = CommandData2(FocusNear:=True)
                ' FOCUS NEAR
            Case PTZActions.Pan_Tilt_Left
                m_Message(0) = CommandData1(Left:=True)
                ' LEFT
            Case PTZActions.Pan_Tilt_Right
                m_Message(0) = CommandData1(Right:=True)
                ' RIGHT
            Case PTZActions.Pan_Tilt_UpRight
                m_Message(0) = CommandData1(Up:=True, Right:=True)
                ' UP_RIGHT
            Case PTZActions.Shutter_Close
                m_Message(1) = CommandData2(IrisClose:=True)
                'IRIS - CLOSE
            Case PTZActions.Shutter_Open
                m_Message(1) = CommandData2(IrisOpen:=True)
                'IRIS - OPEN
            Case PTZActions.Pan_Tilt_UpLeft
                m_Message(0) = CommandData1(Up:=True, Left:=True)
                ' UP_LEFT
            Case PTZActions.Pan_Tilt_Up
                m_Message(0) = CommandData1(Up:=True)
                'UP
            Case PTZActions.Zoom_Wide
                m_Message(1) = CommandData2(ZoomOut:=True)
                'ZOOM - OUT(WIDE)
            Case PTZActions.Zoom_Tele
                m_Message(1) = CommandData2(ZoomIn:=True)
                ' ZOOM - IN(TELE)
        End Select

        ' Bytes 4 and 6 get the same value, as do bytes 5 and 7, and for ptzSpeed 0–10 exactly one
        ' helper is non-zero; for example, ptzSpeed 3 puts 8 in bytes 5 and 7, and ptzSpeed 10
        ' puts 1 in bytes 4 and 6.
        m_Message(4) = CommandData46(ptzSpeed)
        m_Message(6) = CommandData46(ptzSpeed)
        m_Message(5) = CommandData57(ptzSpeed)
        m_Message(7) = CommandData57(ptzSpeed)

        messages.Add(m_Message)

        Return messages

    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        ' Preset commands here use the default normal-command header 0x10, unlike the 0x40 header
        ' of the move and stop messages.
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ReDim m_Message(3)

        m_Message(3) = CommandData4(iPresetNumber, presetEnter:=False, presetRecall:=True)

        messages.Add(m_Message)

        Return messages
    End Function

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        Return MAX_PRESET_ID - MIN_PRESET_ID + 1
    End Function

    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address)

        messages.Add(m_Message)

        ReDim m_Message(3)

        m_Message(3) = CommandData4(iPresetNumber, presetEnter:=True, presetRecall:=False)

        messages.Add(m_Message)

        Return messages
    End Function

    ''' <summary>
    ''' Sends the same 0x40 header as doPTZOperation with an eight-byte body of zeros, clearing
    ''' direction, lens and speed bits for any action; pAction and speed are not read.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim messages As New ArrayList()

        ReDim m_Message(1)

        m_Message(0) = GetHeaderByte0(address)
        m_Message(1) = GetHeaderByte1(address, NormalCommand:=False)    ' Always 16-bit Protocol

        messages.Add(m_Message)

        ReDim m_Message(7)  ' 8 Byte Message

        messages.Add(m_Message)

        Return messages

    End Function

#End Region

#Region "Protocol Vicon 422 Helper Methods"

    ''' <summary>
    ''' Same high-nibble header encoding as in Vicon422Protocol.
    ''' </summary>
    Private Function GetHeaderByte0(ByVal address As Integer) As Byte
        Dim data As Byte = &H80

        data += CheckBit(address And &H80) * 8
        data += CheckBit(address And &H40) * 4
        data += CheckBit(address And &H20) * 2
        data += CheckBit(address And &H10) * 1

        Return data
    End Function

    ''' <summary>
    ''' Same low-nibble header encoding as in Vicon422Protocol; the move and stop methods of this
    ''' class pass NormalCommand:=False to get 0x40.
    ''' </summary>
    Private Function GetHeaderByte1(ByVal address As Integer, Optional ByVal NormalCommand As Boolean = True, Optional ByVal AlarmAck As Boolean = False) As Byte
        Dim data As Byte = &H0

        If (NormalCommand = True) Then
            data = &H10
        Else
            data = &H40
        End If

        If (AlarmAck = True) Then data += &H20

        data += address And &H8
        data += address And &H4
        data += address And &H2
        data += address And &H1

        Return data
    End Function

    Private Function CheckBit(ByVal x As Integer) As Integer

        Return IIf(x > 0, 1, 0)
    End Function

    Public Function CommandData1( _
        Optional ByVal Down As Boolean = False, _
        Optional ByVal Up As Boolean = False, _
        Optional ByVal Left As Boolean = False, _
        Optional ByVal Right As Boolean = False, _
        Optional ByVal AutoPan As Boolean = False, _
        Optional ByVal AutoIris As Boolean = False _
        ) As Byte

        Dim data As Byte = &H0

        data = IIf(Left, &H40, &H0) + _
               IIf(Right, &H20, &H0) + _
               IIf(Up, &H10, &H0) + _
               IIf(Down, &H8, &H0) + _
               IIf(AutoPan, &H4, &H0) + _
               IIf(AutoIris, &H2, &H0)

        Return data

    End Function

    Public Function CommandData2( _
        Optional ByVal ZoomOut As Boolean = False, _
        Optional ByVal ZoomIn As Boolean = False, _
        Optional ByVal FocusFar As Boolean = False, _
        Optional ByVal FocusNear As Boolean = False, _
        Optional ByVal IrisOpen As Boolean = False, _
        Optional ByVal IrisClose As Boolean = False _
        ) As Byte

        Dim data As Byte = &H0

        data = IIf(ZoomOut, &H40, &H0) + _
               IIf(ZoomIn, &H20, &H0) + _
               IIf(FocusFar, &H10, &H0) + _
               IIf(FocusNear, &H8, &H0) + _
               IIf(IrisOpen, &H4, &H0) + _
               IIf(IrisClose, &H2, &H0)

        Return data

    End Function

    Public Function CommandData3() As Byte

        Return 0

    End Function

    Public Function CommandData4( _
        ByVal presetNumber As Integer, _
        ByVal presetEnter As Boolean, _
        ByVal presetRecall As Boolean _
        ) As Byte

        Dim data As Byte = &H0
        data = IIf(presetEnter, &H40, &H0) + IIf(presetRecall, &H20, &H0)

        data += presetNumber And &H8
        data += presetNumber And &H4
        data += presetNumber And &H2
        data += presetNumber And &H1

        Return data

    End Function

    ''' <summary>
    ''' Encodes the upper speed band as a single bit: 7 gives 8, 8 gives 4, 9 gives 2 and 10 gives
    ''' 1, and any other value gives 0.
    ''' </summary>
    Public Function CommandData46(ByVal speed As Integer) As Byte

        Dim data As Byte = &H0
        If ((speed >= 7) And (speed <= 10)) Then
            data = Math.Pow(2, 10 - speed)

        End If
        Return data

    End Function

    ''' <summary>
    ''' Encodes the lower speed band as a single bit 2^speed: 0 gives 1, 3 gives 8 and 6 gives 64,
    ''' and any other value gives 0.
    ''' </summary>
    Public Function CommandData57(ByVal speed As Integer) As Byte

        Dim data As Byte = &H0

        If ((speed >= 0) And (speed <= 6)) Then
            data = Math.Pow(2, speed)
        End If

        Return data
    End Function

#End Region


    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property


End Class

#End Region

#Region "Protocol VCC50i"

''' <summary>
''' Framed format in which every message is FF 30, an address byte, 00, a command byte, one to three
''' argument bytes and EF; moves scale the 0–100 speed into per-axis ranges taken from the
''' constructor.
''' </summary>
Public Class VCC50iProtocol
    Implements IPTZProtocol

#Region "Protocol Operation Implementation"

    ' Commands

    ' No Camera address tail on Command Message
    '
    ' Pan Left 01 = <0xFF> <0x30> <0x01> <0x00> <0x53> <0x31> <0xEF>

    ' Camera address tail on Command Message
    '
    '        Active command with Preset Number Ended with P Tail:
    '        <0xFF> <0x30><Camera Destination Address tag> <0x00><Command><Speed Tag><0xEF>
    '        Bit/Text        Data                                    Description
    '        Start Tag       0xFF                                    Start Of Message
    '        Destination     0x30                                    Camera’s Address.
    '        Address Tag     0x01- 0xaf                              Camera’s Address.
    '        ID              0x00                                    0x00
    '        Command         0xhh                                    Refer to Command Listing
    '        Speed Tag       0xh or 0xhh                             Depending on the Command
    '                                                                Applicable For Move Commands
    '                                                                Defined In the Command Listing. Ex.
    '                                                                <83><31> = Tilt Up Speed=16 decimal
    '                                                                or <A1><31> = Focus Far Speed=16
    '                                                                Decimal
    '        End Tag         0xEF                                    End Of Message.


#End Region

    ' For Message Composition
    Private m_Motion As Boolean
    ''' <summary>
    ''' Holds the frame currently being filled; each frame gets a fresh array before it is added to
    ''' a list.
    ''' </summary>
    Private m_Message() As Byte

    ' for Dynamic VISCA interpretation
    Private Enum INTRINSIC_PARM As Integer
        ''' <summary>
        ''' Defaults loaded by the parameterless constructor; with them MaxPresetNumber is 9 - 1 + 1
        ''' = 9.
        ''' </summary>
        MIN_PAN_SPEED = 8 ' Decimal
        MAX_PAN_SPEED = 800 ' Decimal
        MIN_TILT_SPEED = 8  ' Decimal
        MAX_TILT_SPEED = 622 ' Decimal
        MIN_ZOOM_SPEED = 0  ' Decimal
        MAX_ZOOM_SPEED = 7  ' Decimal
        MIN_PRESET_ID = 1  ' Decimal
        MAX_PRESET_ID = 9  ' Decimal
    End Enum

#Region "Protocol VCC50i Operation Implementation"

    Private MIN_PAN_SPEED As Integer
    Private MAX_PAN_SPEED As Integer
    Private MIN_TILT_SPEED As Integer
    Private MAX_TILT_SPEED As Integer
    Private MIN_ZOOM_SPEED As Integer
    Private MAX_ZOOM_SPEED As Integer
    Private MIN_PRESET_ID As Integer
    Private MAX_PRESET_ID As Integer

#Region "Constructor "

    ''' <summary>
    ''' Values are stored without checks; if a maximum is below its minimum, the scaling in
    ''' doPTZOperation runs downward as speed rises.
    ''' </summary>
    Public Sub New(ByVal MinPanSpeed As Integer, ByVal MaxPanSpeed As Integer, ByVal MinTiltSpeed As Integer, ByVal MaxTiltSpeed As Integer, ByVal MinZoomSpeed As Integer, ByVal MaxZoomSpeed As Integer, ByVal MinPresetID As Integer, ByVal MaxPresetID As Integer)

        MIN_PAN_SPEED = MinPanSpeed
        MAX_PAN_SPEED = MaxPanSpeed
        MIN_TILT_SPEED = MinTiltSpeed
        MAX_TILT_SPEED = MaxTiltSpeed
        MIN_ZOOM_SPEED = MinZoomSpeed
        MAX_ZOOM_SPEED = MaxZoomSpeed
        MIN_PRESET_ID = MinPresetID
        MAX_PRESET_ID = MaxPresetID
    End Sub

    Public Sub New()

        MIN_PAN_SPEED = INTRINSIC_PARM.MIN_PAN_SPEED
        MAX_PAN_SPEED = INTRINSIC_PARM.MAX_PAN_SPEED
        MIN_TILT_SPEED = INTRINSIC_PARM.MIN_TILT_SPEED
        MAX_TILT_SPEED = INTRINSIC_PARM.MAX_TILT_SPEED
        MIN_ZOOM_SPEED = INTRINSIC_PARM.MIN_ZOOM_SPEED
        MAX_ZOOM_SPEED = INTRINSIC_PARM.MAX_ZOOM_SPEED
        MIN_PRESET_ID = INTRINSIC_PARM.MIN_PRESET_ID
        MAX_PRESET_ID = INTRINSIC_PARM.MAX_PRESET_ID

    End Sub

#End Region


    '[Motion] Boolean
    Public Property Motion(ByVal bMotion As Boolean) As Boolean
        Get
            Return m_Motion
        End Get
        Set(ByVal Value As Boolean)
            m_Motion = Value
        End Set
    End Property

    Public Function doPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.doPTZOperation
        Dim panSpeed As Integer
        Dim tiltSpeed As Integer
        Dim messages As New ArrayList()

        ' NOTE :  Here We Do Not Differentiate between Movement and Zoom Speed

        panSpeed = Me.MIN_PAN_SPEED + ((speed * (Me.MAX_PAN_SPEED - Me.MIN_PAN_SPEED)) / 100)
        ' Both axes scale the same percentage linearly, and the floating-point result is rounded
        ' to Integer; with the defaults, speed 50 gives pan 8 + 396 = 404 and tilt 8 + 307 = 315.
        tiltSpeed = Me.MIN_TILT_SPEED + ((speed * (Me.MAX_TILT_SPEED - Me.MIN_TILT_SPEED)) / 100)

        Select Case pAction
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down, PTZActions.Pan_Tilt_Left, _
                 PTZActions.Pan_Tilt_Right, PTZActions.Zoom_Tele, PTZActions.Zoom_Wide, _
                 PTZActions.Focus_Far, PTZActions.Focus_Near

                ' Dynamic Speed Control with Camera()
                ReDim m_Message(6)
                m_Message(0) = &HFF
                m_Message(1) = &H30
                ' The address is offset from 0x30, so address 1 gives 0x31; if 0x30 + address
                ' falls outside 0–255, CByte throws OverflowException before anything is added to
                ' the list.
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                ' Byte 4 picks the function (0x53 pan/tilt, 0xA1 focus, 0xA2 zoom) and byte 5 the
                ' direction; the stop frames reuse byte 4 with a different byte 5.
                Select Case pAction
                    Case PTZActions.Pan_Tilt_Right
                        m_Message(4) = &H53
                        m_Message(5) = &H31
                    Case PTZActions.Pan_Tilt_Left
                        m_Message(4) = &H53
                        m_Message(5) = &H32
                    Case PTZActions.Pan_Tilt_Up
                        m_Message(4) = &H53
                        m_Message(5) = &H33
                    Case PTZActions.Pan_Tilt_Down
                        m_Message(4) = &H53
                        m_Message(5) = &H34
                    Case PTZActions.Focus_Near
                        m_Message(4) = &HA1
                        m_Message(5) = &H32
                    Case PTZActions.Focus_Far
                        m_Message(4) = &HA1
                        m_Message(5) = &H33
                    Case PTZActions.Zoom_Wide
                        m_Message(4) = &HA2
                        m_Message(5) = &H31
                    Case PTZActions.Zoom_Tele
                        m_Message(4) = &HA2
                        m_Message(5) = &H32
                End Select

                m_Message(6) = &HEF

                messages.Add(m_Message)

            ' The shutter adds no frame here, and the later speed Select does not match it either,
            ' so the caller receives an empty list.
            Case PTZActions.Shutter_Open, PTZActions.Shutter_Close
                Select Case pAction
                    Case PTZActions.Shutter_Close
                        ' No Action on VCC50i Camera

                    Case PTZActions.Shutter_Open
                        ' No Action on VCC50i Camera

                End Select

            Case PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight

                ' Diagonal frames use command 0x60 with two direction bytes: byte 5 is horizontal
                ' (0x31 right, 0x32 left) and byte 6 is vertical (0x31 up, 0x32 down).
                ReDim m_Message(7) ' Simultaneous Movecommand allow
                m_Message(0) = &HFF
                m_Message(1) = &H30
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                m_Message(4) = &H60
                Select Case pAction
                    Case PTZActions.Pan_Tilt_DownLeft
                        m_Message(5) = &H32
                        m_Message(6) = &H32
                    Case PTZActions.Pan_Tilt_DownRight
                        m_Message(5) = &H31
                        m_Message(6) = &H32
                    Case PTZActions.Pan_Tilt_UpRight
                        m_Message(5) = &H31
                        m_Message(6) = &H31
                    Case PTZActions.Pan_Tilt_UpLeft
                        m_Message(5) = &H32
                        m_Message(6) = &H31
                End Select

                m_Message(7) = &HEF

                messages.Add(m_Message)

            ' Manual_AE, Auto_AE, Manual_Focus, Auto_Focus and UNDEFINED match neither Select, so
            ' they return an empty list.
            Case Else

        End Select

        ' IN Composite and CompositeSuper Mode
        ' In Simultaneous movement, We Add Diagonal movement as Follow:
        ' Pan = Horizontal + Vertical
        ' Tilt = Vertical + Horizontal : Stop Pan if set to Zero(0) : Default = Stop Tilt if set to Zero(0) 


        Select Case pAction
            ' Every straight or diagonal pan/tilt action gets a pan-speed frame and a tilt-speed
            ' frame after its direction frame, giving three arrays in that order; zoom and focus
            ' stay at one frame.
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down, PTZActions.Pan_Tilt_Left, _
                PTZActions.Pan_Tilt_Right, _
                PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight

                ' Pan movement command allow with 0 speed on tilt movement

                ReDim m_Message(8)

                ' Pan
                m_Message(0) = &HFF
                m_Message(1) = &H30
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                m_Message(4) = &H50
                ' The low three nibbles of the speed are each added to 0x30; pan 404 = 0x194 gives
                ' 0x31 0x39 0x34, values above 0xFFF lose their upper bits, and nibbles A to F
                ' become 0x3A to 0x3F.
                m_Message(5) = CByte(&H30 + ((panSpeed And &HF00) >> 8))
                m_Message(6) = CByte(&H30 + ((panSpeed And &HF0) >> 4))
                m_Message(7) = CByte(&H30 + (panSpeed And &HF))
                m_Message(8) = &HEF

                messages.Add(m_Message)

                ' A new array is needed here. Refilling the pan array would change the message
                ' already in messages.
                ReDim m_Message(8)

                'Tilt 
                m_Message(0) = &HFF
                m_Message(1) = &H30
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                ' Command 0x51 marks the tilt-speed frame, which otherwise has the same layout as
                ' the 0x50 pan frame; for example, tilt 315 = 0x13B gives 0x31 0x33 0x3B.
                m_Message(4) = &H51
                m_Message(5) = CByte(&H30 + ((tiltSpeed And &HF00) >> 8))
                m_Message(6) = CByte(&H30 + ((tiltSpeed And &HF0) >> 4))
                m_Message(7) = CByte(&H30 + (tiltSpeed And &HF))
                m_Message(8) = &HEF

                messages.Add(m_Message)

            Case Else
        End Select

        Return messages

    End Function


    ''' <summary>
    ''' Single-axis moves stop with 0x53 0x30 and diagonals with 0x60 0x30 0x30, zoom with 0xA2
    ''' 0x30 and focus with 0xA1 0x31 (manual focus, which halts the focus drive). Other actions,
    ''' the shutter among them, give an empty list. speed is not used.
    ''' </summary>
    Public Function stopPTZOperation(ByVal pAction As PTZActions, ByVal address As Integer, ByVal speed As Integer) As ArrayList Implements IPTZProtocol.stopPTZOperation
        Dim messages As New ArrayList()
        ' The field still holds the last frame from an earlier call, so clearing it lets the final
        ' check skip actions with no stop frame instead of re-sending a stale one.
        m_Message = Nothing

        Select Case pAction
            Case PTZActions.Pan_Tilt_Up, PTZActions.Pan_Tilt_Down, PTZActions.Pan_Tilt_Left, PTZActions.Pan_Tilt_Right
                ReDim m_Message(6)
                m_Message(0) = &HFF
                m_Message(1) = &H30
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                m_Message(4) = &H53
                m_Message(5) = &H30
                m_Message(6) = &HEF
            Case PTZActions.Zoom_Tele, PTZActions.Zoom_Wide
                ' An array literal replaces the field, so this frame is a new array, like the
                ' ReDim branches.
                m_Message = New Byte() {&HFF, &H30, CByte(&H30 + address), &H0, &HA2, &H30, &HEF}
            Case PTZActions.Focus_Far, PTZActions.Focus_Near
                m_Message = New Byte() {&HFF, &H30, CByte(&H30 + address), &H0, &HA1, &H31, &HEF}

        End Select

        ' IN Composite Mode
        Select Case pAction
            ' The first Select has no diagonal case, so m_Message is still Nothing on entry here
            ' for diagonals; 0x60 with both direction bytes set to 0x30 halts both axes together.
            Case PTZActions.Pan_Tilt_UpLeft, PTZActions.Pan_Tilt_UpRight, PTZActions.Pan_Tilt_DownLeft, PTZActions.Pan_Tilt_DownRight
                ReDim m_Message(7)
                m_Message(0) = &HFF
                m_Message(1) = &H30
                m_Message(2) = CByte(&H30 + address)
                m_Message(3) = &H0
                m_Message(4) = &H60
                m_Message(5) = &H30
                m_Message(6) = &H30
                m_Message(7) = &HEF
        End Select

        ' Shutter, exposure, focus-mode and UNDEFINED actions leave m_Message as Nothing and
        ' return an empty list.
        If m_Message IsNot Nothing Then messages.Add(m_Message)

        Return messages

    End Function

#Region "Preset Function"

    Public Function MaxPresetNumber() As Integer Implements IPTZProtocol.MaxPresetNumber
        ' Inclusive count of the configured preset range; SetPreset and GotoPreset do not check
        ' presets against this range.
        Return Me.MAX_PRESET_ID - Me.MIN_PRESET_ID + 1
    End Function


    ' Preset Control

    Public Function SetPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.SetPreset
        Dim messages As New ArrayList()

        ReDim m_Message(6)
        m_Message(0) = &HFF
        m_Message(1) = &H30
        m_Message(2) = CByte(&H30 + address)
        m_Message(3) = &H0
        m_Message(4) = &H89
        ' The preset number is offset from 0x30 like the address, so preset 5 gives 0x35; a number
        ' that pushes the sum above 255 makes CByte throw OverflowException.
        m_Message(5) = CByte(&H30 + iPresetNumber)
        m_Message(6) = &HEF

        messages.Add(m_Message)

        Return messages

    End Function

    Public Function GotoPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.GotoPreset
        Dim messages As New ArrayList()

        ReDim m_Message(6)
        m_Message(0) = &HFF
        m_Message(1) = &H30
        m_Message(2) = CByte(&H30 + address)
        m_Message(3) = &H0
        ' Recall uses 0x8A where SetPreset uses 0x89; the rest of the frame is identical.
        m_Message(4) = &H8A
        m_Message(5) = CByte(&H30 + iPresetNumber)
        m_Message(6) = &HEF

        messages.Add(m_Message)

        Return messages

    End Function

    ''' <summary>
    ''' Returns Nothing, unlike the empty list from the Vicon classes, so callers must test for
    ''' Nothing before reading Count or iterating.
    ''' </summary>
    Public Function ClearPreset(ByVal address As Integer, ByVal iPresetNumber As Integer) As ArrayList Implements IPTZProtocol.ClearPreset
        ' Function doesn't supported by this VISCA Based Protocol

        Return Nothing

    End Function


#End Region

#End Region

    Public ReadOnly Property IsASCII() As Boolean Implements IPTZProtocol.IsASCII
        Get
            Return False
        End Get
    End Property


End Class

#End Region
