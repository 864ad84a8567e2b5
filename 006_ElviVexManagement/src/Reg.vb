Imports Microsoft
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Public Class Reg
    Public Shared VI_REG_KEY As String = "Software\ElviVex\Version 2.0\"
    Private Shared m_Ex As System.Exception
    ''' <summary>
    ''' Never returns Nothing. With no stored error, each call hands out a new empty exception.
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
End Class
