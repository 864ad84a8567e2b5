' Picks a set of servers for a new or existing group. The constructor lists the server names from
' the given list and keeps that list to look names up later. SetProperties titles the form and
' ticks the servers already in a group. OK and Cancel both just close the form, so the caller
' reads GetSelectedArray afterwards.
Option Explicit On
Option Strict On

Imports Elvivex
Imports System
Imports System.Collections

Public Class GroupsAddNew

    Private m_aryLsi As ArrayList
    Private m_gnCurrentGroup As UI.ServersGroupNode


    Public Sub New(ByRef aryLsi As ArrayList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_aryLsi = aryLsi

        ' The list shows names only, so each entry is matched back to its item by name.
        For Each lsi As UI.LocalServerItem In aryLsi
            clbServers.Items.Add(lsi.Name)
        Next


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub


    Public Function GetSelectedArray() As ArrayList
        'return arraylist of lsi's


        Dim aryResult As ArrayList = New ArrayList
        ' Every item with a ticked name is added, so two servers with the same name both come back
        ' from one ticked entry.
        For Each s As String In clbServers.CheckedItems
            For Each lsi As UI.LocalServerItem In m_aryLsi
                If lsi.Name = s Then
                    aryResult.Add(lsi)
                End If
            Next
        Next

        Return aryResult

    End Function

    Public Sub SetProperties(ByRef sgn As UI.ServersGroupNode)
        Me.Text = sgn.Text & " - " & My.Resources.Resources.GroupProperties
        m_gnCurrentGroup = sgn
        txtGroupName.Text = sgn.Text

        ' Each row is ticked by position when the group reports its name as a member. Rows not in
        ' the group stay as they were.
        For i As Integer = 0 To clbServers.Items.Count - 1
            If sgn.IsServerInList(clbServers.Items(i).ToString()) Then
                clbServers.SetItemCheckState(i, CheckState.Checked)
            End If
        Next

    End Sub

    Private Sub GroupsAddNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.OEMManagement.viewer()
    End Sub
End Class
