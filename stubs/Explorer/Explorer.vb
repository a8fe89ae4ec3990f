' Stand-in for Windows Explorer (explorer.exe), which this machine does not have. Put on the PATH by
' the start command, it shows the folder it is given by printing the folder's listing.
Module Explorer
    Sub Main(ByVal args As String())
        Dim folder As String = args(0)
        Console.WriteLine(folder)
        For Each entry As String In IO.Directory.GetFileSystemEntries(folder)
            Console.WriteLine("  " & IO.Path.GetFileName(entry) & If(IO.Directory.Exists(entry), "\", ""))
        Next
    End Sub
End Module
