Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ShowReportsTests

    ' Form1 started in a folder whose Reports folder holds the given reports.
    Private Function StartIn(ParamArray names() As String) As ShowReports.Form1
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dir, "Reports"))
        For Each n As String In names
            File.WriteAllText(Path.Combine(dir, "Reports", n & ".txt"), n)
        Next
        Directory.SetCurrentDirectory(dir)
        Dim f As New ShowReports.Form1
        f.Show()
        Return f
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
        f.cmdAdd.PerformClick()
        Assert.Equal(2, f.lstbxReports.Items.Count)
        Assert.Empty(f.lstbxDisplay.Items)
        f.lstbxReports.SelectedItem = "b"
        f.cmdAdd.PerformClick()
        Assert.Equal({"b"}, f.lstbxDisplay.Items.Cast(Of String)().ToArray())
        Assert.Equal({"a"}, f.lstbxReports.Items.Cast(Of String)().ToArray())
        f.lstbxDisplay.SelectedItem = "b"
        f.cmdRemove.PerformClick()
        Assert.Empty(f.lstbxDisplay.Items)
        Assert.Equal(2, f.lstbxReports.Items.Count)
        f.Close()
    End Sub

End Class
