Imports System.IO
Imports Xunit
Imports GWTaskManager.GWTaskManager

' A sub-catchment of the example folder after AcceptWatershed's model run. The batch's relaunch of
' GWTaskmanager.exe is left out (no copy of it here); the tests run the second stage themselves.
Public Class ModelFolder
    Inherits NetworkFolder
    ' The task.txt AcceptWatershed left for the second stage.
    Public ReadOnly SecondStage As String()
    Public Sub New()
        ' With the program copy gone, the relaunch that ends the model batch does not run. The
        ' tests start the second stage themselves from SecondStage.
        File.Delete(Dir & "GWTaskmanager.exe")
        File.WriteAllText(Dir & "utmzone.txt", "16")
        ' This point is the centre of cell (30, 20), the cell CheckChannelCell moved an off-centre
        ' point onto.
        CreateSubCatch(Dir, "500615", "4500285")
        AcceptWatershed(Dir, "Onsite1p_thy", "Offsite1_0thy", False)
        ' Read before the model ends, so the stored lines are what AcceptWatershed wrote, whatever
        ' later tests put in task.txt.
        SecondStage = File.ReadAllLines(Dir & "task.txt")
        WaitForModel(Dir)
    End Sub

    ' Waits until the model batch has written absFLoss.asc and ended.
    Public Shared Sub WaitForModel(dir As String)
        Dim until As Date = Date.Now.AddSeconds(60)
        ' Done only when the output grid exists and no process whose name starts with python is
        ' left running.
        Do Until File.Exists(dir & "absFLoss.asc") AndAlso Not Process.GetProcesses().Any(AddressOf IsPython)
            Threading.Thread.Sleep(200)
            ' Unlike WaitGone, a timeout does not fail here; the loop just stops, and later checks
            ' on the model's files show what is missing.
            If Date.Now > until Then Exit Do
        Loop
    End Sub

    ' A listed process may end before its name is read; it is then no model to wait for.
    Private Shared Function IsPython(p As Process) As Boolean
        Try
            ' Reading ProcessName of a process that has already exited throws
            ' InvalidOperationException, which is caught below.
            Return p.ProcessName.StartsWith("python")
        Catch ex As InvalidOperationException
            Return False
        End Try
    End Function
End Class

''' <summary>
''' All tests share one ModelFolder and rewrite task.txt, NotDone.txt and the grids in it, so each
''' test sets up its own task first.
''' </summary>
Public Class ModelTaskTests
    Implements IClassFixture(Of ModelFolder)

    Private ReadOnly Dir As String
    Private ReadOnly SecondStage As String()

    Public Sub New(folder As ModelFolder)
        Dir = folder.Dir
        SecondStage = folder.SecondStage
    End Sub

    ' Writes task.txt and NotDone.txt in the working folder and makes it the current one.
    Private Sub Task(ParamArray lines() As String)
        ' The first line of task.txt is the working folder, followed by the task name and its
        ' arguments, the same layout as SecondStage.
        File.WriteAllLines(Dir & "task.txt", {Dir}.Concat(lines))
        ' Tests check afterwards that the task removed this marker.
        File.WriteAllText(Dir & "NotDone.txt", "")
        ' Main is called without arguments, so the working folder has to be the current one before
        ' it runs.
        Directory.SetCurrentDirectory(Dir)
    End Sub

    ' A loss grid of the working folder classed against T by ConvertToTValue.
    Private Function Classed(grid As String, t As Single, english As String) As String()
        Dim d As String = NewFolder()
        ' The classed copy goes to a new folder, so making the expected grid does not overwrite
        ' anything in the working folder.
        ConvertToTValue(d & "classed.asc", Dir & grid, t, english)
        Return File.ReadAllLines(d & "classed.asc")
    End Function

    ' The rows of topaz2wepp.txt, hills then channels: TOPAZ number, WEPP number, area.
    Private Function ModelNumbers() As List(Of String())
        ' Skips one header line and comment lines, then splits each row on runs of exactly three
        ' spaces.
        Return File.ReadAllLines(Dir & "topaz2wepp.txt").Skip(1).Where(Function(l) Not l.StartsWith("#")).Select(Function(l) l.Split({"   "}, StringSplitOptions.None)).ToList()
    End Function

    ' The part Child runs in the working folder: the task in task.txt, its boxes answered in turn.
    Public Shared Sub RunTask(answers() As String)
        Using New Dialogs(answers)
            ' Runs the task named in the current folder's task.txt, as Task wrote it.
            GWTaskManager.GWTaskManager.Main()
        End Using
    End Sub

    <Fact>
    Public Sub AcceptWatershedRunsTheModelAndItsSecondStageWritesTheReports()
        Dim bat = File.ReadAllLines(Dir & "runwepp.bat")
        ' The model batch's second line runs climport on every .cli file. RerunWEPP's batch leaves
        ' this step out.
        Assert.Equal(Dir & "climport.exe *.cli 0 1", bat(1))
        Assert.Equal(Dir & "\GWTaskmanager.exe", bat(bat.Length - 3))
        Assert.Equal({Dir, "AcceptWatershed2", "Onsite1p_thy", "Offsite1_0thy", "False"}, SecondStage)
        Task(SecondStage.Skip(1).ToArray())
        ' Trace of the prompts: Seen(1) asks the Onsite name with default [Onsite1p_thy]. "Taken"
        ' exists, so Seen(2) asks again, and "" keeps the default. The Offsite default
        ' Offsite1_0thy exists, so Seen(4) asks again and gets "Offsite1_b".
        Using answers As New Dialogs("", "Taken", "", "", "Offsite1_b")
            ' These folders make the names "Taken" and the Offsite default count as existing,
            ' which forces the two "File exists" prompts.
            Directory.CreateDirectory(Dir & "Taken")
            Directory.CreateDirectory(Dir & "Offsite1_0thy")
            GWTaskManager.GWTaskManager.Main()
            Assert.EndsWith("[Onsite1p_thy]", answers.Seen(1))
            Assert.Contains("File exists. Please specify a different name for the Onsite", answers.Seen(2))
            Assert.Contains("File exists. Please specify a different name for the Offsite", answers.Seen(4))
        End Using
        Dim names = File.ReadAllLines(Dir & "gridnames.txt")
        Assert.Equal({Dir & "Onsite1p_thy", Dir & "Offsite1_b"}, {names(1), names(3)})
        Assert.StartsWith(Dir & "AbsSL_", names(0))
        Assert.Equal(File.ReadAllText(Dir & "summary.txt"), File.ReadAllText(Dir & "Reports/Onsite1p_thy_summary.txt"))
        Assert.True(File.Exists(Dir & "Reports/Offsite1_b_return_periods.txt") And File.Exists(Dir & "Reports/Offsite1_b_events.txt"))
        Dim report = File.ReadAllLines(Dir & "Reports/Offsite1_b_summary.txt")
        Dim model = ModelNumbers()
        ' The first row whose TOPAZ number does not end in 4 is a hill. The last row is a channel,
        ' because channels follow the hills.
        Dim hill = model.First(Function(f) CInt(f(0)) Mod 10 <> 4)
        Dim chan = model.Last()
        ' Report lines name the WEPP number first and the TOPAZ number in brackets.
        Assert.Contains(report, Function(l) l.StartsWith("Hill " & hill(1) & " (" & hill(0) & ") "))
        Assert.Contains(report, Function(l) l.StartsWith("Channel " & chan(1) & " (" & chan(0) & ") "))
        Assert.True(File.Exists(Dir & "defaultcmd2.txt"))
        ' At the end of the second stage both the model batch and the marker are gone.
        Assert.False(File.Exists(Dir & "runwepp.bat") Or File.Exists(Dir & "NotDone.txt"))
    End Sub

    <Fact>
    Public Sub WEPPonHillWritesTheProjectOfAHillAndOfAChannel()
        Dim wepp As String = Dir & "wepp/"
        ' This point is the centre of row 10, column 5: (165 - 15) / 30 = 5 and 39 - (885 - 15) /
        ' 30 = 10.
        WEPPonHillslope(Dir, "500165", "4500885", wepp)
        Dim hill As String = CheckCellData(Dir, "500165", "4500885")
        Dim prj = File.ReadAllLines(wepp & "Data/Projects/geowepp.prj")
        Dim own = File.ReadAllLines(Dir & "hill_" & hill & ".prj")
        Assert.Equal(40, prj.Length)
        Assert.Equal("Name = " & hill, prj(4))
        ' The hill's own project writes its length with a trailing ".0" that the copied project
        ' lacks.
        Assert.Equal(own(10), prj(10) & ".0")
        Assert.Equal({own(0), own(3), own(15), own(21)}, {prj(0), prj(3), prj(15), prj(21)})
        Assert.Equal("}", prj(39))
        Assert.True(File.Exists(wepp & "DATA/SLOPES/hill_" & hill & ".slp"))
        Assert.True(File.Exists(Dir & "yes.txt"))

        WEPPonHillslope(Dir, "500615", "4500285", wepp)
        Dim chan As String = CheckCellData(Dir, "500615", "4500285")
        prj = File.ReadAllLines(wepp & "Data/Projects/geowepp.prj")
        ' For a channel cell the project is copied unchanged from chan_<n>.prj.
        Assert.Equal(File.ReadAllLines(Dir & "chan_" & chan & ".prj"), prj)
        Assert.Equal("   File = chan_" & chan & ".slp", prj(12))
        ' The channel's soil and management from weppshed.txt, as cmd2.txt named them.
        Assert.Equal({"      File = ""KEITH.sol""", "      File = ""grass.rot"""}, {prj(21), prj(28)})
        ' The second field of the slope file's fourth line goes through CSng, so a value such as
        ' "12.0" becomes "Length = 12".
        Assert.Equal("Length = " & CSng(File.ReadAllLines(Dir & "chan_" & chan & ".slp")(3).Split(" "c)(1)), prj(10))
    End Sub

    <Fact>
    Public Sub RerunWEPPRunsTheModelWithoutClimportAndClassesByTheNewTValue()
        ' The new T value 2.5 in metric units is what the rerun classes by.
        File.WriteAllLines(Dir & "newtvalue.txt", {"2.5", "False"})
        ' Removing the old grid makes WaitForModel wait for the rerun's own output.
        File.Delete(Dir & "absFLoss.asc")
        Task("RerunWEPP")
        GWTaskManager.GWTaskManager.Main()
        Assert.DoesNotContain(File.ReadAllLines(Dir & "runwepp.bat"), Function(l) l.Contains("climport"))
        ModelFolder.WaitForModel(Dir)
        Using answers As New Dialogs()
            ' This second Main takes the place of the relaunch that the batch cannot make here.
            GWTaskManager.GWTaskManager.Main()
            ' The default name comes from T = 2.5 with its point written as "_".
            Assert.EndsWith("[Onsite2_5thy]", answers.Seen(1))
        End Using
        Assert.Equal(Classed("flowpath.arc", 2.5, "False"), File.ReadAllLines(Dir & "weppfloss.asc"))
        ' In the rerun, wepploss.asc is classed from watershed.arc; in NewTValue it is classed
        ' from wepploss.arc.
        Assert.Equal(Classed("watershed.arc", 2.5, "False"), File.ReadAllLines(Dir & "wepploss.asc"))
    End Sub

    <Fact>
    Public Sub NewTValueClassesTheGridsAgainstTheNewTValue()
        Task("NewTValue", "0.5", "True")
        Using New Dialogs()
            GWTaskManager.GWTaskManager.Main()
        End Using
        Assert.Equal(Classed("flowpath.arc", 0.5, "True"), File.ReadAllLines(Dir & "weppfloss.asc"))
        Assert.Equal(Classed("wepploss.arc", 0.5, "True"), File.ReadAllLines(Dir & "wepploss.asc"))
        ' T = 0.5 gives the names Onsite0_5thy and Offsite0_5thy, and gridnames.txt holds just
        ' these two lines.
        Assert.Equal({Dir & "Onsite0_5thy", Dir & "Offsite0_5thy"}, File.ReadAllLines(Dir & "gridnames.txt"))
        Assert.False(File.Exists(Dir & "NotDone.txt"))
    End Sub

    <Fact>
    Public Sub HillParaRunsTopwepp4ForTheChangeAskedOnly()
        Dim hill As String = CheckCellData(Dir, "500165", "4500885")
        Task("HillPara", "500165", "4500885", Dir & "wepp/")
        Dim output = Child("ModelTaskTests", "RunTask", Dir, "Yes", "No")
        Assert.Contains("The current Land Management on Hill " & hill & " is grass.rot.", output)
        Assert.Contains("topwepp4: *.rot " & hill & " 1", output)
        ' Only the rot step runs: the output has no call for *.sol.
        Assert.DoesNotContain("*.sol", output)
        Assert.False(File.Exists(Dir & "NotDone.txt") Or File.Exists(Dir & "HillPara.bat"))
    End Sub

    <Fact>
    Public Sub HillInfoTellsAHillsNumbersAndFilesAndRefusesAChannel()
        Dim hill As String = CheckCellData(Dir, "500165", "4500885")
        ' The WEPP number is the second field of the topaz2wepp.txt row whose TOPAZ number is the
        ' hill.
        Dim wepp = ModelNumbers().First(Function(f) f(0) = hill)(1)
        Task("HillInfo", "500165", "4500885")
        Using answers As New Dialogs()
            GWTaskManager.GWTaskManager.Main()
            Assert.Equal("Topaz Hill Number: " & hill & vbCrLf & "WEPP Hill Number: " & wepp & vbCrLf & "Climate:  example.cli" & vbCrLf & "Land Management: grass.rot" & vbCrLf & "Soil: KEITH.sol", answers.Seen.Single())
        End Using
        Task("HillInfo", "500615", "4500285")
        ' For the channel point the message comes back in the child's output.
        Assert.Contains("This is a Channel Cell. Please Select a Hill.", Child("ModelTaskTests", "RunTask", Dir))
        Assert.False(File.Exists(Dir & "NotDone.txt"))
    End Sub

    <Fact>
    Public Sub ConvertToTValueSortsLossIntoTenClasses()
        Dim d As String = NewFolder()
        Dim values = {"-9999", "-2.5", "-2", "-0.1", "0", "0.5", "0.6", "1", "1.5", "2", "3", "4", "6", "8", "8.1"}
        File.WriteAllText(d & "loss.arc", "ncols 15" & vbLf & "nrows 1" & vbLf & "xllcorner 0" & vbLf & "yllcorner 0" & vbLf & "cellsize 1" & vbLf & "nodata_value -9999" & vbLf & String.Join(" ", values) & vbLf)
        ConvertToTValue(d & "loss.asc", d & "loss.arc", 2, "False")
        ' Results with T = 2: -2.5 gives class 1, -2 and -0.1 give 2, 0 and 0.5 give 3, 0.6 and 1
        ' give 4, 1.5 gives 5, 2 gives 6, 3 and 4 give 7, 6 gives 8, 8 gives 9, and 8.1 gives 10.
        ' Each value is followed by a space.
        Assert.Equal("-9999 1 2 2 3 3 4 4 5 6 7 7 8 9 10 ", File.ReadAllLines(d & "loss.asc")(6))
        ' English units: 0.466 of each value, nodata kept.
        ConvertToTValue(d & "loss.asc", d & "loss.arc", 2, "True")
        ' For example, 8.1 × 0.466 = 3.77 falls in class 7 as 3 and 4 did, and -2.5 × 0.466 =
        ' -1.17 falls in class 2 as -2 did.
        Assert.Equal("-9999 2 2 2 3 3 3 3 4 4 5 6 7 7 7 ", File.ReadAllLines(d & "loss.asc")(6))
    End Sub

End Class
