' Stand-in for Windows' format command, which these machines lack: run as "Format <drive>", it
' empties the folder it is given in place of formatting a drive, and prints what it did.
Module Program
    Sub Main(args As String())
        Dim drive As New IO.DirectoryInfo(args(0))
        Dim files = drive.GetFiles()
        Dim folders = drive.GetDirectories()
        For Each file In files
            file.Delete()
        Next
        For Each folder In folders
            folder.Delete(True)
        Next
        Console.WriteLine("Format stand-in: emptied " & drive.FullName & " (" & files.Length & " files, " & folders.Length & " folders removed)")
    End Sub
End Module
