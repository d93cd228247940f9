Imports System.IO
Imports Xunit
Imports GWTaskManager.GWTaskManager

' The example working folder with its stream network, made once by RecreateNetwork's own batch.
Public Class NetworkFolder
    ''' <summary>
    ''' Each test class that takes this fixture gets one instance, so the network batch runs once
    ''' and its files are shared by every test in the class.
    ''' </summary>
    Public ReadOnly Dir As String = Example("workdir")
    Public Sub New()
        ' The two arguments end up in csa.inp as its second and third fields, as
        ' RecreateNetworkWritesCsaAndRunsTheNetworkBatch checks, and the network batch deletes
        ' NotDone.txt as its last file step.
        CreateNetwork(Dir, "5", "100")
        ' CreateNetwork can return before the batch has finished, so the constructor blocks until
        ' NotDone.txt is gone.
        WaitGone(Dir & "NotDone.txt")
    End Sub
End Class

''' <summary>
''' Tests here read the fixture's network and do not change it.
''' SubCatchmentThenVBFlowLabelsEveryChannelCell builds a NetworkFolder of its own because it writes
''' new files.
''' </summary>
Public Class GWTaskManagerTests
    Implements IClassFixture(Of NetworkFolder)

    Private ReadOnly Dir As String

    Public Sub New(folder As NetworkFolder)
        Dir = folder.Dir
    End Sub

    ' Grid cell (row, column) of the example DEM as map coordinates, 40 rows of 30 m from 500000, 4500000.
    Private Shared Function X(col As Integer) As String
        ' Gives the centre of a column; for example X(10) = 500000 + 300 + 15 = "500315".
        Return CStr(500000 + col * 30 + 15)
    End Function
    Private Shared Function Y(row As Integer) As String
        ' Row 0 is the top row, so the row number is counted back from 39; for example Y(30) =
        ' 4500000 + 9 * 30 + 15 = "4500285", and Y(39) is the bottom row's centre "4500015".
        Return CStr(4500000 + (39 - row) * 30 + 15)
    End Function

    <Fact>
    Public Sub RecreateNetworkWritesCsaAndRunsTheNetworkBatch()
        ' The spacing is fixed-width, so any change to CreateNetwork's number formatting fails
        ' this check.
        Assert.Equal("    1         5                             100", File.ReadAllText(Dir & "csa.inp"))
        Dim bat = File.ReadAllLines(Dir & "network.bat")
        ' The programs are written with the folder as a prefix, but del and copy use bare names,
        ' so the batch works only when run from that folder.
        Assert.Equal({"@echo off", Dir & "demanly.exe", Dir & "dednm.exe <one.inp", Dir & "rasfor.exe", "del netful.asc", "copy NETFUL.ARC netful.asc", "del NotDone.txt", "exit", "@cls"}, bat)
        ' Shows only that the rasterised network holds at least one cell valued 1 with spaces
        ' around it.
        Assert.Contains(" 1 ", File.ReadAllText(Dir & "netful.asc"))
    End Sub

    <Fact>
    Public Sub CheckChannelCellTellsItsFourAnswers()
        Dim ok As Integer
        Dim px As String = X(10), py As String = Y(30)
        ' ok and, in the last case, px and py are passed by reference and set by the call.
        CheckChannelCell(Dir, ok, px, py)
        Assert.Equal(4, ok)
        px = X(8) : py = Y(5)
        CheckChannelCell(Dir, ok, px, py)
        Assert.Equal(5, ok)
        px = X(20) : py = Y(20)
        CheckChannelCell(Dir, ok, px, py)
        Assert.Equal(7, ok)
        ' This point is not a cell centre. 610 / 30 = 20.3 gives column 20, and 280 / 30 = 9.3
        ' gives row 39 - 9 = 30.
        px = "500610,5" : py = "4500280"
        CheckChannelCell(Dir, ok, px, py)
        Assert.Equal(6, ok)
        ' The call has moved the point onto that cell's centre: X(20) = "500615" and Y(30) =
        ' "4500285".
        Assert.Equal({X(20), Y(30)}, {px, py})
    End Sub

    <Fact>
    Public Sub SubCatchmentThenVBFlowLabelsEveryChannelCell()
        ' A separate folder, so the fixture's files stay as the network batch left them for the
        ' other tests.
        Dim d As String = New NetworkFolder().Dir
        File.WriteAllText(d & "utmzone.txt", "16")
        File.WriteAllText(d & "NotDone.txt", "")
        CreateSubCatch(d, X(20), Y(30))
        Assert.Equal("Point: " & X(20) & " " & Y(30), File.ReadAllText(d & "tmpdem1.pnt").Trim())
        ' The point's coordinates are zero-padded into fixed fields, and the zone number from
        ' utmzone.txt ends the record.
        Assert.Equal("      *81*    Point:                        0" & X(20) & "0000" & Y(30) & "000016", File.ReadAllText(d & "bluebook.f81").TrimEnd())
        ' Here CreateSubCatch has already removed the marker itself, so no wait is needed. The
        ' conversion that follows needs a new marker and WaitGone.
        Assert.False(File.Exists(d & "NotDone.txt"))
        Assert.True(File.Exists(d & "subwta.asc"))

        File.WriteAllText(d & "NotDone.txt", "")
        StartConversion(d)
        WaitGone(d & "NotDone.txt")
        Assert.True(File.Exists(d & "copySBCT.TAB") And File.Exists(d & "copyNETW.TAB") And File.Exists(d & "copySUBWTA.arc"))
        ' The first six lines are the ASCII grid header. The rest is flattened into one list of
        ' integer cell values.
        Dim grid = File.ReadAllLines(d & "subwta.asc").Skip(6).SelectMany(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).Select(Function(v) CInt(v)).ToList()
        ' Values whose last digit is 4 are the ones the report numbering below treats as channels.
        Dim channels = grid.Where(Function(v) v Mod 10 = 4).ToList()
        ' SBCT.TAB has 29 header lines, then one row for each channel cell and one closing row.
        Dim rows = File.ReadAllLines(d & "SBCT.TAB").Skip(29).Take(channels.Count + 1).ToList()
        ' The closing row's last field is dropped; the field before it must be -1.
        Assert.EndsWith(" -1", rows.Last().Substring(0, rows.Last().LastIndexOf(" "c)))
        ' No channel value occurs twice in the grid, so every channel cell has a label of its own.
        Assert.Equal(channels.Count, channels.Distinct().Count())
        ' The seventh field of every channel row is 1.
        Assert.All(rows.Take(channels.Count), Sub(r) Assert.Equal("1", r.Trim().Split(" "c)(6)))
    End Sub

    <Fact>
    Public Sub VBFlowGivesARingDrainingWhollyToItsChannelCellOneLabel()
        Dim grid(2, 2) As Integer, bound(2, 2) As Integer, ring(2, 2) As Integer
        Dim flow = New Integer(,) {{9, 8, 7}, {6, 0, 4}, {3, 2, 1}}
        ' Runs on the thread pool with a 10-second limit, so a loop in CreateNeighborhood that
        ' never ends fails the test instead of hanging the run.
        Assert.True(Threading.Tasks.Task.Run(Sub() CreateNeighborhood(1, 1, grid, flow, bound, ring)).Wait(10000), "CreateNeighborhood did not end")
        ' Each of the eight neighbours of the centre (1, 1) gets 10 in ring, and the centre stays
        ' 0.
        Assert.Equal(New Integer(,) {{10, 10, 10}, {10, 0, 10}, {10, 10, 10}}, ring)
    End Sub

    <Fact>
    Public Sub MoveDataArchivesTheRunAndResetsIt()
        Dim d As String = NewFolder()
        Directory.CreateDirectory(d & "Reports")
        File.WriteAllText(d & "Reports/a_summary.txt", "old report")
        File.WriteAllText(d & "hill_21.prj", "p")
        File.WriteAllText(d & "hill_21.slp", "s")
        File.WriteAllText(d & "run.prw", "w")
        File.WriteAllText(d & "keep.txt", "k")
        File.WriteAllText(d & "cmd2.txt", "changed")
        File.WriteAllText(d & "defaultcmd2.txt", "default")
        MoveData(d)
        ' MoveData makes exactly one folder whose name starts with "Run(".
        Dim run As String = Directory.GetDirectories(d, "Run(*").Single()
        ' keep.txt and defaultcmd2.txt are not in this list: only the report and the run's prj,
        ' slp, prw and cmd2 files are moved.
        Assert.Equal({"a_summary.txt", "cmd2.txt", "hill_21.prj", "hill_21.slp", "run.prw"}, Directory.GetFiles(run).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        Assert.Equal("changed", File.ReadAllText(Path.Combine(run, "cmd2.txt")))
        ' The moved cmd2.txt keeps the changed text, and a new copy is made from defaultcmd2.txt.
        Assert.Equal("default", File.ReadAllText(d & "cmd2.txt"))
        Assert.Empty(Directory.GetFiles(d & "Reports"))
    End Sub

    <Fact>
    Public Sub KillRasterWritesTheRastersFolder()
        Dim d As String = NewFolder()
        File.WriteAllText(d & "NotDone.txt", "")
        KillRaster(d, "C:\Projects\p1\Onsite1p_thy\weppfloss", "weppfloss")
        ' kill.txt gets the folder that contains the grid path, one line, without the grid's own
        ' name.
        Assert.Equal("C:\Projects\p1\Onsite1p_thy", File.ReadAllLines(d & "kill.txt").Single())
        Assert.False(File.Exists(d & "NotDone.txt"))
    End Sub

    <Fact>
    Public Sub GridRulesReadValuesAndCells()
        ' Runs of spaces and leading or trailing spaces give no empty entries, and negative values
        ' are read.
        Assert.Equal({12, -7, 9, 0}, GetValues("  12   -7      9 0 "))
        Dim d As String = NewFolder()
        File.WriteAllText(d & "subwta.arc", "ncols 3" & vbLf & "nrows 2" & vbLf & "xllcorner 1000" & vbLf & "yllcorner 0" & vbLf & "cellsize 30" & vbLf & "NODATA_value -9999" & vbLf & "0 21 24" & vbLf & "22 23 0" & vbLf)
        Dim grid(1, 2) As Integer
        Using r As StreamReader = File.OpenText(d & "subwta.arc")
            CopyGRID(grid, r)
        End Using
        ' The array is indexed (row, column), and the first data line is row 0.
        Assert.Equal(New Integer(,) {{0, 21, 24}, {22, 23, 0}}, grid)
        ' 45 / 30 gives column 1, and y 10 the bottom row.
        Assert.Equal("23", CheckCellData(d, "1045", "10"))
        ' 88 / 30 = 2.9 gives column 2. y 31 lies above the 30 m bottom row, so it falls in row 0,
        ' which holds 24.
        Assert.Equal("24", CheckCellData(d, "1088", "31"))
        ' x 1000 is the grid's left edge (column 0), and y 50 falls in the top row, so the value
        ' is the 0 there.
        Assert.Equal("0", CheckCellData(d, "1000", "50"))
    End Sub

End Class
