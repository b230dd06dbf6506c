Imports System.IO
Imports System.Net
Imports Xunit

Public Class UpdateTests
    ''' <summary>
    ''' AutoUpdate names the program after its entry assembly, which a test host lacks, so the
    ''' program runs as itself here: a copy of this build whose App.exe.config points at the stub
    ''' server, which holds the same build. A version change would make the program exit.
    ''' </summary>
    <Fact>
    Public Sub CheckUpdate_RaisesNoVersionChangeWhenTheServerHoldsTheSameVersion()
        Dim build = Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim program = Path.Combine(folder, "program")
        Directory.CreateDirectory(program)
        Directory.CreateDirectory(Path.Combine(folder, "App"))
        For Each file In Directory.GetFiles(build, "App.exe*").Concat(Directory.GetFiles(build, "*.dll"))
            IO.File.Copy(file, Path.Combine(program, Path.GetFileName(file)))
        Next
        IO.File.Copy(Path.Combine(build, "App.exe"), Path.Combine(folder, "App", "App.exe"))

        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim config = Path.Combine(program, "App.exe.config")
        IO.File.WriteAllText(config, IO.File.ReadAllText(config).Replace("http://updates.example/", "http://127.0.0.1:" & port & "/"))

        Dim console = System.Console.Out
        Dim requests As New StringWriter
        System.Console.SetOut(requests)
        Dim server = UpdateServer.Start(folder, port)
        Dim running = Process.Start(Path.Combine(program, "App.exe"))
        Try
            Dim waited = 0
            While Not requests.ToString().Contains("GET /update.php?key=") AndAlso waited < 30000
                Threading.Thread.Sleep(100)
                waited += 100
            End While
            Threading.Thread.Sleep(2000)
            Assert.Contains("GET /update.php?key=UPDATE_KEY_PLACEHOLDER&vb=App", requests.ToString())
            Assert.False(running.HasExited)
        Finally
            If Not running.HasExited Then running.Kill()
            server.Stop()
            System.Console.SetOut(console)
        End Try
    End Sub
End Class
