''' <summary>
''' Prepares the working directory and model input files, and reads ASCII grid headers and rows.
''' </summary>
Module GWMeat

#Region "Prepare Working Directory"
    ''' <summary>
    ''' Deletes thePath and everything in it, subfolders included, then recreates it empty.
    ''' </summary>
    Public Sub PrepDir(ByVal thePath As String)
        On Error GoTo ErrHand
        Dim PDir As System.IO.DirectoryInfo
        PDir = New IO.DirectoryInfo(thePath)
        If PDir.Exists Then
            'Folder exists and may contain files. Delete.
            PDir.Delete(True)
        End If
        ' Create runs whether or not the folder existed, so the path ends up present and empty
        ' unless an error occurs.
        PDir.Create()
        'Folder no longer exists, and must be created anew!
        'Path should now be cleanly re-created.

        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: PDirErr", 0, "AGW Internal Error")
    End Sub
#End Region

#Region "Copy Directory"
    ''' <summary>
    ''' Copies only the top-level files and skips subfolders. Same-named files in destPath are
    ''' overwritten. destPath must already exist, or CopyTo fails and the message below is shown.
    ''' </summary>
    Public Sub CopyDirectory(ByVal sourcePath As String, ByVal destPath As String)
        On Error GoTo ErrHand
        Dim Source As System.IO.DirectoryInfo = New IO.DirectoryInfo(sourcePath)
        Dim Dest As System.IO.DirectoryInfo = New IO.DirectoryInfo(destPath)
        'Copy the contents of a directory (All files there within, non-recursive
        For Each File As System.IO.FileInfo In Source.GetFiles
            File.CopyTo(System.IO.Path.Combine(Dest.FullName, File.Name), True)
        Next
        'File copy method should now be complete!
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CDirErr", 0, "AGW Internal Error")
    End Sub
#End Region

#Region "Create Command 2 File"
    Public Sub CreateCMD2TXT(ByVal WorkingDir As String, ByVal WEPPDir As String)
        On Error GoTo ErrHand
        Dim wFile As IO.StreamWriter
        'Create and write all of cmd2.txt
        wFile = IO.File.CreateText(WorkingDir & "cmd2.txt")
        ' Only WEPPDir varies, and the other entries are fixed. Doubled quotes write literal quote
        ' marks, e.g. soil = "KEITH.sol".
        wFile.WriteLine("Root = " & WEPPDir)
        wFile.WriteLine("climate = ""Colorado\CHEESMAN CO.cli""")
        wFile.WriteLine("management = ""grass.rot""")
        wFile.WriteLine("soil = ""KEITH.sol""")
        wFile.WriteLine("channel = ""DITCH""")
        wFile.WriteLine("channelWidth = 3")
        wFile.WriteLine("years = 2")
        wFile.WriteLine("SoilLossGrid")
        wFile.WriteLine("SedimentGrid")
        wFile.WriteLine("RunoffGrid")
        wFile.WriteLine("RunWatershed")
        wFile.WriteLine("RunFlowpaths")
        wFile.WriteLine("ManagementGrid = ""landcov.asc""")
        wFile.WriteLine("SoilGrid = ""soilsmap.asc""")
        wFile.WriteLine("end of file")
        wFile.Close()

        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CMD2Err", 0, "AGW Internal Error")
    End Sub

#End Region

#Region "ArcMap TAO Create and Launch Network Files"
    ''' <summary>
    ''' Writes csa.inp and network.bat into WorkingDir, then starts the batch hidden. WorkingDir
    ''' must end with a path separator.
    ''' </summary>
    Public Sub CreateNetwork(ByVal WorkingDir As String, ByVal csa As String, ByVal mscl As String)
        On Error GoTo ErrHand
        Dim thisString As String
        'Build the Minimum Source Channel and CSA inp file
        thisString = "    1         " & csa & "                             " & mscl
        'Now stream the data into a csa file
        Dim targetfile As String = WorkingDir & "csa.inp"
        Dim destination As IO.StreamWriter
        destination = IO.File.CreateText(targetfile)
        ' Write, not WriteLine, so the file has no trailing line break.
        destination.Write(thisString)
        destination.Close()
        'Now create the batch file
        targetfile = WorkingDir & "network.bat"
        Dim outstream As IO.StreamWriter
        outstream = IO.File.CreateText(targetfile)
        outstream.WriteLine("@echo off")
        thisString = WorkingDir & "demanly.exe"
        outstream.WriteLine(thisString)
        ' dednm.exe reads its input from one.inp through redirection. one.inp must already be in
        ' WorkingDir.
        thisString = WorkingDir & "dednm.exe <one.inp"
        outstream.WriteLine(thisString)
        thisString = WorkingDir & "rasfor.exe"
        outstream.WriteLine(thisString)
        outstream.WriteLine("del netful.asc")
        outstream.WriteLine("copy NETFUL.ARC netful.asc")
        ' NotDone.txt is removed only after the three programs and the copy have run.
        outstream.WriteLine("del NotDone.txt")
        outstream.WriteLine("exit")
        outstream.WriteLine("@cls")
        outstream.Close()

        ' The batch inherits this process's current directory, so relative names such as one.inp
        ' and netful.asc resolve in WorkingDir.
        ChDir(WorkingDir)
        ' Shell does not wait, so this sub returns while the batch may still be running.
        Shell(targetfile, AppWinStyle.Hide)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CNetErr", , "AGW Internal Error")
    End Sub
#End Region

#Region "Create TMPDEM1.DAT"
    ''' <summary>
    ''' Reads dem.asc from WorkingDir, marks holes and edges, and writes tmpdem1.dat there.
    ''' WorkingDir must end with a path separator.
    ''' </summary>
    Sub CreateTMPDEM1DAT(ByVal WorkingDir As String)
        On Error GoTo ErrHand
        '***************Build Temp DEM*****************
        Dim tmpString, NoDataValueString, ColumnString, RowString As String
        Dim Values() As String
        Dim DEM_Values(,) As Double
        Dim sourcestream As IO.StreamReader
        Dim deststream As IO.StreamWriter
        Dim destfile As String = WorkingDir & "tmpdem1.dat"
        Dim NODATA_value As Double = 0
        Dim numcols, numrows As Integer
        Dim inputfile As String = WorkingDir & "dem.asc"

        sourcestream = IO.File.OpenText(inputfile)
        For i = 1 To 6    'parse the name of the DEM and the number of columns
            tmpString = sourcestream.ReadLine()
            If i = 1 Then
                ColumnString = tmpString 'contains ncols and number
            End If
            If i = 2 Then
                RowString = tmpString    'contains nrows and number
            End If
            If i = 6 Then
                NoDataValueString = tmpString    'contains No Data value and number
            End If
        Next

        'Parsing by hand here
        'The No Data value line looks like this
        '"NODATA_value -999" for example
        tmpString = Replace(NoDataValueString, "NODATA_value", " ")
        NoDataValueString = Trim(tmpString)
        NODATA_value = CDbl(NoDataValueString)

        'The cells per row line looks like this
        '"ncols  36" for example
        tmpString = Replace(ColumnString, "ncols", " ")
        ColumnString = Trim(tmpString)
        ' This is the highest index, not the count: "ncols 36" gives 35.
        numCols = CInt(ColumnString) - 1

        'The rows line looks like this
        '"nrows  36" for example
        tmpString = Replace(RowString, "nrows", " ")
        RowString = Trim(tmpString)
        numRows = CInt(RowString) - 1

        ReDim DEM_Values(numRows, numCols)
        ReDim Values(numCols)
        For i = 0 To numRows    'Now load the values into the array
            tmpString = sourcestream.ReadLine()
            tmpString = Trim(tmpString)
            ' Values must be separated by single spaces. Otherwise CDbl fails on an empty entry
            ' and the handler at L0 runs.
            Values = Split(tmpString, " ")
            For j = 0 To numCols
                DEM_Values(i, j) = CDbl(Values(j))
            Next
        Next
        sourcestream.Close()

        Dim Flag As Boolean = False
        Dim FlagMsg As String = "Holes (negative elevation cells) have been located at: " & vbCrLf
        For i = 0 To numRows
            For j = 0 To numCols
                ' Any valid cell below 1 is treated as a hole, so 0 and 0.5 are replaced as well
                ' as negative values.
                If DEM_Values(i, j) < 1 And Not DEM_Values(i, j) = NODATA_value Then
                    DEM_Values(i, j) = NODATA_value
                    Flag = True
                    FlagMsg = FlagMsg & "row " & i & "; column " & j & vbCr & vbLf
                End If
            Next
        Next
        If Flag Then
            'There was a hole where water ponded in DEM
            'This should be reported to the user here as well.
            deststream = IO.File.CreateText(WorkingDir & "DEM_Holes_Report.txt")
            deststream.Write(FlagMsg)
            deststream.Close()
            Dim CloseWithLine As String = "Holes (negative elevation cells) have been found with your DEM." & vbCrLf
            CloseWithLine = CloseWithLine & "Please review the DEM_Holes_Report.txt located in your project folder." & vbCr & vbLf
            CloseWithLine = CloseWithLine & "Holes converted to No Data Value. Please correct in future runs." & vbCr & vbLf
            MsgBox(CloseWithLine, , "Holes found in DEM")
        End If
        Dim starting_row As Integer
        Dim starting_flag As Boolean = False
        ' lowest ends as the smallest valid elevation, e.g. 210.5, 198.2 and 205 give 198.2. With
        ' no valid cell it stays 9999999.
        Dim lowest As Double = 9999999
        Dim tmpValue As Double
        For i = 0 To numRows
            For j = 0 To numCols
                tmpValue = DEM_Values(i, j)
                If Not tmpValue = NODATA_value And starting_flag = False Then
                    starting_flag = True
                    starting_row = i
                    ' tmpValue still holds the original value, so the overwritten first cell still
                    ' counts toward lowest.
                    DEM_Values(i, j) = lowest 'put a higher value here
                End If
                If tmpValue < lowest And Not tmpValue = NODATA_value Then
                    If lowest < 0 Then
                        lowest = 0
                    Else
                        lowest = tmpValue
                    End If
                End If
            Next
        Next

        'Right-Left Scan
        For i = 0 To numRows
            ' A valid cell right of NODATA, a valid cell left of NODATA and any valid cell in the
            ' last column become lowest.
            For j = 0 To numCols
                If DEM_Values(i, j) = NODATA_value Then
                    If Not j = numCols Then
                        If Not DEM_Values(i, j + 1) = NODATA_value Then
                            DEM_Values(i, j + 1) = lowest
                        End If
                    End If
                ElseIf j = numCols Then
                    DEM_Values(i, j) = lowest
                Else
                    If DEM_Values(i, j + 1) = NODATA_value Then
                        DEM_Values(i, j) = lowest
                    End If
                End If
            Next
        Next
        'Up-Down Scan
        For j = 0 To numCols
            ' A marked cell passes the mark down when a side or a diagonal two rows down is
            ' NODATA. A cell is marked when the cell below is NODATA, or is marked and has a
            ' NODATA diagonal.
            For i = 0 To numRows
                If DEM_Values(i, j) = NODATA_value Then
                    If Not i = numRows Then
                        If Not DEM_Values(i + 1, j) = NODATA_value Then
                            DEM_Values(i + 1, j) = lowest
                        End If
                    End If
                Else
                    ' A cell counts as marked when it equals lowest, so a cell whose real
                    ' elevation equals lowest is treated as an edge cell too.
                    If DEM_Values(i, j) = lowest Then
                        If Not i = numRows Then
                            If Not DEM_Values(i + 1, j) = NODATA_value Then
                                If Not j = 0 Then
                                    If DEM_Values(i, j - 1) = NODATA_value Then
                                        DEM_Values(i + 1, j) = lowest
                                    ElseIf Not j = numCols Then
                                        If DEM_Values(i, j + 1) = NODATA_value Then
                                            DEM_Values(i + 1, j) = lowest
                                        ElseIf (i < numRows - 1) And Not j = numCols Then
                                            If DEM_Values(i + 2, j + 1) = NODATA_value Then
                                                DEM_Values(i + 1, j) = lowest
                                            ElseIf i < numRows - 1 And Not j = Nothing Then
                                                If DEM_Values(i + 2, j - 1) = NODATA_value Then
                                                    DEM_Values(i + 1, j) = lowest
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If Not i = numRows Then
                        If DEM_Values(i + 1, j) = NODATA_value Then
                            DEM_Values(i, j) = lowest

                        ElseIf Not i = numRows Then
                            If DEM_Values(i + 1, j) = lowest Then
                                If Not i = 0 And Not j = 0 Then
                                    If DEM_Values(i - 1, j - 1) = NODATA_value Then
                                        DEM_Values(i, j) = lowest
                                    ElseIf Not i = 0 And Not j = numCols Then
                                        If DEM_Values(i - 1, j + 1) = NODATA_value Then
                                            DEM_Values(i, j) = lowest
                                        ElseIf Not i = numRows And Not j = numCols Then
                                            If DEM_Values(i + 1, j + 1) = NODATA_value Then
                                                DEM_Values(i, j) = lowest
                                            ElseIf Not i = numRows And Not j = 0 Then
                                                If DEM_Values(i + 1, j - 1) = NODATA_value Then
                                                    DEM_Values(i, j) = lowest
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next

        'Top Bottom Scan
        'change top values back to no data
        For i = 0 To numRows
            ' Every valid cell in the first or last row or column ends as lowest. NODATA cells are
            ' left as they are.
            For j = 0 To numCols
                If i = 0 Then
                    If Not DEM_Values(i, j) = NODATA_value And Not DEM_Values(i, j) = lowest Then
                        DEM_Values(i, j) = lowest
                    End If
                End If
                If i = numRows Then
                    If Not DEM_Values(i, j) = NODATA_value And Not DEM_Values(i, j) = lowest Then
                        DEM_Values(i, j) = lowest
                    End If
                End If
                If j = 0 Then
                    If Not DEM_Values(i, j) = NODATA_value And Not DEM_Values(i, j) = lowest Then
                        DEM_Values(i, j) = lowest
                    End If
                End If
                If j = numCols Then
                    If Not DEM_Values(i, j) = NODATA_value And Not DEM_Values(i, j) = lowest Then
                        DEM_Values(i, j) = lowest
                    End If
                End If
            Next
        Next

        'now write tmpdem.asc file out
        deststream = IO.File.CreateText(destfile)
        ' The header is copied unchanged from dem.asc.
        sourcestream = IO.File.OpenText(inputfile)
        For i = 1 To 6
            tmpString = sourcestream.ReadLine
            deststream.WriteLine(tmpString)
        Next
        sourcestream.Close()
        For i = 0 To numRows
            tmpString = " "
            For j = 0 To numCols
                tmpString = tmpString & CStr(DEM_Values(i, j)) & " "
            Next
            deststream.WriteLine(tmpString)
        Next
        deststream.Close()
        Exit Sub
ErrHand:
        If Not sourcestream Is Nothing Then sourcestream.Close()
        MsgBox("An error has occurred. CODE TEMPDEM1.", 0, "Temp DEM Creation Error")
    End Sub
#End Region

#Region "Create DirInfo.txt"
    Public Sub CreateDirInfo(ByVal ThisDir As String)
        On Error GoTo ErrHand
        MsgBox("You will need to provide some directory information.", , "No Directory Information Found")
        Dim ArcDir As String
        Dim MsgStr As String
        Dim DefRes As String
        Dim WEPPDir As String
        Dim Destination As IO.StreamWriter
        Dim Title As String
        MsgStr = "Provide the directory pathname where ArcMap is stored."
        Title = "ArcGIS/ArcMap Directory"
        DefRes = "C:\Program Files\ArcGIS"
        ArcDir = InputBox(MsgStr, Title, DefRes)
        MsgStr = "Provide the directory pathname where WEPP is stored."
        Title = "WEPP Directory"
        DefRes = "C:\Program Files\USDA-ARS\WEPP"
        WEPPDir = InputBox(MsgStr, Title, DefRes)
        Destination = IO.File.CreateText(ThisDir & "\GeoWEPPDirInfo.txt")
        Destination.WriteLine("Below is the GeoWEPP Directory")
        Destination.WriteLine(ThisDir)
        Destination.WriteLine("")
        Destination.WriteLine("Below is the WEPP Directory")
        ' A backslash is appended to the WEPP and ArcGIS paths but not to ThisDir.
        Destination.WriteLine(WEPPDir & "\")
        Destination.WriteLine("")
        Destination.WriteLine("Below is the Working Directory")
        ' The working directory is written as the literal text None.
        Destination.WriteLine("None")
        Destination.WriteLine("")
        Destination.WriteLine("Below is the ArcGIS Directory")
        Destination.WriteLine(ArcDir & "\")
        Destination.WriteLine("")
        Destination.Close()

        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CDirIErr", , "AGW Internal Error")
    End Sub
#End Region

#Region "GeneralSubs"
    ''' <summary>
    ''' Writes a .txt file beside SourceFile with one line per distinct layer code in the grid. Each
    ''' code gets a fixed name chosen by LayerType.
    ''' </summary>
    Public Sub MapTextFile(ByVal SourceFile As String, ByVal LayerType As String)
        On Error GoTo ErrHand
        Dim DesFile As String
        ' Every ".asc" in the path is replaced. A SourceFile without ".asc" gives the same path,
        ' and CreateText below then overwrites the source grid.
        DesFile = Replace(SourceFile, ".asc", ".txt")
        Dim Flag As Boolean
        Dim tmpval As Integer
        Dim i, j, k, l As Integer
        Dim Columns, Rows As Integer
        Dim LayerName(,) As String
        Dim LayerCodes(,) As Integer
        Dim NoDataVal As Integer
        Dim WriteFile As IO.StreamWriter
        Dim SFile As IO.StreamReader = IO.File.OpenText(SourceFile)
        Dim HoldVal As String
        Dim SoilLayer As String
        Dim InfoLines(5) As String
        ' Columns and Rows come back as highest indexes (ncols - 1, nrows - 1), so Grid gets ncols
        ' by nrows cells. FirstSixLines has already consumed the header, which is why CopyGRID
        ' gets False.
        InfoLines = FirstSixLines(SFile, Columns, Rows)
        Dim Grid(Rows, Columns) As Integer
        'input file ready is ready to read
        CopyGRID(Grid, SFile, False) 'skips the first 6 lines only if True
        SFile.Close()
        'Control information has been stored
        'Grid (matrix) also contains info now
        'Dimension the array and set to l i.e.-999 no data values
        'Assign No Data values to designated cells
        HoldVal = InfoLines(5)
        HoldVal = Replace(HoldVal, "NODATA_value", "")
        HoldVal = Trim(HoldVal)
        NoDataVal = CInt(HoldVal)
        ReDim LayerCodes(Rows, Columns)
        ReDim LayerName(Rows, Columns)
        'This loads a default value of -999 into all cell positions
        'Also loads the text string of "Null" into the layer names.
        For i = 0 To Rows
            For j = 0 To Columns
                LayerCodes(i, j) = NoDataVal
                LayerName(i, j) = "Null"
            Next
        Next
        'Now load the data read from the file. 265 and 228 are values for columns and rows
        'on the major grid, not the specific test file that we would use.  Each cell will
        'have to have its layer code (Codes) determined and the Layername stored for mapping
        For i = 0 To Rows
            For j = 0 To Columns
                Flag = False 'print mode is on
                tmpval = Grid(i, j) 'tmpval stores value of the layer at row i column j
                'Layer names can usually be found in a cell "next" to a cell with a name
                If Not tmpval = NoDataVal Then
                    'Assign the layer code to the Layercodes matrix
                    LayerCodes(i, j) = tmpval
                    'Get the layer name to LayerName matrix
                    If LayerType = "soil" Then
                        SoilLayer = "Keith Soil"
                    ElseIf LayerType = "land" Then
                        SoilLayer = "Grass"
                    Else
                        SoilLayer = "Default"
                    End If
                    LayerName(i, j) = SoilLayer
                    'Script to clear and eliminate layer code vestiges from the matrix (Grid)
                    For k = 0 To Rows
                        For l = 0 To Columns
                            If Grid(k, l) = tmpval Then Grid(k, l) = NoDataVal
                        Next
                    Next
                End If
            Next
        Next
        'Now map out in text file format the data
        WriteFile = IO.File.CreateText(DesFile)
        ' The first line of the output is its own path.
        WriteFile.WriteLine(DesFile)
        For i = 0 To Rows
            For j = 0 To Columns
                If Not LayerCodes(i, j) = NoDataVal Then
                    ' Land entries put a space between code and name, and all others use two
                    ' commas, e.g. "3,,Keith Soil".
                    If LayerType = "land" Then
                        HoldVal = CStr(LayerCodes(i, j)) & " " & LayerName(i, j)
                    Else
                        HoldVal = CStr(LayerCodes(i, j)) & ",," & LayerName(i, j)
                    End If
                    WriteFile.WriteLine(HoldVal)
                End If
            Next
        Next
        WriteFile.Close()
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: MTxtErr", , "AGW Internal Error")
    End Sub
    Public Function FirstSixLines(ByRef NetworkFile As IO.StreamReader, ByRef X As Integer, ByRef Y As Integer) As String()
        On Error GoTo ErrHand
        Dim Temstr As String
        Dim i As Integer
        Dim OutStr(5) As String
        For i = 0 To 5
            Temstr = NetworkFile.ReadLine()
            If i = 0 Then
                X = FindValue(Temstr, 1)
            ElseIf i = 1 Then
                Y = FindValue(Temstr, 2)
            End If
            OutStr(i) = Temstr
        Next i
        FirstSixLines = OutStr
        Exit Function
' After the message the function returns Nothing.
ErrHand:
        MsgBox("An error has occured. Error code: 6lErr", , "AGW Internal Error")
    End Function
    ''' <summary>
    ''' Rows are read until the end of the stream, so the row count comes from the file. A row or
    ''' column beyond GRID's bounds, or a row that does not parse, raises an error that goes on
    ''' to the caller after the message. Cells past the end of a short row keep their previous
    ''' values.
    ''' </summary>
    Public Sub CopyGRID(ByRef GRID(,) As Integer, ByRef File As IO.StreamReader, Optional ByVal Flag As Boolean = True)
        On Error GoTo ErrHand
        Dim TempStr As String
        Dim TempNum() As Integer
        Dim i, j As Integer
        If Flag = True Then
            'Eats the first six lines.
            For i = 1 To 6
                File.ReadLine()
            Next i
        End If
        i = 0
        While Not File.Peek = -1
            TempStr = File.ReadLine
            TempNum = GetValues(TempStr)
            For j = 0 To TempNum.GetUpperBound(0)
                GRID(i, j) = TempNum(j)
            Next j
            i += 1
        End While
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CGridErr", , "AGW Internal Error")
        ' The caller gets the error too, so it writes nothing from a partial grid.
        Err.Raise(Err.Number, , Err.Description)
    End Sub
    ''' <summary>
    ''' Returns the count minus one, the highest index: "nrows 36" gives 35. LineNumber 1 reads
    ''' ncols, and any other value reads nrows. On error it returns 0 after the message.
    ''' </summary>
    Public Function FindValue(ByVal Line As String, ByVal LineNumber As Integer) As Integer
        'Used on the first 6 lines of output grid to obtain the number of rows and columns in the catchment.
        On Error GoTo ErrHand
        Dim TempStr As String
        Dim FindVal As Integer
        If LineNumber = 1 Then
            TempStr = Line.Replace("ncols", " ")
        Else
            TempStr = Line.Replace("nrows", " ")
        End If
        TempStr = TempStr.Trim
        FindVal = CInt(TempStr)
        Return FindVal - 1
ErrHand:
        MsgBox("An error has occured. Error code: FVErr", , "AGW Internal Error")
    End Function
    ''' <summary>
    ''' Runs of one to six spaces collapse into one comma before splitting, e.g. "12   7 9" becomes
    ''' 12, 7 and 9. A run of seven or more spaces leaves an empty entry, CInt fails and Nothing is
    ''' returned after the message.
    ''' </summary>
    Public Function GetValues(ByVal Line As String) As Integer()
        'Line data is in order. Trim extra spaces and convert remaining single space into a commma
        On Error GoTo ErrHand
        'Useful only when the first six lines of grid data are removed.
        Dim TempStr() As String
        Dim TempNum() As Integer
        Dim i As Integer
        Line = Line.Trim
        Line = Line.Replace("      ", ",")
        Line = Line.Replace("     ", ",")
        Line = Line.Replace("    ", ",")
        Line = Line.Replace("   ", ",")
        Line = Line.Replace("  ", ",")
        Line = Line.Replace(" ", ",")
        TempStr = Line.Split(","c)
        ReDim TempNum(TempStr.GetUpperBound(0))
        For i = 0 To TempStr.GetUpperBound(0)
            TempNum(i) = CInt(TempStr(i))
        Next i
        Return TempNum
ErrHand:
        MsgBox("An error has occured. Error code: GVErr", , "AGW Internal Error")
    End Function
#End Region

End Module
