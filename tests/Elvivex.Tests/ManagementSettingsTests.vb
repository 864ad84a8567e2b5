Imports System.Data
Imports System.IO
Imports ElviVex.Management

' 006 settings in the registry (Mono keeps it in files), XML storage and encryption. Each test
' works under a registry key of its own; the "Registry" collection keeps tests that move the
' shared Reg.VI_REG_KEY from running at the same time.
<Collection("Registry")>
Public Class ManagementSettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Captures the key in force before the constructor body swaps it, because field initializers
    ''' run first; Dispose puts it back.
    ''' </summary>
    Private ReadOnly m_OldKey As String = Reg.VI_REG_KEY

    Public Sub New()
        ' A fresh GUID per test instance gives every test an empty subtree, so no stored value
        ' leaks between tests and reads start at Nothing.
        Reg.VI_REG_KEY = "Software\ElvivexTests\" & Guid.NewGuid().ToString("N") & "\"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The trailing backslash is trimmed so the name is a plain subkey path; passing False
        ' means a test that never wrote a value does not throw here.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Reg.VI_REG_KEY.TrimEnd("\"c), False)
        Reg.VI_REG_KEY = m_OldKey
    End Sub

    <Fact>
    Public Sub RegistryValuesAndAppOptions()
        ' The key is new, so nothing is stored yet and the AppOptions defaults that follow come
        ' from code: 5 and 0 seconds, streaming and audio icon on, camera label off.
        Assert.Null(Reg.VIGetRegistryValue("AVIStreaming"))
        Dim o As New AppOptions()
        Assert.Equal({5, 0}, {o.MaxStreamingSeconds, o.StartStreamingSeconds})
        Assert.True(o.LiveStreamingEnable And o.ShowAudioIcon And Not o.ShowCameraLabel)
        o.AVIStreaming = True
        o.MaxStreamingSeconds = 8
        o.StartStreamingSeconds = 3
        o.LiveStreamingEnable = False
        o.ShowCameraLabel = True
        ' Each property setter writes through at once, with no save call; a True flag is stored as
        ' the string "1", and a second AppOptions reads back 8 and 3.
        Assert.Equal("1", Reg.VIGetRegistryValue("AVIStreaming"))
        Dim o2 As New AppOptions()
        Assert.Equal({8, 3}, {o2.MaxStreamingSeconds, o2.StartStreamingSeconds})
        Assert.True(o2.AVIStreaming And o2.ShowCameraLabel And Not o2.LiveStreamingEnable)
        Assert.True(Reg.VISetRegistryBinValue("IPRecordAudio", {1, 0, 1}))
        Assert.Equal(New Byte() {1, 0, 1}, Reg.VIGetRegistryBinValue("IPRecordAudio"))
    End Sub

    <Fact>
    Public Sub ServerTaskOptions()
        Dim s As New Server()
        Assert.Equal(CInt(Server.TaskType.ZoomIn), s.GetTaskValue(Server.ActionType.LeftClickImage))
        ' After one read, the default task string is already stored under TASK_OPTIONS, so the
        ' defaults are persisted, not only held in memory.
        Assert.Equal(" 3| 2| 4| 4", Reg.VIGetRegistryValue(Server.TASK_OPTIONS))
        s.SetTaskValue(Server.ActionType.RightClickImage, Server.TaskType.ShowRecordedVideo)
        ' SetTaskValue changes only this instance; SaveTasks is what lets a new Server read
        ' ShowRecordedVideo back.
        s.SaveTasks()
        Assert.Equal(CInt(Server.TaskType.ShowRecordedVideo), New Server().GetTaskValue(Server.ActionType.RightClickImage))
        s.SetTaskValue(Server.ActionType.RightClickImage, Server.TaskType.None)
        Assert.Equal(CInt(Server.TaskType.None), s.GetTaskValue(Server.ActionType.RightClickImage))
    End Sub

    ' Both forms of the XML storage; the one without a file name keeps stordata.xml beside the
    ' program (here the test assembly's folder).
    <Fact>
    Public Sub XmlStorageAndServerList()
        ' The dataset's namespace and name, "Site" and "Cams", are the two keys
        ' GetDataSetFromXMLStorage is asked for below.
        Dim ds As New DataSet("Cams") With {.Namespace = "Site"}
        ds.Tables.Add("Cam").Columns.Add("Name", GetType(String))
        ds.Tables(0).Rows.Add("Door")
        Dim stor As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DB_XML.XML_DATA)
        Try
            DB_XML.WriteXmlToStorage(ds)
            Assert.Equal("Door", DB_XML.GetDataSetFromXMLStorage("Site", "Cams").Tables("Cam").Rows(0)("Name"))
        Finally
            File.Delete(stor)
        End Try

        Dim f As String = Path.GetTempFileName()
        Try
            Reg.VISetRegistryValue("DataConnectionStrings", "SERVER=a|SERVER=b")
            ' The file is written from the registry value, so clearing the value shows that
            ' LoadServerListFromXml restores it; the two '|'-separated strings become two rows.
            DB_XML.SaveServerListToXml(f)
            Reg.VISetRegistryValue("DataConnectionStrings", "")
            Assert.True(DB_XML.LoadServerListFromXml(f))
            Assert.Equal("SERVER=a|SERVER=b", Reg.VIGetRegistryValue("DataConnectionStrings"))
            Assert.Equal(2, DB_XML.GetDataSetFromXMLStorage("ServerList", "Servers", f).Tables(0).Rows.Count)
        Finally
            File.Delete(f)
        End Try
    End Sub

    <Fact>
    Public Sub EncryptionAndEncryptedConnectionString()
        Const conn As String = "SERVER=127.0.0.1;UID=sa;PWD=x;Database=Insight"
        Dim enc As String = Crypto.EncryptString(conn)
        Assert.NotEqual(conn, enc)
        Assert.Equal(conn, Crypto.DecryptString(enc))
        ' A non-ASCII character must survive the round trip, so the cipher keeps Unicode rather
        ' than ASCII.
        Assert.Equal("PWD=Gr" & ChrW(252) & "e", Crypto.DecryptString(Crypto.EncryptString("PWD=Gr" & ChrW(252) & "e")))
        Assert.Equal("secret text", VI.Decrypt(VI.Encrypt("secret text", "key12345"), "key12345"))
        Reg.VISetRegistryValue("DataConnectionString", enc)
        ' bEncrypt makes DB.ConnectionString decrypt the stored value; it is shared, so Finally
        ' resets it for later tests.
        DB.bEncrypt = True
        Try
            Assert.Equal(conn, DB.ConnectionString)
        Finally
            DB.bEncrypt = False
        End Try
    End Sub

End Class
