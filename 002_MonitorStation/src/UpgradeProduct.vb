' Compares the running application's product version with the version each local server item
' reports, returning True if any server is ahead. It also shows a yes/no upgrade warning built
' from resource strings.
Imports System.Windows.Forms
Imports System.Collections
Imports Elvivex.UI

Public Class UpgradeProduct

    Public Shared Function NeedToUpgrade(ByRef aryLsi As ArrayList) As Boolean
        Dim bNeedToUpgrade As Boolean = False
        Dim strCurrentVersion As String = System.Windows.Forms.Application.ProductVersion
        For Each lsiT As LocalServerItem In aryLsi
            If Not lsiT.Server Is Nothing Then
                Dim aryVersionCur = strCurrentVersion.Split("."c)
                Dim aryVersionServer = lsiT.Server.Version.Split("."c)
                If aryVersionCur.Count = aryVersionServer.Count Then
                    ' Parts are compared left to right, and the first part that differs decides.
                    ' For app 1.2.9 and server 1.2.10, 10 > 9 returns True immediately.
                    For i As Integer = 0 To aryVersionCur.Count - 1
                        Dim nServer, nCur As Integer
                        If Integer.TryParse(aryVersionServer(i), nServer) AndAlso Integer.TryParse(aryVersionCur(i), nCur) Then
                            If nServer > nCur Then Return True
                            ' An older part ends only this server's comparison, and later servers
                            ' are still checked.
                            If nServer < nCur Then Exit For
                        Else
                            If aryVersionServer(i) > aryVersionCur(i) Then Return True
                            If aryVersionServer(i) < aryVersionCur(i) Then Exit For
                        End If
                    Next
                Else
                    ' When the part counts differ, the whole strings are compared as text, so
                    ' server 1.10.0 ranks below app 1.9.
                    If lsiT.Server.Version > strCurrentVersion Then
                        bNeedToUpgrade = True
                    End If
                End If

            End If
        Next

        Return bNeedToUpgrade
    End Function

    Public Shared Sub GetLatestVersion()

    End Sub


    Public Shared Sub OptionalInstallNewVersion()
        If (Elvivex.UI.MessageBoxVI.ShowIt(OEMControl.ReplaceOEMAppString(My.Resources.UpgradeWarning, My.Resources.MonitorStation), My.Resources.OEMManagement.MonitorStation, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes) Then

        End If
    End Sub


End Class
