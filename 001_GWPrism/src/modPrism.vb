Module modPrism
    ' Using a new variable (HasPARFile) to setup PRISM. If the value is T,
    ' then PRISM will get the .PAR file automatically from PRISM using the
    ' climate values (searches for 3x3 grid with lat/long of outlet in center
    ' of grid). If F, then PRISM is unable to find a .PAR file with that info
    ' and will have user input File Numbers (in the gui), with which PRISM 
    ' will attempt to extract a GRID out of from the original data (not in
    ' GWPrism folder). User input file numbers will make up grid for center
    ' of 20x20.
    Public HasPARFile As Boolean
    Public OutletLat As String
    Public OutletLong As String
    Public OutletRow As Integer
    Public OutletCol As Integer

    Public WEPPDir As String
    Public GeoWEPPDir As String
    Public ClimateDir As String
    Public ClimateFolder As String
    Public ProjectDir As String
    Public OutputCliFileName As String
    Public CliFileName As String
    Public StateName As String
    Public StateFolder As String
    Public StationFile As String

    Public MeanPrecip(13) As String
    ''' <summary>
    ''' CopyGrid fills only indices 0 to 20, so row and column 21 of every Prism array stay Nothing.
    ''' The outlet sits at (10, 10).
    ''' </summary>
    Public PrismJan(21, 21) As String  ' 22 by 22 array to hold January Values
    Public PrismFeb(21, 21) As String  ' 22 by 22 array to hold February Values
    Public PrismMar(21, 21) As String  ' 22 by 22 array to hold March Values
    Public PrismApr(21, 21) As String  ' 22 by 22 array to hold April Values
    Public PrismMay(21, 21) As String  ' 22 by 22 array to hold May Values
    Public PrismJun(21, 21) As String  ' 22 by 22 array to hold June Values
    Public PrismJul(21, 21) As String  ' 22 by 22 array to hold July Values
    Public PrismAug(21, 21) As String  ' 22 by 22 array to hold August Values
    Public PrismSep(21, 21) As String  ' 22 by 22 array to hold September Values
    Public PrismOct(21, 21) As String  ' 22 by 22 array to hold October Values
    Public PrismNov(21, 21) As String  ' 22 by 22 array to hold November Values
    Public PrismDec(21, 21) As String  ' 22 by 22 array to hold December Values
    Public PrismElev(21, 21) As String ' 22 by 22 array to hold elevation Values
    Public PrismAnnualPrecip(21, 21) As String  ' 22 by 22 array to hold annual precipitation Values


    ''' <summary>
    ''' Row and Cols receive the outlet's row and column in the full PRISM grid. PRow and PCols
    ''' receive 10, the window center.
    ''' </summary>
    Public Row As Integer
    Public Cols As Integer
    Public PRow As Integer
    Public PCols As Integer

    ''' <summary>
    ''' Single shared form instances. PopulatePrismGrid reads CliStation's lblOLat, lblOLong and
    ''' lblOElev, so those must be filled before it runs.
    ''' </summary>
    Public CliSelector As New frmCliSel
    Public CliStation As New frmStaCli
    Public PrismGrid As New frmPrismGrid

    ' Will be used for copying Grid information
    Public PWW(12) As Double ' Beginning with 1st place in array 
    Public PWD(12) As Double ' Beginning with 1st place in array 

    Public LatLongChanged As Boolean = False ' Will be used to see if Lat and/or Long has changed (True=Changed)

    ' New variables: To help with this new revision of GWPrism, 
    ' It is no longer necessary to cycle through mulitiple PRISM grids to get
    ' the correct station. These variables hold PRISM GRID location information.
    Public PrismLat As Double
    Public PrismLong As Double
    Public PrismLatDeg As Integer
    Public PrismLatMin As Integer
    Public PrismLatSec As Integer
    Public PrismLongDeg As Integer
    Public PrismLongMin As Integer
    Public PrismLongSec As Integer

    Public webpage As String

    ''' <summary>
    ''' MeanP must hold at least 13 entries: 0 to 11 monthly, 12 annual. Non-numeric OutletLat or
    ''' OutletLong makes CType throw, which lands in the Catch. Errors inside CreatePrismGrids are
    ''' handled there and do not reach the Catch.
    ''' </summary>
    Public Sub PopulatePrismGrid(ByRef MeanP() As String)

        Dim PLTFlag As Boolean

        Try

            'Populate Station info
            PrismGrid.lblSMP1.Text = MeanP(0)
            PrismGrid.lblSMP2.Text = MeanP(1)
            PrismGrid.lblSMP3.Text = MeanP(2)
            PrismGrid.lblSMP4.Text = MeanP(3)
            PrismGrid.lblSMP5.Text = MeanP(4)
            PrismGrid.lblSMP6.Text = MeanP(5)
            PrismGrid.lblSMP7.Text = MeanP(6)
            PrismGrid.lblSMP8.Text = MeanP(7)
            PrismGrid.lblSMP9.Text = MeanP(8)
            PrismGrid.lblSMP10.Text = MeanP(9)
            PrismGrid.lblSMP11.Text = MeanP(10)
            PrismGrid.lblSMP12.Text = MeanP(11)
            PrismGrid.lblSMPAnnual.Text = MeanP(12)

            ' Finding well in correct location in the PRISM GRIDS
            Dim CellSize As Double = 0.041666666667
            Dim WestLong As Double = -126.020833333333
            Dim SouthLat As Double = 24.0625
            Dim PLat, PLon As Decimal
            Dim MaxLong, MaxLat As Double
            ' Holds Outlet lat/lon, then PRISM row/column
            PLat = CType(OutletLat, Double)
            PLon = CType(OutletLong, Double)

            ' Setting PRISM GRID info to make things easier.
            PLat = 622 - FormatNumber((PLat - SouthLat) / CellSize, 0) + 1
            ' Rows count north to south: row = 623 - round((lat - 24.0625) * 24), so lat 40.05
            ' gives 383.7, then 384, then row 239. Columns count east from WestLong, so west
            ' longitudes must be negative: -100.01 gives 624.26, then column 624. A positive 100
            ' gives 5424, past the 1466 columns used for MaxLong.
            PLon = FormatNumber((WestLong - PLon) / (CellSize * -1), 0)

            ' Converted to Row/Column (for Finding)
            Row = Convert.ToInt32(PLat)
            ' CreatePrismGrids, called next, must run before any Prism array is read below, since
            ' it fills all fourteen.
            Cols = Convert.ToInt32(PLon)

            ' Creating Grids
            CreatePrismGrids(Row, Cols)

            ' Latitude is equal to 24.0625 N to 49.9375 N
            ' Longitude is equal to 126.020833333333 W
            ' Latitude range is 49.9375 - 24.0625 = a range of 25.875 

            ' Checks to see if Lat and Long of outlet are outside of the PRISM GRID range
            PLTFlag = False   ' PRISM Lat/Long True/False Flag
            MaxLong = WestLong + (1466 * CellSize)
            MaxLat = SouthLat + (624 * CellSize)
            If CDbl(OutletLat) < SouthLat Or CDbl(OutletLat) > MaxLat Then
                PLTFlag = True
            End If
            If CDbl(OutletLong) < WestLong Or CDbl(OutletLong) > MaxLong Then
                PLTFlag = True
            End If
            If PLTFlag = True Then
                ' Location is outside of PRISM Grid range
            End If

            If PrismElev(11, 11) = "-999" Then
                ' set of messages when getting near outside
            End If

            ' Set to 10 by 10, for setting grids properly
            PRow = 10
            PCols = 10

            ' Center of the 21 by 21 PRISM GRID being used.
            ' Setup main grid label
            PrismGrid.lblPMP1.Text = PrismJan(10, 10)
            PrismGrid.lblPMP2.Text = PrismFeb(10, 10)
            PrismGrid.lblPMP3.Text = PrismMar(10, 10)
            PrismGrid.lblPMP4.Text = PrismApr(10, 10)
            PrismGrid.lblPMP5.Text = PrismMay(10, 10)
            PrismGrid.lblPMP6.Text = PrismJun(10, 10)
            PrismGrid.lblPMP7.Text = PrismJul(10, 10)
            PrismGrid.lblPMP8.Text = PrismAug(10, 10)
            PrismGrid.lblPMP9.Text = PrismSep(10, 10)
            PrismGrid.lblPMP10.Text = PrismOct(10, 10)
            PrismGrid.lblPMP11.Text = PrismNov(10, 10)
            PrismGrid.lblPMP12.Text = PrismDec(10, 10)
            PrismGrid.lblPMPAnnual.Text = PrismAnnualPrecip(10, 10)

            ' Setup annual precip grids
            PrismGrid.lblAPGrid1.Text = PrismAnnualPrecip(9, 9)
            PrismGrid.lblAPGrid2.Text = PrismAnnualPrecip(9, 10)
            PrismGrid.lblAPGrid3.Text = PrismAnnualPrecip(9, 11)
            PrismGrid.lblAPGrid4.Text = PrismAnnualPrecip(10, 9)
            PrismGrid.lblAPGrid5.Text = PrismAnnualPrecip(10, 10)
            PrismGrid.lblAPGrid6.Text = PrismAnnualPrecip(10, 11)
            PrismGrid.lblAPGrid7.Text = PrismAnnualPrecip(11, 9)
            PrismGrid.lblAPGrid8.Text = PrismAnnualPrecip(11, 10)
            PrismGrid.lblAPGrid9.Text = PrismAnnualPrecip(11, 11)

            ' Setup elevation grids
            PrismGrid.lblEGrid1.Text = PrismElev(9, 9)
            PrismGrid.lblEGrid2.Text = PrismElev(9, 10)
            PrismGrid.lblEGrid3.Text = PrismElev(9, 11)
            PrismGrid.lblEGrid4.Text = PrismElev(10, 9)
            PrismGrid.lblEGrid5.Text = PrismElev(10, 10)
            PrismGrid.lblEGrid6.Text = PrismElev(10, 11)
            PrismGrid.lblEGrid7.Text = PrismElev(11, 9)
            PrismGrid.lblEGrid8.Text = PrismElev(11, 10)
            PrismGrid.lblEGrid9.Text = PrismElev(11, 11)

            ' Set station info
            PrismGrid.lblStaLocInfo.Text = _
                "For modifying CLIMATE at " _
                + CliStation.lblOLat.Text + " N " _
                + CliStation.lblOLong.Text + " W and " _
                + CliStation.lblOElev.Text + " ft elevation"

            ' Calculating PRISM GRID location (Lat and Long)
            PrismLat = (623 - PLat) * CellSize + SouthLat
            ' PLat still holds the row here, so (623 - row) inverts the row formula. Row 239 gives
            ' 384 cells, then 40.0625, rounded to 40.06.
            PrismLat = FormatNumber(Math.Round(PrismLat, 2), 2)

            ' PLon still holds the column. Column 624 gives -126.0208 + 26 = -100.0208, rounded to
            ' -100.02. The label strips the "-" and appends W.
            PrismLong = WestLong - (PLon * (CellSize * -1))
            PrismLong = FormatNumber(Math.Round(PrismLong, 2), 2)

            ' Adding PRISM info to Labels
            PrismGrid.lblPrismLocInfo.Text = "PRISM Location: " & PrismLat & " N " & Replace(PrismLong, "-", "") & " W and " & PrismGrid.lblEGrid5.Text & " ft elevation"

            ' Finishing up PRISM Location by having
            ' PRISM Lat/Long information in degree, minute, second format.
            ' Latitude
            Dim Temp As Double
            Dim TempInt As Integer
            ' The fraction of a degree is taken in whole seconds (rounded), then split into minutes
            ' and seconds. 40.25 gives 40, 15, 0, and 46.73 gives 46, 43, 48.
            Temp = PrismLat Mod 1
            PrismLatDeg = PrismLat - Temp
            TempInt = Math.Round(Temp * 3600)
            PrismLatMin = TempInt \ 60
            PrismLatSec = TempInt Mod 60

            ' Longitude
            Temp = PrismLong Mod 1
            ' Mod keeps the sign of the dividend, so all three longitude parts come out negative:
            ' -100.25 gives -100, -15, 0.
            PrismLongDeg = PrismLong - Temp
            TempInt = Math.Round(Temp * 3600)
            PrismLongMin = TempInt \ 60
            PrismLongSec = TempInt Mod 60

        Catch ex As Exception
            MsgBox("An Internal Error has occurred. Try PRISM again; " _
                   + "if another error occured, please contact developers. ECPopPGrid" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "GWPrism Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the reader's current position, so the file must be freshly opened. The caller
    ''' closes it. It skips PrismGridRow - 4 lines (none when PrismGridRow is below 5), then reads
    ''' 21 lines. The window's center row is file line PrismGridRow + 7, counting from 1. The center
    ''' column is token index PrismGridCols, which needs at least 10 tokens on each side; otherwise
    ''' the index error goes to the handler.
    ''' </summary>
    Public Sub CopyDecGRID(ByRef GRID(,) As Decimal, ByRef File As IO.StreamReader, ByVal PrismGridRow As Integer, ByVal PrismGridCols As Integer)
        'Copies the PRISM grid into the screen grid

        On Error GoTo ErrorHandlerSub

        Dim ReadLine As String
        Dim Values() As Decimal
        Dim Count As Integer
        Dim Count2 As Integer
        Dim Counter As Integer = 1

        ' Get to line to start reading information out of at 
        ' correct location.
        For Count = Counter To (PrismGridRow - 4)
            File.ReadLine()
        Next

        ' Counter used to stop cycling when all rows of grid filled
        For Counter = 1 To 21
            Count2 = 0 ' Used for correct reading of information 

            ' Get line from file and place in PRISM Format, 
            ' seperate out into array of values
            ReadLine = File.ReadLine()
            Values = GetDecValues(ReadLine)

            ' Cycle through certain part of array to extract info
            ' and place it in the 21 by 21 grid
            For Count = (PrismGridCols - 10) To (PrismGridCols + 10)
                ' Count2 maps token indices PrismGridCols - 10 through PrismGridCols + 10 onto
                ' window columns 0 to 20.
                GRID(Counter - 1, Count2) = Values(Count)
                Count2 += 1
            Next
        Next

        Exit Sub

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECCopyDGrid", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' Splits one grid line on spaces and converts each token with CDec. Any token that is not a
    ''' number ends in the handler.
    ''' </summary>
    Public Function GetDecValues(ByVal Line As String) As Decimal()
        'Converts the line from the GRID to decimal values

        On Error GoTo ErrorHandlerSub

        Dim Count As Integer
        Dim Values() As Decimal
        Dim Entries() As String

        ' Get rid of leading/ending spaces
        Line = Line.Trim()
        ' Longest runs are replaced first so a shorter pattern never splits a long run into
        ' several commas. Each run of 1 to 10 spaces becomes one comma: "  12   345 6" becomes
        ' "12,345,6". A run of 11 or more leaves an extra comma and an empty entry, which CDec
        ' rejects. Tabs are not treated as separators.
        Line = Line.Replace("          ", ",")
        Line = Line.Replace("         ", ",")
        Line = Line.Replace("        ", ",")
        Line = Line.Replace("       ", ",")
        Line = Line.Replace("      ", ",")
        Line = Line.Replace("     ", ",")
        Line = Line.Replace("    ", ",")
        Line = Line.Replace("   ", ",")
        Line = Line.Replace("  ", ",")
        Line = Line.Replace(" ", ",")

        Entries = Line.Split(",")
        ReDim Values(Entries.GetUpperBound(0))

        For Count = 0 To Entries.GetUpperBound(0)
            Values(Count) = CDec(Entries(Count))
        Next

        Return Values

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECGetDecV", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Function

    ''' <summary>
    ''' StringGrid is passed ByVal, but arrays are references, so the writes land in the caller's
    ''' Prism array. Only cells 0 to 20 are written. Precipitation is divided by 100 and then by
    ''' 25.4: 2540 gives 1.00. Elevation is multiplied by 3.28: 1000 gives 3,280. FormatNumber's
    ''' default grouping follows regional settings, so the stored strings may contain separators.
    ''' </summary>
    Public Sub CopyGrid(ByRef Grid(,) As Decimal, ByVal StringGrid(,) As String, Optional ByVal Flag As Boolean = True)
        'Copies the PRISM grid into the screen grid (overload)
        'Flag is true when data is in inchs, for conversion purposes

        On Error GoTo ErrorHandlerSub

        Dim Count As Integer
        Dim Count2 As Integer

        ' Isolated array from GRID is stored into array
        For Count = 0 To 20
            For Count2 = 0 To 20
                ' To be stored in array for use with WEPP, values
                ' are read in in mm and converted from mm to inches
                If Flag Then
                    StringGrid(Count, Count2) = FormatNumber((((Grid(Count, Count2) / 100)) / 25.4), 2)
                Else
                    ' Converts elevation data into ft.
                    StringGrid(Count, Count2) = FormatNumber(((Grid(Count, Count2)) * 3.28), 0)
                End If
            Next
        Next

        Exit Sub
ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECCopyGrid", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    Public Sub SplitString(ByRef TempArray() As String, ByVal TempString As String)
        'Splits a string into an array containing numbers ("," separated)

        On Error GoTo ErrorHandlerSub

        Dim Count As Integer = 0

        ' Get rid of leading/ending spaces
        TempString = TempString.Trim
        ' Same collapsing as GetDecValues, but only for runs of up to 6 spaces. Longer runs leave
        ' empty entries, which are kept as "" since nothing converts them here. TempArray is
        ' replaced by the new array from Split.
        TempString = TempString.Replace("      ", ",")
        TempString = TempString.Replace("     ", ",")
        TempString = TempString.Replace("    ", ",")
        TempString = TempString.Replace("   ", ",")
        TempString = TempString.Replace("  ", ",")
        TempString = TempString.Replace(" ", ",")

        TempArray = TempString.Split(",")
        Exit Sub

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECSplitString", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' Each file is opened fresh, so every CopyDecGRID call starts at the top. GeoWEPPDir is
    ''' concatenated directly and must end with a path separator. Pass 13 reads elevation from its
    ''' own file and converts with Flag False. Pass 14 reads annual precipitation.
    ''' </summary>
    Public Sub CreatePrismGrids(ByVal PrismGridRow As Integer, ByVal PrismGridCols As Integer)
        'Creates the PRISM grids

        On Error GoTo ErrorHandlerSub

        Dim File As IO.StreamReader
        Dim FileName As String
        Dim Counter As Integer
        ' Reused for every pass. CopyDecGRID overwrites all cells 0 to 20 each time.
        Dim currentgrid(21, 21) As Decimal ' holds what is being worked on

        ' GRID(row,column) (,)
        For Counter = 1 To 14
            ' January
            If Counter = 1 Then
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                ' Copies data into Decimal array from selection from PRISM GRID
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismJan, True)
                File.Close()
            ElseIf Counter = 2 Then
                ' February
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismFeb, True)
                File.Close()
            ElseIf Counter = 3 Then
                ' March
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismMar, True)
                File.Close()
            ElseIf Counter = 4 Then
                ' April
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismApr, True)
                File.Close()
            ElseIf Counter = 5 Then
                ' May
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismMay, True)
                File.Close()
            ElseIf Counter = 6 Then
                ' June
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismJun, True)
                File.Close()
            ElseIf Counter = 7 Then
                ' July
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismJul, True)
                File.Close()
            ElseIf Counter = 8 Then
                ' August
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismAug, True)
                File.Close()
            ElseIf Counter = 9 Then
                ' September
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismSep, True)
                File.Close()
            ElseIf Counter = 10 Then
                ' October
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismOct, True)
                File.Close()
            ElseIf Counter = 11 Then
                ' November
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismNov, True)
                File.Close()
            ElseIf Counter = 12 Then
                ' December
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismDec, True)
                File.Close()
            ElseIf Counter = 13 Then
                ' Elevation
                FileName = "us_25mdem.asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismElev, False)
                File.Close()
            ElseIf Counter = 14 Then
                ' Annual Precip
                FileName = "us_ppt_" + CStr(Counter) + ".asc"
                File = IO.File.OpenText(GeoWEPPDir + "PRISM_Files\" + FileName)
                CopyDecGRID(currentgrid, File, PrismGridRow, PrismGridCols)
                CopyGrid(currentgrid, PrismAnnualPrecip, True)
                File.Close()
            End If
        Next

        Exit Sub
ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECCreateGrid", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub


    ''' <summary>
    ''' Sets CliFileName to the station parameter file in Prism_Files\Prism_Par nearest the outlet,
    ''' on the ground, by the LATT and LONG on each file's second line: a degree of longitude counts
    ''' as the cosine of the latitude times a degree of latitude.
    ''' </summary>
    Public Sub GettingClimateFile()

        On Error GoTo ErrorHandlerSub

        Dim Nearest As Double = Double.MaxValue
        Dim Distance As Double
        Dim Location As String

        For Each ParFile As String In IO.Directory.GetFiles(GeoWEPPDir & "Prism_Files\Prism_Par")
            Location = IO.File.ReadAllLines(ParFile)(1)
            Distance = (ParValue(Location, "LATT") - CDbl(OutletLat)) ^ 2 + ((ParValue(Location, "LONG") - CDbl(OutletLong)) * Math.Cos(CDbl(OutletLat) * Math.PI / 180)) ^ 2
            If Distance < Nearest Then
                Nearest = Distance
                CliFileName = ParFile
            End If
        Next

        Exit Sub

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECGetParZIP", MsgBoxStyle.Critical, "Error")
        End
    End Sub

    ''' <summary>
    ''' Fills CliStation from the station parameter file CliFileName, in the CLIGEN PAR layout: the
    ''' station's name, then LATT and LONG, then ELEVATION in feet, then rows of twelve monthly
    ''' values after an 8-character label. A month's wet days are its days times
    ''' P(W/D) / (1 - P(W/W) + P(W/D)), its precipitation MEAN P (of a wet day) times its wet days.
    ''' A station picked by state stands for the outlet. The PRISM grid is built for the outlet,
    ''' then CliStation shows.
    ''' </summary>
    Public Sub PopulateCliForm()

        On Error GoTo ErrorHandlerSub

        Dim Lines() As String = IO.File.ReadAllLines(CliFileName)
        Dim Value As Double
        Dim MeanP(12), MaxT(12), MinT(12) As Double
        Dim Count As Integer
        Dim WetDays, AnnualWetDays, AnnualPrecip As Double
        Dim Lat As Double = ParValue(Lines(1), "LATT")
        Dim Lon As Double = ParValue(Lines(1), "LONG")
        Dim Elev As String = CStr(ParValue(Lines(2), "ELEVATION"))

        ' Each month's value stands in its own 6-character column after the 8-character label.
        For Each Line As String In Lines
            For Count = 1 To 12
                Value = Val(Mid(Line, 3 + Count * 6, 6))
                Select Case Trim(Left(Line, 8))
                    Case "MEAN P"
                        MeanP(Count) = Value
                    Case "P(W/W)"
                        PWW(Count) = Value
                    Case "P(W/D)"
                        PWD(Count) = Value
                    Case "TMAX AV"
                        MaxT(Count) = Value
                    Case "TMIN AV"
                        MinT(Count) = Value
                End Select
            Next
        Next

        For Count = 1 To 12
            WetDays = DaysInMonth(Count - 1) * PWD(Count) / (1 - PWW(Count) + PWD(Count))
            AnnualWetDays += WetDays
            AnnualPrecip += MeanP(Count) * WetDays
            MeanPrecip(Count - 1) = FormatNumber(MeanP(Count) * WetDays, 2)
            SetStationText("lblNumWetD", "txtPWetDays", Count, FormatNumber(WetDays, 2))
            SetStationText("lblMeanP", "txtPPrec", Count, MeanPrecip(Count - 1))
            SetStationText("lblMeanMaxT", "txtPMaxT", Count, FormatNumber(MaxT(Count), 2))
            SetStationText("lblMeanMinT", "txtPMinT", Count, FormatNumber(MinT(Count), 2))
        Next
        MeanPrecip(12) = FormatNumber(AnnualPrecip, 2)
        CliStation.lblAnnualWetD.Text = FormatNumber(AnnualWetDays, 2)
        CliStation.cmdChgAnnNumWDs.Text = CliStation.lblAnnualWetD.Text
        CliStation.lblAnnualMeanPrec.Text = MeanPrecip(12)
        CliStation.cmdChgAnnMeanP.Text = MeanPrecip(12)

        CliStation.lblOCliFile.Text = Trim(Lines(0))
        CliStation.lblOLat.Text = FormatNumber(Lat, 2)
        CliStation.lblOLong.Text = Replace(FormatNumber(Lon, 2), "-", "")
        CliStation.lblMLat.Text = CliStation.lblOLat.Text
        CliStation.lblMLong.Text = CliStation.lblOLong.Text
        CliStation.lblOElev.Text = Elev
        CliStation.lblMElev.Text = Elev
        CliStation.lblPrevElev.Text = Elev

        If OutletLat = "-1" Then
            OutletLat = CStr(Lat)
            OutletLong = CStr(Lon)
        End If

        PopulatePrismGrid(MeanPrecip)
        CliStation.Show()

        Exit Sub

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; " _
               + "if another error occured, please contact developers. ECPopCliForm", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ' Days of each month, January first.
    Public ReadOnly DaysInMonth() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}

    ' Sets a month's original label and modifiable box on CliStation, e.g. lblMeanP3 and txtPPrec3.
    Private Sub SetStationText(ByVal LabelName As String, ByVal BoxName As String, ByVal Month As Integer, ByVal Value As String)
        CliStation.Controls.Find(LabelName & Month, True)(0).Text = Value
        CliStation.Controls.Find(BoxName & Month, True)(0).Text = Value
    End Sub

    ''' <summary>
    ''' The number after "Name ... =" in a PAR file's line: " LATT=  46.73 LONG=-117.18" gives 46.73
    ''' for LATT and -117.18 for LONG.
    ''' </summary>
    Public Function ParValue(ByVal Line As String, ByVal Name As String) As Double
        Return Val(Mid(Line, InStr(InStr(Line, Name), Line, "=") + 1))
    End Function

    ''' <summary>
    ''' The line with the number after "Name ... =" replaced by Value, right-aligned in the old
    ''' number's field (its leading spaces and digits).
    ''' </summary>
    Public Function SetParValue(ByVal Line As String, ByVal Name As String, ByVal Value As String) As String
        Dim Start As Integer = InStr(InStr(Line, Name), Line, "=") + 1
        Dim Finish As Integer = Start
        Do While Finish <= Len(Line) AndAlso Mid(Line, Finish, 1) = " "
            Finish += 1
        Loop
        Do While Finish <= Len(Line) AndAlso Mid(Line, Finish, 1) <> " "
            Finish += 1
        Loop
        Return Left(Line, Start - 1) & Value.PadLeft(Finish - Start) & Mid(Line, Finish)
    End Function

    ''' <summary>
    ''' Ends the program as the Exit buttons do, with NotDone.txt removed from the project.
    ''' </summary>
    Public Sub ExitPrism()
        On Error Resume Next
        IO.File.Delete(ProjectDir & "NotDone.txt")
        End
    End Sub

    ''' <summary>
    ''' input must contain "."; otherwise IndexOf returns -1, Substring throws, and nothing here
    ''' handles it. Padding never truncates: "5.1" gives "05.10", "45.123" is unchanged, and "-5.1"
    ''' stays "-5.10" because the sign counts as a digit.
    ''' </summary>
    Public Function LatitudeString(ByVal input As String) As String
        ' Creates a latitude's string, with at least two digits
        ' before and after the decimal point.

        Dim Degrees As String = input.Substring(0, input.IndexOf("."))
        Dim Decimals As String = input.Substring(input.IndexOf(".") + 1)

        If (Degrees.Length < 2) Then
            Degrees = "0" + Degrees
        End If
        Do While (Decimals.Length < 2)
            Decimals = Decimals + "0"
        Loop

        Return String.Join(".", New String() {Degrees, Decimals})
    End Function

    ''' <summary>
    ''' Same rules with three degree digits: "96.5" gives "096.50", while "-96.5" gives "-96.50".
    ''' </summary>
    Public Function LongitudeString(ByVal input As String) As String
        ' Creates a longitude's string, with at least three digits
        ' before and two after the decimal point.

        Dim Degrees As String = input.Substring(0, input.IndexOf("."))
        Dim Decimals As String = input.Substring(input.IndexOf(".") + 1)

        Do While (Degrees.Length < 3)
            Degrees = "0" + Degrees
        Loop
        Do While (Decimals.Length < 2)
            Decimals = Decimals + "0"
        Loop

        Return String.Join(".", New String() {Degrees, Decimals})
    End Function

End Module
