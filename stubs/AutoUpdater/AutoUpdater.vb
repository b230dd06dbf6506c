' Stand-in for the program's updater, autoupdate.exe, which is not to be had. The program downloads
' it and starts it with "exe path|files URL|file names|update key|command line". It waits for the
' program, its parent process (found through Linux's /proc), to exit; downloads each named file from
' the URL into the program's folder; and starts the program again with the update key and the old
' command line.
Imports System.IO
Imports System.Net

Module AutoUpdater
    Sub Main()
        Dim parts = Command().Split("|"c)
        Dim program = parts(0)

        Dim stat = File.ReadAllText("/proc/self/stat")
        Try
            Process.GetProcessById(CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1))).WaitForExit()
        Catch ex As ArgumentException ' already gone
        End Try

        Using client As New WebClient
            For Each name In parts(2).Split(","c)
                client.DownloadFile(parts(1) & name, Path.Combine(Path.GetDirectoryName(program), name))
            Next
        End Using
        Process.Start(program, parts(3) & " " & parts(4))
    End Sub
End Module
