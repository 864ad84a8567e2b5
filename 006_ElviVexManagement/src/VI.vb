Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.Sockets
Imports System.Net
Imports System.Management
Imports System.Windows.Forms

Public Class VI

    Public Const FRAMESIZEDEFAULT As Integer = 10000
    Public Const AREADEFAULT As Integer = 3
    ''' <summary>
    ''' Ten is the same number as MotionSensitivity.High; in that enum a smaller number goes with
    ''' the higher sensitivity name.
    ''' </summary>
    Public Const SENSITIVITYDEFAULT As Short = 10
    ''' <summary>
    ''' Holds 3, the same value as RECORDMOTION, out of the three recording modes RECORDOFF (1),
    ''' RECORDALWAYS (2) and RECORDMOTION (3).
    ''' </summary>
    Public Const RECORDTYPEIDDEFAULT As Integer = 3
    Public Const SQUARESIZE As Integer = 10
    Public Const DISPLAYMOTION As Boolean = False
    Public Const SAMPLEINTERVALDEFAULT As Integer = 150
    Public Const RECORDMOTION As Integer = 3
    Public Const RECORDALWAYS As Integer = 2
    Public Const RECORDOFF As Integer = 1
    Public Shared VIGlobalVar As GlobalVariables
    Public Enum ApplicationID As Integer
        OTHER = 0
        VIDEOSERVER = 1
        IPSERVER = 2
        NETWORKCLIENT = 3
        WEBCLIENT = 4
    End Enum
    Public Enum LogType As Integer
        OTHER = 0
        APPINFO = 1
        ERRORINFO = 2
        SECURITY = 3
        EVENTINFO = 4
    End Enum
    ''' <summary>
    ''' High has the smallest value (10) and Low the largest (30), so sorting by number runs
    ''' opposite to the names.
    ''' </summary>
    Public Enum MotionSensitivity As Short
        High = 10
        Normal = 15
        Low = 30
    End Enum
    Public Enum VIDisplayMode As Integer
        Automatic = 0
        Basic = 1
        Advanced = 2
    End Enum
    Public Enum Quality As Integer
        UNDEFINED = 0
        LOW = 1
        MEDIUM = 2
        HIGH = 3
    End Enum
    ''' <summary>
    ''' The top two bits of an Integer carry the frame kind: KeyFrame is the sign bit, MotionFrame
    ''' is the next bit, Reserved is both together and NormalFrame is neither, so (value And
    ''' Reserved) can be compared against each member.
    ''' </summary>
    Public Enum TimeStampMask As Integer
        NormalFrame = &H0
        KeyFrame = &H80000000
        MotionFrame = &H40000000
        Reserved = &HC0000000
    End Enum
    ''' <summary>
    ''' FourCCToString turns any of these values back into its four characters by taking the lowest
    ''' byte first.
    ''' </summary>
    Public Enum FourCCValue As Integer
        VIDS = &H53444956
        VIDC = &H43444956
        AUDS = &H53445541   'audio signals
        MIDS = &H5344494D   'motion status
        TXTS = &H53545854   'text status
        MJPG = &H47504A4D
        MPG4 = &H3447504D
        WMV1 = &H31564D57
        WMV2 = &H32564D57
        WMV3 = &H33564D57
        VIP4 = &H34504956
        UYVY = &H59565955
        YUY2 = &H32595559
        YUYV = &H56595559
        YVYU = &H55595659
        I420 = &H30323449
        IYUV = &H56555949
        YV12 = &H32315659
        Y41P = &H50313459
    End Enum
    ''' <summary>
    ''' The same codec names carry different numbers in FileFormat, IPFileFormat and StreamingMode,
    ''' so a value from one enum cannot be cast to another. For example, VIP4 is 3 here, 4 in
    ''' IPFileFormat and 1 in StreamingMode.
    ''' </summary>
    Public Enum FileFormat As Integer
        MJPEG = 0
        MPEG4 = 1
        WMV = 2
        VIP4 = 3
        DIVX = 4
        SynWMV = 10
        UNCOMPRESSED = 20
        UNKNOWN = 100
    End Enum
    Public Enum IPFileFormat As Integer
        SYSDefault = 0
        MJPEG = 1
        WMV = 2
        SyncWMV = 3
        VIP4 = 4
        DIVX = 5
    End Enum
    ''' <summary>
    ''' Backed by Byte, so every member fits in a single byte; Unknown uses 255, the largest Byte
    ''' value.
    ''' </summary>
    Public Enum StreamingMode As Byte
        MJEPG = 0
        VIP4 = 1
        WMV = 2
        DIVX = 3
        PCMAudio = 10
        AVI = 11
        WMVSYNC = 21
        Unknown = 255
    End Enum
    Public Enum COLOR_PARAM As Integer
        BRIGHTNESS = 0
        CONTRAST = 1
        HUE = 2
        SATURATION = 3
        SHARPNESS = 4
    End Enum
    ''' <summary>
    ''' isNCPBoard, isMPBoard and isECPBoard match these member names as strings, not these numbers.
    ''' The HICAP and CAT3D names, USB_CAP_400 and CAP4000 appear in none of their lists.
    ''' </summary>
    Public Enum BoardModel As Short
        HICAP25 = &HC
        HICAP50 = &H2
        HICAP100 = &H3
        HICAP200 = &H7
        CAT3D_ID_CAP02 = &HD
        CAT3D_ID_CAP04 = &HE
        CAT3D_ID_CAP08 = &HF
        CAT3D_ID_MP404 = &H10
        USB_CAP_400 = &H65
        CAP3000 = &H101
        CAP2000 = &H102
        CAP1000 = &H103
        CAP100 = &H104
        CAP4000 = &H120
        NCP1000 = &H112
        NCP1200 = &H110
        NCP1200A = &H113
        NCP3000 = &H111
        NCP3000V2 = &H121
        NCP3100V2 = &H116
        NCP3200 = &H114
        NCP3100V4 = &H117
        NCP3000V4 = &H118
        NCP100V4 = &H119
        NCP1000V4 = &H11A
        NCP2000V4 = &H11C
        NCP3200V4 = &H11D
        ECP480 = &H1AC
        ECP240 = &H1AB
        ECP120 = &HF1
        ECP240_32 = &H13A
        ECP120_8 = &H1A11
        MP240 = &H1A7
        MP480 = &H11A7
        MP720 = &H11A8
        MP960 = &H11A9
        MP2405 = &H11A9
        MP2406 = &H11AA
        MP2407 = &H11AB
        MP2408 = &H11AC
    End Enum

    ''' <summary>
    ''' Fields follow the Win32 BITMAPINFOHEADER order and sizes, 40 bytes in all, and VB structures
    ''' are laid out sequentially by default, so the structure can be marshalled as that header.
    ''' </summary>
    Public Structure BITMAPINFOHEADER
        Public biSize As Integer
        Public biWidth As Integer
        Public biHeight As Integer
        Public biPlanes As Short
        Public biBitCount As Short
        Public biCompression As Integer
        Public biSizeImage As Integer
        Public biXPelsPerMeter As Integer
        Public biYPelsPerMeter As Integer
        Public biClrUsed As Integer
        Public biClrImportant As Integer
    End Structure

    ''' <summary>
    ''' Eight 16-bit fields in the Win32 SYSTEMTIME order, 16 bytes in all.
    ''' </summary>
    Public Structure SystemTime
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

    ''' <summary>
    ''' m_epSave, m_strIPLast and m_strPortLast form a one-entry endpoint cache that SetIPAddress
    ''' fills and StartClient reads. Being Shared, the cache is the same for every caller in the
    ''' process.
    ''' </summary>
    Public Shared m_epSave As IPEndPoint
    Public Shared m_strIPLast As String
    Public Shared m_strPortLast As String
    ''' <summary>
    ''' Index into the DNS address list used by every resolver here: SetIPAddress,
    ''' SendRemoteRequest, SendReceiveRemoteRequest, GeneralSocketRequest and LocalIPAddress. A host
    ''' that resolves to fewer addresses makes AddressList throw IndexOutOfRangeException.
    ''' </summary>
    Public Shared m_iCardIndex As Integer = 0

#Region "VFW helper"
    Public Enum LiveMode As Integer
        Unknown = 0
        Live = 1
        MotionZone = 2
        PrivateZone = 3
    End Enum

    Public Enum Resolution As Integer
        UNDEFINED = 0
        LOW = 1
        MEDIUM = 2
        HIGH = 3
        HIGHEST = 4
    End Enum
#End Region
    ''' <summary>
    ''' Native routine that writes its result into the caller's buffer r; MD5File passes a 32-byte
    ''' array.
    ''' </summary>
    <DllImport("aamd532.dll", EntryPoint:="MDFile")> _
    Private Shared Sub MDFile(ByVal f As String, ByVal r() As Byte)
    End Sub
    ''' <summary>
    ''' Native routine taking a string, a count t and an output buffer; MD5String passes Len(p) as t
    ''' and a 32-byte buffer.
    ''' </summary>
    <DllImport("aamd532.dll", EntryPoint:="MDStringFix")> _
    Private Shared Sub MDStringFix(ByVal f As String, ByVal t As Integer, ByVal r() As Byte)
    End Sub
    ''' <summary>
    ''' Both declarations bind the same native entry point. One marshals the input as a String, the
    ''' other passes raw bytes, and EncLen comes back by reference.
    ''' </summary>
    <DllImport("USN2MD5.dll", EntryPoint:="USN_TO_MD5")> _
    Public Shared Function USN_TO_MD5(ByVal strUsn As String, ByVal strLen As Integer, ByVal EncStr() As Byte, ByRef EncLen As Integer) As Integer
    End Function
    <DllImport("USN2MD5.dll", EntryPoint:="USN_TO_MD5")> _
    Public Shared Function USN_TO_MD5(ByVal strUsn() As Byte, ByVal strLen As Integer, ByVal EncStr() As Byte, ByRef EncLen As Integer) As Integer
    End Function
    ''' <summary>
    ''' Creates only the last level of the path. It returns False, the default result on Exit
    ''' Function, for an empty name, a name with no backslash, a missing parent or a MkDir failure.
    ''' CreateFolders builds deeper paths by calling this once per level.
    ''' </summary>
    Public Shared Function CreateFolder(ByVal strFolderName As String) As Boolean

        '-------------------------------------------------------------------------------
        ' THIS FUNCTION WILL CREATE A NEW FOLDER.
        '
        ' PARAMETERS:
        '
        ' NAME              TYPE / MODE     DESCRIPTION
        ' strFolderName     STRING          MAP PATH TO FILE
        '
        ' RETURN VALUE:     true if successfully created folder
        ' false if failed
        '---------------------------------------------------------------------------------

        Dim strParentFolder As String
        Dim iSearch As Short

        If Len(strFolderName) = 0 Then Exit Function

        'check if the folder already exists
        If Dir(strFolderName, FileAttribute.Directory) <> "" Then Return True

        'make sure there's no ending "\"
        'if so then remove it
        If Right(strFolderName, 1) = "\" Then
            ' Trimming the trailing separator lets InStrRev find the parent's separator:
            ' "D:\video\cam1\" becomes "D:\video\cam1", whose parent is "D:\video".
            strFolderName = Mid(strFolderName, 1, Len(strFolderName) - 1)
        End If

        'next make sure the parent of this folder exists
        'if not then error out
        iSearch = InStrRev(strFolderName, "\")
        ' A name without any backslash, such as a bare relative folder, has no parent to check and
        ' is refused.
        If iSearch = 0 Then
            Exit Function
        Else
            strParentFolder = Mid(strFolderName, 1, iSearch - 1)
        End If
        'next check if parent exists...if not error out
        If Dir(strParentFolder, FileAttribute.Directory) = "" Then
            Exit Function
        End If
        'if we made it this far we're OK to make a new folder

        Try
            ' MkDir errors, such as access denied or a folder that appeared in the meantime, land
            ' in the Catch and yield False.
            MkDir(strFolderName)
            Return True
        Catch ex As Exception
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Allocates a fixed 32-byte result and lets MDStringFix fill it; Len returns 0 for Nothing, so
    ''' a null string goes in with length 0.
    ''' </summary>
    Private Shared Function MD5String(ByVal p As String) As Byte()
        Dim r(31) As Byte
        Dim l As Integer = Len(p)
        MDStringFix(p, l, r)
        Return r
    End Function
    ''' <summary>
    ''' Errors from the native call are swallowed, and the Finally hands back the 32-byte buffer
    ''' either way, so callers always receive a 32-byte array, filled only when MDFile succeeded.
    ''' </summary>
    Private Shared Function MD5File(ByVal f As String) As Byte()
        Dim r(31) As Byte
        Try
            MDFile(f, r)
        Catch ex As Exception

        Finally
            MD5File = r
        End Try
    End Function
    ''' <summary>
    ''' Appends the 32 bytes from MD5File after the file's existing content and returns True once
    ''' they are written. VerifyAVICheckSum expects exactly one such trailer, so calling this twice
    ''' on a file stacks a second one.
    ''' </summary>
    Public Shared Function BurnAVICheckSum(ByVal f As String) As Boolean
        BurnAVICheckSum = False
        ''1. read file existed or not
        If Not System.IO.File.Exists(f) Then
            ' When the path is missing and ends in ".avi", the same base name with ".wmv" is tried
            ' instead, so "rec.avi" becomes "rec.wmv". A path with no "." makes Substring throw
            ' here, outside the Try, so the exception reaches the caller.
            Dim filetype As String = f.Substring(f.LastIndexOf(".")).ToLower
            If filetype.Equals(".avi") Then
                f = f.Substring(0, f.Length - 4) + ".wmv"
                If Not System.IO.File.Exists(f) Then Return False
            End If
        End If
        ''2. generate md5 code
        If Len(f) > 0 Then

            Dim fs As FileStream
            Dim r() As Byte
            Try

                r = MD5File(f)
                If Not r Is Nothing Then
                    If r.Length > 0 Then
                        ' Opening with FileMode.Open and write access does not truncate the file;
                        ' the Seek to the end makes the write an append.
                        fs = New FileStream(f, FileMode.Open, FileAccess.Write)
                        If Not fs Is Nothing Then
                            fs.Seek(0, SeekOrigin.End)
                            fs.Write(r, 0, r.Length)
                            fs.Flush()
                            fs.Close()
                            fs = Nothing
                            BurnAVICheckSum = True
                        End If
                    End If
                End If

            Catch ex As Exception
                ' fs is still Nothing if the FileStream constructor failed, so the guard avoids a
                ' second exception.
                If Not fs Is Nothing Then fs.Close()

            End Try


        End If

    End Function
    ''' <summary>
    ''' Checks and then renews the trailer written by BurnAVICheckSum. The last 32 bytes are read
    ''' and cut off, and the digest is recomputed over what remains. On a match, BurnAVICheckSum
    ''' appends a fresh trailer so the file ends as it started. A file shorter than 32 bytes makes
    ''' the Seek throw, giving False.
    ''' </summary>
    Public Shared Function VerifyAVICheckSum(ByVal f As String) As Boolean
        Dim r(31) As Byte
        Dim lCheckCode() As Byte
        VerifyAVICheckSum = False
        Dim fs As FileStream
        Dim flen As Long
        Try
            ' FileShare.ReadWrite lets the open succeed while another handle has the file open for
            ' reading or writing.
            fs = New FileStream(f, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
            flen = fs.Length
            Dim f1 As Long = fs.Seek(-32, SeekOrigin.End)
            fs.Read(r, 0, r.Length)
            ' The trailer must be removed before MD5File runs, because BurnAVICheckSum computed it
            ' over the file without the trailer.
            fs.SetLength(flen - r.Length)
            fs.Close()
            lCheckCode = MD5File(f)
            ' BitConverter.ToString renders each array as dash-separated hex, so equal strings
            ' mean all 32 bytes match.
            If BitConverter.ToString(lCheckCode) = BitConverter.ToString(r) Then
                If BurnAVICheckSum(f) Then VerifyAVICheckSum = True
            Else
                ' The stored checksum goes back, so a failed check leaves the file as it was.
                fs = New FileStream(f, FileMode.Append, FileAccess.Write)
                fs.Write(r, 0, r.Length)
                fs.Close()
            End If
        Catch ex As Exception
            If Not fs Is Nothing Then fs.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a multi-level path one segment at a time. "D:\a\b" splits into "D:", "a" and "b" and
    ''' is walked as "D:\", "D:\a\" and "D:\a\b\", calling CreateFolder for each level Dir does not
    ''' find. The return value comes from the final Dir check, not from the individual CreateFolder
    ''' results.
    ''' </summary>
    Public Shared Function CreateFolders(ByVal strFolderName As String) As Boolean

        '-------------------------------------------------------------------------------
        ' THIS FUNCTION WILL CREATE A NEW FOLDER.
        '
        ' PARAMETERS:
        '
        ' NAME              TYPE / MODE     DESCRIPTION
        ' strFolderName     STRING          MAP PATH TO FILE
        '
        ' RETURN VALUE:     true if successfully created folder
        ' false if failed
        '---------------------------------------------------------------------------------

        Dim strTemp As String
        Dim strArray() As String
        Dim i As Short
        Dim j As Integer
        Dim bReturn As Boolean
        Dim strFirst As String = ""

        ' Names under four characters, such as a bare drive root "D:\", are refused.
        If Len(strFolderName) < 4 Then Return False

        'check if the folder already exists
        If Dir(strFolderName, FileAttribute.Directory) <> "" Then Return True

        strArray = Split(strFolderName, "\")

        j = 0
        If Len(strFolderName) > 2 Then
            ' For a UNC path the server part cannot be created as a folder, so it is folded into
            ' the starting prefix. "\\srv\share\a" splits into "", "", "srv", "share" and "a"; the
            ' prefix becomes "\\srv\" and the loop starts at index 3 with "share".
            If strFolderName.Substring(0, 2) = "\\" Then
                strFirst = "\\" & strArray(2) & "\"
                j = 3
            End If
        End If
        ' Each level is created before the next is appended, so CreateFolder finds the parent it
        ' requires whenever the previous level succeeded.
        For i = j To UBound(strArray)
            strFirst = strFirst & strArray(i) & "\"
            If Dir(strFirst, FileAttribute.Directory) = "" Then
                CreateFolder(strFirst)
            End If
        Next
        Return Dir(strFolderName, FileAttribute.Directory) <> ""
    End Function

#Region "Net Validation"
    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal: it's becomes
    ''' it''s. CheckSingleQuote does the same.
    ''' </summary>
    Public Shared Function rq(ByVal strReplace As String) As String

        'takes a string and changes single quotes to double single quotes for API
        'this is a SQL Server procedural substitution
        rq = Replace(strReplace, "'", "''")

    End Function

    ''' <summary>
    ''' Returns def for DBNull and for anything whose string form is empty, which includes Nothing
    ''' because VB compares Nothing as equal to "". Other values, including 0 and "0", come back
    ''' unchanged as objects.
    ''' </summary>
    Public Shared Function nz(ByVal MyParam As Object, Optional ByVal def As Object = "") As Object

        'this function takes a variable and tests for null
        'if true then it calls nz
        Dim lReturn As Object

        'test for both a NULL object and a NULL String
        If Convert.IsDBNull(MyParam) Then
            lReturn = def
        ElseIf CStr(MyParam) = "" Then
            lReturn = def
        Else
            lReturn = MyParam
        End If

        Return lReturn

    End Function
    ''' <summary>
    ''' Returns 0 for DBNull or for any value IsNumeric rejects. Numeric input is returned as the
    ''' original object, so a numeric string such as "12" stays a String.
    ''' </summary>
    Public Shared Function nzero(ByVal MyParam As Object) As Object

        'test for both a NULL object and a NULL String
        If Convert.IsDBNull(MyParam) Then
            nzero = 0
        Else

            If IsNumeric(MyParam) = False Then
                nzero = 0
            Else
                nzero = MyParam
            End If
        End If
    End Function
    ''' <summary>
    ''' Searches the whole control tree under Container, Container itself included.
    ''' </summary>
    Public Shared Function FindControl(ByVal Container As Control, ByVal Name As String) As Control
        Return ElviVex.Management.VI.SearchControl(Container, Name)
    End Function
    ''' <summary>
    ''' Depth-first, pre-order search: the current control is tested before its children, and the
    ''' first match found down any branch wins. When nothing matches, the function falls through and
    ''' returns Nothing.
    ''' </summary>
    Private Shared Function SearchControl(ByVal Control_ As Control, ByVal Name_ As String) As Control
        Dim FoundControl_ As Control

        If Control_.Name = Name_ Then Return Control_

        Dim InnerControl_ As Control
        For Each InnerControl_ In Control_.Controls
            FoundControl_ = SearchControl(InnerControl_, Name_)

            If Not FoundControl_ Is Nothing Then
                Return FoundControl_

            End If

        Next
    End Function
    ''' <summary>
    ''' Returns the whole seconds from the file's creation time to its last access time, as counted
    ''' by DateDiff, and -1 if FileInfo or its properties throw.
    ''' </summary>
    Public Shared Function CheckFileStatus(ByVal filename As String) As Long
        Try
            Dim checkfileinfo As FileInfo = New FileInfo(filename)
            CheckFileStatus = DateDiff(DateInterval.Second, checkfileinfo.CreationTime, checkfileinfo.LastAccessTime)
        Catch ex As Exception
            CheckFileStatus = -1
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Resolves the host and rebuilds m_epSave only when the host string or port differs from the
    ''' cached pair, or when nothing is cached yet; otherwise the cached endpoint is reused without
    ''' a DNS lookup. Resolution errors propagate to the caller.
    ''' </summary>
    Public Shared Sub SetIPAddress(ByVal ipaddr As String, ByVal defaultPort As Integer)
        ' m_strPortLast is a String compared to the Integer port through implicit numeric
        ' conversion, so "11111" and 11111 count as equal.
        If ipaddr <> m_strIPLast Or m_strPortLast <> defaultPort Or m_epSave Is Nothing Then
            Dim hosts As IPHostEntry = Dns.Resolve(ipaddr)
            Dim addr As System.Net.IPAddress = hosts.AddressList(m_iCardIndex)
            m_epSave = New IPEndPoint(addr, defaultPort)
            m_strIPLast = ipaddr
            m_strPortLast = defaultPort
        End If
    End Sub
    ''' <summary>
    ''' Sends one serialized RequestHeader to the cached endpoint on the given port (11111 by
    ''' default) and reads the whole reply. It returns True only when the reply's first byte is 1;
    ''' any socket or resolution error returns False.
    ''' </summary>
    Public Shared Function StartClient(ByVal IPAddr As String, ByVal request As RequestHeader, Optional ByVal defaultPort As Integer = 11111) As Boolean
        Dim bytesSent As Integer
        Dim bytesRecv As Integer
        Try
            SetIPAddress(IPAddr, defaultPort)
            If m_epSave Is Nothing Then Return False
            Dim sender As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            sender.Connect(m_epSave)
            Dim bSend() As Byte = ClassToStream.SerializeToArray(request)

            bytesSent = sender.Send(bSend)


            Dim bData() As Byte
            bytesSent = 1
            Dim iIncoming As Integer = 0
            Dim bReturn(1) As Byte
            ' Receive returns 0 only when the server closes its side, so this loop ends only after
            ' the peer closes the connection. Each chunk is appended to bReturn, which grows to
            ' exactly the number of bytes received.
            While bytesSent > 0
                ReDim bData(8192)
                bytesSent = sender.Receive(bData)
                If bytesSent > 0 Then
                    ReDim Preserve bReturn(iIncoming + bytesSent - 1)
                    Array.Copy(bData, 0, bReturn, iIncoming, bytesSent)
                    iIncoming += bytesSent
                End If
            End While
            sender.Shutdown(SocketShutdown.Both)

            sender.Close()
            ' When no bytes arrive, bReturn keeps its initial zeroed two-byte contents, so this
            ' check fails and False is returned.
            If bReturn(0) = 1 Then Return True

        Catch ex As Exception

        End Try
        Return False
    End Function

#Region "Common and calling functions"

    ''' <summary>
    ''' Returns the server part of a UNC path: "\\server1\video" drops its first two characters and
    ''' is cut at the next backslash, giving "server1". Input shorter than two characters, or with
    ''' no backslash after the server, makes Substring throw, which yields an empty string.
    ''' </summary>
    Public Shared Function ExtractIP(ByVal fullPath As String) As String
        Try
            Dim tmpstr As String
            tmpstr = fullPath.Substring(2)
            Return tmpstr.Substring(0, tmpstr.IndexOf("\"))
        Catch ex As Exception

        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Pads with spaces or truncates to exactly iLengTh characters. "abc" with 5 gives "abc  ",
    ''' "abcdef" with 4 gives "abcd", and Nothing with 5 gives five spaces.
    ''' </summary>
    Public Shared Function SpaceString(ByVal originalStr As Object, ByVal iLengTh As Integer) As String
        If originalStr Is Nothing Then Return Space(iLengTh)
        Dim ilen As Integer = Len(CStr(originalStr))
        If ilen >= iLengTh Then Return Left(CStr(originalStr), iLengTh)
        Return CStr(originalStr) & Space(iLengTh - ilen)


    End Function
    ''' <summary>
    ''' Decodes any image GDI+ can read from the bytes and re-encodes it as JPEG. When decoding or
    ''' encoding fails, the original array is returned unchanged.
    ''' </summary>
    Public Shared Function ConvertJPEGImage(ByVal aReturn() As Byte) As Byte()
        Dim oreader As MemoryStream = New MemoryStream(aReturn)
        Dim owriter As MemoryStream = New MemoryStream()
        Try
            Dim bmp As Bitmap = New Bitmap(oreader)

            bmp.Save(owriter, System.Drawing.Imaging.ImageFormat.Jpeg)
            aReturn = owriter.ToArray()

        Catch ex As Exception
        Finally
            If (Not (oreader Is Nothing)) Then
                oreader.Close()
            End If
            If (Not (owriter Is Nothing)) Then
                owriter.Close()
            End If
        End Try
        Return aReturn
    End Function
    ''' <summary>
    ''' Resolves and connects on every call, sends the serialized request and closes without reading
    ''' any reply. All errors, DNS failures included, are swallowed, so the caller gets no signal of
    ''' success.
    ''' </summary>
    Public Shared Sub SendRemoteRequest(ByVal IPAddr As String, ByVal request As RequestHeader, Optional ByVal CMDPort As Integer = 11111)
        ''' Need Start a Client To server with this information
        Dim bytesSent As Integer
        Try
            Dim hosts As IPHostEntry = Dns.Resolve(IPAddr)
            Dim addr As System.Net.IPAddress = hosts.AddressList(m_iCardIndex)
            Dim epSave As New IPEndPoint(addr, CMDPort)

            Dim sender As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            sender.Connect(epSave)
            Dim bSend() As Byte = ClassToStream.SerializeToArray(request)

            bytesSent = sender.Send(bSend)

            sender.Shutdown(SocketShutdown.Both)

            sender.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Like SendRemoteRequest, but reads the reply until the server closes the connection and
    ''' returns it through version. On any error, version keeps whatever value it had.
    ''' </summary>
    Public Shared Sub SendReceiveRemoteRequest(ByVal IPAddr As String, ByVal request As RequestHeader, ByRef version As String, Optional ByVal CMDPort As Integer = 11111)
        Dim bytesSent As Integer
        Try
            Dim hosts As IPHostEntry = Dns.Resolve(IPAddr)
            Dim addr As System.Net.IPAddress = hosts.AddressList(m_iCardIndex)
            Dim epSave As New IPEndPoint(addr, CMDPort)

            Dim sender As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            sender.Connect(epSave)
            Dim bSend() As Byte = ClassToStream.SerializeToArray(request)

            bytesSent = sender.Send(bSend)


            Dim bData() As Byte
            bytesSent = 1
            Dim iIncoming As Integer = 0
            While bytesSent > 0
                ReDim bData(8192)
                bytesSent = sender.Receive(bData)
                If bytesSent > 0 Then
                    ' Each received chunk is deserialized on its own and overwrites version, so
                    ' the reply must arrive in a single Receive of at most 8193 bytes to be read
                    ' intact.
                    version = ClassToStream.DeserializeObject(bData)
                End If
            End While
            sender.Shutdown(SocketShutdown.Both)

            sender.Close()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Image and Bitmap process"

    ''' <summary>
    ''' Builds a complete JPEG by placing the fixed originalHeader table in front of the frame bytes
    ''' after their first 20. It then decodes the result through Bitmap and saves it with the GDI+
    ''' JPEG encoder, so the file on disk is a re-encoded image. Any failure, including a frame
    ''' shorter than 20 bytes, is swallowed.
    ''' </summary>
    Public Shared Sub SaveTOJPG(ByVal tmpArray() As Byte, ByVal fileName As String)
        '' Save the frame to Jpg file here
        Dim originalHeader() As Byte = {255, 216, 255, 224, 0, 16, 74, 70, 73, 70, 0, 1, 1, 0, 0, 1, 0, 1, 0, 0, 255, 196, 1, 162, _
        0, 0, 1, 5, 1, 1, 1, 1, 1, 1, 0, 0, 0, 0, 0, 0, 0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 1, _
        0, 3, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 0, 0, 0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 16, 0, _
        2, 1, 3, 3, 2, 4, 3, 5, 5, 4, 4, 0, 0, 1, 125, 1, 2, 3, 0, 4, 17, 5, 18, 33, 49, 65, 6, 19, _
        81, 97, 7, 34, 113, 20, 50, 129, 145, 161, 8, 35, 66, 177, 193, 21, 82, 209, 240, 36, 51, 98, 114, 130, _
        9, 10, 22, 23, 24, 25, 26, 37, 38, 39, 40, 41, 42, 52, 53, 54, 55, 56, 57, 58, 67, 68, 69, 70, 71, 72, _
        73, 74, 83, 84, 85, 86, 87, 88, 89, 90, 99, 100, 101, 102, 103, 104, 105, 106, 115, 116, 117, 118, 119, 120, 121, 122, _
        131, 132, 133, 134, 135, 136, 137, 138, 146, 147, 148, 149, 150, 151, 152, 153, 154, 162, 163, 164, 165, 166, 167, 168, 169, 170, _
        178, 179, 180, 181, 182, 183, 184, 185, 186, 194, 195, 196, 197, 198, 199, 200, 201, 202, 210, 211, 212, 213, 214, 215, 216, 217, _
        218, 225, 226, 227, 228, 229, 230, 231, 232, 233, 234, 241, 242, 243, 244, 245, 246, 247, 248, 249, 250, 17, 0, 2, 1, 2, 4, 4, _
        3, 4, 7, 5, 4, 4, 0, 1, 2, 119, 0, 1, 2, 3, 17, 4, 5, 33, 49, 6, 18, 65, 81, 7, 97, 113, 19, 34, 50, 129, _
        8, 20, 66, 145, 161, 177, 193, 9, 35, 51, 82, 240, 21, 98, 114, 209, 10, 22, 36, 52, 225, 37, 241, 23, 24, 25, 26, 38, _
        39, 40, 41, 42, 53, 54, 55, 56, 57, 58, 67, 68, 69, 70, 71, 72, 73, 74, 83, 84, 85, 86, 87, 88, 89, 90, _
        99, 100, 101, 102, 103, 104, 105, 106, 115, 116, 117, 118, 119, 120, 121, 122, 130, 131, 132, 133, 134, 135, 136, 137, _
        138, 146, 147, 148, 149, 150, 151, 152, 153, 154, 162, 163, 164, 165, 166, 167, 168, 169, 170, 178, 179, 180, 181, 182, _
        183, 184, 185, 186, 194, 195, 196, 197, 198, 199, 200, 201, 202, 210, 211, 212, 213, 214, 215, 216, 217, 218, 226, 227, _
        228, 229, 230, 231, 232, 233, 234, 242, 243, 244, 245, 246, 247, 248, 249, 250}
        Dim len As Integer = originalHeader.Length

        ' The first 20 bytes of each frame are discarded and replaced by the whole originalHeader.
        Dim dropskip As Integer = 20
        Dim lResult As Bitmap
        Try
            ' The combined length is the frame length plus the header length minus the 20 dropped
            ' bytes; a 5,000-byte frame gives the header length plus 4,980.
            Dim sumLen As Integer = tmpArray.Length + originalHeader.Length - dropskip
            Dim sumArray(sumLen - 1) As Byte
            Array.Copy(originalHeader, 0, sumArray, 0, originalHeader.Length)
            Array.Copy(tmpArray, dropskip, sumArray, originalHeader.Length, tmpArray.Length - dropskip)
            Dim mis As MemoryStream = New MemoryStream(sumArray)
            If Not mis Is Nothing Then
                lResult = New Bitmap(mis)
                lResult.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg) ''' VIPRE false postive
                mis.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "SQL Server Helper"
    ''' <summary>
    ''' Splits the string on ";" and each part on "=", matching the keys SERVER, DATABASE, UID and
    ''' PWD after trimming and upper-casing, so "server = db1" sets strIPAddress to "db1". Returns
    ''' True only when all four are non-empty. A value containing "=" keeps only its text before the
    ''' second "=". A part whose key matches but has no "=" throws IndexOutOfRangeException to the
    ''' caller.
    ''' </summary>
    Public Shared Function SplitConnectionString(ByVal connStr As String, ByRef strIPAddress As String, ByRef strDatabase As String, ByRef strUserID As String, ByRef strPassword As String) As Boolean
        Dim lstr() As String
        Dim lStr2() As String

        Dim i As Integer

        lstr = Split(connStr, ";")
        strIPAddress = String.Empty
        strDatabase = String.Empty
        strUserID = String.Empty
        strPassword = String.Empty

        For i = LBound(lstr) To UBound(lstr)
            lStr2 = Split(lstr(i), "=")
            If UCase(Trim(lStr2(0))) = "SERVER" Then strIPAddress = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "DATABASE" Then strDatabase = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "UID" Then strUserID = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "PWD" Then strPassword = Trim(lStr2(1))
        Next i

        If Len(strIPAddress) = 0 Or Len(strDatabase) = 0 Or Len(strUserID) = 0 Or Len(strPassword) = 0 Then
            Return False
        Else
            Return True

        End If
    End Function
    ''' <summary>
    ''' Same parsing as the overload above, plus "CONNECT TIMEOUT" into strConnection. strConnection
    ''' is not cleared first and is not required for True, so it keeps the caller's value when the
    ''' key is absent.
    ''' </summary>
    Public Shared Function SplitConnectionString(ByVal connStr As String, ByRef strIPAddress As String, ByRef strDatabase As String, ByRef strUserID As String, ByRef strPassword As String, ByRef strConnection As String) As Boolean
        Dim lstr() As String
        Dim lStr2() As String

        Dim i As Integer

        lstr = Split(connStr, ";")
        strIPAddress = String.Empty
        strDatabase = String.Empty
        strUserID = String.Empty
        strPassword = String.Empty

        For i = LBound(lstr) To UBound(lstr)
            lStr2 = Split(lstr(i), "=")
            If UCase(Trim(lStr2(0))) = "SERVER" Then strIPAddress = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "DATABASE" Then strDatabase = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "UID" Then strUserID = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "PWD" Then strPassword = Trim(lStr2(1))
            If UCase(Trim(lStr2(0))) = "CONNECT TIMEOUT" Then strConnection = Trim(lStr2(1))
        Next i

        If Len(strIPAddress) = 0 Or Len(strDatabase) = 0 Or Len(strUserID) = 0 Or Len(strPassword) = 0 Then
            Return False
        Else
            Return True

        End If
    End Function

#End Region



    Public Shared Function CheckSingleQuote(ByVal inStr As String) As String
        CheckSingleQuote = Replace(inStr, "'", "''")
    End Function

#Region "JPEG From Client  "
    ''' <summary>
    ''' Decodes the bytes as an image to read its pixel size; on any decode failure, w and h are set
    ''' to 0.
    ''' </summary>
    Public Shared Sub GetResolution(ByVal read() As Byte, ByRef w As Integer, ByRef h As Integer)
        '' convert byte to original data
        Dim lResult As Bitmap
        Dim mis As MemoryStream
        Try

            mis = New MemoryStream(read)
            lResult = New Bitmap(mis)
            w = lResult.Width
            h = lResult.Height

        Catch ex As Exception
            w = 0
            h = 0
        Finally
            mis.Close()
        End Try
    End Sub
#End Region
    Public Shared Function ConvertBool(ByVal value As Boolean) As Integer
        If value = True Then Return 1
        Return 0

    End Function

    ''' <summary>
    ''' Sums the file lengths in path and, recursively, in every subfolder; a missing path gives 0.
    ''' </summary>
    Public Shared Function GetFolderSize(ByVal path As String) As Long
        Dim filelist() As String
        Dim fileData As FileInfo
        Dim iLoop As Integer

        If Directory.Exists(path) = False Then Return 0

        Try
            filelist = Directory.GetFiles(path)
            For iLoop = 0 To filelist.Length - 1
                If File.Exists(filelist(iLoop)) Then
                    fileData = New FileInfo(filelist(iLoop))
                    GetFolderSize += fileData.Length
                    fileData = Nothing
                End If
            Next
            filelist = Directory.GetDirectories(path)
            For iLoop = 0 To filelist.Length - 1
                If Directory.Exists(filelist(iLoop)) Then
                    GetFolderSize += GetFolderSize(filelist(iLoop))
                End If
            Next
        Catch ex As Exception
            ' An exception at any level replaces that level's running total with 0, dropping files
            ' already counted there. A failing subfolder only zeroes its own call, because its
            ' exception is caught inside that recursive call.
            GetFolderSize = 0
        End Try

    End Function
    ''' <summary>
    ''' Tests that a database connection works by running a count over SYS_Servers, using the
    ''' registry value DataConnectionString. When that value is shorter than 10 characters, a fixed
    ''' local connection string is used instead. Once that string connects, it is written back to
    ''' the registry, and the result is then the registry write's result.
    ''' </summary>
    Public Shared Function CheckSQLServer() As Boolean
        Dim bUpdatedToLocalHost As Boolean = False
        Dim qrySQLServers As String = "select count(*) from SYS_Servers"

        CheckSQLServer = False

        Dim connString As String
        connString = ElviVex.Management.Reg.VIGetRegistryValue("DataConnectionString")
        ' The 10-character threshold treats a missing or near-empty registry value as unset.
        If Len(connString) < 10 Then
            bUpdatedToLocalHost = True
            connString = "SERVER=127.0.0.1;UID=sa;PWD=YOUR_SA_PASSWORD;Database=Insight;Connect Timeout=5"
        Else
            ' When DB.bEncrypt is True, the stored string goes through Crypto.DecryptString first.
            ' A 5-second Connect Timeout is appended if the string has none, so an unreachable
            ' server fails quickly.
            If DB.bEncrypt Then connString = Crypto.DecryptString(connString)
            If connString.IndexOf("Connect Timeout") < 0 Then
                connString = connString & ";Connect Timeout=5"
            End If
        End If

        ' A reader that is not Nothing is taken as proof that the query ran; it is closed at once
        ' because only reachability matters here.
        Dim rd As SqlClient.SqlDataReader = ElviVex.Management.DB.VIExecuteReaderWithTimeout(connString, qrySQLServers)
        If Not rd Is Nothing Then
            rd.Close()
            '' OK means we can have a valid database connection
            CheckSQLServer = True
            If bUpdatedToLocalHost Then
                If DB.bEncrypt Then
                    ' The stored string omits the Connect Timeout part; the next call re-adds it
                    ' in the branch above, since the stored value is then at least 10 characters
                    ' long.
                    CheckSQLServer = ElviVex.Management.Reg.VISetRegistryValue("DataConnectionString", Crypto.EncryptString("SERVER=127.0.0.1;UID=sa;PWD=YOUR_SA_PASSWORD;Database=Insight"))
                Else
                    CheckSQLServer = ElviVex.Management.Reg.VISetRegistryValue("DataConnectionString", "SERVER=127.0.0.1;UID=sa;PWD=YOUR_SA_PASSWORD;Database=Insight")
                End If


            End If

        End If

        Return CheckSQLServer
    End Function


    ''' <summary>
    ''' Returns the address at m_iCardIndex among those DNS gives for this machine's host name; the
    ''' order of that list decides which adapter is reported.
    ''' </summary>
    Public Shared Function LocalIPAddress() As String
        Dim hosts As IPHostEntry = Dns.Resolve(Dns.GetHostName)
        Dim addr As System.Net.IPAddress = hosts.AddressList(m_iCardIndex)
        Return addr.ToString
    End Function
    ''' <summary>
    ''' Encrypts the ASCII bytes of strText with DES, keyed by the first eight characters of
    ''' strEncrKey, using the fixed IV shared with Decrypt. Characters outside ASCII become "?"
    ''' before encryption. A key shorter than eight bytes, or any other failure, returns Nothing.
    ''' </summary>
    Public Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As Byte()
        Dim bReturn() As Byte
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

        Try
            byKey = System.Text.Encoding.ASCII.GetBytes(Left(strEncrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = System.Text.Encoding.ASCII.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            bReturn = ms.ToArray()
        Catch ex As Exception
            bReturn = Nothing
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Reverses Encrypt and needs the same eight key characters and the same IV. It returns the
    ''' plaintext decoded as ASCII. A wrong key usually ends in a padding error, which returns an
    ''' empty string.
    ''' </summary>
    Public Shared Function Decrypt(ByVal inputByteArray() As Byte, ByVal sDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim sReturn As String
        Try
            byKey = System.Text.Encoding.ASCII.GetBytes(Left(sDecrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.ASCII
            sReturn = encoding.GetString(ms.ToArray())
        Catch ex As Exception
            sReturn = String.Empty
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Lists either the subfolders of strPath (isFolder True) or its .avi files followed by its
    ''' .wmv files. It returns the list as a BinaryFormatter-serialized String array that
    ''' ReverseFileCollection turns back into strings.
    ''' </summary>
    Public Shared Function LoadFileCollection(ByVal strPath As String, ByVal isFolder As Boolean) As Byte()
        ''load all files or folders locate in the strPath
        Dim Darray() As String
        Dim Varray() As String
        Dim VWarray() As String
        Dim dfolder As Integer
        Dim vfolder As Integer
        Dim ICount As Integer
        Dim bReturn(0) As Byte
        ' This single &HDE byte is what the caller receives when the directory cannot be listed;
        ' ReverseFileCollection cannot deserialize it and returns Nothing.
        bReturn(0) = &HDE
        Try
            '' get child folders
            If isFolder Then ''get folder list under foldername \cameras\22-65556565665\22
                Darray = Directory.GetDirectories(strPath)

            Else
                ''get all avi file list at this level
                Darray = Directory.GetFiles(strPath, "*.avi")
                Varray = Directory.GetFiles(strPath, "*.wmv")

                If Not Darray Is Nothing Then
                    dfolder = Darray.Length
                End If
                If Not Varray Is Nothing Then
                    vfolder = Varray.Length
                End If
                ' Grows Darray to hold both lists and appends the .wmv names after the .avi ones.
                ' With no files of either kind, the ReDim to an upper bound of -1 leaves an empty
                ' array.
                ReDim Preserve Darray(dfolder + vfolder - 1)

                For ICount = 0 To vfolder - 1
                    Darray(ICount + dfolder) = Varray(ICount)
                Next

            End If

        Catch ex As Exception
            Return bReturn
        End Try
        '' 1. do serialization

        Dim msi As MemoryStream
        Try
            msi = New MemoryStream()
            Dim bw As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            bw.Serialize(msi, Darray)

            ' GetBuffer returns the stream's whole internal buffer, which can be longer than the
            ' serialized data; the deserializer stops at the end of the serialized graph and
            ' ignores the extra bytes.
            bReturn = msi.GetBuffer()


        Catch ex As Exception

        Finally
            msi.Close()
        End Try
        Return bReturn

    End Function
    ''' <summary>
    ''' Deserializes the bytes made by LoadFileCollection. Any failure returns Nothing, including
    ''' the one-byte marker or a payload naming types the binder rejects.
    ''' </summary>
    Public Shared Function ReverseFileCollection(ByVal aByteStream() As Byte) As String()
        ''reverse the bytes Back to string()
        Dim lReturn() As String
        Dim msi As MemoryStream
        Try
            ''aByteStream is the Full Byte Array
            msi = New MemoryStream(aByteStream)
            Dim bwRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' The binder limits deserialization to String arrays and Strings, so a stream naming
            ' any other type throws before an object of that type is created.
            bwRead.Binder = New FileCollectionBinder()
            lReturn = bwRead.Deserialize(msi)
        Catch ex As Exception

        Finally
            msi.Close()
        End Try
        Return lReturn
    End Function

    ''' <summary>
    ''' Maps the two type names that a file list serializes to, and throws SerializationException
    ''' for every other name, whatever assembly it claims.
    ''' </summary>
    Private Class FileCollectionBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = "System.String[]" Then Return GetType(String())
            If typeName = "System.String" Then Return GetType(String)
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in file collection: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Opens a TCP connection to ip:port and sends the serialized RH. When needReturn is True, it
    ''' reads until the server closes its side and returns every byte received. Returns Nothing when
    ''' no reply is wanted, when nothing arrives, or on any socket error. DNS errors happen before
    ''' the Try and reach the caller.
    ''' </summary>
    Public Shared Function GeneralSocketRequest(ByVal ip As String, ByVal port As Integer, ByVal RH As RequestHeader, ByVal needReturn As Boolean) As Byte()
        Dim hosts As IPHostEntry = Dns.Resolve(ip)
        Dim addr As System.Net.IPAddress = hosts.AddressList(m_iCardIndex)
        Dim epSave As New IPEndPoint(addr, port)
        Dim usock As Socket
        Dim bytesSent As Integer
        Dim bReturn() As Byte

        Try
            usock = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            usock.Connect(epSave)
            Dim bSend() As Byte = ClassToStream.SerializeToArray(RH)
            bytesSent = usock.Send(bSend)
            ' Returning here still runs the Finally, so the socket is closed right after the send.
            If Not needReturn Then Return Nothing
            bytesSent = 1
            Dim iIncoming As Integer = 0
            While bytesSent > 0
                Dim bData(8192) As Byte
                bytesSent = usock.Receive(bData)
                If bytesSent > 0 Then
                    ReDim Preserve bReturn(iIncoming + bytesSent - 1)
                    Array.Copy(bData, 0, bReturn, iIncoming, bytesSent)
                    iIncoming += bytesSent
                End If
            End While


        Catch ex As Exception
            ' On error, the socket is shut down if still connected and then closed, and bReturn is
            ' cleared so a partial reply is never returned. usock is set to Nothing so the outer
            ' Finally does not close it a second time.
            Try
                If Not usock Is Nothing Then
                    If usock.Connected Then usock.Shutdown(SocketShutdown.Both)
                    usock.Close()

                End If

            Catch ex2 As Exception
            Finally

                usock = Nothing
                bReturn = Nothing
            End Try

        Finally
            If Not usock Is Nothing Then usock.Close()
        End Try
        Return bReturn

    End Function

    ''' <summary>
    ''' Runs usp_IP_ImageURL for the camera and copies ImageURL, UserName and Password from its
    ''' first row. All three start empty and stay empty when there is no row or the call fails.
    ''' </summary>
    Public Shared Sub GetIPSettings(ByVal lcameraid As Integer, ByRef url As String, ByRef username As String, ByRef password As String)
        Dim qrySQL As String
        Dim drCamera As SqlClient.SqlDataReader
        url = String.Empty
        username = String.Empty
        password = String.Empty
        ' The id is appended to the procedure name to form the command text, so camera 7 sends
        ' "usp_IP_ImageURL 7".
        qrySQL = "usp_IP_ImageURL " & lcameraid
        Try
            drCamera = ElviVex.Management.DB.VIExecuteReader(qrySQL, "")
            If Not drCamera Is Nothing Then
                If drCamera.Read() Then
                    ' A DBNull column makes the assignment throw; the Catch then leaves this field
                    ' and the later ones empty.
                    url = drCamera("ImageURL")
                    username = drCamera("UserName")
                    password = drCamera("Password")
                End If
                drCamera.Close()
                drCamera = Nothing
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the camera's stored ImageURL only when it has no user name and the URL is non-empty.
    ''' Otherwise it returns the relative page "IPImage.asp?CameraID=" plus the id, for example
    ''' "IPImage.asp?CameraID=7".
    ''' </summary>
    Public Shared Function GetIPSettings(ByVal lcameraid As Integer) As String
        Dim qrySQL As String
        Dim drCamera As SqlClient.SqlDataReader
        Dim lreturn As String
        Dim url As String = String.Empty
        Dim username As String = String.Empty
        Dim password As String = String.Empty
        lreturn = String.Empty
        qrySQL = "usp_IP_ImageURL " & lcameraid
        Try
            drCamera = ElviVex.Management.DB.VIExecuteReader(qrySQL, "")
            If Not drCamera Is Nothing Then
                If drCamera.Read() Then
                    url = drCamera("ImageURL")
                    username = drCamera("UserName")
                    password = drCamera("Password")
                End If
                drCamera.Close()
                drCamera = Nothing
            End If

        Catch ex As Exception

        End Try
        ' Not binds tighter than And but looser than the comparison, so this reads (Not
        ' (Len(username) > 0)) And (Len(url) > 0).
        If Not Len(username) > 0 And Len(url) > 0 Then
            lreturn = url
        Else
            lreturn = "IPImage.asp?CameraID=" & lcameraid
        End If
        Return lreturn

    End Function

    ''' <summary>
    ''' Cuts oldValue at the first occurrence of searchStr, so "cam.avi" with "." gives "cam". A
    ''' match at position 0, or no match, returns the string unchanged.
    ''' </summary>
    Public Shared Function RemoveRightPart(ByVal oldValue As String, ByVal searchStr As String) As String
        Dim pos As Integer
        pos = oldValue.IndexOf(searchStr)
        If pos > 0 Then
            Return oldValue.Substring(0, pos)
        End If
        Return oldValue
    End Function

    ''' <summary>
    ''' Writes the bytes to filename as they are, replacing any existing file; nothing here checks
    ''' that they form a JPEG.
    ''' </summary>
    Public Shared Sub SaveToJPEG(ByVal read() As Byte, ByVal filename As String)
        Dim fswrite As FileStream = New FileStream(filename, FileMode.Create)
        Dim briter As BinaryWriter = New BinaryWriter(fswrite)
        briter.Write(read, 0, read.Length)
        fswrite.Close()
        briter.Close()
    End Sub
    ''' <summary>
    ''' Same as SaveToJPEG but writes only the first read_len bytes, so a reused, oversized buffer
    ''' can be saved without copying it first.
    ''' </summary>
    Public Shared Sub SaveToJPEGEx(ByVal read() As Byte, ByVal read_len As Integer, ByVal filename As String)
        Dim fswrite As FileStream = New FileStream(filename, FileMode.Create)
        Dim briter As BinaryWriter = New BinaryWriter(fswrite)
        briter.Write(read, 0, read_len)
        fswrite.Close()
        briter.Close()

    End Sub
    ''' <summary>
    ''' Copies tmpSize bytes starting at the raw address tmp into a managed array and writes them to
    ''' filename through SaveToJPEG.
    ''' </summary>
    Public Shared Sub RecordYUV(ByVal tmp As Integer, ByVal tmpSize As Integer, ByVal filename As String)
        Dim tmpArray(tmpSize - 1) As Byte
        Dim iptr2 As IntPtr
        iptr2 = New IntPtr(tmp)
        Marshal.Copy(iptr2, tmpArray, 0, tmpSize)
        SaveToJPEG(tmpArray, filename)
        iptr2 = Nothing
    End Sub

    ''' <summary>
    ''' Reads the whole file into one array; fs.Length is narrowed to Integer for ReadBytes, so a
    ''' file longer than Integer.MaxValue bytes throws on that conversion.
    ''' </summary>
    Public Shared Function ReadYUV(ByVal fName As String) As Byte()
        Dim fs As New FileStream(fName, IO.FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim bt As Byte()
        bt = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()
        Return bt
    End Function

    ''' <summary>
    ''' Builds the four-character code from the lowest byte upward, one character per byte, so
    ''' &amp;H64636261 gives "abcd".
    ''' </summary>
    Public Shared Function FourCCToString(ByVal fourCC As Integer) As String

        Dim strFourCC As String
        Dim iFourCC As Integer = fourCC

        For i As Integer = 1 To 4
            strFourCC = strFourCC & Chr(iFourCC Mod 256)
            iFourCC = iFourCC \ 256
        Next i

        FourCCToString = strFourCC

    End Function
    ''' <summary>
    ''' Reverses the row order of a 32-bit-per-pixel image in place, swapping the first and last
    ''' rows and moving inward. It makes h \ 2 swaps, so for h = 5, rows 0/4 and 1/3 swap and row 2
    ''' stays.
    ''' </summary>
    Public Shared Sub FlipBitmap(ByVal ImageintPtr As System.IntPtr, ByVal w As Integer, ByVal h As Integer)
        '' this function will flip the original Bitmap with bottom row to the Top-left corner of the image
        Dim iLength As Integer = 4 * w
        Dim i As Integer
        Dim ptr1 As New IntPtr()
        Dim ptr2 As New IntPtr()
        Dim imgIterator As Long
        Dim img2Iterator As Long
        Dim tmpIntPtr As New IntPtr()
        Try
            imgIterator = ImageintPtr.ToInt64
            img2Iterator = imgIterator + iLength * (h - 1)
            ' A one-row scratch block from the unmanaged heap holds the first row during each
            ' three-step swap; the Finally frees it even when a copy throws.
            tmpIntPtr = Marshal.AllocHGlobal(iLength)
            For i = 1 To h \ 2
                ptr1 = New System.IntPtr(imgIterator)
                ptr2 = New System.IntPtr(img2Iterator)
                CopyMemory(tmpIntPtr, ptr1, iLength)
                CopyMemory(ptr1, ptr2, iLength)
                CopyMemory(ptr2, tmpIntPtr, iLength)
                imgIterator += iLength
                img2Iterator -= iLength
            Next
        Catch ex As Exception
            Return
        Finally
            Marshal.FreeHGlobal(tmpIntPtr)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the inclusive rectangle (x1, y1)-(x2, y2) of bmp into a new 24-bit bitmap returned
    ''' through bmpNew; x1 = 10 and x2 = 19 give a result 10 pixels wide. Both bitmaps are locked as
    ''' 24-bit RGB, so each pixel is 3 bytes and the source row offset is 3 * x1.
    ''' </summary>
    Public Shared Function GetPartBitmap(ByVal bmp As Bitmap, ByRef bmpNew As Bitmap, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer) As Boolean
        Dim inputData As Drawing.Imaging.BitmapData
        Dim ouputdata As Drawing.Imaging.BitmapData
        Dim i As Integer

        ' Rejects rectangles that leave the image or have no positive width or height; bmpNew is
        ' not touched in that case.
        If x2 > (bmp.Width - 1) Or y2 > (bmp.Height - 1) Or x1 < 0 Or y1 < 0 Or x1 >= x2 Or y1 >= y2 Then Return False

        bmpNew = New Bitmap(x2 - x1 + 1, y2 - y1 + 1, Drawing.Imaging.PixelFormat.Format24bppRgb)

        Dim lPosition As Integer = 3 * x1
        Try
            inputData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format24bppRgb)
            ouputdata = bmpNew.LockBits(New Rectangle(0, 0, bmpNew.Width, bmpNew.Height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format24bppRgb)
            Dim bmpStride1 As Integer = inputData.Stride
            Dim bmpStride2 As Integer = ouputdata.Stride
            Dim bmpPtr As Long = inputData.Scan0.ToInt64
            Dim bmpPtr2 As Long = ouputdata.Scan0.ToInt64
            For i = 0 To bmpNew.Height - 1
                ' Each destination row receives bmpStride2 bytes, the destination's padded row
                ' length, read from source row y1 + i starting at byte 3 * x1.
                RtlCopyMemory(bmpPtr2 + i * bmpStride2, bmpPtr + (y1 + i) * bmpStride1 + lPosition, bmpStride2)
            Next
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Not inputData Is Nothing Then
                bmp.UnlockBits(inputData)

            End If
            If Not ouputdata Is Nothing Then
                bmpNew.UnlockBits(ouputdata)

            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the pixels of bmp in imgArray as 24-bit rows in bottom-up order, the layout a DIB
    ''' uses. imgArray is reused when its length already equals stride * height, and reallocated
    ''' otherwise.
    ''' </summary>
    Public Shared Function GetFlipedBitmap(ByVal bmp As Bitmap, ByRef imgArray() As Byte) As Boolean
        Dim bmpData As System.Drawing.Imaging.BitmapData
        Dim arraySize As Integer
        Dim iterator As Integer
        Dim outBound As Long
        Dim srcPtr As IntPtr
        Dim destPtr As IntPtr
        Dim i As Integer
        Dim height As Integer = bmp.Height
        Try
            bmpData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format24bppRgb)
            iterator = bmpData.Stride
            arraySize = Math.Abs(iterator * height)
            If imgArray Is Nothing Then
                ReDim imgArray(arraySize - 1)
            Else
                If imgArray.Length <> arraySize Then
                    ReDim imgArray(arraySize - 1)
                End If

            End If
            ' A negative stride means the rows already run bottom-up in memory, so the block
            ' starting at the last row's address, the lowest one, is copied in one piece.
            If iterator < 0 Then
                destPtr = bmpData.Scan0
                srcPtr = New IntPtr(destPtr.ToInt64 + iterator * (height - 1))
                Marshal.Copy(srcPtr, imgArray, 0, imgArray.Length)
                Return True
            ElseIf iterator > 0 Then
                destPtr = bmpData.Scan0
                outBound = destPtr.ToInt64 + iterator * (height - 1)
                For i = 0 To height - 1
                    srcPtr = New IntPtr(outBound)
                    Marshal.Copy(srcPtr, imgArray, i * iterator, iterator)
                    outBound -= iterator
                Next
                Return True
            End If

        Catch ex As Exception
            ' Nothing converts to False for a Boolean result.
            Return Nothing

        Finally
            bmp.UnlockBits(bmpData)
        End Try

    End Function
    ''' <summary>
    ''' Writes imgArray into bmp in memory order, using the bitmap's own pixel format and stride.
    ''' For a negative stride, the copy starts at the lowest address, which is the last row.
    ''' imgArray must hold at least |stride| * height bytes; a failed copy is swallowed.
    ''' </summary>
    Public Shared Sub FillBitmap(ByVal bmp As Bitmap, ByVal imgArray() As Byte)
        Dim bmpData As System.Drawing.Imaging.BitmapData
        Dim arraySize As Integer
        Dim height As Integer = bmp.Height
        Try
            bmpData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            arraySize = bmpData.Stride
            If arraySize > 0 Then

                Marshal.Copy(imgArray, 0, bmpData.Scan0, arraySize * height)
            Else

                Marshal.Copy(imgArray, 0, New IntPtr(bmpData.Scan0.ToInt64 + arraySize * (height - 1)), Math.Abs(arraySize) * height)

            End If
        Catch ex As Exception

        Finally
            bmp.UnlockBits(bmpData)
        End Try

    End Sub
    ''' <summary>
    ''' Writes rows from imgArray, starting at arrayIndex, into bmp from its last row upward, so a
    ''' bottom-up buffer becomes a top-down bitmap. Each row takes stride bytes of the array, so the
    ''' buffer's rows must be laid out with the bitmap's stride.
    ''' </summary>
    Public Shared Function FillFlipBitmap(ByVal bmp As Bitmap, ByVal imgArray() As Byte, ByVal arrayIndex As Integer) As Boolean
        Dim bmpData As System.Drawing.Imaging.BitmapData
        Dim arraySize As Integer
        Dim height As Integer = bmp.Height
        Dim outBound As Long
        Dim i As Integer
        Try
            bmpData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            arraySize = bmpData.Stride
            outBound = bmpData.Scan0.ToInt64 + arraySize * (height - 1)
            For i = 0 To height - 1
                Marshal.Copy(imgArray, arrayIndex + i * arraySize, New IntPtr(outBound), arraySize)
                outBound = outBound - arraySize
            Next
            Return True
        Catch ex As Exception
            Return False

        Finally
            bmp.UnlockBits(bmpData)
        End Try

    End Function
    ''' <summary>
    ''' Same bottom-up fill as the array overload, but reads the rows from unmanaged memory at
    ''' imgArray + arrayIndex through CopyMemory.
    ''' </summary>
    Public Shared Function FillFlipBitmap(ByVal bmp As Bitmap, ByVal imgArray As IntPtr, ByVal arrayIndex As Integer) As Boolean
        Dim bmpData As System.Drawing.Imaging.BitmapData
        Dim arraySize As Integer
        Dim height As Integer = bmp.Height
        Dim outBound As Long
        Dim i As Integer
        Try
            bmpData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            arraySize = bmpData.Stride
            outBound = bmpData.Scan0.ToInt64 + arraySize * (height - 1)
            For i = 0 To height - 1
                CopyMemory(New IntPtr(outBound), imgArray + arrayIndex + i * arraySize, arraySize)
                outBound = outBound - arraySize
            Next
            Return True
        Catch ex As Exception
            Return False

        Finally
            bmp.UnlockBits(bmpData)
        End Try

    End Function
    ''' <summary>
    ''' Sorts in place, newest first, treating the last path segment as a date in the
    ''' GetDateFolderName form "MM.dd.yyyy". The dots become slashes before CType parses it under
    ''' the current culture. Each position i is compared with every later j and swapped when j is
    ''' later, a selection-style sort. Once any name fails to parse, bolErr stays True for the rest
    ''' of the run, and comparisons fall back to the string values.
    ''' </summary>
    Public Shared Sub SortArrayByYear(ByRef Darray() As String)
        Dim bolErr As Boolean = False
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim Val1 As String
        Dim Val2 As String
        Dim DD1 As Date
        Dim DD2 As Date

        If Not Darray Is Nothing Then
            k = Darray.Length
            For i = 0 To k - 2

                Dim sItem1 As String = Darray(i)
                If bolErr Then
                    Val1 = sItem1

                End If

                Try
                    DD1 = CType(Replace(sItem1.Substring(sItem1.LastIndexOf("\") + 1), ".", "/"), Date)
                Catch ex As Exception
                    Val1 = sItem1
                    bolErr = True
                End Try

                For j = i + 1 To k - 1
                    Dim sItem2 As String = Darray(j)
                    Dim sSwap As String
                    If bolErr Then Val2 = sItem2
                    Try
                        DD2 = CType(Replace(sItem2.Substring(sItem2.LastIndexOf("\") + 1), ".", "/"), Date)
                    Catch ex As Exception
                        Val1 = sItem1
                        Val2 = sItem2
                        bolErr = True
                    End Try
                    If bolErr Then
                        ''Just sort by filename
                        If Val1 < Val2 Then
                            sSwap = Darray(i)
                            Darray(i) = Darray(j)
                            Darray(j) = sSwap
                            sItem1 = sItem2
                        End If
                    Else

                        ' The entries swap when j's date is later; DD1 then takes that date, so
                        ' later comparisons for position i use the entry now stored there.
                        If Date.Compare(DD1, DD2) < 0 Then
                            'SWAP
                            sSwap = Darray(i)
                            Darray(i) = Darray(j)
                            Darray(j) = sSwap
                            DD1 = DD2
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Encodes the image as JPEG into memory and returns the bytes, or Nothing when encoding fails.
    ''' </summary>
    Public Shared Function GetImageArray(ByVal inputImage As System.Drawing.Image) As Byte()
        Dim bReturn() As Byte
        Dim os As MemoryStream = New MemoryStream
        Try
            inputImage.Save(os, Drawing.Imaging.ImageFormat.Jpeg)
            bReturn = os.ToArray
        Catch ex As Exception

        Finally
            os.Close()
        End Try

        Return bReturn
    End Function
    ''' <summary>
    ''' An empty session string grants every permission. Otherwise the string must contain the entry
    ''' code-server-camera with a comma on each side, so the session string needs a leading and a
    ''' trailing comma. Code VL, server 2 and camera 5 look for ",VL-2-5,".
    ''' </summary>
    Public Shared Function HavePermision(ByVal lSessionStr As String, ByVal lPermissionCode As String, ByVal lServerID As Integer, ByVal lCameraNumber As Integer) As Boolean
        If Len(lSessionStr) = 0 Then Return True
        Dim strSearch As String
        strSearch = "," & lPermissionCode & "-" & lServerID & "-" & lCameraNumber & ","
        Return lSessionStr.IndexOf(strSearch) >= 0

    End Function
    ''' <summary>
    ''' Downloads jpgURL into filename in 1024-byte reads. It uses the given credentials when either
    ''' is non-empty, and the process's default credentials otherwise. The size cap is tested before
    ''' each read, so the file can exceed maxBytes by up to one read. On any error, the file is
    ''' closed with whatever was already written, and the exception is rethrown.
    ''' </summary>
    Public Shared Sub SaveURLContentImage(ByVal filename As String, ByVal jpgURL As String, ByVal userName As String, ByVal userPassword As String, ByVal maxBytes As Integer)
        Dim fswrite As FileStream = New FileStream(filename, FileMode.Create)
        Dim briter As BinaryWriter = New BinaryWriter(fswrite)



        Dim bytReceive(1024) As Byte
        Dim iBytesToReceive As Integer = 1
        Dim iTotalBytes As Integer

        Try

            Dim request As WebRequest = WebRequest.Create(jpgURL)

            If Len(userName) > 0 Or Len(userPassword) > 0 Then
                request.Credentials = New NetworkCredential(userName, userPassword)
            Else
                request.Credentials = CredentialCache.DefaultCredentials
            End If

            Dim response As WebResponse = request.GetResponse
            Dim r As Stream = response.GetResponseStream

            Do While iBytesToReceive > 0 And iTotalBytes < maxBytes
                ' iTotalBytes lags one read behind: it adds the previous read's count, starting
                ' from 1, before the next read.
                iTotalBytes += iBytesToReceive
                'Here we can read up to 1024 bytes out immediately.
                iBytesToReceive = r.Read(bytReceive, 0, 1024)
                briter.Write(bytReceive, 0, iBytesToReceive)

            Loop

            fswrite.Close()
            briter.Close()

            If Not (r Is Nothing) Then
                r.Close()
                r = Nothing
            End If
            If Not (response Is Nothing) Then
                response.Close()
                response = Nothing
            End If

        Catch ex As Exception
            fswrite.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Walks the JPEG marker segments after the FF D8 start marker and reads the frame size from
    ''' the first start-of-frame segment. Returns False if a start-of-scan comes first, if a non-FF
    ''' byte sits where a marker should be, or if the walk runs past the buffer. The buffer must
    ''' hold at least two bytes, because this first check sits outside the Try.
    ''' </summary>
    Public Shared Function ReadJPEGResolution(ByVal aBuff() As Byte, ByRef iW As Integer, ByRef iH As Integer) As Boolean
        Dim iCurrentPos As Integer = 0
        Dim breakout As Integer = 0
        Dim b1, b2 As Byte
        Dim bOK As Boolean
        Dim marklen As Integer
        iW = 0
        iH = 0
        If aBuff(iCurrentPos) <> &HFF Or aBuff(iCurrentPos + 1) <> &HD8 Then
            Return False
        End If
        iCurrentPos = iCurrentPos + 2
        Try
            Do
                b1 = aBuff(iCurrentPos)
                b2 = aBuff(iCurrentPos + 1)

                If b1 <> &HFF Then


                    Exit Do
                End If

                ' Segment lengths are big-endian and count their own two length bytes, so the next
                ' marker is marklen + 2 bytes on: FF E0 00 10 at position 2 moves to position 2 +
                ' 16 + 2 = 20.
                marklen = aBuff(iCurrentPos + 2) * 256 + aBuff(iCurrentPos + 3)
                Select Case b2
                    Case &HDA
                        bOK = False
                        Exit Do

                    ' These are the start-of-frame markers C0 to CF, except C4, C8 and CC, which
                    ' are not frame headers. After the marker and the 2-byte length come one
                    ' precision byte, then the height and width as big-endian 16-bit values.
                    Case &HC0, &HC1, &HC2, &HC3, &HC5, &HC6, &HC7, &HC9, &HCA, _
                        &HCB, &HCD, &HCE, &HCF

                        iH = aBuff(iCurrentPos + 5) * 256 + aBuff(iCurrentPos + 6)
                        iW = aBuff(iCurrentPos + 7) * 256 + aBuff(iCurrentPos + 8)
                        bOK = True
                        Exit Do
                End Select

                ' Any other marker, such as an APPn or quantization table segment, is skipped by
                ' its length.
                iCurrentPos = iCurrentPos + marklen + 2

            Loop
        Catch
        End Try
        Return bOK
    End Function
    ''' <summary>
    ''' Same header splicing as SaveTOJPG, but the combined bytes are written straight to the file
    ''' without decoding, so nothing is re-encoded. Returns False for a Nothing array or file name.
    ''' Other failures are rethrown, and because the file is created before the Try, a failed call
    ''' leaves the created file behind.
    ''' </summary>
    Public Shared Function SaveToStandardJPG(ByVal tmpArray() As Byte, ByVal fileName As String) As Boolean
        ''' 1. Generate 20 bytes here
        ''' 2. Generate Array data Here
        ''' 3. Feed data to file
        If tmpArray Is Nothing Or fileName Is Nothing Then Return False

        ''20090616  New Header Here
        ''20090616 Old Header Length 20
        Dim originalHeader() As Byte = {255, 216, 255, 224, 0, 16, 74, 70, 73, 70, 0, 1, 1, 0, 0, 1, 0, 1, 0, 0, 255, 196, 1, 162, _
0, 0, 1, 5, 1, 1, 1, 1, 1, 1, 0, 0, 0, 0, 0, 0, 0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 1, _
0, 3, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, 0, 0, 0, 0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 16, 0, _
2, 1, 3, 3, 2, 4, 3, 5, 5, 4, 4, 0, 0, 1, 125, 1, 2, 3, 0, 4, 17, 5, 18, 33, 49, 65, 6, 19, _
81, 97, 7, 34, 113, 20, 50, 129, 145, 161, 8, 35, 66, 177, 193, 21, 82, 209, 240, 36, 51, 98, 114, 130, _
9, 10, 22, 23, 24, 25, 26, 37, 38, 39, 40, 41, 42, 52, 53, 54, 55, 56, 57, 58, 67, 68, 69, 70, 71, 72, _
73, 74, 83, 84, 85, 86, 87, 88, 89, 90, 99, 100, 101, 102, 103, 104, 105, 106, 115, 116, 117, 118, 119, 120, 121, 122, _
131, 132, 133, 134, 135, 136, 137, 138, 146, 147, 148, 149, 150, 151, 152, 153, 154, 162, 163, 164, 165, 166, 167, 168, 169, 170, _
178, 179, 180, 181, 182, 183, 184, 185, 186, 194, 195, 196, 197, 198, 199, 200, 201, 202, 210, 211, 212, 213, 214, 215, 216, 217, _
218, 225, 226, 227, 228, 229, 230, 231, 232, 233, 234, 241, 242, 243, 244, 245, 246, 247, 248, 249, 250, 17, 0, 2, 1, 2, 4, 4, _
3, 4, 7, 5, 4, 4, 0, 1, 2, 119, 0, 1, 2, 3, 17, 4, 5, 33, 49, 6, 18, 65, 81, 7, 97, 113, 19, 34, 50, 129, _
8, 20, 66, 145, 161, 177, 193, 9, 35, 51, 82, 240, 21, 98, 114, 209, 10, 22, 36, 52, 225, 37, 241, 23, 24, 25, 26, 38, _
39, 40, 41, 42, 53, 54, 55, 56, 57, 58, 67, 68, 69, 70, 71, 72, 73, 74, 83, 84, 85, 86, 87, 88, 89, 90, _
99, 100, 101, 102, 103, 104, 105, 106, 115, 116, 117, 118, 119, 120, 121, 122, 130, 131, 132, 133, 134, 135, 136, 137, _
138, 146, 147, 148, 149, 150, 151, 152, 153, 154, 162, 163, 164, 165, 166, 167, 168, 169, 170, 178, 179, 180, 181, 182, _
183, 184, 185, 186, 194, 195, 196, 197, 198, 199, 200, 201, 202, 210, 211, 212, 213, 214, 215, 216, 217, 218, 226, 227, _
228, 229, 230, 231, 232, 233, 234, 242, 243, 244, 245, 246, 247, 248, 249, 250}

        Dim len1 As Integer = originalHeader.Length

        Dim dropskip As Integer = 20


        Dim fswrite As New FileStream(fileName, FileMode.Create)
        Dim briter As BinaryWriter = New BinaryWriter(fswrite)
        SaveToStandardJPG = False
        Try

            Dim sumLen As Integer = tmpArray.Length + originalHeader.Length - dropskip
            Dim sumArray(sumLen - 1) As Byte
            Array.Copy(originalHeader, 0, sumArray, 0, originalHeader.Length)
            Array.Copy(tmpArray, dropskip, sumArray, originalHeader.Length, tmpArray.Length - dropskip)
            briter.Write(sumArray, 0, sumLen)
            fswrite.Close()
            briter.Close()

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Draws the current local time, including milliseconds, in white on a black 128 x 12 pixel box
    ''' at the bottom-right corner, changing the image in place.
    ''' </summary>
    Public Shared Sub BurnImageTimeStamp(ByVal m_FrameImg As System.Drawing.Image)
        If m_FrameImg Is Nothing Then Exit Sub

        Dim G As Graphics
        Try
            G = Graphics.FromImage(m_FrameImg)
            Dim aFont As Font
            Dim fBrush As SolidBrush
            Dim bkBrush As SolidBrush
            Dim aRect As RectangleF
            aFont = New Font("Arial", 8, FontStyle.Bold)
            fBrush = New SolidBrush(Color.White)
            bkBrush = New SolidBrush(Color.Black)
            ' The box is anchored to the right and bottom edges whatever the image size, so an
            ' image smaller than 128 x 12 gets it partly off the canvas.
            aRect = New RectangleF(m_FrameImg.Width - 128, m_FrameImg.Height - 12, 128, 12)
            G.FillRectangle(bkBrush, aRect)
            G.DrawString(Date.Now.ToString("MM/dd/yyyy HH:mm:ss:fff"), aFont, fBrush, aRect)
        Catch ex As Exception
        Finally
            G.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Draws picLOG through ia at 97% of the frame width with a 1.5% left margin, its height scaled
    ''' to keep the logo's aspect ratio and centred vertically. For a 640 x 480 frame and a 200 x 50
    ''' logo, the target rectangle is 621 x 155 at x 10, y 162.
    ''' </summary>
    Public Shared Sub BurnDemoVI(ByVal m_FrameImg As System.Drawing.Image, ByVal picLOG As Bitmap, ByVal ia As Imaging.ImageAttributes)
        If m_FrameImg Is Nothing Then Exit Sub

        Dim G As Graphics
        Try
            G = Graphics.FromImage(m_FrameImg)
            G.DrawImage(picLOG, New Rectangle(m_FrameImg.Width * 0.015, CInt((m_FrameImg.Height - CInt(m_FrameImg.Width * 0.97 * picLOG.Height / picLOG.Width)) / 2), m_FrameImg.Width * 0.97, CInt(m_FrameImg.Width * 0.97 * picLOG.Height / picLOG.Width)), 0, 0, picLOG.Width, picLOG.Height, GraphicsUnit.Pixel, ia)
        Catch
        Finally
            G.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Exact match on BoardModel member names; CAP4000 is not in this list.
    ''' </summary>
    Public Shared Function isNCPBoard(ByVal modelName As String) As Boolean
        Select Case modelName
            Case "CAP100", "NCP100V4", "CAP1000", "NCP1000", "NCP1000V4", "NCP1200", "NCP1200A", "CAP2000", "NCP2000V4", _
            "CAP3000", "NCP3000", "NCP3000V2", "NCP3000V4", "NCP3100V2", "NCP3100V4", "NCP3200", "NCP3200V4"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Every name here also makes isECPBoard return True, so an MP board tests positive for both.
    ''' </summary>
    Public Shared Function isMPBoard(ByVal modelName As String) As Boolean
        Select Case modelName
            Case "MP240", "MP480", "MP720", "MP960", "MP2405", "MP2406", "MP2407", "MP2408"
                Return True
        End Select
        Return False
    End Function
    Public Shared Function isECPBoard(ByVal modelName As String) As Boolean
        Select Case modelName
            Case "ECP120", "ECP240", "ECP480", "ECP240_32", "MP240", "MP480", "ECP120_8", "MP720", "MP960", "MP2405", "MP2406", "MP2407", "MP2408"
                Return True
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Downloads jpgURL into memory with a 5-second timeout, growing the buffer by 20,000 bytes
    ''' whenever the total nears its size, and returns exactly the bytes received. Returns Nothing
    ''' for replies over 300,000 bytes, replies of 5 bytes or fewer, and any error. The Finally
    ''' closes the stream and response in every case.
    ''' </summary>
    Public Shared Function GetURLContent(ByVal jpgURL As String, ByVal userName As String, ByVal userPassword As String) As Byte()
        Dim bReceive(1024) As Byte
        Dim iBytesToReceive As Integer = 1
        Dim iTotalBytes As Integer
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim r As Stream = Nothing
        Dim bytesTmpReceive As Integer = 1
        Dim maxBytes As Integer = 100000
        Dim breakMaxBytes As Integer = 300000
        Dim itmpTotalBytes As Integer = 0
        Dim bSaved() As Byte
        Dim bTmpResult() As Byte
        ReDim bTmpResult(maxBytes)
        Try

            request = WebRequest.Create(jpgURL)
            If Len(userName) > 0 Or Len(userPassword) > 0 Then
                request.Credentials = New NetworkCredential(userName, userPassword)
            Else
                request.Credentials = CredentialCache.DefaultCredentials
            End If
            request.Timeout = 5000
            response = request.GetResponse

            r = response.GetResponseStream

            Do While bytesTmpReceive > 0
                'Here we can read up to 1024 bytes out immediately.
                bytesTmpReceive = r.Read(bReceive, 0, 1024)
                itmpTotalBytes = iTotalBytes
                iTotalBytes += bytesTmpReceive
                ' Growth is checked after each read. Starting at 100,000, the 98th full 1024-byte
                ' read brings the total to 100,352, which passes 99,999 and raises the buffer's
                ' upper bound to 120,000 before the copy.
                If iTotalBytes >= maxBytes - 1 Then
                    If iTotalBytes > breakMaxBytes Then Return Nothing
                    maxBytes += 20000
                    ReDim Preserve bTmpResult(maxBytes)
                End If
                Array.Copy(bReceive, 0, bTmpResult, itmpTotalBytes, bytesTmpReceive)


            Loop
            ' Five bytes or fewer are treated as no content and fall through to Nothing.
            If iTotalBytes > 5 Then
                ReDim bSaved(iTotalBytes - 1)
                Array.Copy(bTmpResult, bSaved, iTotalBytes)
                Return bSaved

            End If

        Catch ex As Exception

        Finally
            ' Use try-catch to isolate close failure
            Try
                If Not (r Is Nothing) Then
                    r.Close()
                    r = Nothing
                End If

            Catch ex As Exception
            End Try

            Try
                If Not (response Is Nothing) Then
                    response.Close()
                    response = Nothing
                End If

            Catch ex As Exception
            End Try

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the text after the last backslash, so "D:\cam\front" gives "front"; strings under
    ''' two characters, or with no backslash, give an empty string.
    ''' </summary>
    Public Shared Function GetFolderName(ByVal strFullPath As String) As String
        Dim iOffset As Integer
        GetFolderName = String.Empty
        If Len(strFullPath) < 2 Then Exit Function
        iOffset = strFullPath.LastIndexOf("\")
        If iOffset < 0 Then Exit Function
        Return strFullPath.Substring(iOffset + 1)

    End Function
    ''' <summary>
    ''' Builds the "MM.dd.yyyy" folder name that SortArrayByYear parses, padding month and day to
    ''' two digits, so month 6 and day 5 give "06.05." followed by the year.
    ''' </summary>
    Public Shared Function GetDateFolderName(ByVal d As DateTime) As String
        Dim sD, sM, sY As String
        'alter the D and M numbers so we always get 2 chars
        sM = d.Month.ToString().Trim()
        sD = d.Day.ToString().Trim()
        sY = d.Year.ToString().Trim()

        sM = IIf(sM.Length < 2, "0" & sM, sM)
        sD = IIf(sD.Length < 2, "0" & sD, sD)
        Return sM & "." & sD & "." & sY
    End Function
    ''' <summary>
    ''' Ray-casting point-in-polygon test. A horizontal ray from pt toward positive x is tested
    ''' against each edge (i, j), where j is the previous vertex, and the result flips at each
    ''' crossing, so an odd count means inside. Nothing or an empty array gives False, and a point
    ''' exactly on an edge may fall either way.
    ''' </summary>
    Public Shared Function pnpoly(ByVal polygon() As Point, ByVal pt As Point) As Boolean
        ''' This is a very often used function and fast enough.
        If polygon Is Nothing Then Return False
        Dim i As Integer
        Dim nvert As Integer = polygon.Length
        Dim j As Integer

        pnpoly = False
        Dim x As Integer = pt.X
        Dim y As Integer = pt.Y
        j = nvert - 1
        For i = 0 To nvert - 1

            ' The half-open tests (<= at one end, < at the other) count a vertex on the ray once
            ' and skip horizontal edges, so the division never has a zero denominator. / yields a
            ' Double, so the x intercept is not truncated.
            If ((polygon(i).Y <= y AndAlso y < polygon(j).Y) Or (polygon(j).Y <= y AndAlso y < polygon(i).Y)) AndAlso (x < (polygon(j).X - polygon(i).X) * (y - polygon(i).Y) / (polygon(j).Y - polygon(i).Y) + polygon(i).X) Then
                pnpoly = Not pnpoly
            End If
            j = i
        Next
    End Function

    ''' <summary>
    ''' Splits a 64-bit value into its low and high 32-bit halves, so 4294967297 (2^32 + 1) gives
    ''' lint32 = 1 and hint32 = 1. The halves pass through text and UInteger.Parse, and a parse
    ''' failure returns False.
    ''' </summary>
    Public Shared Function Long_To_Int32(ByVal lval As Long, ByRef hint32 As UInteger, ByRef lint32 As UInteger) As Boolean
        Try
            lint32 = UInteger.Parse(CStr(lval And 4294967295))
            hint32 = UInteger.Parse(CStr((lval >> 32) And &HFFFFFFFF))
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Inverse of Long_To_Int32: hint32 is shifted into the top 32 bits and lint32 is ORed below,
    ''' so hint32 = 1 and lint32 = 1 give 4294967297.
    ''' </summary>
    Public Shared Function Int32_To_Long(ByRef lval As Long, ByVal hint32 As UInteger, ByVal lint32 As UInteger) As Boolean
        Try
            lval = 0
            lval = lval Or Convert.ToInt64(hint32)
            lval = (lval << 32) Or Convert.ToInt64(lint32)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Copies h rows from Image into FlippedImage in reverse order, so the last source row becomes
    ''' the first destination row. Rows are taken as w * bpp / 8 bytes with no padding, and both
    ''' blocks must hold h such rows. Zero pointers or non-positive sizes return False.
    ''' </summary>
    Public Shared Function ImageFlip(ByVal Image As IntPtr, ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByVal FlippedImage As IntPtr) As Boolean
        Dim l1 As Integer
        Dim i As Integer
        Dim lDesPtr As Long
        Dim lScrPtr As Long
        Dim lstride As Integer

        If Image = IntPtr.Zero Or FlippedImage = IntPtr.Zero Then
            Return False
        End If
        If w <= 0 Or h <= 0 Or bpp <= 0 Then
            Return False
        End If

        ' For w = 640 and bpp = 24 the row length is 1,920 bytes; / gives a Double, which is
        ' rounded to the Integer row length.
        lstride = w * bpp / 8

        lScrPtr = Image.ToInt64 + ((h - 1) * lstride)
        lDesPtr = FlippedImage.ToInt64
        Try
            For i = 1 To h
                RtlCopyMemory(lDesPtr, lScrPtr, lstride)
                lScrPtr = lScrPtr - lstride
                lDesPtr = lDesPtr + lstride
            Next
        Catch ex As Exception
            Return False

        End Try
        Return True

    End Function

    ''' <summary>
    ''' Copies Length bytes between two memory addresses through a managed buffer.
    ''' </summary>
    Public Shared Function CopyMemory(ByVal Destination As IntPtr, ByVal Source As IntPtr, ByVal Length As Integer) As Integer
        ' A managed buffer is allocated on every call, and Length bytes pass through it twice; the
        ' Integer result is never assigned, so the function returns 0.
        Dim buf(Length - 1) As Byte
        Marshal.Copy(Source, buf, 0, Length)
        Marshal.Copy(buf, 0, Destination, Length)
    End Function

    ''' <summary>
    ''' Takes raw addresses as Long so callers can do pointer arithmetic in 64-bit integers, then
    ''' forwards to CopyMemory.
    ''' </summary>
    Private Shared Sub RtlCopyMemory(ByVal Destination As Long, ByVal Source As Long, ByVal Length As Integer)
        CopyMemory(New IntPtr(Destination), New IntPtr(Source), Length)
    End Sub

    ''' <summary>
    ''' Managed-array form of the flip. It checks that Image holds at least h rows of w * bpp / 8
    ''' bytes, then copies them last-first into FlippedImage. FlippedImage is allocated or enlarged
    ''' when too small and otherwise reused, possibly with spare bytes after the image.
    ''' </summary>
    Public Shared Function ImageFlip(ByVal Image() As Byte, ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByRef FlippedImage() As Byte) As Boolean
        Dim l1 As Integer
        Dim i As Integer
        Dim lDesPtr As Integer
        Dim lScrPtr As Integer
        Dim lstride As Integer
        Dim limgSize As Integer

        If Image Is Nothing Or w <= 0 Or h <= 0 Or bpp <= 0 Then
            Return False
        End If
        lstride = w * bpp / 8
        limgSize = lstride * h
        If Image.Length < limgSize Then Return False
        lScrPtr = limgSize - lstride
        lDesPtr = 0
        Try
            If FlippedImage Is Nothing Then
                ReDim FlippedImage(limgSize - 1)
            ElseIf FlippedImage.Length < limgSize Then
                ReDim FlippedImage(limgSize - 1)

            End If
            For i = 1 To h
                Array.Copy(Image, lScrPtr, FlippedImage, lDesPtr, lstride)
                lScrPtr = lScrPtr - lstride

                lDesPtr = lDesPtr + lstride
            Next
        Catch ex As Exception
            Return False

        End Try
        Return True

    End Function
    ''' <summary>
    ''' Copies the whole unmanaged image into IntermediaBuffer first, then flips the rows from that
    ''' buffer into FlippedImage. Both arrays are reused when big enough and reallocated otherwise,
    ''' so passing the same arrays for each frame avoids new allocations.
    ''' </summary>
    Public Shared Function ImageFlip(ByVal Image As IntPtr, ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByRef FlippedImage() As Byte, ByRef IntermediaBuffer() As Byte) As Boolean
        Dim lDesPtr As Integer
        Dim i As Integer
        Dim lScrPtr As Integer
        Dim lstride As Integer
        Dim limgSize As Integer

        If Image = IntPtr.Zero Or w <= 0 Or h <= 0 Or bpp <= 0 Then
            Return False
        End If
        lstride = w * bpp / 8
        limgSize = lstride * h

        lScrPtr = limgSize - lstride
        lDesPtr = 0
        Try

            If IntermediaBuffer Is Nothing Then
                ReDim IntermediaBuffer(limgSize - 1)
            ElseIf IntermediaBuffer.Length < limgSize Then
                ReDim IntermediaBuffer(limgSize - 1)

            End If

            Dim dptr As System.IntPtr = Image

            Marshal.Copy(dptr, IntermediaBuffer, 0, limgSize)

            If FlippedImage Is Nothing Then
                ReDim FlippedImage(limgSize - 1)
            ElseIf FlippedImage.Length < limgSize Then
                ReDim FlippedImage(limgSize - 1)

            End If

            For i = 1 To h
                Array.Copy(IntermediaBuffer, lScrPtr, FlippedImage, lDesPtr, lstride)
                lScrPtr = lScrPtr - lstride

                lDesPtr = lDesPtr + lstride
            Next

        Catch ex As Exception
            Return False
        End Try


        Return True

    End Function
    ''' <summary>
    ''' Flips a managed image into unmanaged memory: rows are reversed into IntermediaBuffer, which
    ''' is then copied to FlippedImage in one block. The destination must have room for h * (w * bpp
    ''' / 8) bytes.
    ''' </summary>
    Public Shared Function ImageFlip(ByVal Image() As Byte, ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByRef FlippedImage As IntPtr, ByRef IntermediaBuffer() As Byte) As Boolean
        Dim lDesPtr As Integer
        Dim i As Integer
        Dim lScrPtr As Integer
        Dim lstride As Integer
        Dim limgSize As Integer

        If Image Is Nothing Or w <= 0 Or h <= 0 Or bpp <= 0 Or FlippedImage = IntPtr.Zero Then
            Return False
        End If
        lstride = w * bpp / 8
        limgSize = lstride * h
        If Image.Length < limgSize Then Return False

        lScrPtr = limgSize - lstride
        lDesPtr = 0
        Try

            If IntermediaBuffer Is Nothing Then
                ReDim IntermediaBuffer(limgSize - 1)
            ElseIf IntermediaBuffer.Length < limgSize Then
                ReDim IntermediaBuffer(limgSize - 1)
            End If

            For i = 1 To h
                Array.Copy(Image, lScrPtr, IntermediaBuffer, lDesPtr, lstride)
                lScrPtr = lScrPtr - lstride

                lDesPtr = lDesPtr + lstride
            Next

            Marshal.Copy(IntermediaBuffer, 0, FlippedImage, limgSize)

        Catch ex As Exception
            Return False

        End Try


        Return True

    End Function
    ''' <summary>
    ''' Returns the MAC address of the first WMI adapter with IPEnabled set whose MACAddress is
    ''' longer than two characters, with the colons removed. An empty string means no adapter
    ''' qualified or the query failed.
    ''' </summary>
    Public Shared Function GetMACAddress() As String

        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject
        Dim strTemp As String
        Try
            mc = New ManagementClass("Win32_NetworkAdapterConfiguration")
            moc = mc.GetInstances()
            For Each mo In moc

                'only want NICs with the IPEnabled property set to true
                'there will be a bunch of virtual NICs put in by VMWare
                'and VPN products like Hamachi so we're limiting our search
                'to NICs with actual physical IP addresses
                If CBool(mo.Item("IPEnabled")) Then
                    strTemp = mo.Item("MACAddress").ToString()

                    If Len(strTemp) > 2 Then

                        Return (strTemp.Replace(":", ""))

                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Return String.Empty

    End Function
    ''' <summary>
    ''' Wraps tightly packed 24-bit pixel data in a new bitmap. data must be exactly w * h * 3 bytes
    ''' or Nothing is returned, and it is copied as one block starting at Scan0.
    ''' </summary>
    Public Shared Function CopyDataToBitmap(ByVal w As Integer, ByVal h As Integer, ByVal data() As Byte) As System.Drawing.Bitmap
        If w * h * 3 <> data.Length Then Return Nothing
        Dim bmpTmp As Bitmap
        Dim bmpData As System.Drawing.Imaging.BitmapData
        bmpTmp = New Drawing.Bitmap(w, h, Drawing.Imaging.PixelFormat.Format24bppRgb)
        bmpData = bmpTmp.LockBits(New Rectangle(0, 0, bmpTmp.Width, bmpTmp.Height), Imaging.ImageLockMode.WriteOnly, bmpTmp.PixelFormat)
        Marshal.Copy(data, 0, bmpData.Scan0, data.Length)
        bmpTmp.UnlockBits(bmpData)
        Return bmpTmp


    End Function


    ''' <summary>
    ''' Holds a full path and the two name parts derived from it; only the FileName setter fills the
    ''' fields, so the read-only properties return Nothing until it has been called.
    ''' </summary>
    Public Class CFileNameNode
        Private m_FullFileName As String '' FullFileName
        Private m_FileNameExt As String 'Filename with ext no-path
        Private m_FileNameNoExt As String 'Filename with no ext no-path

        Public ReadOnly Property FullPath() As String
            Get
                Return Me.m_FullFileName
            End Get

        End Property

        Public ReadOnly Property FileNameExt() As String
            Get
                Return Me.m_FileNameExt
            End Get

        End Property

        Public ReadOnly Property FileNameNoExt() As String
            Get
                Return Me.m_FileNameNoExt
            End Get

        End Property

        ''' <summary>
        ''' Derives the name parts from a full path: "D:\v\cam1.avi" gives FileNameExt "cam1.avi"
        ''' and FileNameNoExt "cam1". A name without a "." makes the last Substring throw, leaving
        ''' the first two fields updated and the third unchanged.
        ''' </summary>
        Public WriteOnly Property FileName() As String
            Set(ByVal Value As String)
                m_FullFileName = Value
                m_FileNameExt = Value.Substring(Value.LastIndexOf("\") + 1)
                m_FileNameNoExt = m_FileNameExt.Substring(0, m_FileNameExt.LastIndexOf("."))
            End Set
        End Property

        ''' <summary>
        ''' The name without its extension is the text produced wherever the node is converted to a
        ''' string.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me.m_FileNameNoExt
        End Function


    End Class

End Class
