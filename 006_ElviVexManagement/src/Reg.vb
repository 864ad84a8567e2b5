' Reads and writes named string and binary values under one current-user registry key, whose path
' is held in VI_REG_KEY. The public calls are thin wrappers over GetValue and SetValue. These
' catch every exception, record it in a shared field exposed through ex, and signal failure by
' returning Nothing or False.
Imports Microsoft
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Public Class Reg
    ''' <summary>
    ''' Shared and writable, so changing it redirects every later read and write in the process.
    ''' </summary>
    Public Shared VI_REG_KEY As String = "Software\ElviVex\Version 2.0\"
    Private Shared m_Ex As System.Exception
    ''' <summary>
    ''' Never returns Nothing: when no error has been recorded it hands back a new empty exception.
    ''' The field is not reset on success, so it reports the latest failure.
    ''' </summary>
    Public Shared ReadOnly Property ex() As System.Exception
        Get
            If m_Ex Is Nothing Then
                Return New System.Exception
            Else
                Return m_Ex
            End If
        End Get
    End Property

    ''' <summary>
    ''' Values live under HKEY_CURRENT_USER\VI_REG_KEY. A missing key or value, or an error, gives
    ''' Nothing (the error is kept in ex).
    ''' </summary>
    Public Shared Function VIGetRegistryValue(ByVal name As String) As String
        Dim v As Object = GetValue(name)
        If v Is Nothing Then Return Nothing
        Return v.ToString()
    End Function

    Public Shared Function VIGetRegistryBinValue(ByVal name As String) As Byte()
        ' A value stored as another kind, such as a string, gives Nothing here rather than an
        ' error.
        Return TryCast(GetValue(name), Byte())
    End Function

    ''' <summary>
    ''' Creates the key when needed. Returns False on an error and keeps it in ex.
    ''' </summary>
    Public Shared Function VISetRegistryValue(ByVal name As String, ByVal value As String) As Boolean
        Return SetValue(name, value, Win32.RegistryValueKind.String)
    End Function

    Public Shared Function VISetRegistryBinValue(ByVal name As String, ByVal value As Byte()) As Boolean
        Return SetValue(name, value, Win32.RegistryValueKind.Binary)
    End Function

    Private Shared Function GetValue(ByVal name As String) As Object
        Try
            ' OpenSubKey opens the key read-only, and the Using block closes it on every return
            ' path.
            Using k As Win32.RegistryKey = Win32.Registry.CurrentUser.OpenSubKey(VI_REG_KEY)
                If k Is Nothing Then Return Nothing
                Return k.GetValue(name)
            End Using
        Catch e As Exception
            m_Ex = e
            Return Nothing
        End Try
    End Function

    Private Shared Function SetValue(ByVal name As String, ByVal value As Object, ByVal kind As Win32.RegistryValueKind) As Boolean
        Try
            ' CreateSubKey opens the key for writing and creates the path if it is missing.
            Using k As Win32.RegistryKey = Win32.Registry.CurrentUser.CreateSubKey(VI_REG_KEY)
                k.SetValue(name, value, kind)
            End Using
            Return True
        Catch e As Exception
            m_Ex = e
            Return False
        End Try
    End Function
End Class
