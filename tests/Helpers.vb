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

    ' Runs in a process of its own a part of a test that ends the program (with End), shows a file
    ' dialog, or whose started programs' output is to be seen: Tests.exe calls the Shared Sub Part of the class
    ' Tests.Owner in the folder Dir, handing it the answers if it takes them. Returns what it and
    ' the programs it started wrote.
    Function Child(owner As String, part As String, dir As String, ParamArray answers() As String) As String
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppContext.BaseDirectory, "Tests.exe") & """ " & owner & " " & part & " " & String.Join(" ", answers)) With {.UseShellExecute = False, .WorkingDirectory = dir, .RedirectStandardOutput = True}
        ' A home of its own, so that no file dialog opens on a folder an earlier run or the user left
        ' in ~/.mono/mwf_config.
        info.EnvironmentVariables("HOME") = NewFolder()
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(60000) Then p.Kill()
            Xunit.Assert.True(output.Wait(60000), owner & "." & part & " did not end")
            Return output.Result
        End Using
    End Function

    ' Tests.exe Owner Part Answers: the child's side of Child.
    Sub Main(args() As String)
        Dim run = Type.GetType("Tests." & args(0)).GetMethod(args(1))
        run.Invoke(Nothing, If(run.GetParameters().Any(), New Object() {args.Skip(2).ToArray()}, Nothing))
    End Sub

    ' Waits until a batch has removed its marker file.
    Sub WaitGone(file As String)
        Dim until As Date = Date.Now.AddSeconds(60)
        Do While IO.File.Exists(file) AndAlso Date.Now < until
            Threading.Thread.Sleep(100)
        Loop
        Xunit.Assert.False(IO.File.Exists(file), file & " is still there")
    End Sub

End Module
