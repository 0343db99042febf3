' Stand-in for Windows Explorer (explorer.exe), a host program that is not to be had here. It
' shows the folder it is handed by listing its files on standard output.
Module Explorer
    Sub Main(strArgs() As String)
        Console.WriteLine(strArgs(0))
        For Each strFile In System.IO.Directory.GetFiles(strArgs(0))
            Console.WriteLine(vbTab & System.IO.Path.GetFileName(strFile))
        Next
    End Sub
End Module
