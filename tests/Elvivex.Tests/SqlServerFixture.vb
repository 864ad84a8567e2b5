Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Starts the SQL Server stand-in (stubs/SqlServer, built beside the tests) under Mono on a free
' 127.0.0.1 port with 006's Schema.sql; its data lives as long as the fixture. Its database file
' goes to a folder of the fixture's own, removed at the end.
Public Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly m_Process As Process
    Private ReadOnly m_Folder As String = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ConnectionString As String

    Public Sub New()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Directory.CreateDirectory(m_Folder)
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim psi As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", Path.Combine(dir, "SqlServer.exe"), port, Path.Combine(dir, "Schema.sql")))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.EnvironmentVariables("TMPDIR") = m_Folder
        m_Process = Process.Start(psi)
        ' The first line comes once the schema is loaded and the port is open.
        If m_Process.StandardOutput.ReadLine() Is Nothing Then Throw New Exception("the SQL Server stand-in did not start")
        ConnectionString = "SERVER=127.0.0.1," & port & ";Database=Insight;UID=sa;PWD=standin;Connect Timeout=5"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Process.Kill()
        m_Process.WaitForExit()
        Directory.Delete(m_Folder, True)
    End Sub
End Class

' A test class against the fixture's stand-in: each test gets a registry key of its own
' (Reg.VI_REG_KEY) whose DataConnectionString points at the stand-in.
Public MustInherit Class DatabaseTestsBase
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly m_OldKey As String = ElviVex.Management.Reg.VI_REG_KEY

    Protected Sub New(ByVal server As SqlServerFixture)
        ElviVex.Management.Reg.VI_REG_KEY = "Software\ElvivexTests\" & Guid.NewGuid().ToString("N") & "\"
        ElviVex.Management.Reg.VISetRegistryValue("DataConnectionString", server.ConnectionString)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(ElviVex.Management.Reg.VI_REG_KEY.TrimEnd("\"c), False)
        ElviVex.Management.Reg.VI_REG_KEY = m_OldKey
    End Sub
End Class
