' Stand-in for the program's updater, autoupdate.exe, which is not to be had. The program downloads
' it and starts it with "exe path|files URL|file names|update key|command line". It waits for the
' program to exit: while any process maps that exe, as Mono maps a running assembly (found through
' Linux's /proc; Mono starts the updater detached, so it is not the program's child). It then
' downloads each named file from the URL into the program's folder and starts the program again
' with the update key and the old command line.
Imports System.IO
Imports System.Net

Module AutoUpdater
    Sub Main()
        Dim parts = Command().Split("|"c)
        Dim program = parts(0)

        While Directory.GetDirectories("/proc").Any(Function(dir) Maps(dir).Any(Function(line) line.EndsWith(" " & program)))
            Threading.Thread.Sleep(200)
        End While

        Using client As New WebClient
            For Each name In parts(2).Split(","c)
                client.DownloadFile(parts(1) & name, Path.Combine(Path.GetDirectoryName(program), name))
            Next
        End Using
        Process.Start(program, parts(3) & " " & parts(4))
    End Sub

    Private Function Maps(ByVal dir As String) As String()
        Try
            Return File.ReadAllLines(Path.Combine(dir, "maps"))
        Catch ex As Exception ' not a process, gone, or not ours to read
            Return {}
        End Try
    End Function
End Module
