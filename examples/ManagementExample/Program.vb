Imports ElviVex.Management

' Uses a few 006 jobs: a setting in the registry, an encrypted connection string, two requests to a
' video server (the stand-in, stubs/VideoServer) and, given a SQL Server port, a location record in
' the database (the stand-in, stubs/SqlServer, loaded with 006's Schema.sql).
' Run: ManagementExample.exe <video server port> [sql server port]
Module Program

    Sub Main(ByVal args() As String)
        Dim vsPort As Integer = CInt(args(0))

        Dim options As New AppOptions()
        Console.WriteLine("Setting MaxStreamingSeconds: {0}", options.MaxStreamingSeconds)
        options.MaxStreamingSeconds = options.MaxStreamingSeconds Mod 20 + 1
        Console.WriteLine("Written: {0}", Reg.VIGetRegistryValue("MaxStreamingSeconds"))

        Dim conn As String = "SERVER=127.0.0.1;Database=Insight;UID=sa;PWD=any"
        If args.Length > 1 Then conn = "SERVER=127.0.0.1," & args(1) & ";Database=Insight;UID=sa;PWD=any"
        Dim secret As String = Crypto.EncryptString(conn)
        Console.WriteLine("Encrypted: {0}", secret)
        Console.WriteLine("Decrypted: {0}", Crypto.DecryptString(secret))

        Dim version As String = Nothing
        VI.SendReceiveRemoteRequest("127.0.0.1", New RequestHeader With {.CommandCode = CommandCodes.ServerVersion}, version, vsPort)
        Console.WriteLine("Video server version: {0}", version)
        Dim ptz As New RequestHeader With {.CommandCode = CommandCodes.Ptz_Operation, .FileName = "1", .Parameter1 = "cmdPanLeft", .FrameNumber = 40}
        Console.WriteLine("PTZ pan left on camera 1 accepted: {0}", VI.StartClient("127.0.0.1", ptz, vsPort))

        If args.Length > 1 Then
            ' The program's own connection setting, kept encrypted.
            DB.bEncrypt = True
            Reg.VISetRegistryValue("DataConnectionString", secret)
            Dim loc As New Location()
            If loc.Add("Lobby") Then
                Dim back As New Location()
                back.Load(loc.LocationID)
                Console.WriteLine("Location {0} saved and read back: {1}", loc.LocationID, back.Name)
            Else
                Console.WriteLine("Database: {0}", DB.ex.Message)
            End If
        End If
    End Sub
End Module
