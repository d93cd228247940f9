Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests here and in ModelTaskTests change the process's current folder, which is why the assembly
''' attribute above runs tests one at a time.
''' </summary>
Public Class ShowReportsTests

    ' A new folder whose Reports folder holds the given reports, each holding its name.
    Private Shared Function Folder(ParamArray names() As String) As String
        Dim dir As String = NewFolder()
        Directory.CreateDirectory(dir & "Reports")
        For Each n As String In names
            ' Each report's file contains its own name, so the file that is opened can be told
            ' apart.
            File.WriteAllLines(dir & "Reports/" & n & ".txt", {n})
        Next
        Return dir
    End Function

    ' Form1 started in a folder whose Reports folder holds the given reports.
    Private Shared Function StartIn(ParamArray names() As String) As ShowReports.Form1
        ' The form is built only after the current folder is set, because the reports it lists
        ' come from that folder's Reports.
        Directory.SetCurrentDirectory(Folder(names))
        Dim f As New ShowReports.Form1
        f.Show()
        Return f
    End Function

    ' The files the Notepad stand-in was asked to open, in order of name.
    Private Shared Function Opened(output As String) As String()
        ' Sorted because the order in which the reports are opened is not what is being checked.
        Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.StartsWith("notepad: ")).OrderBy(Function(l) l).ToArray()
    End Function

    <Fact>
    Public Sub ListsReportsByName()
        Dim f = StartIn("Onsite1_summary", "Offsite1_events")
        Dim listed = f.lstbxReports.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray()
        Assert.Equal({"Offsite1_events", "Onsite1_summary"}, listed)
        f.Close()
    End Sub

    <Fact>
    Public Sub AddAndRemoveMoveOnlyTheSelection()
        Dim f = StartIn("a", "b")
        ' With nothing selected, Add moves nothing.
        f.cmdAdd.PerformClick()
        Assert.Equal(2, f.lstbxReports.Items.Count)
        Assert.Empty(f.lstbxDisplay.Items)
        f.lstbxReports.SelectedItem = "b"
        f.cmdAdd.PerformClick()
        ' Add moves the selected report from one list to the other.
        Assert.Equal({"b"}, f.lstbxDisplay.Items.Cast(Of String)().ToArray())
        Assert.Equal({"a"}, f.lstbxReports.Items.Cast(Of String)().ToArray())
        f.lstbxDisplay.SelectedItem = "b"
        f.cmdRemove.PerformClick()
        Assert.Empty(f.lstbxDisplay.Items)
        ' Remove puts "b" back, so the first list has two items again.
        Assert.Equal(2, f.lstbxReports.Items.Count)
        f.Close()
    End Sub

    ' ShowReportsOpensTheChosenReportsAndEnds' part: alpha and gamma chosen and shown.
    Public Shared Sub Show()
        Dim f As New ShowReports.Form1
        f.Show()
        For Each name In {"alpha", "gamma"}
            f.lstbxReports.SelectedItem = name
            f.cmdAdd.PerformClick()
        Next
        f.cmdShow.PerformClick()
        ' This line prints only if the click returns. The test checks that it is absent, so the
        ' Show button ends the program.
        Console.WriteLine("not ended")
    End Sub

    <Fact>
    Public Sub ShowReportsOpensTheChosenReportsAndEnds()
        Dim dir = Folder("alpha", "beta", "gamma")
        Dim output = Child("ShowReportsTests", "Show", dir)
        Assert.Equal({"notepad: " & dir & "Reports/alpha.txt", "notepad: " & dir & "Reports/gamma.txt"}, Opened(output))
        ' Shows that the program ended before Show's last line.
        Assert.DoesNotContain("not ended", output)
    End Sub

    ' PreviousReportsOpensThePickedFiles' part: alpha and gamma picked, then the dialog cancelled.
    Public Shared Sub Previous()
        Dim f As New ShowReports.Form1
        f.Show()
        ' The first click picks two files in the dialog. The second click cancels it, so nothing
        ' more is opened.
        Using answers As New Dialogs("""alpha.txt"" ""gamma.txt""", "Cancel")
            f.cmdPrevRep.PerformClick()
            f.cmdPrevRep.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub PreviousReportsOpensThePickedFiles()
        Dim dir = Folder("alpha", "beta", "gamma")
        ' Only the two files picked on the first click are opened; the cancelled second click adds
        ' none.
        Assert.Equal({"notepad: " & dir & "Reports/alpha.txt", "notepad: " & dir & "Reports/gamma.txt"}, Opened(Child("ShowReportsTests", "Previous", dir)))
    End Sub

End Class
