Imports System.IO
Imports Xunit
Imports GWPrism
Imports GWPrism.modPrism

''' <summary>
''' Tests for GWPrism's climate step: finding the station nearest the outlet, filling CliStation
''' from a station's PAR file, picking a station by state or your own PAR file, scaling and clearing
''' changes, writing the modified PAR on Accept, and reading the PRISM grid window and coordinates
''' around the outlet. The code under test keeps its state in modPrism's shared fields (GeoWEPPDir,
''' ProjectDir, outlet latitude and longitude, CliFileName) and in the shared form instances, so
''' each test sets these through Start or Outlet before calling in. Accept ends the program and
''' OwnPar shows a file dialog, so they run under Child inside the example install folder.
''' </summary>
Public Class GWPrismTests

    ' The example install and project, with the start's folders, an outlet and the selector shown.
    Private Shared Function Start(lat As String, lon As String) As String
        Dim install As String = Example("prism")
        Outlet(install, lat, lon)
        CliSelector.Show()
        Return install
    End Function

    ' The start's folders for an example install, and the outlet.
    Private Shared Sub Outlet(install As String, lat As String, lon As String)
        GeoWEPPDir = install
        ' install must end with a separator, because the project folder is built from it by
        ' concatenation.
        ProjectDir = install & "Projects/Valley/"
        OutletLat = lat
        OutletLong = lon
    End Sub

    ' AcceptWritesTheModifiedClimate's part in the install folder (Accept ends the program): takes
    ' the closest station, modifies January and the location, and accepts.
    Public Shared Sub Accept()
        ' The outlet lies near the PULLMAN 2 NW station, whose PAR file the Accept test compares
        ' against.
        Outlet(CurDir() & "/", "46.74", "-117.20")
        ' GettingClimateFile must come first, because PopulateCliForm reads the station chosen
        ' into CliFileName.
        GettingClimateFile()
        PopulateCliForm()
        CliStation.txtPMaxT1.Text = "40.00"
        CliStation.txtPMinT1.Text = "-3.50"
        CliStation.txtPPrec1.Text = "3.00"
        CliStation.txtPWetDays1.Text = "10.00"
        CliStation.lblMLat.Text = "46.8"
        CliStation.lblMLong.Text = "117.25"
        ' The elevation is typed with a thousands separator and the longitude without a sign; the
        ' file is expected to hold 2600 and -117.25.
        CliStation.lblMElev.Text = "2,600"
        CliStation.txtMCliFile.Text = "modified"
        ' Accept writes the file named by txtMCliFile in the project folder and then ends the
        ' program.
        CliStation.cmdAccept.PerformClick()
    End Sub

    <Fact>
    Public Sub PopulateCliFormFillsTheStationsMonthsAndTotals()
        Dim install = Start("-1", "-1")
        CliFileName = install & "PRISM_Files/Prism_Par/wa451504.PAR"
        ' Values of 100 or more and of -10 or less touch their neighbours in the fixed columns.
        Dim par = File.ReadAllLines(CliFileName)
        ' The TMAX line has an 8-character label followed by 6-character monthly fields, so month
        ' 6 starts at column 38. Writing "102.50105.90" leaves no space between June and July,
        ' which means the values must be read by column and not by splitting on spaces.
        par(8) = par(8).Substring(0, 38) & "102.50105.90" & par(8).Substring(50)
        ' January -12.30 and February -10.50 likewise run together in the TMIN line.
        par(9) = " TMIN AV-12.30-10.50" & par(9).Substring(20)
        File.WriteAllLines(CliFileName, par)
        PopulateCliForm()
        ' January: P(W/D) 0.35, P(W/W) 0.70, MEAN P 0.26 (this station's), 31 days.
        Dim wet As Double = 31 * 0.35 / (1 - 0.7 + 0.35)
        Assert.Equal(FormatNumber(wet, 2), CliStation.lblNumWetD1.Text)
        Assert.Equal(CliStation.lblNumWetD1.Text, CliStation.txtPWetDays1.Text)
        Assert.Equal(FormatNumber(0.26 * wet, 2), CliStation.lblMeanP1.Text)
        Assert.Equal({"36.13", "102.50", "105.90", "77.19"}, {CliStation.lblMeanMaxT1.Text, CliStation.lblMeanMaxT6.Text, CliStation.txtPMaxT7.Text, CliStation.lblMeanMaxT8.Text})
        Assert.Equal({"-12.30", "-10.50", "28.14"}, {CliStation.txtPMinT1.Text, CliStation.lblMeanMinT2.Text, CliStation.lblMeanMinT3.Text})
        Dim months = Enumerable.Range(1, 12).Select(Function(m) CDbl(CliStation.Controls.Find("lblNumWetD" & m, True)(0).Text)).Sum()
        ' The annual wet-day button must match the sum of the twelve monthly labels to one decimal
        ' place.
        Assert.Equal(months, CDbl(CliStation.cmdChgAnnNumWDs.Text), 1)
        Assert.Equal(CliStation.lblAnnualMeanPrec.Text, CliStation.cmdChgAnnMeanP.Text)
        ' MeanPrecip is expected to hold the annual total at index 12 and January at index 0.
        Assert.Equal(MeanPrecip(12), CliStation.lblAnnualMeanPrec.Text)
        ' The longitude is shown without its sign.
        Assert.Equal({"46.89", "117.38", "1955"}, {CliStation.lblOLat.Text, CliStation.lblOLong.Text, CliStation.lblMElev.Text})
        Assert.Equal("COLFAX 1 NW WA                           451504 0", CliStation.lblOCliFile.Text)
        Assert.Equal(MeanPrecip(0), PrismGrid.lblSMP1.Text)
    End Sub

    <Fact>
    Public Sub AStationPickedByStateStandsForTheOutlet()
        Start("46.74", "-117.20")
        CliSelector.cbxSt_Name.SelectedItem = "Washington - wa"
        CliSelector.cbxStaList.SelectedItem = "POMEROY - 456610"
        ' Another state: none of its stations is chosen yet, so Use waits for one.
        CliSelector.cbxSt_Name.SelectedItem = "Idaho - id"
        Assert.Equal({"MOSCOW - 106152"}, CliSelector.cbxStaList.Items.Cast(Of String)().ToArray())
        Assert.False(CliSelector.cmdUseNewSta.Enabled)
        CliSelector.cbxSt_Name.SelectedItem = "Washington - wa"
        ' The stations are kept in the order they were listed, not sorted.
        Assert.Equal({"PULLMAN 2 NW - 456789", "COLFAX 1 NW - 451504", "POMEROY - 456610"}, CliSelector.cbxStaList.Items.Cast(Of String)().ToArray())
        CliSelector.cbxStaList.SelectedItem = "COLFAX 1 NW - 451504"
        CliSelector.cmdUseNewSta.PerformClick()
        Assert.Equal("COLFAX 1 NW WA                           451504 0", CliStation.lblOCliFile.Text)
        ' Using the station moves the outlet to its coordinates, with a negative sign on the
        ' longitude.
        Assert.Equal({"46.89", "-117.38"}, {OutletLat, OutletLong})
    End Sub

    ' YourOwnParFileIsCopiedIntoTheProjectAndUsed's part in the install folder (it shows a file
    ' dialog): the file answers(0) of the install picked and used.
    Public Shared Sub OwnPar(answers() As String)
        Outlet(CurDir() & "/", "46.74", "-117.20")
        CliSelector.Show()
        ' The file dialog is answered with a path inside the install folder.
        Using New Dialogs(GeoWEPPDir & answers(0))
            CliSelector.cmdBrowse.PerformClick()
            CliSelector.cmdUseOwnFile.PerformClick()
        End Using
        ' Prints the station title and January's mean maximum, so the caller can see which file
        ' was used.
        Console.WriteLine(CliStation.lblOCliFile.Text & " | " & CliStation.lblMeanMaxT1.Text)
    End Sub

    <Fact>
    Public Sub YourOwnParFileIsCopiedIntoTheProjectAndUsed()
        Dim install As String = Example("prism")
        Dim own As String = install & "own.par"
        File.Copy(install & "PRISM_Files/Prism_Par/wa456610.PAR", own)
        Assert.Contains("POMEROY WA                               456610 0 | 36.45", Child("GWPrismTests", "OwnPar", install, "own.par"))
        ' The chosen file is copied into the project as OriginalProject.par.
        Assert.Equal(File.ReadAllText(own), File.ReadAllText(install & "Projects/Valley/OriginalProject.par"))
        ' The project's own copy picked in its turn is used as it is.
        Assert.Contains("POMEROY WA                               456610 0 | 36.45", Child("GWPrismTests", "OwnPar", install, "Projects/Valley/OriginalProject.par"))
        ' Picking the project's own copy leaves it unchanged, so copying the file onto itself does
        ' not empty it.
        Assert.Equal(File.ReadAllText(own), File.ReadAllText(install & "Projects/Valley/OriginalProject.par"))
    End Sub

    <Fact>
    Public Sub GettingClimateFileFindsTheNearestStation()
        Start("46.5", "-117.55")
        ' GettingClimateFile reads OutletLat and OutletLong as they are at the call, so changing
        ' them and calling again picks again.
        GettingClimateFile()
        Assert.EndsWith("wa456610.PAR", CliFileName)
        OutletLat = "46.9"
        OutletLong = "-117.4"
        GettingClimateFile()
        Assert.EndsWith("wa451504.PAR", CliFileName)
        ' POMEROY is nearer on the ground than PULLMAN 2 NW, though not in raw degrees.
        OutletLat = "46.30"
        OutletLong = "-117.17"
        GettingClimateFile()
        Assert.EndsWith("wa456610.PAR", CliFileName)
    End Sub

    <Fact>
    Public Sub AcceptWritesTheModifiedClimate()
        Dim install As String = Example("prism")
        ' Accept ends the program, so it runs under Child and the written file is checked
        ' afterwards.
        Child("GWPrismTests", "Accept", install)
        Dim project As String = install & "Projects/Valley/"
        Dim station = File.ReadAllLines(install & "PRISM_Files/Prism_Par/wa456789.PAR")
        Dim written = File.ReadAllLines(project & "modified.par")
        ' The latitude and longitude typed into the form appear here, with the longitude made
        ' negative.
        Assert.Equal(" LATT=  46.80 LONG=-117.25 YEARS= 50. TYPE= 3", written(1))
        Assert.Equal(" ELEVATION =  2600. TP5 = 0.73 TP6= 1.25", written(2))
        ' January: 3.00 in on 10 wet days, P(W/W) 0.70 kept, so P(W/D) = f (1 - 0.70) / (1 - f), f = 10 / 31.
        Dim f As Double = 10 / 31
        Assert.Equal(" MEAN P   0.30", written(3).Substring(0, 14))
        Assert.Equal(" P(W/D)   " & (f * 0.3 / (1 - f)).ToString("F2"), written(7).Substring(0, 14))
        Assert.Equal(" TMAX AV 40.00", written(8).Substring(0, 14))
        Assert.Equal(" TMIN AV -3.50", written(9).Substring(0, 14))
        ' Only January changes, so the rest of the TMAX line is copied from the station's file.
        Assert.Equal(station(8).Substring(14), written(8).Substring(14))
        Assert.Equal({station(0), station(4), station(6), station(15)}, {written(0), written(4), written(6), written(15)})
        ' NotDone.txt must not be left in the project after Accept.
        Assert.False(File.Exists(project & "NotDone.txt"))
    End Sub

    <Fact>
    Public Sub ClearAllChangesPutsTheAnnualTotalsBack()
        Dim install = Start("46.74", "-117.20")
        CliFileName = install & "PRISM_Files/Prism_Par/wa456789.PAR"
        PopulateCliForm()
        Dim annual As Double = CDbl(CliStation.lblAnnualMeanPrec.Text)
        ' One answer for each of the three prompts, taken in the order the buttons are clicked.
        Using answers As New Dialogs("36", "5", "100")
            CliStation.cmdChgAnnMeanP.PerformClick()
            CliStation.cmdChgNumWDs.PerformClick()
            CliStation.cmdChgAnnNumWDs.PerformClick()
        End Using
        CliStation.cmdClear.PerformClick()
        ' Clear puts the station's annual totals back on the annual buttons and resets the
        ' percentage buttons to 0%.
        Assert.Equal({CliStation.lblAnnualMeanPrec.Text, CliStation.lblAnnualWetD.Text, "0%", "0%"}, {CliStation.cmdChgAnnMeanP.Text, CliStation.cmdChgAnnNumWDs.Text, CliStation.cmdChgMeanP.Text, CliStation.cmdChgNumWDs.Text})
        Assert.Equal(CliStation.lblMeanP1.Text, CliStation.txtPPrec1.Text)
        Using answers As New Dialogs("33")
            CliStation.cmdChgAnnMeanP.PerformClick()
        End Using
        ' A new annual total scales each month by its share: January = station January / station
        ' annual × 33.
        Assert.Equal(FormatNumber(CDbl(CliStation.lblMeanP1.Text) / annual * 33, 2), CliStation.txtPPrec1.Text)
        ' -1 puts the station's months and annual total back.
        Using answers As New Dialogs("-1")
            CliStation.cmdChgAnnMeanP.PerformClick()
        End Using
        Assert.Equal({CliStation.lblMeanP1.Text, CliStation.lblAnnualMeanPrec.Text}, {CliStation.txtPPrec1.Text, CliStation.cmdChgAnnMeanP.Text})
    End Sub

    <Fact>
    Public Sub PopulatePrismGridReadsTheWindowAroundTheOutlet()
        Start("46.74", "-117.20")
        CliStation.lblOLat.Text = "46.74"
        CliStation.lblOLong.Text = "117.20"
        CliStation.lblOElev.Text = "2545"
        ' The thirteen strings "1" to "13" become the station values shown, so January is expected
        ' as "1".
        PopulatePrismGrid(Enumerable.Range(1, 13).Select(Function(m) CStr(m)).ToArray())
        ' Row 623 - round((46.74 - 24.0625) * 24) = 79, column round((-126.0208 + 117.20) * 24) = 212.
        Assert.Equal({79, 212}, {Row, Cols})
        ' January there: 1000 + 100 * (79 Mod 10) + 12 hundredths of a millimetre, in inches.
        Assert.Equal(FormatNumber(1912 / 100 / 25.4, 2), PrismGrid.lblPMP1.Text)
        Assert.Equal(FormatNumber((1000 * 78 + 12 * 912) / 100 / 25.4, 2), PrismGrid.lblAPGrid5.Text)
        Assert.Equal(FormatNumber((1000 * 78 + 12 * 811) / 100 / 25.4, 2), PrismGrid.lblAPGrid1.Text)
        ' Elevation there: 500 + 10 * (79 Mod 20) + 2 metres, in feet.
        Assert.Equal(FormatNumber(692 * 3.28, 0), PrismGrid.lblEGrid5.Text)
        Assert.Equal("1", PrismGrid.lblSMP1.Text)
        Assert.Equal("For modifying CLIMATE at 46.74 N 117.20 W and 2545 ft elevation", PrismGrid.lblStaLocInfo.Text)
        Assert.Equal("PRISM Location: 46.73 N 117.19 W and " & PrismGrid.lblEGrid5.Text & " ft elevation", PrismGrid.lblPrismLocInfo.Text)
        ' 0.73 degrees are 43 minutes 48 seconds, 0.19 are 11 minutes 24 seconds.
        Assert.Equal({46, 43, 48, -117, -11, -24}, {PrismLatDeg, PrismLatMin, PrismLatSec, PrismLongDeg, PrismLongMin, PrismLongSec})
    End Sub

    <Fact>
    Public Sub LineAndCoordinateRules()
        Assert.Equal({12D, 345D, 6.5D}, GetDecValues("  12          345 6.5 "))
        Assert.Equal({"05.10", "45.123", "096.50", "-96.50"}, {LatitudeString("5.1"), LatitudeString("45.123"), LongitudeString("96.5"), LongitudeString("-96.5")})
    End Sub

    <Fact>
    Public Sub ModLatLongValuesCarriesSecondsAndMinutes()
        ' ModLatLongValues is Private, so it is reached by reflection and invoked on the shared
        ' PrismGrid form.
        Dim move = GetType(frmPrismGrid).GetMethod("ModLatLongValues", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        PrismLatDeg = 40 : PrismLatMin = 58 : PrismLatSec = 45
        PrismLongDeg = -100 : PrismLongMin = -15 : PrismLongSec = 0
        ' One cell north and one east: 2 minutes 30 seconds each.
        move.Invoke(PrismGrid, New Object() {1, -1})
        ' 58'45" plus 2'30" is 61'15", which carries into 41°1'15", and 41 + 1/60 + 15/3600 rounds
        ' to 41.02. The longitude, -100°15' moved east to -100°12'30", becomes -100.21.
        Assert.Equal({41, 1, 15}, {PrismLatDeg, PrismLatMin, PrismLatSec})
        Assert.Equal(41.02, PrismLat)
        Assert.Equal(-100.21, PrismLong)
        move.Invoke(PrismGrid, New Object() {0, 1})
        ' This move takes the latitude back one cell, borrowing a minute: 41°1'15" − 2'30" =
        ' 40°58'45".
        Assert.Equal({40, 58, 45}, {PrismLatDeg, PrismLatMin, PrismLatSec})
    End Sub

End Class
