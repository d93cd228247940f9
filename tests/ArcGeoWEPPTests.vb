Imports System.IO
Imports Xunit
Imports ArcGeoWEPP

''' <summary>
''' Tests for the ArcGeoWEPP program: the directory file written on first start, loading a saved
''' project, building a project from your own ASCII grids, the examples list, and the grid, legend
''' and command files that GWMeat and OwnASCII write. Form flows that end the program, such as the
''' Examples form's open, which runs a batch and then End, are kept in the shared methods
''' LoadProject, OwnData and OpenExample, and the facts run them through Child and search the text
''' it returns. Each message, input and file box is answered in order by Dialogs, and what those
''' boxes showed is printed or kept in Seen.
''' </summary>
Public Class ArcGeoWEPPTests

    ''' <summary>
    ''' Builds an ASCII grid text with ncols taken from the count of space-separated values in the
    ''' first row and nrows from the row count. For example, three rows of "1 1 2 7" give "ncols 4"
    ''' and "nrows 3". The header always has six lines, so in File.ReadAllLines the NODATA line is
    ''' index 5 and the first data row is index 6.
    ''' </summary>
    Private Shared Function Grid(rows As String()) As String
        Return "ncols " & rows(0).Split(" "c).Length & vbLf & "nrows " & rows.Length & vbLf & "xllcorner 0" & vbLf & "yllcorner 0" & vbLf & "cellsize 30" & vbLf & "NODATA_value -9999" & vbLf & String.Join(vbLf, rows) & vbLf
    End Function

    <Fact>
    Public Sub TheFirstStartAsksForTheFoldersAndWritesThem()
        Dim d As String = NewFolder()
        ' Startup looks for GeoWEPPDirInfo.txt in CurDir(), so the current folder must be the new
        ' empty one. d must end with a separator, because the file path is built as d &
        ' "GeoWEPPDirInfo.txt".
        Directory.SetCurrentDirectory(d)
        ' The Startup handler is Private, so it is found by reflection with NonPublic and Instance
        ' and invoked with null arguments.
        Dim start = GetType(ArcGeoWEPP.My.MyApplication).GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim app As New ArcGeoWEPP.My.MyApplication
        ' The answers are used one per box, in the order the boxes appear. The first answer, "",
        ' takes the box's offered text, which is why the GeoWEPP line is expected to equal
        ' CurDir().
        Using answers As New Dialogs("", "/opt/arcgis", "/opt/wepp")
            start.Invoke(app, {Nothing, Nothing})
            Assert.Equal(3, answers.Seen.Count)
        End Using
        ' The WEPP and ArcGIS folders come back with a trailing backslash added, and the working
        ' directory is written as "None", each section ending with a blank line.
        Assert.Equal({"Below is the GeoWEPP Directory", CurDir(), "", "Below is the WEPP Directory", "/opt/wepp\", "", "Below is the Working Directory", "None", "", "Below is the ArcGIS Directory", "/opt/arcgis\", ""}, File.ReadAllLines(d & "GeoWEPPDirInfo.txt"))
        ' Once the file is there, nothing is asked.
        Using answers As New Dialogs()
            ' The second call shows no box at all, because Startup calls CreateDirInfo only while
            ' the file is missing.
            start.Invoke(app, {Nothing, Nothing})
            Assert.Empty(answers.Seen)
        End Using
    End Sub

    ' Parts Child runs in the install folder: the project file answers(0) loaded through the file
    ' dialog, the examples listed and Other opened, and your own data loaded with its boxes
    ' answered in turn.
    Public Shared Sub LoadProject(answers() As String)
        Dim w As New Wizard
        w.Show()
        ' The file dialog is given the project file's full path, built from the install folder the
        ' child runs in.
        Using New Dialogs(CurDir() & "/" & answers(0))
            w.cmdLdProj.PerformClick()
        End Using
        ' Printed so the caller can tell whether the wizard is showing again after a failed load.
        Console.WriteLine("wizard shown: " & w.Visible)
    End Sub

    Public Shared Sub OwnData(answers() As String)
        Dim form As New OwnASCII
        form.Show()
        ' Answers starting with "MyData/" are made absolute under the install folder. Every other
        ' answer, whether a name or a button such as Yes or Cancel, is passed on unchanged.
        Using New Dialogs(answers.Select(Function(a) If(a.StartsWith("MyData/"), CurDir() & "/" & a, a)).ToArray())
            form.cmdOk.PerformClick()
        End Using
        ' The wizard is found among the open forms, so this also reports a wizard shown by
        ' OwnASCII itself.
        Console.WriteLine("wizard shown: " & Application.OpenForms.OfType(Of Wizard)().Any(Function(w) w.Visible))
    End Sub

    Public Shared Sub OpenExample()
        Dim w As New Wizard
        w.Show()
        w.cmdExamples.PerformClick()
        Dim list = Application.OpenForms.OfType(Of Examples)().Single().lstExamples
        ' The names are sorted before printing, because Directory.GetDirectories does not promise
        ' any order.
        Console.WriteLine("listed: " & String.Join(" ", list.Items.Cast(Of String)().OrderBy(Function(s) s)))
        list.SelectedItem = "Other"
        ' Examples' open shells the chosen folder's RunGeoWEPP.bat hidden and then calls End, so
        ' nothing after this click runs.
        Application.OpenForms.OfType(Of Examples)().Single().cmdOpen.PerformClick()
    End Sub

    <Fact>
    Public Sub LoadAnExistingProjectRunsItsBatch()
        Dim install As String = Example("install")
        Assert.Contains("arcmap: opened map document " & install & "Examples/Valley/ArcGeoWEPP.mxd", Child("ArcGeoWEPPTests", "LoadProject", install, "Examples/Valley/ArcGeoWEPP.mxd"))
        ' A map document under another name is no program to start: the wizard comes back.
        File.Copy(install & "Examples/Valley/ArcGeoWEPP.mxd", install & "Examples/Valley/Other.mxd")
        Dim output = Child("ArcGeoWEPPTests", "LoadProject", install, "Examples/Valley/Other.mxd")
        Assert.Contains("LdPrjErr", output)
        Assert.Contains("wizard shown: True", output)
    End Sub

    <Fact>
    Public Sub LoadYourOwnAsciiDataMakesTheProjectAndOpensItsMap()
        Dim install As String = Example("install")
        Dim project As String = install & "Projects/Mine/"
        ' Soil and land use grids whose description files are not at hand: both are made.
        Dim output = Child("ArcGeoWEPPTests", "OwnData", install, "Mine", "MyData/dem.asc", "Yes", "MyData/soil.asc", "Yes", "Cancel", "OK", "Yes", "MyData/landuse.asc", "Yes", "Cancel", "OK", "No", "OK")
        Assert.Contains("arcmap: opened map document " & install & "Projects/Mine/ArcGeoWEPP.mxd", output)
        ' Skip(1) drops the first line, which holds the file's own path (see the MapTextFile
        ' test). The expected order 1, 7, 2 is not numeric, so this check also fixes the order in
        ' which codes are written.
        Assert.Equal({"1,,Keith Soil", "7,,Keith Soil", "2,,Keith Soil"}, File.ReadAllLines(project & "soilsmap.txt").Skip(1))
        Assert.Equal({"3 Grass", "5 Grass"}, File.ReadAllLines(project & "landcov.txt").Skip(1))
        Assert.Equal(File.ReadAllText(install & "MyData/dem.asc"), File.ReadAllText(project & "dem.asc"))
        Assert.True(File.Exists(project & "netful.asc"))
        ' The project again, its folder emptied; no land use grid picked: none is added.
        output = Child("ArcGeoWEPPTests", "OwnData", install, "Mine", "Yes", "MyData/dem.asc", "No", "OK", "Yes", "Cancel", "OK", "No", "OK")
        Assert.Contains("arcmap: opened map document", output)
        Assert.False(File.Exists(project & "soilsmap.asc") Or File.Exists(project & "landcov.asc"))
        ' No name given: nothing is made or emptied, and the wizard comes back.
        output = Child("ArcGeoWEPPTests", "OwnData", install, "Cancel", "OK")
        Assert.Contains("ASCII Load process cancelled.", output)
        Assert.Contains("wizard shown: True", output)
        ' The dem.asc left by the earlier run still exists, which shows that a cancel empties
        ' nothing.
        Assert.True(File.Exists(project & "dem.asc"))
    End Sub

    <Fact>
    Public Sub ExamplesListsTheProjectsAndOpensTheChosenOne()
        Dim install As String = Example("install")
        Directory.CreateDirectory(install & "Examples/Other")
        File.Copy(install & "Examples/Valley/ArcGeoWEPP.mxd", install & "Examples/Other/ArcGeoWEPP.mxd")
        File.WriteAllLines(install & "Examples/Other/RunGeoWEPP.bat", {"""" & install & "Examples\Other\ArcGeoWEPP.mxd"""})
        Dim output = Child("ArcGeoWEPPTests", "OpenExample", install)
        ' The trailing line feed makes sure exactly the two folders Other and Valley are listed.
        Assert.Contains("listed: Other Valley" & vbLf, output)
        Assert.Contains("arcmap: opened map document " & install & "Examples/Other/ArcGeoWEPP.mxd", output)
        Assert.DoesNotContain("Valley/ArcGeoWEPP.mxd", output)
    End Sub

    <Fact>
    Public Sub CreateTMPDEM1DATMarksHolesAndLowersTheEdgeOfTheValidArea()
        Dim d As String = NewFolder()
        ' A 6-by-5 grid with a NODATA border. The cell at zero-based row 2, column 2 holds 0.5,
        ' and that cell is the one named in the expected report.
        File.WriteAllText(d & "dem.asc", Grid({"-9999 -9999 -9999 -9999 -9999", "-9999 50 40 45 -9999", "-9999 48 0.5 44 -9999", "-9999 47 30 46 -9999", "-9999 49 35 42 -9999", "-9999 -9999 -9999 -9999 -9999"}))
        Using answers As New Dialogs("OK")
            GWMeat.CreateTMPDEM1DAT(d)
            ' A single box is expected, naming the report file, and it is answered with OK.
            Assert.Contains("DEM_Holes_Report.txt", answers.Seen.Single())
        End Using
        Assert.Equal("Holes (negative elevation cells) have been located at: " & vbCrLf & "row 2; column 2" & vbCrLf, File.ReadAllText(d & "DEM_Holes_Report.txt"))
        Dim rows = File.ReadAllLines(d & "tmpdem1.dat")
        Assert.Equal("NODATA_value -9999", rows(5))
        ' The 0.5 cell becomes -9999. Every remaining valid cell here borders NODATA, and all of
        ' them are expected at 30, the lowest elevation that is left.
        Assert.Equal(" -9999 30 30 30 -9999 ", rows(7))
        Assert.Equal(" -9999 30 -9999 30 -9999 ", rows(8))
        Assert.Equal(" -9999 30 30 30 -9999 ", rows(10))
    End Sub

    <Fact>
    Public Sub MapTextFileListsEveryCodeOnceTheLastRowAndColumnIncluded()
        Dim d As String = NewFolder()
        Dim rows = {"1 1 2 7", "-9999 2 2 2", "1 1 2 8"}
        File.WriteAllText(d & "soilsmap.asc", Grid(rows))
        GWMeat.MapTextFile(d & "soilsmap.asc", "soil")
        ' Codes 7 and 8 appear only in the last column, and 8 only in the last row, so a scan that
        ' stops one short would drop them. -9999 is never listed, and each code appears once.
        Assert.Equal({d & "soilsmap.txt", "1,,Keith Soil", "2,,Keith Soil", "7,,Keith Soil", "8,,Keith Soil"}, File.ReadAllLines(d & "soilsmap.txt"))
        File.WriteAllText(d & "landcov.asc", Grid(rows))
        GWMeat.MapTextFile(d & "landcov.asc", "land")
        ' For land the line format is "code Grass", while soil uses "code,,Keith Soil".
        Assert.Equal({d & "landcov.txt", "1 Grass", "2 Grass", "7 Grass", "8 Grass"}, File.ReadAllLines(d & "landcov.txt"))
    End Sub

    <Fact>
    Public Sub UserLegendFileWritesCodeAndDescriptionLines()
        Dim d As String = NewFolder()
        ' Holds a header line, a space-separated line with a double space inside its description,
        ' a "<p>" line, and a comma-separated line.
        File.WriteAllText(d & "landcov.txt", "Code Description" & vbLf & "3 Tall  grass" & vbLf & "<p>skipped" & vbLf & "5,Forest" & vbLf)
        Dim form As New OwnASCII
        form.UserLegendFile(d & "landcov.txt", "Land")
        ' The header and the "<p>" line are skipped. Each entry becomes two lines, code then
        ' description, and the description keeps its inner spaces.
        Assert.Equal({"3", "Tall  grass", "5", "Forest"}, File.ReadAllLines(d & "landcovlegend.txt"))
        form.UserLegendFile(d & "landcov.txt", "Soil")
        ' Called with "Soil" on the same land file, the legend file is rewritten empty.
        Assert.Empty(File.ReadAllText(d & "landcovlegend.txt"))
    End Sub

    <Fact>
    Public Sub CreateCMD2TXTNamesTheModelFolder()
        Dim d As String = NewFolder()
        GWMeat.CreateCMD2TXT(d, "/opt/wepp/")
        Dim lines = File.ReadAllLines(d & "cmd2.txt")
        Assert.Equal(15, lines.Length)
        ' The first line roots the model at the folder passed in, and the file always ends with
        ' "end of file".
        Assert.Equal({"Root = /opt/wepp/", "soil = ""KEITH.sol""", "end of file"}, {lines(0), lines(3), lines(14)})
    End Sub

    <Fact>
    Public Sub CreateNetworkRunsTheNetworkBatchOnTheProjectsDem()
        Dim d As String = Example("workdir")
        ' CreateNetwork is given the DEM under the name tmpdem1.dat.
        File.Move(d & "dem.asc", d & "tmpdem1.dat")
        GWMeat.CreateNetwork(d, "5", "100")
        ' The fixed-width columns carry the two numbers passed in, "5" and "100".
        Assert.Equal("    1         5                             100", File.ReadAllText(d & "csa.inp"))
        ' The third line of network.bat runs dednm.exe from the project folder, with one.inp as
        ' its input.
        Assert.Equal(d & "dednm.exe <one.inp", File.ReadAllLines(d & "network.bat")(2))
        WaitGone(d & "NotDone.txt")
        ' netful.asc is read only after waiting on NotDone.txt. It must keep the DEM's six header
        ' lines, so it lines up cell for cell with the DEM.
        Assert.Equal(File.ReadAllLines(d & "tmpdem1.dat").Take(6), File.ReadAllLines(d & "netful.asc").Take(6))
    End Sub

End Class
