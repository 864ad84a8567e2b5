Imports System.Collections
Imports ELVOLOR

' Frames of each 007 protocol, through IPTZProtocol. Expected bytes are worked out from each class's
' own layout. Byte frames read as hex ("FF 01 00"), the ASCII ones (Panasonic) as text with STX/ETX
' shown as < and >, frames of one call are joined by " | ", an empty list is "" and Nothing is Nothing.
Public Class PtzProtocolTests

    Private Shared Function Hx(frames As ArrayList, Optional ascii As Boolean = False) As String
        If frames Is Nothing Then Return Nothing
        Return String.Join(" | ", frames.Cast(Of Object)().Select(Function(f) If(TypeOf f Is String, CStr(f),
            If(ascii, Text.Encoding.ASCII.GetString(CType(f, Byte())).Replace(ChrW(2), "<").Replace(ChrW(3), ">"),
               BitConverter.ToString(CType(f, Byte())).Replace("-", " ")))))
    End Function

    ' Move, stop, goto preset, set preset and clear preset, in that order.
    Private Shared Function Run(p As IPTZProtocol, Optional action As PTZActions = PTZActions.Pan_Tilt_Left,
                                Optional address As Integer = 1, Optional speed As Integer = 50,
                                Optional preset As Integer = 3, Optional ascii As Boolean = False) As String()
        Return {Hx(p.doPTZOperation(action, address, speed), ascii), Hx(p.stopPTZOperation(action, address, speed), ascii),
                Hx(p.GotoPreset(address, preset), ascii), Hx(p.SetPreset(address, preset), ascii), Hx(p.ClearPreset(address, preset), ascii)}
    End Function

    <Fact>
    Public Sub PelcoD()
        Assert.Equal({"FF 01 00 04 20 20 45", "FF 01 00 00 00 00 01", "FF 01 00 07 00 03 0B", "FF 01 00 03 00 03 07",
                      "FF 01 00 05 00 03 09"}, Run(New PecoDProtocol()))
        ' The checksum wraps past 255: &HC8 + 2 + &H3F + &H3F = 328, sent as &H48.
        Assert.Equal("FF C8 00 02 3F 3F 48", Hx(New PecoDProtocol().doPTZOperation(PTZActions.Pan_Tilt_Right, 200, 100)))
    End Sub

    <Fact>
    Public Sub PelcoP()
        Assert.Equal({"A0 01 00 04 20 20 AF 0A", "A0 01 00 00 00 00 AF 0E", "A0 01 00 07 00 03 AF 0A",
                      "A0 01 00 03 00 03 AF 0E", "A0 01 00 05 00 03 AF 08"}, Run(New PelcoPProtocol()))
    End Sub

    <Fact>
    Public Sub Vicon422()
        ' Address &H25: bits 7..4 go to header byte 0 (&H82), bits 3..0 under &H10 to byte 1 (&H15).
        Assert.Equal({"82 15 | 40 00 00 00", "82 15 | 00 00 00 00", "82 15 | 00 00 00 23", "82 15 | 00 00 00 43", ""},
                     Run(New Vicon422Protocol(1, 16), address:=&H25))
        ' Extended: &H40 header mode and speed 80 -> 8, one bit in bytes 4 and 6.
        Assert.Equal({"80 41 | 40 00 00 00 04 00 04 00", "80 41 | 00 00 00 00 00 00 00 00", "80 11 | 00 00 00 23",
                      "80 11 | 00 00 00 43", ""}, Run(New Vicon422ProtocolExtend(1, 16), speed:=80))
    End Sub

    <Fact>
    Public Sub VCC50i()
        ' Speed 50: pan 8 + 396 = &H194, tilt 8 + 307 = &H13B, sent as three nibbles over &H30.
        Assert.Equal({"FF 30 31 00 53 32 EF | FF 30 31 00 50 31 39 34 EF | FF 30 31 00 51 31 33 3B EF",
                      "FF 30 31 00 53 30 EF", "FF 30 31 00 8A 33 EF", "FF 30 31 00 89 33 EF", Nothing}, Run(New VCC50iProtocol()))
        ' Stops of the lens moves have their own frames (zoom stop, manual focus), the shutter none.
        Dim p As New VCC50iProtocol()
        Assert.Equal("FF 30 31 00 A1 31 EF", Hx(p.stopPTZOperation(PTZActions.Focus_Near, 1, 50)))
        p.doPTZOperation(PTZActions.Zoom_Tele, 1, 50)
        Assert.Equal("FF 30 31 00 A2 30 EF", Hx(p.stopPTZOperation(PTZActions.Zoom_Tele, 1, 50)))
        Assert.Equal("", Hx(p.stopPTZOperation(PTZActions.Shutter_Open, 1, 50)))
    End Sub

    <Fact>
    Public Sub DongYang()
        ' Pan speed 129 + 31 = &HA0; checksum (&H20 - sum) And &HFF; presets go out as 128 + n - 1.
        Assert.Equal({"55 00 01 00 04 A0 00 00 00 AA 7C", "55 00 01 00 00 00 00 00 00 AA 20", "55 00 01 00 07 00 00 82 00 AA 97",
                      "55 00 01 00 03 00 00 82 00 AA 9B", "55 00 01 00 05 00 00 82 00 AA 99"}, Run(New DONGYANGProtocol()))
    End Sub

    <Fact>
    Public Sub Elbex()
        ' A changed pan speed (4) goes out ahead of the move, and only then. Preset 3 is stored as 128 + 2.
        Dim p As New ElbexProtocol()
        Assert.Equal({"F8 1F 04 40 00 | F8 1F 00 30 00", Nothing, Nothing, "F8 1F 82 42 00", "F8 1F F0 40 FE 40"}, Run(p))
        Assert.Equal("F8 1F 00 30 00", Hx(p.doPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50)))
        ' A tilt move sends only the tilt speed (20), so a pan move after it still sends its own.
        Dim q As New ElbexProtocol()
        Assert.Equal("F8 1F 14 40 00 | F8 1F 00 22 00", Hx(q.doPTZOperation(PTZActions.Pan_Tilt_Up, 1, 50)))
        Assert.Equal("F8 1F 04 40 00 | F8 1F 00 30 00", Hx(q.doPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50)))
        ' A diagonal sets the direction bits of both its moves (down 4, left 16).
        Assert.Equal("F8 1F 00 34 00", Hx(q.doPTZOperation(PTZActions.Pan_Tilt_DownLeft, 1, 50)))
    End Sub

    <Fact>
    Public Sub Kalatel()
        Assert.Equal({"05L012~", "05l012~", "03E012~", "03Q012~", ""}, Run(New KalatelProtocol(1, 64, 0, 10), address:=12))
    End Sub

    <Fact>
    Public Sub Merit()
        ' Speed 50 -> 3.5 -> 4 for pan and tilt; data byte &H80 + tilt * 8.
        Assert.Equal({"01 08 A0", Nothing, Nothing, Nothing, Nothing}, Run(New MeritProtocol(), PTZActions.Pan_Tilt_Down))
    End Sub

    <Fact>
    Public Sub Panasonic()
        Assert.Equal({"<GCF:2021368:2022440>", "<GCF:2021364:2022000>", "<GC7:9030005>", "<GC7:9030069>", ""},
                     Run(New PanasonicProtocol(), preset:=5, ascii:=True))
        ' The same frames with the address block "AD0A;" after STX.
        Assert.Equal({"<AD0A;GCF:2021368:2022440>", "<AD0A;GCF:2021364:2022000>", "<AD0A;GC7:9030005>", "<AD0A;GC7:9030069>", ""},
                     Run(New PanasonicConventionID(), address:=10, preset:=5, ascii:=True))
        Assert.Equal({"<AD0A;GC7:9028888>", "<AD0A;GC7:9028100>", "<AD0A;GC7:9030005>", "<AD0A;GC7:9030069>", ""},
                     Run(New PanasonicNewProtocol(), address:=10, preset:=5, ascii:=True))
    End Sub

    <Fact>
    Public Sub Pro9600IR()
        ' Checksum: (sum of bytes 0-6) Mod 256 Xor &HFF, one nibble per byte over &H30.
        Dim p As New Pro9600IRProtocol()
        Assert.Equal("F3 45 50 4C 01 30 F1 30 39", Hx(p.stopPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50)))
        Assert.Equal({"F3 53 50 4C 01 30 F1 3F 3B", "F3 45 50 4C 01 30 F1 30 39", Nothing, Nothing, Nothing}, Run(p))
        Dim move = p.doPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50)
        Assert.Equal("F3 45 50 4C 02 30 F1 30 38", Hx(p.stopPTZOperation(PTZActions.Pan_Tilt_Left, 2, 50)))
        Assert.Equal("F3 53 50 4C 01 30 F1 3F 3B", Hx(move))
    End Sub

    <Fact>
    Public Sub Samsung()
        ' Checksum: low byte of &HFFFF - sum of bytes 1-7. A move sends its direction frame twice.
        Assert.Equal({"A0 01 01 01 00 01 20 20 BB | A0 01 01 01 00 01 20 20 BB", "A0 01 01 01 00 00 00 00 FC",
                      "A0 01 01 03 19 03 FF FF E0", "A0 01 01 03 50 03 FF FF A9", "A0 01 01 03 51 03 FF FF A8"}, Run(New SamsungProtocol()))
    End Sub

    <Fact>
    Public Sub Sensormatic()
        ' Checksum makes the frame sum a multiple of 256.
        Assert.Equal({"01 81 7E", "01 83 7C", "01 BC 43", "01 B9 46", ""}, Run(New SensormaticProtocol(1, 7), preset:=5))
    End Sub

    <Fact>
    Public Sub Philips()
        ' Pan/tilt 1 + 7 = 8, zoom 3.5 -> 4; checksum is the sum Mod 128.
        Assert.Equal({"87 00 00 08 48 40 02 19", "87 00 00 08 00 08 00 17", "86 00 00 07 09 03 19", "86 00 00 07 08 03 18", ""},
                     Run(New PhilipsProtocol(1, 15, 1, 15, 0, 7, 1, 64)))
    End Sub

    <Fact>
    Public Sub SonyEVI()
        ' Pan 12.5 -> 12, tilt 10.5 -> 10; presets go out 0-based.
        Dim p As New SonyEVIProtocol(1, 24, 1, 20, 0, 7, 1, 16)
        Assert.Equal({"81 01 06 01 0C 0A 01 03 FF", "81 01 06 01 0C 0A 03 03 FF", "81 01 04 3F 02 02 FF", "81 01 04 3F 01 02 FF", ""}, Run(p))
        ' A focus move switches to manual focus first; the next other action switches back to auto.
        Assert.Equal("81 01 04 38 03 FF | 81 01 04 08 02 FF", Hx(p.doPTZOperation(PTZActions.Focus_Far, 1, 50)))
        Assert.Equal("81 01 04 38 02 FF | 81 01 06 01 0C 0A 01 03 FF", Hx(p.doPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50)))
    End Sub

    <Fact>
    Public Sub V31()
        ' Checksum is the sum Mod 256; pan/tilt moves add a speed frame (1 + 31 = &H20).
        Assert.Equal({"02 01 01 02 00 00 06 | 02 01 0E 20 20 00 51", "02 01 01 00 00 00 04", "02 01 02 03 08", "02 01 05 03 0B", "02 01 07 03 0D"},
                     Run(New V31Protocol(1, 63, 1, 63, 0, 7, 1, 64)))
    End Sub
End Class
