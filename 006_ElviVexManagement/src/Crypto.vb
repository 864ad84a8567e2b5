Option Explicit On

Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Public Class Crypto
    ' Standard Triple DES (do *not* use DES) service provider
    Private Shared mProvider As TripleDESCryptoServiceProvider

    ' Static constructor to initialize common TripleDES crypto provider
    Shared Sub New()
        mProvider = New TripleDESCryptoServiceProvider()
        mProvider.Key = New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}
        mProvider.IV = New Byte() {172, 223, 15, 42, 111, 102, 81, 211}
    End Sub

    ' Encrypt data from one file into another file
    Public Sub EncryptFile(ByVal PlainFilePath As String, _
     ByVal EncryptedFilePath As String)
        Dim ict As ICryptoTransform = mProvider.CreateEncryptor
        Dim bytInput As Byte
        Using brInput As New BinaryReader(File.OpenRead(PlainFilePath)), _
          fsEncrypted As FileStream = _
          File.Create(EncryptedFilePath), _
          csEncrypted As New CryptoStream(fsEncrypted, _
          ict, CryptoStreamMode.Write)

            Try
                Do
                    bytInput = brInput.ReadByte
                    csEncrypted.WriteByte(bytInput)
                Loop
            Catch ex As EndOfStreamException
                csEncrypted.FlushFinalBlock()
                csEncrypted.Flush()
            End Try

            csEncrypted.Close()
            brInput.Close()
        End Using
    End Sub

    ' Decrypt the contents of one file into another file
    Public Sub DecryptFile(ByVal EncryptedFilePath As String, _
      ByVal DecryptedFilePath As String)

        Dim ict As ICryptoTransform = mProvider.CreateDecryptor
        Dim csDecrypted As New CryptoStream(File.OpenRead(EncryptedFilePath), _
          ict, CryptoStreamMode.Read)
        Dim brDecrypted As New BinaryReader(csDecrypted)
        Dim bwDecrypted As New BinaryWriter(File.Create( _
          DecryptedFilePath))
        Dim bytOutput As Byte

        Try
            Do
                bytOutput = brDecrypted.ReadByte
                bwDecrypted.Write(bytOutput)
            Loop
        Catch ex As EndOfStreamException
            bwDecrypted.Flush()
        Finally
            bwDecrypted.Close()
            brDecrypted.Close()
        End Try
    End Sub

    ' Encrypt the string, and return the ciphertext as a Base64-encoded string
    Public Shared Function EncryptString(ByVal AString As String) As String
        If AString = String.Empty Then Return AString

        ' Create the crypto transform
        Dim ict As ICryptoTransform = mProvider.CreateEncryptor
        ' Encrypt as string into a MemoryStream and Return as a "Base64 String"
        Using msEncrypt As New MemoryStream
            Using csEncrypt As New CryptoStream( _
              msEncrypt, ict, CryptoStreamMode.Write)
                Using swEncrypt As New StreamWriter(csEncrypt)
                    swEncrypt.Write(AString)
                    swEncrypt.Flush()
                    csEncrypt.FlushFinalBlock()

                    ' Reposition the MemoryStream as return the "Base64 String"
                    msEncrypt.Position = 0
                    Dim bTemp(msEncrypt.Length) As Byte
                    msEncrypt.Read(bTemp, 0, msEncrypt.Length)
                    Return Convert.ToBase64String(bTemp, 0, bTemp.Length).ToString
                End Using
            End Using
        End Using
    End Function

    ' Decrypt the "Base64 String," and return the original plaintext string
    Public Shared Function DecryptString(ByVal AString As String) As String
        If AString = String.Empty Then Return AString

        Dim msDecrypt As MemoryStream
        Dim csDecrypt As CryptoStream
        Dim bTemp() As Byte
        Dim iRead As Integer
        Dim sDecrypted As String
        Try
            bTemp = Convert.FromBase64String(AString)

            Try
                msDecrypt = New MemoryStream
                Try
                    Dim ict As ICryptoTransform = mProvider.CreateDecryptor
                    csDecrypt = New CryptoStream(msDecrypt, ict, _
                   CryptoStreamMode.Write)
                    csDecrypt.Write(bTemp, 0, bTemp.Length - 1)
                    csDecrypt.FlushFinalBlock()

                    msDecrypt.Position = 0
                    iRead = msDecrypt.Length
                    ReDim bTemp(0 To iRead - 1)
                    msDecrypt.Read(bTemp, 0, iRead)

                    sDecrypted = Encoding.UTF8.GetString(bTemp, 0, iRead)
                    Return sDecrypted
                Finally
                    csDecrypt.Close()
                End Try
            Finally
                msDecrypt.Close()
            End Try
        Catch ex As Exception
            Return AString
        End Try
    End Function
    Public Function EncryptDecryptRot13(ByVal sInputText As String) As String

        'sets the variables
        Dim i As Integer
        Dim iCharacter As String
        Dim sFinalText As String

        For i = 1 To sInputText.Length

            'checks character with the ASCII, if uppercase
            iCharacter = Asc(Mid(sInputText, i, 1))
            If iCharacter >= 65 And iCharacter < 91 Then
                iCharacter = iCharacter + 13
                If iCharacter >= 91 Then iCharacter = iCharacter - 26
                sFinalText = sFinalText & Chr(iCharacter)

                'checks character with the ASCII, if lowercase
            ElseIf iCharacter >= 97 And iCharacter < 123 Then
                iCharacter = iCharacter + 13
                If iCharacter >= 123 Then iCharacter = iCharacter - 26
                sFinalText = sFinalText & Chr(iCharacter)

                'leave (ie don't change) any other character
            Else
                sFinalText = sFinalText & Chr(iCharacter)
            End If
        Next

        'returns the new string after looping through each character
        EncryptDecryptRot13 = sFinalText
    End Function
End Class
