' Stand-in for the program's update server, which is not to be had: an HttpListener on 127.0.0.1
' and a port it is given, serving one folder. "update.php?key=...&vb=NAME" answers "version|files":
' the version of the .exe in the folder's NAME/ subfolder and the names of the files there,
' separated by commas, as the updater reads them. Any other path serves that file of the folder.
' Usage: UpdateServer.exe FOLDER PORT
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Reflection

Public Module UpdateServer
    Sub Main(ByVal args() As String)
        Start(args(0), CInt(args(1)))
        Console.WriteLine("Serving " & args(0) & " on http://127.0.0.1:" & args(1) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal folder As String, ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Try
                                                  While listener.IsListening
                                                      Answer(folder, listener.GetContext())
                                                  End While
                                              Catch ex As HttpListenerException ' stopped
                                              Catch ex As ObjectDisposedException
                                              End Try
                                          End Sub)
        serve.IsBackground = True
        serve.Start()
        Return listener
    End Function

    Private Sub Answer(ByVal folder As String, ByVal context As HttpListenerContext)
        Dim request = context.Request
        Console.WriteLine(request.HttpMethod & " " & request.RawUrl)
        Dim body As Byte() = {}
        Try
            If request.Url.AbsolutePath = "/update.php" Then
                Dim files = Directory.GetFiles(Path.Combine(folder, request.QueryString("vb")))
                Dim program = files.First(Function(f) f.EndsWith(".exe", StringComparison.OrdinalIgnoreCase))
                body = Text.Encoding.UTF8.GetBytes(AssemblyName.GetAssemblyName(program).Version.ToString() & "|" &
                                                   String.Join(",", files.Select(Function(f) Path.GetFileName(f))))
            Else
                body = File.ReadAllBytes(Path.Combine(folder, Uri.UnescapeDataString(request.Url.AbsolutePath.TrimStart("/"c))))
            End If
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
            context.Response.StatusCode = 404
        End Try
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub
End Module
