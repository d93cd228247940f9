Imports System.IO

' Folders and waits shared by the tests.
Module Helpers

    Public ReadOnly RepoDir As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", ".."))

    ' A new empty folder; the path ends with a separator, as the programs' working folders do.
    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ' A folder laid out by stubs/example (workdir, install or prism).
    Function Example(kind As String) As String
        Dim dir As String = NewFolder()
        Dim p = Process.Start(New ProcessStartInfo(Path.Combine(RepoDir, "stubs", "example"), kind & " " & dir) With {.UseShellExecute = False})
        p.WaitForExit()
        Return dir
    End Function

    ' Waits until a batch has removed its marker file.
    Sub WaitGone(file As String)
        Dim until As Date = Date.Now.AddSeconds(60)
        Do While IO.File.Exists(file) AndAlso Date.Now < until
            Threading.Thread.Sleep(100)
        Loop
        Xunit.Assert.False(IO.File.Exists(file), file & " is still there")
    End Sub

End Module
