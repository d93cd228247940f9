' Stand-in for the run-time library's Shell where Mono falls short: Mono can only start an
' executable file, so a batch file (.bat, quoted or not) goes to the cmd stand-in as "cmd /c file".
' Anything else goes to Microsoft.VisualBasic's Shell unchanged. Compiled into each program that
' starts a batch; its module sits in the program's root namespace, so it shadows the imported
' Shell for that program's code.
Module ShellStandIn
    Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        If PathName.Trim().Trim(""""c).EndsWith(".bat", StringComparison.OrdinalIgnoreCase) Then
            PathName = "cmd /c " & PathName
        End If
        Return Interaction.Shell(PathName, Style, Wait, Timeout)
    End Function
End Module
