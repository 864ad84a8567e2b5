' Shares a local folder on the network through the NetAPI functions. CreateFolderShare uses
' GetVersionEx to check that the platform is NT, strips a trailing backslash, takes the last path
' segment as the share name and calls ShareAddNT. ShareAddNT copies each string into a
' NetApiBufferAllocate buffer as null-terminated UTF-16 and stores the buffer addresses in a
' SHARE_INFO_2. It then calls NetShareAdd at level 2 and frees the buffers. ShareRemove deletes a
' share by name on NT.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Text

Public Class DiskFolderShare
    ''' <summary>
    ''' These are the status codes from NetShareAdd and NetShareDel; CreateFolderShare accepts
    ''' NERR_Success and NERR_DuplicateShare.
    ''' </summary>
    Private Enum NetShareError
        NERR_Success = 0
        ERROR_ACCESS_DENIED = 5
        ERROR_NOT_ENOUGH_MEMORY = 8
        ERROR_INVALID_LEVEL = 124 '  invalid level parameter
        ERROR_INVALID_NAME = 123 '  invalid name parameter
        ERROR_INVALID_PARAMETER = 87 '  invalid parameter in list
        NERR_DuplicateShare = 2118 '  duplicate share name
        NERR_RedirectedPath = 2117 '  invalid operation for remote path
        NERR_UnknownDevDir = 2116 '  directory does not exist on server
        NERR_NetNameNotFound = 2310 '  share name does not exist
    End Enum


    ''' <summary>
    ''' These are bit flags. sip2_ACCESS_ALL is &amp;H1 through &amp;H40 combined, 1+2+4+8+16+32+64
    ''' = 127 = &amp;H7F, and leaves out sip2_ACCESS_GROUP.
    ''' </summary>
    Private Enum SHI2Permissions
        sip2_ACCESS_NONE = 0
        sip2_ACCESS_READ = &H1
        sip2_ACCESS_WRITE = &H2
        sip2_ACCESS_CREATE = &H4
        sip2_ACCESS_EXEC = &H8
        sip2_ACCESS_DELETE = &H10
        sip2_ACCESS_ATRIB = &H20
        sip2_ACCESS_PERM = &H40
        sip2_ACCESS_GROUP = &H8000
        sip2_ACCESS_ALL = &H7F
    End Enum


    ''' <summary>
    ''' With the 128-character fixed string, Len reports 5×4+128 = 148 bytes, the size of the ANSI
    ''' structure that GetVersionExA fills.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer

        <VBFixedString(128), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)> Public szCSDVersion As String
    End Structure

    ''' <summary>
    ''' Each string member is an Integer holding the address of an unmanaged buffer, not a managed
    ''' String.
    ''' </summary>
    Private Structure SHARE_INFO_2
        Public shi2_NetName As Integer
        Public shi2_Type As Integer
        Public shi2_Remark As Integer
        Public shi2_Permissions As Integer
        Public shi2_Max_Uses As Integer
        Public shi2_Current_Uses As Integer
        Public shi2_Path As Integer
        Public shi2_Password As Integer
    End Structure

    Private Const STYPE_DISKTREE As Short = 0
    Private Const STYPE_PRINTQ As Short = 1
    Private Const STYPE_DEVICE As Short = 2
    Private Const STYPE_IPC As Short = 3
    Private Const NERR_BASE As Short = 2100
    Private Const VER_PLATFORM_WIN32s As Short = 0
    Private Const VER_PLATFORM_WIN32_WINDOWS As Short = 1
    Private Const VER_PLATFORM_WIN32_NT As Short = 2
    Private Declare Function NetShareDelNT Lib "netapi32.dll" Alias "NetShareDel" (ByVal ServerName As Integer, ByRef NetName() As Byte, ByVal reserved As Integer) As Integer

    ''' <summary>
    ''' Called with a server name of 0, which means the local computer, and with level 2, so lpBuf
    ''' is read as SHARE_INFO_2.
    ''' </summary>
    Private Declare Function NetShareAddNT Lib "netapi32.dll" Alias "NetShareAdd" (ByVal lpServerName As Integer, ByVal dwLevel As Integer, ByRef lpBuf As SHARE_INFO_2, ByRef lpError As Integer) As Integer

    Private Declare Function NetAPIBufferAllocate Lib "netapi32.dll" Alias "NetApiBufferAllocate" (ByVal ByteCount As Integer, ByRef Ptr As Integer) As Integer

    ''' <summary>
    ''' lstrcpyW copies a UTF-16 byte array, passed by its first element, into an allocated buffer
    ''' up to the two-byte null.
    ''' </summary>
    Private Declare Function StrToPtr Lib "kernel32" Alias "lstrcpyW" (ByVal Ptr As Integer, ByRef Source As Byte) As Integer

    Private Declare Function NetAPIBufferFree Lib "netapi32.dll" Alias "NetApiBufferFree" (ByVal Ptr As Integer) As Integer

    Private Declare Function GetVersionEx Lib "kernel32.dll" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer

    'Create a share for newdatapath folder
    Private Function ShareAddNT(ByVal sShareName As String, ByVal sPath As String, ByVal sRemark As String, ByRef lPermissions As SHI2Permissions) As NetShareError
        Dim bytePath() As Byte
        Dim byteNetName() As Byte
        Dim byteRemark() As Byte
        Dim bytePassword() As Byte
        Dim lErr As Integer
        Dim Buffer As SHARE_INFO_2
        Dim ptrNetName As Integer
        Dim ptrPath As Integer
        Dim ptrRemark As Integer
        Dim ptrPassword As Integer
        Dim lretval As Integer
        Dim result As NetShareError
        Dim sPassword As String

        ' Chr(0) is appended before encoding, so each byte array ends in the two-byte terminator
        ' where lstrcpyW stops.
        byteNetName = System.Text.Encoding.Unicode.GetBytes(sShareName + Chr(0))
        bytePath = System.Text.Encoding.Unicode.GetBytes(sPath + Chr(0))
        byteRemark = System.Text.Encoding.Unicode.GetBytes(sRemark + Chr(0))
        bytePassword = System.Text.Encoding.Unicode.GetBytes(sPassword + Chr(0))

        '*********************************
        '  *** CREATING THE SHARE WIN NT
        '*********************************

        'Setup the file locations for the share and its items

        lretval = NetAPIBufferAllocate(UBound(byteNetName) + 1, ptrNetName) 'Share Name Pointer
        ' UBound + 1 is the whole byte count. A path C:\V is 4 characters plus the null, which is
        ' 5 UTF-16 units in bytes 0 to 9, so 10 bytes are allocated.
        lretval = NetAPIBufferAllocate(UBound(bytePath) + 1, ptrPath) 'Path to share Pointer
        lretval = NetAPIBufferAllocate(UBound(byteRemark) + 1, ptrRemark) 'Remark pointer

        lretval = NetAPIBufferAllocate(UBound(bytePassword) + 1, ptrPassword) 'Password pointer

        'Copy strings into the Pointers
        lretval = StrToPtr(ptrNetName, byteNetName(0)) 'ShareName
        lretval = StrToPtr(ptrPath, bytePath(0)) 'Path
        lretval = StrToPtr(ptrRemark, byteRemark(0)) 'Remark
        lretval = StrToPtr(ptrPassword, bytePassword(0)) 'Password

        'Load the structure
        With Buffer
            ' shi2_Current_Uses is left at 0, and each string field points at a buffer filled
            ' above.
            .shi2_NetName = ptrNetName
            .shi2_Type = STYPE_DISKTREE
            .shi2_Remark = ptrRemark
            .shi2_Permissions = lPermissions
            .shi2_Max_Uses = -1 'allow as many as possible
            .shi2_Path = ptrPath
            .shi2_Password = ptrPassword
        End With

        'Call the API
        result = NetShareAddNT(STYPE_DISKTREE, 2, Buffer, lErr)

        'Free allocated pointers
        lretval = NetAPIBufferFree(ptrNetName)
        lretval = NetAPIBufferFree(ptrPath)
        lretval = NetAPIBufferFree(ptrRemark)
        lretval = NetAPIBufferFree(ptrPassword)

        ' result is NetShareAdd's status, returned after the buffers are freed. lErr, which names
        ' a faulty field on ERROR_INVALID_PARAMETER, is not passed back.
        Return result

    End Function

    'remove folder share
    Private Function ShareRemove(ByRef sShareName As String) As NetShareError
        Dim loc As Integer  'Placeholder
        Dim byteName() As Byte

        If OSIsWinNT() Then  'If Win "NT" use this else use "95/98" method
            byteName = System.Text.Encoding.Unicode.GetBytes(sShareName & Chr(0)) 'Name of share
            ' STYPE_DISKTREE is 0 here in the server-name position, which NetShareDel takes as the
            ' local computer, and loc supplies 0 for the reserved argument.
            Return NetShareDelNT(STYPE_DISKTREE, byteName, loc) 'Remove Win "NT" Share
        End If

    End Function

    ' figure out whether we are running under Windows NT
    Private Function OSIsWinNT() As Boolean
        Dim OSInfo As OSVERSIONINFO

        ' The size field must be filled before GetVersionEx reads the structure.
        OSInfo.dwOSVersionInfoSize = Len(OSInfo)

        ' get OS version information
        GetVersionEx(OSInfo)

        ' True only when the platform id is 2, the NT family.
        OSIsWinNT = (OSInfo.dwPlatformId = VER_PLATFORM_WIN32_NT)
    End Function


    Public Function CreateFolderShare(ByVal NewDataPath As String) As Boolean
        ' Starts True, and only the failing branches set False.
        CreateFolderShare = True
        If OSIsWinNT Then
            ' Drops one trailing backslash, so D:\Data\Video\ becomes D:\Data\Video. The path must
            ' not be empty, since Substring(-1) throws.
            NewDataPath = IIf(NewDataPath.Substring(Len(NewDataPath) - 1) = "\", NewDataPath.Substring(0, Len(NewDataPath) - 1), NewDataPath)
            Dim RC As NetShareError
            ' The share name is the text after the last backslash, Video in that example, with an
            ' empty remark and all permissions.
            RC = ShareAddNT(NewDataPath.Substring(NewDataPath.LastIndexOf("\") + 1), NewDataPath, "", SHI2Permissions.sip2_ACCESS_ALL)
            ' An existing share with the same name still counts as success.
            If RC <> NetShareError.NERR_Success And RC <> NetShareError.NERR_DuplicateShare Then
                Return False
            End If
        Else
            Return False
        End If
    End Function
End Class
