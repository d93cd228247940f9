' Runs one job per launch, chosen by the task name in task.txt, and drives external command-line
' programs through batch files it writes into the working folder. Main reads the working folder,
' the task name and that task's arguments, then calls one routine. The routines read and write
' ASCII grids with a six-line header, text tables and marker files in that folder. Hand-off with
' the batch files goes through files: NotDone2.txt is created here and polled until a batch
' deletes it, and task.txt is rewritten so that a later launch continues the work, as
' AcceptWatershed does for AcceptWatershed2. StartConversion rebuilds the subwatershed grid and
' its two tables with one row per channel cell, using CreateFlowCatchment and FlowPathRecurrsion
' to relabel the cells that drain into each one.
Option Strict Off
Option Explicit On

Module GWTaskManager
    <STAThread()> Sub Main()
        ' An error here, or in a called routine that has no handler of its own (AcceptWatershed,
        ' AcceptWatershed2, StartConversion, GetDecValues, CopyDecGRID), ends up at MainErr, which
        ' shows one message box and returns.
        On Error GoTo MainErr
        Dim TaskName As String
        Dim PointX As String, PointY As String, ReRun As String
        Dim csa As String, mscl As String
        Dim WEPPDir As String, Onsite As String, Offsite As String
        Dim NewTVal As String, UseEng As String, FullPath As String, NLayer As String
        ' task.txt is read from the process's current folder, not from WorkingDir. Each task reads
        ' its own fixed number of lines after the first two, in order, so whatever writes task.txt
        ' must use exactly that order.
        Dim FilePath As String = CurDir() & "\" & "task.txt"
        Dim objReader As System.IO.StreamReader
        objReader = System.IO.File.OpenText(FilePath)
        ' WorkingDir has file names appended directly, as in WorkingDir & "task.txt", so this
        ' first line is expected to end with a path separator.
        Dim WorkingDir As String = objReader.ReadLine
        TaskName = objReader.ReadLine
        ' Task names are compared exactly and case-sensitively. An unknown name matches no Case,
        ' so the reader is closed and nothing else happens.
        Select Case TaskName
            Case "RecreateNetwork"
                csa = objReader.ReadLine
                mscl = objReader.ReadLine
                CreateNetwork(WorkingDir, csa, mscl)
            Case "CreateSubCatch"
                PointX = objReader.ReadLine
                PointY = objReader.ReadLine
                CreateSubCatch(WorkingDir, PointX, PointY)
            Case "CreateNewRunSubCatch"
                PointX = objReader.ReadLine
                PointY = objReader.ReadLine
                ' MoveData runs first, so the previous run's project, slope and report files are
                ' copied into a Run(...) folder before CreateSubCatch starts replacing outputs.
                MoveData(WorkingDir)
                CreateSubCatch(WorkingDir, PointX, PointY)
            Case "CreateNewRunNetwork"
                csa = objReader.ReadLine
                mscl = objReader.ReadLine
                ' This is the same archiving step as for CreateNewRunSubCatch, here done before
                ' the network is rebuilt.
                MoveData(WorkingDir)
                CreateNetwork(WorkingDir, csa, mscl)
            Case "AcceptWatershed"
                ' The reader is closed before the delete because task.txt is still open at this
                ' point. AcceptWatershed then writes a new task.txt that hands the next launch to
                ' AcceptWatershed2, and the two fixed names become that step's suggested onsite
                ' and offsite names.
                objReader.Close()
                System.IO.File.Delete(WorkingDir & "task.txt")
                AcceptWatershed(WorkingDir, "Onsite1p_thy", "Offsite1_0thy", False)
            Case "AcceptWatershed2"
                Onsite = objReader.ReadLine
                Offsite = objReader.ReadLine
                ReRun = objReader.ReadLine
                Dim b As Boolean
                ' Only the exact text "False" gives False. Any other text, including "false" or an
                ' empty line, counts as True. AcceptWatershed writes the Boolean with WriteLine,
                ' which gives "True" or "False", so its own output reads back correctly.
                If ReRun = "False" Then
                    b = False
                Else
                    b = True
                End If
                AcceptWatershed2(WorkingDir, Onsite, Offsite, b)
            Case "HillPara"
                PointX = objReader.ReadLine
                PointY = objReader.ReadLine
                WEPPDir = objReader.ReadLine
                ChangeHillParameters(WorkingDir, PointX, PointY, WEPPDir)
            Case "RerunWEPP"
                ' This is the same hand-off as AcceptWatershed, but with ReRun True. The batch
                ' then leaves out the climate import, and AcceptWatershed2 rebuilds both names
                ' from newtvalue.txt, so the names passed here are replaced there.
                objReader.Close()
                System.IO.File.Delete(WorkingDir & "task.txt")
                AcceptWatershed(WorkingDir, "NewOnsite1_0", "NewOffsite1_0", True)
            Case "NewTValue"
                NewTVal = objReader.ReadLine
                UseEng = objReader.ReadLine
                NewTValue(WorkingDir, NewTVal, UseEng)
            Case "WEPPonHill"
                PointX = objReader.ReadLine
                PointY = objReader.ReadLine
                WEPPDir = objReader.ReadLine
                WEPPonHillslope(WorkingDir, PointX, PointY, WEPPDir)
            Case "KillRaster"
                FullPath = objReader.ReadLine
                NLayer = objReader.ReadLine
                KillRaster(WorkingDir, FullPath, NLayer)
            Case "HillInfo"
                PointX = objReader.ReadLine
                PointY = objReader.ReadLine
                HillSlopeInfo(WorkingDir, PointX, PointY)
            Case "VBFlow"
                ' VBFlow reads no further lines; StartConversion takes everything it needs from
                ' the grid and table files in WorkingDir.
                StartConversion(WorkingDir)
        End Select
        objReader.Close()
        Exit Sub
MainErr:
        MsgBox("An error has occured. Error code: MainErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub


    ' Takes the first 6, counts the # of columns and rows, CSA and MSCL.
    Public Function FirstSixLines(ByRef NetworkFile As System.IO.StreamReader, ByRef X As Integer, ByRef Y As Integer) As String()
        ' Returns the six header lines so they can be written back unchanged later, as writeGRID
        ' does. X and Y come back as upper bounds, not counts: "ncols 250" and "nrows 180" give X
        ' = 249 and Y = 179, ready for ReDim and 0-based loops. The reader is left on the first
        ' data row, so callers pass False to CopyGRID next. On error the message is shown and
        ' Nothing is returned.
        On Error GoTo SixL2Err
        Dim line As String
        Dim SixLines As String()
        ReDim SixLines(5)
        Dim u As Integer
        For u = 0 To 5
            line = NetworkFile.ReadLine()
            If u = 0 Then
                X = FindValue(line, 1)
            ElseIf u = 1 Then
                Y = FindValue(line, 2)
            End If

            SixLines(u) = line
        Next
        Return SixLines
        Exit Function
SixL2Err:
        MsgBox("An error has occured. Error code: 6L2Err", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Function
    'Finds the number of rows and columns
    Function FindValue(ByVal Line As String, ByVal LineNumber As Integer) As Integer
        ' Removes the keyword, trims the rest, converts it and subtracts one. LineNumber 1 strips
        ' "ncols" and any other value strips "nrows"; for example, "nrows         180" gives 179.
        ' Replace is case-sensitive, so a keyword in another case stays in the text, CInt fails,
        ' FValErr is shown and 0 is returned.
        On Error GoTo FValErr
        Dim Info As Integer, NewInfo As String
        If LineNumber = 1 Then
            NewInfo = Line.Replace("ncols", " ")
        Else
            NewInfo = Line.Replace("nrows", " ")
        End If
        NewInfo = NewInfo.Trim()
        Info = CInt(NewInfo)
        Return (Info - 1)
        Exit Function
FValErr:
        MsgBox("An error has occured. Error code: FValErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Function
    'Gets the data from the GRID
    Function GetValues(ByVal Line As String) As Integer()
        ' Turns a row of space-separated numbers into integers by replacing each run of spaces
        ' with one comma and then splitting. The longest runs are replaced first; replacing short
        ' runs first would turn one wide gap into several commas and leave empty items. Example:
        ' "1  22   3" becomes "1,22,3" and returns {1, 22, 3}. Rows are expected to have gaps of
        ' at most six spaces.
        On Error GoTo GValErr
        Dim Item As String, Items As String(), NewLine As Object()
        Dim Info As Integer()
        Dim a As Integer
        Line = Line.Trim
        Line = Line.Replace("      ", ",")
        Line = Line.Replace("     ", ",")
        Line = Line.Replace("    ", ",")
        Line = Line.Replace("   ", ",")
        Line = Line.Replace("  ", ",")
        Line = Line.Replace(" ", ",")
        Items = Line.Split(",")
        ReDim Info(Items.GetUpperBound(0))
        For a = 0 To Items.GetUpperBound(0)
            Info(a) = CInt(Items(a))
        Next
        Return Info
        Exit Function
GValErr:
        MsgBox("An error has occured. Error code: GValErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Function
    'Copies the GRID info into arrays
    Sub CopyGRID(ByRef GRID(,) As Integer, ByRef File As System.IO.StreamReader, Optional ByVal Flag As Boolean = True)
        ' Fills GRID one file row at a time until the stream ends: file row X goes to GRID(X,
        ' ...), with X starting at 0. Flag True skips the six header lines first; pass False when
        ' FirstSixLines has already read them. GRID must already be sized for every row and value,
        ' for example by a ReDim using FirstSixLines's upper bounds.
        On Error GoTo CGridErr
        Dim MyInfo As Integer(), Line As String
        Dim SixLines As String()
        Dim a As Integer, X As Integer, Y As Integer
        If Flag = True Then
            For a = 1 To 6
                File.ReadLine()
            Next
        End If
        Do While File.Peek <> -1
            Line = File.ReadLine
            MyInfo = GetValues(Line)
            For a = 0 To MyInfo.GetUpperBound(0)
                GRID(X, a) = MyInfo(a)
            Next
            X = X + 1
        Loop
        Exit Sub
CGridErr:
        MsgBox("An error has occured. Error code: CGridErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
        ' The caller gets the error too, so it writes nothing from a partial grid.
        Err.Raise(Err.Number, , Err.Description)
    End Sub


    'Starts the MoveData process
    Sub MoveData(ByVal WorkingDir As String)
        ' Archives the current run into a folder named after the short time text, then resets some
        ' inputs for the next run. Example: "2:45 PM" becomes "2,45", giving Run(2,45). The time
        ' comes from the current culture's short format. Because AM and PM are removed, runs in
        ' the same minute, or twelve hours apart, get the same folder; CreateDirectory does
        ' nothing for an existing folder, so the copies go into it.
        On Error GoTo MDataErr
        Dim DataFolder As String, Datestr As String, Path As String, Dest As String
        Dim FilePath As String()
        Dim NumFiles As Integer, b As Integer

        Datestr = Date.Now.ToShortTimeString
        Datestr = Replace(Datestr, " PM", "")
        Datestr = Replace(Datestr, " AM", "")
        Datestr = Replace(Datestr, ":", ",")
        DataFolder = WorkingDir & "\Run(" & Datestr & ")"
        System.IO.Directory.CreateDirectory(DataFolder)
        Path = WorkingDir & "Copydata.bat"

        ' GetFiles returns full paths that begin with WorkingDir exactly as given, so Replace can
        ' swap that prefix for the Run(...) folder. Only .prj, .prw and .slp files at the top
        ' level of WorkingDir are copied.
        FilePath = System.IO.Directory.GetFiles(WorkingDir)

        NumFiles = FilePath.Length
        For b = 0 To NumFiles - 1
            Dim File As String = FilePath(b)
            If File.EndsWith(".prj") Then
                Dest = Replace(File, WorkingDir, WorkingDir & "Run(" & Datestr & ")\")
                FileCopy(File, Dest)
            End If
            If File.EndsWith(".prw") Then
                Dest = Replace(File, WorkingDir, WorkingDir & "Run(" & Datestr & ")\")
                FileCopy(File, Dest)
            End If
            If File.EndsWith(".slp") Then
                Dest = Replace(File, WorkingDir, WorkingDir & "Run(" & Datestr & ")\")
                FileCopy(File, Dest)
            End If
        Next b
        ' cmd2.txt is archived and then overwritten by defaultcmd2.txt, which AcceptWatershed2
        ' saves from cmd2.txt when ReRun is False. Both files must exist; otherwise MDataErr is
        ' shown and the Reports step below does not run.
        FileCopy(WorkingDir & "cmd2.txt", WorkingDir & "Run(" & Datestr & ")\" & "cmd2.txt")
        FileCopy(WorkingDir & "defaultcmd2.txt", WorkingDir & "cmd2.txt")

        Dim sourceDirectory As New System.IO.DirectoryInfo(WorkingDir & "Reports\")
        Dim targetDirectory As New System.IO.DirectoryInfo(WorkingDir & "Run(" & Datestr & ")\")
        ' Get the files in the source directory and copy to the destination directory
        Dim fi As System.IO.FileInfo
        ' Only files directly inside Reports are copied. The recursive delete that follows also
        ' removes any subfolders, and the folder is then recreated empty for the next run's
        ' reports.
        For Each fi In sourceDirectory.GetFiles()
            fi.CopyTo(System.IO.Path.Combine(targetDirectory.FullName, fi.Name), True)
        Next
        System.IO.Directory.Delete(WorkingDir & "Reports", True)
        System.IO.Directory.CreateDirectory(WorkingDir & "Reports")
        Exit Sub
MDataErr:
        MsgBox("An error has occured. Error code: MDataErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    'Kills Raster Layers on user input
    Sub KillRaster(ByVal WorkingDir As String, ByVal strRasterPath As String, ByVal LayerName As String)
        On Error GoTo KRErr
        Dim strPath As String, KillFile As System.IO.StreamWriter

        ' Removing "\" plus the layer name leaves the raster's folder: a path ending in
        ' "\grids\soil1" with layer "soil1" ends in "\grids".
        strPath = Replace(strRasterPath, "\" & LayerName, "")
        'This call creates the file in the folder
        KillFile = System.IO.File.CreateText(WorkingDir & "kill.txt")
        KillFile.WriteLine(strPath)
        KillFile.Close()
        ' kill.txt is written and closed before NotDone.txt is removed, so the folder text is on
        ' disk by the time the end marker disappears.
        System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Exit Sub
KRErr:
        MsgBox("An error has occured. Error code: KRErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    'Makes sure the point selected is an actual hillslope, then changes hillslope info
    Sub ChangeHillParameters(ByVal WorkingDir As String, ByVal X As String, ByVal Y As String, ByVal WEPPDir As String)
        ' CheckCellData returns the subwta.arc value at the point. "0" means outside the
        ' watershed, and a last digit of 4 marks a channel cell: 24 Mod 10 = 4 is a channel, while
        ' 23 is a hillslope. End stops the process at once, so nothing after it runs, including
        ' Main's Close. NotDone.txt is deleted first so the end marker still goes away.
        On Error GoTo ChHPErr
        Dim cmd As String
        Dim Hillnum As String = CheckCellData(WorkingDir, X, Y), HillType As Int32
        If Hillnum <> "0" Then
            HillType = CInt(Hillnum) Mod 10
        Else
            MsgBox("The point you selected is outside the watersed.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Please Select a Point Within the Watershed")
            System.IO.File.Delete(WorkingDir & "NotDone.txt")
            End
        End If

        If HillType = 4 Then
            MsgBox("This is a Channel Cell. Please Select a Hill.", MsgBoxStyle.OKOnly, "Channel Cell Selected")
            System.IO.File.Delete(WorkingDir & "NotDone.txt")
            End
        End If

        Dim Landuse As String, Soil As String, strsource As String
        ' Collects this hill's management and soil entries from weppshed.txt and removes the "key
        ' = " prefix and all double quotes. The closing bracket in the prefix keeps hill 1 from
        ' matching management[12]. When no line matches, Landuse or Soil stays Nothing and shows
        ' as empty text in the prompt.
        Dim sourcefile As System.IO.StreamReader = System.IO.File.OpenText(WorkingDir & "weppshed.txt")
        Dim Line As String
        While sourcefile.Peek <> -1
            Line = sourcefile.ReadLine
            If Line.StartsWith("management[" & Hillnum & "]") Then
                Line = Replace(Line, "management[" & Hillnum & "] = ", "")
                Line = Replace(Line, """", "")
                Landuse = Line
            End If
            If Line.StartsWith("soil[" & Hillnum & "]") Then
                Line = Replace(Line, "soil[" & Hillnum & "] = ", "")
                Line = Replace(Line, """", "")
                Soil = Line
            End If
        End While
        sourcefile.Close()

        strsource = WorkingDir & "HillPara.bat"
        Dim bDone As Boolean = False, OldPath As String
        Dim strMessage As String = "The current Land Management on Hill " & Hillnum & " is " & Landuse & "."
        strMessage &= Chr(13) & Chr(10)
        strMessage += "Do you want to change this managment?"
        Dim intButton As Integer
        'Change Land Use
        intButton = MsgBox(strMessage, MsgBoxStyle.YesNo, "Change Land Management?")
        ' The batch runs topwepp4.exe with the *.rot pattern, this hill's number and 1, and ends
        ' by deleting NotDone2.txt. CreateNotDoneFile creates that file first so that the wait
        ' loop below has something to wait on.
        If intButton = MsgBoxResult.Yes Then      'User Selects Yes
            'User Agrees to change Land Management
            CreateNotDoneFile(WorkingDir)    'Create NotDone2.txt file to indicate that the bat file has not run
            Dim my_file = System.IO.File.CreateText(strsource)
            my_file.WriteLine("@echo off")
            cmd = WorkingDir & "topwepp4.exe *.rot " & Hillnum & " 1"    'Change Hillslope Land Management
            my_file.WriteLine(cmd)
            cmd = "del NotDone2.txt"     'Delete NotDone2.txt file to indicate that the bat file has run
            my_file.WriteLine(cmd)
            my_file.WriteLine("exit")
            my_file.WriteLine("@cls")
            my_file.Close()
            ' Shell returns at once, so the end of the batch is found by polling for NotDone2.txt,
            ' with no sleep and no timeout. After each run weppshed.txt is read again. An exact
            ' "management[N] = [null]" line sets bDone back to False, and the batch is started
            ' again.
            Do While bDone = False
                Shell(strsource, AppWinStyle.Hide, False)
                OldPath = WorkingDir & "NotDone2.txt"
                Do While System.IO.File.Exists(OldPath)
                    ' do nothing until file is deleted
                Loop
                'Check if Land Management is NULL
                sourcefile = System.IO.File.OpenText(WorkingDir & "weppshed.txt")
                'Done unless Land Management is NULL
                bDone = True
                While sourcefile.Peek <> -1
                    Line = sourcefile.ReadLine
                    If Line = "management[" & Hillnum & "] = [null]" Then
                        MsgBox("Land Management has been set to NULL. Try double clicking your selection.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Land Management is NULL!")
                        bDone = False
                    End If
                End While
                sourcefile.Close()
            Loop
        End If
        ' The batch file is removed when the management step ends; the soil step writes a new one
        ' under the same name.
        If System.IO.File.Exists(strsource) Then
            System.IO.File.Delete(strsource)
        End If
        bDone = False
        'Change Soil Info
        strMessage = "The current Soil on Hill " & Hillnum & " is " & Soil & "."
        strMessage &= Chr(13) & Chr(10)
        strMessage += "Do you want to change this soil?"
        intButton = MsgBox(strMessage, MsgBoxStyle.YesNo, "Change Soil?")
        ' Same pattern as the management step, using the *.sol pattern and the soil[N] entry.
        If intButton = MsgBoxResult.Yes Then      'User Selects Yes
            'User Agrees to change Soil
            CreateNotDoneFile(WorkingDir)    'Create NotDone2.txt file to indicate that the bat file has not run
            Dim MyFile = System.IO.File.CreateText(strsource)
            MyFile.WriteLine("@echo off")
            cmd = WorkingDir & "topwepp4.exe *.sol " & Hillnum & " 1"    'Change Hillslope Soil
            MyFile.WriteLine(cmd)
            cmd = "del NotDone2.txt"     'Delete NotDone2.txt file to indicate that the bat file has run
            MyFile.WriteLine(cmd)
            MyFile.WriteLine("exit")
            MyFile.WriteLine("@cls")
            MyFile.Close()
            Do While bDone = False
                Shell(strsource, AppWinStyle.Hide, False)
                OldPath = WorkingDir & "NotDone2.txt"
                Do While System.IO.File.Exists(OldPath)
                    ' do nothing until file is deleted
                Loop
                'Check if Soil is NULL
                sourcefile = System.IO.File.OpenText(WorkingDir & "weppshed.txt")
                'Done unless Soil is NULL
                bDone = True
                While sourcefile.Peek <> -1
                    Line = sourcefile.ReadLine
                    If Line = "soil[" & Hillnum & "] = [null]" Then
                        MsgBox("Soil Parameter has been set to NULL. Try double clicking your selection.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Soil Paramter is NULL!")
                        bDone = False
                    End If
                End While
                sourcefile.Close()
            Loop
        End If
        If System.IO.File.Exists(strsource) Then
            System.IO.File.Delete(strsource)
        End If
        ' Reached after both prompts whatever the answers were; deleting NotDone.txt marks the
        ' task as finished.
        System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Exit Sub
ChHPErr:
        MsgBox("An error has occured. Error code: ChHPErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    'Looks for a hillslope or channel, then brings up the WEPPModel
    Sub WEPPonHillslope(ByVal WorkingDir As String, ByVal X As String, ByVal Y As String, ByVal WEPPDir As String)
        ' yes.txt is deleted first and written only after a project file has been produced, so
        ' finding it afterwards shows that this call got through for a hill or a channel. A point
        ' outside the watershed, or an error on the way, leaves no yes.txt.
        On Error GoTo WOHErr
        Dim WEPPProject As String, prjHill As String
        Dim Hillnum As String = ""
        Hillnum = CheckCellData(WorkingDir, X, Y)
        If System.IO.File.Exists(WorkingDir & "yes.txt") Then
            System.IO.File.Delete(WorkingDir & "yes.txt")
        End If
        If Hillnum <> "0" Then 'Point is within the watershed
            ' The last digit of the cell value is its type; 4 marks a channel, as in
            ' ChangeHillParameters.
            Dim HillType As Integer = CInt(Hillnum) Mod 10  'Get weither it is a channel or hillslope
            Dim slp As String
            ' A channel gets a project written from scratch using chan_N files, while a hillslope
            ' uses its existing hill_N.prj as a template. In both cases the slope file is first
            ' copied into WEPPDir's DATA\SLOPES folder.
            If HillType = 4 Then 'Channel
                'The point clicked is a channel
                slp = WorkingDir & "chan_" & Hillnum & ".slp"
                Dim slpWEPP As String = WEPPDir & "DATA\SLOPES\chan_" & Hillnum & ".slp"
                FileCopy(slp, slpWEPP)
                Dim prjChannel As String = WorkingDir & "chan_" & Hillnum & ".prj"
                WEPPProject = WEPPDir & "Data\Projects\geowepp.prj"

                'Read info from the slope file to make a project file
                Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(slp)
                Dim a As Integer
                Dim line As String
                ' The fourth line of the slope file holds the length as its second word, so a line
                ' "2 45.72" gives 45.72. Split uses a single space, so the two values must be
                ' exactly one space apart after trimming.
                For a = 0 To 3
                    line = objReader.ReadLine
                Next
                line = Trim(line)
                Dim words As String() = Split(line, " ")
                line = words(1)
                Dim Length As Single = CSng(line)
                objReader.Close()

                'Find Land Managment and Soil
                Dim source As System.IO.StreamReader = System.IO.File.OpenText(WorkingDir & "weppshed.txt")
                ' The first line of weppshed.txt is taken as the climate entry. Unlike
                ' ChangeHillParameters, quotes are kept here, so the project receives the values
                ' exactly as written in weppshed.txt.
                line = source.ReadLine()
                line = Replace(line, "climate = ", "")
                Dim Climate As String = Trim(line)
                Dim Landuse As String, Soil As String
                While source.Peek <> -1
                    line = source.ReadLine
                    If line.StartsWith("management[" & Hillnum & "]") Then
                        line = Replace(line, "management[" & Hillnum & "] = ", "")
                        Landuse = Trim(line)
                    End If
                    If line.StartsWith("soil[" & Hillnum & "]") Then
                        line = Replace(line, "soil[" & Hillnum & "] = ", "")
                        Soil = Trim(line)
                    End If
                End While
                source.Close()


                'This portion of the code creates a project file
                Dim fileMan As System.IO.StreamWriter
                ' The project is written to chan_N.prj in WorkingDir and then copied over
                ' geowepp.prj in WEPPDir's Data\Projects, replacing any earlier one. Length is
                ' used for the profile and for both the soil and management distances.
                fileMan = System.IO.File.CreateText(prjChannel)
                fileMan.WriteLine("#")
                fileMan.WriteLine("# WEPP project for GeoWEPP Hillslope function")
                fileMan.WriteLine("#")
                fileMan.WriteLine("Version = 98.6")
                fileMan.WriteLine("Name = " & Hillnum)
                fileMan.WriteLine("Comments {")
                fileMan.WriteLine("Represenative Channel Slope " & Hillnum)
                fileMan.WriteLine("}")
                fileMan.WriteLine("Units = Metric")
                fileMan.WriteLine("Landuse = 1")
                fileMan.WriteLine("Length = " & Length)
                fileMan.WriteLine("Profile {")
                fileMan.WriteLine("   File = chan_" & Hillnum & ".slp")
                fileMan.WriteLine("}")
                fileMan.WriteLine("Climate {")
                fileMan.WriteLine("   File = " & Climate)
                fileMan.WriteLine("}")
                fileMan.WriteLine("Soil {")
                fileMan.WriteLine("   Breaks = 0")
                fileMan.WriteLine("   default {")
                fileMan.WriteLine("      Distance = " & Length)
                fileMan.WriteLine("      File = " & Soil)
                fileMan.WriteLine("}")
                fileMan.WriteLine("}")
                fileMan.WriteLine("Management {")
                fileMan.WriteLine("   Breaks = 0")
                fileMan.WriteLine("   default {")
                fileMan.WriteLine("      Distance = " & Length)
                fileMan.WriteLine("      File = " & Landuse)
                fileMan.WriteLine("}")
                fileMan.WriteLine("}")
                fileMan.WriteLine("RunOptions {")
                fileMan.WriteLine("Version = 1")
                fileMan.WriteLine("SoilLossOutputType = 1")
                fileMan.WriteLine("SoilLossOutputFile = AutoName")
                fileMan.WriteLine("PlotFile = AutoName")
                fileMan.WriteLine("EventFile = AutoName")
                fileMan.WriteLine("FinalSummaryFile = AutoName")
                fileMan.WriteLine("SimulationYears = 2")
                fileMan.WriteLine("SmallEventByPass = 1")
                fileMan.WriteLine("}")
                fileMan.Close()


                FileCopy(prjChannel, WEPPProject)
            Else 'This point clicked is a hillslope
                slp = WorkingDir & "hill_" & Hillnum & ".slp"
                Dim slpWEPP As String = WEPPDir & "DATA\SLOPES\hill_" & Hillnum & ".slp"
                FileCopy(slp, slpWEPP)
                prjHill = WorkingDir & "hill_" & Hillnum & ".prj"
                WEPPProject = WEPPDir & "Data\Projects\geowepp.prj"

                'Read info from the slope file to make a project file
                Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(slp)
                Dim a As Integer
                Dim line As String
                For a = 0 To 3
                    line = objReader.ReadLine
                Next
                line = Trim(line)
                Dim words As String() = Split(line, " ")
                line = words(1)
                Dim Length As Single = CSng(line)
                objReader.Close()

                'Read from the project file 
                Dim site As System.IO.StreamReader = System.IO.File.OpenText(prjHill)
                Dim filef As System.IO.StreamWriter = System.IO.File.CreateText(WEPPProject)
                For a = 0 To 35
                    line = site.ReadLine()
                    If a = 1 Then
                        line = "# WEPP project for GeoWEPP Hillslope function"
                    End If
                    If a = 4 Then
                        line = "Name = " & Hillnum
                    End If
                    If a = 6 Then
                        line = "Represenative Slope " & Hillnum
                    End If
                    If a = 10 Then
                        line = "Length = " & Length
                    End If
                    If a = 12 Then
                        line = Replace(line, "default", "Hill_" & Hillnum)
                    End If
                    If a = 20 Then
                        line = "      Distance = " & Length
                    End If
                    If a = 27 Then
                        line = "      Distance = " & Length
                    End If
                    filef.WriteLine(line)
                Next
                ' These four lines take the place of everything after the 36th template line, so
                ' the project always ends with these settings and a closing brace.
                line = "GraphFile = AutoName"
                filef.WriteLine(line)
                line = "SimulationYears = 2"
                filef.WriteLine(line)
                line = "SmallEventByPass = 1"
                filef.WriteLine(line)
                line = "}"
                filef.WriteLine(line)

                filef.Close()
                site.Close()
            End If
            Dim YesFile As System.IO.StreamWriter = System.IO.File.CreateText(WorkingDir & "yes.txt")
            YesFile.WriteLine("yes")
            YesFile.Close()
        Else 'Point is outside the watershed
            MsgBox("You have selected a point outside the watershed.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "Must Choose A Hillslope or Channel!")
        End If
        System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Exit Sub
WOHErr:
        MsgBox("An error has occured. Error code: WOHErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    'Returns the number the user has selected on the DEM to the middle of the cell
    Function CheckCellData(ByVal WorkingDir As String, ByVal XCoord As String, ByVal YCoord As String) As String
        ' Reads all of subwta.arc into a string array and returns the cell under the point as
        ' text, such as "0" outside the watershed or "23" on a hill. A point outside the grid's
        ' extent gives an index out of range; ChCDErr then shows its message and Nothing is
        ' returned.
        On Error GoTo ChCDErr
        Dim subwta As String = WorkingDir & "subwta.arc"
        Dim HotPoint As String(), CellSize As Long
        Dim j As Integer, k As Integer
        Dim sFileHeader(6) As String
        Dim sCellString(,) As String
        Dim XL As Single, YL As Single, Row As Integer, NumRows As Integer
        Dim objCurrentFile As System.IO.StreamReader = System.IO.File.OpenText(subwta)
        'gets the header info
        For j = 0 To 5
            sFileHeader(j) = objCurrentFile.ReadLine()
        Next j
        Dim odLine As String = sFileHeader(0)
        odLine = Replace(odLine, "ncols", " ")
        odLine = Trim(odLine)
        Dim NumCols As Integer = CInt(odLine)
        odLine = sFileHeader(1)
        odLine = Replace(odLine, "nrows", " ")
        odLine = Trim(odLine)
        NumRows = CInt(odLine)
        odLine = sFileHeader(2)
        odLine = Replace(odLine, "xllcorner", " ")
        odLine = Trim(odLine)
        XL = CSng(odLine)
        odLine = sFileHeader(3)
        odLine = Replace(odLine, "yllcorner", " ")
        odLine = Trim(odLine)
        YL = CSng(odLine)
        odLine = sFileHeader(4)
        odLine = Replace(odLine, "cellsize", " ")
        odLine = Trim(odLine)
        ' CellSize is a Long, so a fractional cellsize is rounded to a whole number before it
        ' divides the offsets below.
        CellSize = CSng(odLine)
        ReDim sCellString(NumRows, NumCols)
        ReDim HotPoint(NumCols)
        ' From here on NumRows and NumCols are the last 0-based indexes. The arrays were sized
        ' from the counts, so each has one spare row and column.
        NumRows -= 1
        NumCols -= 1
        For j = 0 To NumRows
            Dim line As String = objCurrentFile.ReadLine
            line = Trim(line)
            ' Runs of spaces are shrunk to single spaces, longest first, so that Split gives
            ' exactly one item per cell.
            line = Replace(line, "          ", " ")
            line = Replace(line, "         ", " ")
            line = Replace(line, "        ", " ")
            line = Replace(line, "       ", " ")
            line = Replace(line, "      ", " ")
            line = Replace(line, "     ", " ")
            line = Replace(line, "    ", " ")
            line = Replace(line, "   ", " ")
            line = Replace(line, "  ", " ")
            HotPoint = Split(line, " ")
            For k = 0 To NumCols
                sCellString(j, k) = HotPoint(k)
            Next k
        Next j
        objCurrentFile.Close()
        Dim pointerX As Integer, pointerY As Integer
        ' The whole cells from the corner pick the cell, and Y is flipped because row 0 is the top
        ' line. Example: xllcorner 1000, cellsize 30 and X 1045 give Int(45 / 30) = 1. With 100
        ' rows, yllcorner 0 and Y 10, Int(10 / 30) = 0, so the row is 99, the bottom line.
        pointerX = Int((CSng(XCoord) - XL) / CellSize)
        pointerY = NumRows - Int((CSng(YCoord) - YL) / CellSize)
        Return sCellString(pointerY, pointerX)
        Exit Function
ChCDErr:
        MsgBox("An error has occured. Error code: ChCDErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Function

    'Converts ascii grid files to tvalue files and back to ascii grid files
    Sub NewTValue(ByVal WorkingDir As String, ByVal NewTValue As String, ByVal UseEng As String)
        ' Classes the flowpath.arc and wepploss.arc grids with the new value and records the names
        ' the user picks for the two results in gridnames.txt; no folder is created here. A grid
        ' is handled only if its .arc file exists, and "No" is recorded for a missing one.
        On Error GoTo NTValERR
        Dim FilePath As String, Descrip As String, Prompt As String, i As Integer
        Dim Name As String
        'Message
        Dim msg As String = "Remember to use different layer names than the ones already in use."
        MsgBox(msg)

        ' A value of exactly 0.001 becomes 0 before use, so both the suggested names and
        ' ConvertToTValue see zero: "Onsite0thy" instead of a name built from 0.001.
        If CDbl(NewTValue) = 0.001 Then
            NewTValue = CDbl(0)
        End If

        Dim newtvalNum As Single = CSng(NewTValue)


        'FlowPath Grid

        FilePath = WorkingDir & "flowpath.arc"
        Dim start As Boolean = True 'if true, gives User another chance to re-enter data
        Dim NewFolder As String = "No"  'What the path is set to if user never decides to create a new files
        If System.IO.File.Exists(FilePath) Then
            Dim DestFile As String = WorkingDir & "weppfloss.asc"
            Prompt = "Please specify a name for the Onsite Assessment."
            ' The dialog repeats until the name is non-empty, at most 13 characters long and not
            ' an existing folder in WorkingDir. Cancel returns an empty string, so it cannot end
            ' the loop. Spaces and commas become underscores before the checks, so "run 2,b"
            ' becomes "run_2_b". The suggested name uses the value with dots turned into
            ' underscores: 0.5 gives "Onsite0_5thy".
            While start = True
                Descrip = "Onsite Assessment Name"
                Name = "Onsite" & NewTValue & "thy"
                Name = Replace(Name, ".", "_")
                Dim strname As String = InputBox(Prompt, Descrip, Name, -1, -1)
                If strname = Nothing Or strname = "" Then
                    MsgBox("I'm sorry, that was an invalid action. You must provide a name.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Invalid Action!")
                Else
                    strname = Replace(strname, " ", "_")
                    strname = Replace(strname, ",", "_")
                    If strname.Length < 14 Then
                        NewFolder = WorkingDir & strname
                        start = FolderExists(NewFolder)
                    Else
                        MsgBox("Name exceeds 13 characters. Please specify a different name.", MsgBoxStyle.OKOnly, "Name Too Long")
                    End If
                    Prompt = "File Exists. Please specify a different name for the Onsite Assessment."
                End If
            End While
            ' The classed grid goes to weppfloss.asc and the source .arc grid is left unchanged;
            ' the chosen name is only recorded.
            ConvertToTValue(DestFile, FilePath, newtvalNum, UseEng) 'Conversion is done here
        End If

        'WEPPLoss Grid
        FilePath = WorkingDir & "wepploss.arc"
        start = True
        Dim WEPPFolder As String = "No"
        If System.IO.File.Exists(FilePath) Then
            Dim DestFile As String = WorkingDir & "wepploss.asc"
            Prompt = "Please specify a name for the Offsite Assessment."
            ' Uses the same dialog rules as the onsite name.
            While start = True
                Descrip = "Offsite Assessment Name"
                Name = "Offsite" & NewTValue & "thy"
                Name = Replace(Name, ".", "_")
                Dim strname As String = InputBox(Prompt, Descrip, Name, -1, -1)
                If strname = Nothing Or strname = "" Then
                    MsgBox("I'm sorry, that was an invalid action. You must provide a name.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Invalid Action!")
                Else
                    strname = Replace(strname, " ", "_")
                    strname = Replace(strname, ",", "_")
                    If strname.Length < 14 Then
                        WEPPFolder = WorkingDir & strname
                        start = FolderExists(WEPPFolder)
                    Else
                        MsgBox("Name exceeds 13 characters. Please specify a different name.", MsgBoxStyle.OKOnly, "Name Too Long")
                    End If
                    Prompt = "File Exists. Please specify a different name for the Offsite Assessment."
                End If
            End While
            ConvertToTValue(DestFile, FilePath, newtvalNum, UseEng) 'conversion here
        End If

        If System.IO.File.Exists(WorkingDir & "gridnames.txt") Then
            System.IO.File.Delete(WorkingDir & "gridnames.txt")
        End If
        ' gridnames.txt is rewritten with two lines, the onsite folder path and then the offsite
        ' one, each "No" when its grid was missing.
        Dim gridview As System.IO.StreamWriter = System.IO.File.CreateText(WorkingDir & "gridnames.txt")
        gridview.WriteLine(NewFolder)
        gridview.WriteLine(WEPPFolder)
        gridview.Close()

        System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Exit Sub
NTValERR:
        MsgBox("An error has occured. Error code: NTValERR", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub

    ''' <summary>
    ''' Writes and starts runwepp.bat, which runs the external programs, refreshes the grid copies
    ''' and then launches GWTaskmanager.exe again. task.txt is rewritten so that this second launch
    ''' runs AcceptWatershed2 with the same names and ReRun flag. There is no handler here, so
    ''' errors go to Main's MainErr.
    ''' </summary>
    Sub AcceptWatershed(ByVal WorkingDir As String, ByVal Onsite As String, ByVal Offsite As String, ByVal ReRun As Boolean)
        Dim NewFolder As String = "No"
        Dim WEPPFolder As String = "No"
        Dim cmd As String
        Dim climateTXTfile As Boolean = False


        ' Reports is created if it is missing, because AcceptWatershed2 copies its reports into it
        ' and MoveData empties it.
        If Not System.IO.Directory.Exists(WorkingDir & "Reports") Then
            System.IO.Directory.CreateDirectory(WorkingDir & "\Reports")
        End If

        'Only create channels.txt when it does not exist yet, so a user's own file is kept
        Dim strpath As String = WorkingDir & "channels.txt"
        If Not System.IO.File.Exists(strpath) Then
            Dim SourceFile As System.IO.StreamWriter = System.IO.File.CreateText(strpath)
            SourceFile.WriteLine("1|OnEarth|1")
            SourceFile.WriteLine("2|OnEarth|2")
            SourceFile.WriteLine("3|OnGravel|2")
            SourceFile.WriteLine("4|OnGravel|3")
            SourceFile.WriteLine("5|OnRock|3")
            SourceFile.Close()
        End If
        ' The climate import step is left out of the batch on a rerun or when useclimate.txt
        ' exists.
        If ReRun = True Then
            climateTXTfile = True
        End If
        If System.IO.File.Exists(WorkingDir & "useclimate.txt") Then
            climateTXTfile = True
        End If
        ' Creates NotDone2.txt. runwepp.bat does not delete it; AcceptWatershed2 removes it on the
        ' path where neither absLoss.asc nor absFLoss.asc exists.
        CreateNotDoneFile(WorkingDir) 'Create file

        Dim strsource As String = WorkingDir & "runwepp.bat"
        Dim ObjectStream As System.IO.StreamWriter = System.IO.File.CreateText(strsource)
        ObjectStream.WriteLine("@echo off")

        If climateTXTfile = False Then
            cmd = WorkingDir & "climport.exe *.cli 0 1"
            ObjectStream.WriteLine(cmd)
        End If
        ' The soil and land-use conversion steps are added only when soilsmap.asc or landcov.asc
        ' is missing, so an existing converted grid is reused.
        Dim path As String = WorkingDir & "soilsmap.asc"
        If Not System.IO.File.Exists(path) Then
            'soil files must be converted
            cmd = WorkingDir & "\topwepp4.exe *.sol 0 1"
            ObjectStream.WriteLine(cmd)
        End If
        path = WorkingDir & "landcov.asc"
        If Not System.IO.File.Exists(path) Then
            cmd = WorkingDir & "\topwepp4.exe *.rot 0 1" 'landuse files must be converted
            ObjectStream.WriteLine(cmd)
        End If
        cmd = WorkingDir & "topwepp2"
        ObjectStream.WriteLine(cmd)
        ' After topwepp2, the batch clears old result files and then copies wepploss.arc and
        ' weppfloss.arc to the names AcceptWatershed2 checks. absLoss.asc and absFLoss.asc
        ' therefore exist afterwards only if those .arc files were produced by this run.
        ObjectStream.WriteLine("del *.out")
        ObjectStream.WriteLine("del gridnames.txt")
        ObjectStream.WriteLine("del wepploss.asc")
        ObjectStream.WriteLine("del weppfloss.asc")

        ObjectStream.WriteLine("del absLoss.asc")
        ObjectStream.WriteLine("del absFLoss.asc")

        ObjectStream.WriteLine("del watershed.arc")
        ObjectStream.WriteLine("del flowpath.arc")
        ObjectStream.WriteLine("del gridnames.txt")
        cmd = "copy wepploss.arc watershed.arc"
        ObjectStream.WriteLine(cmd)
        cmd = "copy weppfloss.arc flowpath.arc"
        ObjectStream.WriteLine(cmd)

        cmd = "copy weppLoss.arc absLoss.asc"
        ObjectStream.WriteLine(cmd)
        cmd = "copy weppFLoss.arc absFLoss.asc"
        ObjectStream.WriteLine(cmd)

        ' The batch's last real command relaunches this program. Shell does not wait for the
        ' batch, so task.txt must be written below before the batch gets this far.
        cmd = WorkingDir & "\GWTaskmanager.exe"
        ObjectStream.WriteLine(cmd)
        ObjectStream.WriteLine("exit")
        ObjectStream.WriteLine("@cls")
        ObjectStream.Close()

        'This line calls the file to run
        Shell(strsource, AppWinStyle.Hide, False)

        ' Writes five lines in the order Main reads them for AcceptWatershed2: folder, task name,
        ' onsite name, offsite name, and ReRun as "True" or "False".
        Dim SourceFile2 As System.IO.StreamWriter = System.IO.File.CreateText(WorkingDir & "task.txt")
        SourceFile2.WriteLine(WorkingDir)
        SourceFile2.WriteLine("AcceptWatershed2")
        SourceFile2.WriteLine(Onsite)
        SourceFile2.WriteLine(Offsite)
        SourceFile2.WriteLine(ReRun)
        SourceFile2.Close()
    End Sub


    ''' <summary>
    ''' Second half of AcceptWatershed, run by the relaunch at the end of runwepp.bat. It classes
    ''' the two result grids, asks for their names, writes the annotated offsite summary and the
    ''' other reports into Reports, and lists the four grid folder names in gridnames.txt. There is
    ''' no handler here, so errors go to Main's MainErr.
    ''' </summary>
    Sub AcceptWatershed2(ByVal WorkingDir As String, ByVal Onsite As String, ByVal Offsite As String, ByVal ReRun As Boolean)
        Dim noChangeInTValue As Boolean = True
        Dim mFolder As String = "No"
        Dim strpath As String, cmd As String
        Dim NewFolder As String = "No"
        Dim climateTXTfile As Boolean = False, AbsFFolder As String = "No"
        Dim objGWriter As System.IO.StreamWriter
        Dim Prompt As String, Name As String, Descrip As String, strLine As String
        Dim AbsSYFolder As String = "No"
        Dim TValueNum As Single = 1
        Dim TValuestr As String, OldTVal As String, UseEng As String
        Dim start As Boolean
        Dim strname1 As String
        ' noChangeInTValue is never changed from True, so this branch is the rerun case.
        If ReRun = noChangeInTValue Then
            Dim strSP As String
            strSP = System.Environment.CurrentDirectory
            ' newtvalue.txt is read from the current folder. Its first line is the class value and
            ' its second the UseEng flag for ConvertToTValue. "2.5" gives the names Onsite2_5thy
            ' and Offsite2_5thy. "12.6" is rounded by CInt to 13, giving Onsite13thy. "0.001"
            ' becomes 0, giving Onsite0thy.
            Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(strSP & "\newtvalue.txt")
            OldTVal = objReader.ReadLine
            UseEng = objReader.ReadLine
            objReader.Close()
            If OldTVal = "0.001" Then
                OldTVal = "0.0"
            End If
            TValueNum = OldTVal
            If TValueNum >= 10 Then
                TValueNum = CInt(TValueNum)
            End If
            TValuestr = TValueNum
            Onsite = "Onsite" & Replace(TValuestr, ".", "_") & "thy"
            Offsite = "Offsite" & Replace(TValuestr, ".", "_") & "thy"
        Else
            ' On a first run the class value is 1 and UseEng is "False". cmd2.txt is saved as
            ' defaultcmd2.txt, which MoveData later copies back over cmd2.txt.
            TValuestr = TValueNum
            UseEng = CStr(False)
            FileCopy(WorkingDir & "cmd2.txt", WorkingDir & "defaultcmd2.txt")
        End If

        ' absLoss.asc and absFLoss.asc are the copies runwepp.bat makes of the result grids, so
        ' they signal that the batch produced results.
        If System.IO.File.Exists(WorkingDir & "absFLoss.asc") Or System.IO.File.Exists(WorkingDir & "absLoss.asc") Then
            MsgBox("All layer names must be different. Max of 13 characters!")

            'first convert flow path grid
            strpath = WorkingDir & "flowpath.arc"
            NewFolder = "No"
            ' The short time names the AbsSL_ and AbsSY_ folders, with ":" as "h" and AM or PM
            ' dropped, so "3:07 PM" gives AbsSL_3h07. If that folder exists, the "m" form
            ' AbsSL_3m07 is used without a further check.
            Dim strC As String = System.DateTime.Now.ToShortTimeString
            Dim result2 As String = Replace(strC, " PM", "")
            Dim result1 As String = Replace(result2, " AM", "")
            Dim result As String = Replace(result1, ":", "h")
            If System.IO.File.Exists(strpath) Then 'If the flow path grid exists convert it
                AbsFFolder = WorkingDir & "AbsSL_" & result
                If FolderExists(AbsFFolder) = True Then AbsFFolder = WorkingDir & "AbsSL_" & Replace(result, "h", "m")
                Dim DestFile As String = WorkingDir & "weppfloss.asc"
                start = True
                Prompt = "Please specify a name for the Onsite Assessment.  No Spaces or commas."
                While start = True
                    Descrip = "Onsite Assessment Name"
                    Name = Onsite
                    strname1 = InputBox(Prompt, Descrip, Name, -1, -1)
                    If strname1 = Nothing Or strname1 = "" Then
                        MsgBox("I'm sorry, that was an invalid action. You must provide a name.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Invalid Action!")
                    Else
                        strname1 = Replace(strname1, " ", "_")
                        strname1 = Replace(strname1, ",", "_")
                        If strname1.Length < 14 Then
                            NewFolder = WorkingDir & strname1
                            start = FolderExists(NewFolder)
                        Else
                            MsgBox("Name exceeds 13 characters. Please specify a different name.", MsgBoxStyle.OKOnly, "Name Too Long")
                        End If
                        Prompt = "File exists. Please specify a different name for the Onsite Assessment."
                    End If
                End While
                ConvertToTValue(DestFile, strpath, TValueNum, UseEng)
                ' The copy of summary.txt in Reports is named after the onsite name just chosen.
                Dim strDest As String = WorkingDir & "Reports\" & strname1 & "_summary.txt"

                Dim strsource As String = WorkingDir & "summary.txt"
                FileCopy(strsource, strDest)
            End If

            start = True
            strpath = WorkingDir & "watershed.arc"
            If System.IO.File.Exists(strpath) Then 'If the water grid exists, convert it.
                Dim DestFile As String = WorkingDir & "wepploss.asc"
                AbsSYFolder = WorkingDir & "AbsSY_" & result
                If FolderExists(AbsSYFolder) = True Then
                    AbsSYFolder = WorkingDir & "AbsSY_" & Replace(result, "h", "m")
                End If
                Prompt = "Please specify a name for the Offsite Assessment. No Spaces or commas."
                While start = True
                    Descrip = "Offsite Assessment Name"
                    Name = Offsite
                    strname1 = InputBox(Prompt, Descrip, Name, -1, -1)
                    If strname1 = Nothing Or strname1 = "" Then
                        MsgBox("I'm sorry, that was an invalid action. You must provide a name.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Invalid Action!")
                    Else
                        strname1 = Replace(strname1, " ", "_")
                        strname1 = Replace(strname1, ",", "_")
                        If strname1.Length < 14 Then
                            mFolder = WorkingDir & strname1
                            start = FolderExists(mFolder)
                        Else
                            MsgBox("Name exceeds 13 characters. Please specify a different name.", MsgBoxStyle.OKOnly, "Name Too Long")
                        End If
                        Prompt = "File exists. Please specify a different name for the Offsite Assessment."
                    End If
                End While
                ConvertToTValue(DestFile, strpath, TValueNum, UseEng)
                ' tempoffsite.txt receives a title line, a blank line, and then everything from
                ' the line ending in "AVERAGE ANNUAL VALUES FOR WATERSHED" to the end of
                ' ww2output.txt. If that line never appears, the file stays empty, and so does the
                ' summary written from it below.
                Dim strfilem As String = WorkingDir & "tempoffsite.txt"
                Dim OfSite As System.IO.StreamWriter = System.IO.File.CreateText(strfilem)
                Dim OutputFile As String = WorkingDir & "ww2output.txt"
                Dim OutputReader As System.IO.StreamReader = System.IO.File.OpenText(OutputFile)
                Dim lineNum As Integer = 0
                Dim boolAve As Boolean = False
                While OutputReader.Peek <> -1
                    strLine = OutputReader.ReadLine
                    If boolAve = True Then
                        OfSite.WriteLine(strLine)
                    End If
                    If strLine.EndsWith("AVERAGE ANNUAL VALUES FOR WATERSHED") Then
                        OfSite.WriteLine("WEPP Watershed Simulation for Representative Hillslopes and Channels")
                        OfSite.WriteLine(" ")
                        OfSite.WriteLine(strLine)
                        boolAve = True
                    End If
                End While
                OutputReader.Close()
                OfSite.Close()

                Dim NumLines As Integer = 0, NumLinesC As Integer = 0
                Dim TopazFile As String = WorkingDir & "topaz2wepp.txt"
                Dim TopazReader As System.IO.StreamReader = System.IO.File.OpenText(TopazFile)
                While TopazReader.Peek <> -1
                    NumLines += 1
                    Dim TopazLine As String = TopazReader.ReadLine
                    If TopazLine.Chars(0) = "#" Then
                        NumLinesC = NumLines
                    End If
                End While
                TopazReader.Close()
                'ReDim in the array will find the number of entries in the coorisping arrays that could then be used in the three arrays below.
                'The three below arrays are used to hold the information being read from topaz2wepp.txt
                Dim hill(NumLinesC - 2, 3) As String, chan(NumLines - NumLinesC, 3) As String
                Dim temp2 As String()
                ReDim temp2(3)
                Dim output(6) As String 'The second array is used to read info from summary.txt and adjust it so the Hill info can be better read
                TopazReader = System.IO.File.OpenText(TopazFile)
                Dim row As Integer
                For row = 1 To NumLines
                    Dim TopazLine As String = TopazReader.ReadLine
                    If row > 1 And row < NumLinesC Then
                        ' Each row is trimmed and split on runs of exactly three spaces, and only
                        ' the first three fields are kept, so the file's columns must be three
                        ' spaces apart.
                        TopazLine = Trim(TopazLine)
                        TopazLine = Replace(TopazLine, "   ", ",")
                        temp2 = TopazLine.Split(",")
                        Dim col As Integer
                        For col = 0 To 2
                            hill(row - 2, col) = temp2(col)
                        Next col
                    End If
                    If row > NumLinesC Then
                        TopazLine = Trim(TopazLine)
                        TopazLine = Replace(TopazLine, "   ", ",")
                        temp2 = TopazLine.Split(",")
                        Dim col As Integer
                        For col = 0 To 2
                            chan(row - NumLinesC - 1, col) = temp2(col)
                        Next col
                    End If
                Next row
                TopazReader.Close()


                ' The offsite name chosen above names the annotated summary in Reports, and
                ' tempoffsite.txt is read back as its source.
                Dim strfile As String = WorkingDir & "Reports\" & strname1 & "_summary.txt"
                Dim SummaryReader As System.IO.StreamReader = System.IO.File.OpenText(strfilem)
                Dim ObjectStream As System.IO.StreamWriter = System.IO.File.CreateText(strfile)
                'ReDim in these three arrays are so I could better find the number of entries in the arrays comming from summary.txt. The last array (Output())
                'will find the hill or channel number of the weppdata in summary.txt
                ReDim temp2(2)
                ReDim output(4)
                Dim Hillnum As String
                Dim ans As String
                ' Each line starting with "Hill " or "Channel " is rewritten so its number is
                ' followed by the matching column-0 value from topaz2wepp.txt in brackets. "Hill
                ' 5  ..." yields number 5. A hill row with 5 in column 1 and 52 in column 0 gives
                ' "Hill 5 (52) ", which replaces that many leading characters of the line. With no
                ' match, ans keeps its value from an earlier line.
                While SummaryReader.Peek <> -1
                    Dim line As String = SummaryReader.ReadLine
                    If line.Length > 4 Then
                        If Mid(line, 1, 5) = "Hill " Then
                            Dim temp As String = Mid(line, 1, 12)
                            temp = temp.Replace("       ", ",")
                            temp = temp.Replace("      ", ",")
                            temp = temp.Replace("     ", ",")
                            temp = temp.Replace("    ", ",")
                            temp = temp.Replace("   ", ",")
                            temp = temp.Replace("  ", ",")
                            temp = temp.Replace(" ", ",")
                            temp2 = temp.Split(",")
                            Hillnum = temp2(1)
                            Dim c As Integer
                            For c = 0 To NumLinesC - 3
                                If hill(c, 1) = Hillnum Then
                                    ans = hill(c, 0)
                                End If
                            Next c
                            output(0) = "Hill "
                            output(1) = Hillnum
                            output(2) = " ("
                            output(3) = ans
                            output(4) = ") "
                            temp = String.Concat(output)
                            Dim length As Integer = temp.Length
                            line = Replace(line, Mid(line, 1, length), temp)
                        End If
                    End If
                    If line.Length > 7 Then
                        ' Channel lines work the same way, with a 15-character prefix and the chan
                        ' rows.
                        If Mid(line, 1, 8) = "Channel " Then
                            Dim temp As String = Mid(line, 1, 15)
                            temp = temp.Replace("       ", ",")
                            temp = temp.Replace("      ", ",")
                            temp = temp.Replace("     ", ",")
                            temp = temp.Replace("    ", ",")
                            temp = temp.Replace("   ", ",")
                            temp = temp.Replace("  ", ",")
                            temp = temp.Replace(" ", ",")
                            temp2 = temp.Split(",")
                            Hillnum = temp2(1)
                            Dim c As Integer
                            For c = 0 To NumLines - NumLinesC - 1
                                If chan(c, 1) = Hillnum Then
                                    ans = chan(c, 0)
                                End If
                            Next c
                            output(0) = "Channel "
                            output(1) = Hillnum
                            output(2) = " ("
                            output(3) = ans
                            output(4) = ") "
                            temp = String.Concat(output)
                            Dim length As Integer = temp.Length
                            line = Replace(line, Mid(line, 1, length), temp)
                        End If
                    End If
                    ObjectStream.WriteLine(line)
                End While
                SummaryReader.Close()
                ObjectStream.Close()
            End If

            ' strname1 now holds the offsite name, or the onsite name when watershed.arc was
            ' missing, so the return-period and event reports take that prefix.
            strpath = WorkingDir & "return_periods.txt"
            If System.IO.File.Exists(strpath) Then
                Dim strDest As String = WorkingDir & "Reports\" & strname1 & "_return_periods.txt"
                FileCopy(strpath, strDest)
            End If


            strpath = WorkingDir & "ww2events.txt"
            If System.IO.File.Exists(strpath) Then
                Dim strDest As String = WorkingDir & "Reports\" & strname1 & "_events.txt"
                FileCopy(strpath, strDest)
            End If

            ' gridnames.txt gets four lines in a fixed order: AbsSL folder, onsite folder, AbsSY
            ' folder, offsite folder. Each is "No" when its grid did not exist.
            Dim gridview As System.IO.StreamWriter = System.IO.File.CreateText(WorkingDir & "gridnames.txt")
            gridview.WriteLine(AbsFFolder)
            gridview.WriteLine(NewFolder)
            gridview.WriteLine(AbsSYFolder)
            gridview.WriteLine(mFolder)
            gridview.Close()
        Else
            ' runwepp.bat left no result copies, so only the NotDone2.txt marker from
            ' AcceptWatershed is cleared, and gridnames.txt is not written on this path.
            System.IO.File.Delete(WorkingDir & "NotDone2.txt")
        End If

        ' Both branches end here. runwepp.bat is removed, and deleting NotDone.txt marks the whole
        ' accept sequence as finished.
        Dim strBatch As String = WorkingDir & "runwepp.bat"
        System.IO.File.Delete(strBatch)

        System.IO.File.Delete(WorkingDir & "NotDone.txt")
    End Sub

    'Creates .pnt file needed to create a subwatershed, then runs bat file
    Sub CreateNetwork(ByVal WorkingDir As String, ByVal csa As String, ByVal mscl As String)
        ' csa.inp gets a single line holding 1, csa and mscl at fixed spacing, with no line
        ' ending. The two values are inserted exactly as read from task.txt, with no formatting.
        On Error GoTo CNet2Err
        Dim strTemp As String = "    1         " & csa & "                             " & mscl
        Dim csaFile As String = WorkingDir & "csa.inp"
        Dim ObjectStream As System.IO.StreamWriter = System.IO.File.CreateText(csaFile)

        ObjectStream.Write(strTemp)
        ObjectStream.Close()

        ' network.bat runs three programs in order, refreshes netful.asc from NETFUL.ARC and
        ' deletes NotDone.txt as the end marker. ChDir makes WorkingDir the current folder, which
        ' the batch's relative names and the one.inp redirect rely on. Shell returns at once and
        ' nothing here waits, so the end is visible only through NotDone.txt.
        Dim strDest As String = WorkingDir & "network.bat"
        Dim OStream As System.IO.StreamWriter = System.IO.File.CreateText(strDest)
        OStream.WriteLine("@echo off")
        Dim cmd As String = WorkingDir & "demanly.exe"
        OStream.WriteLine(cmd)
        cmd = WorkingDir & "dednm.exe <one.inp"
        OStream.WriteLine(cmd)
        cmd = WorkingDir & "rasfor.exe"
        OStream.WriteLine(cmd)
        OStream.WriteLine("del netful.asc")
        OStream.WriteLine("copy NETFUL.ARC netful.asc")
        OStream.WriteLine("del NotDone.txt")
        OStream.WriteLine("exit")
        OStream.WriteLine("@cls")
        OStream.Close()
        ChDir(WorkingDir)
        Shell(strDest, AppWinStyle.NormalFocus, False)
        Exit Sub
CNet2Err:
        MsgBox("An error has occured. Error code: CNet2Err", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub

    'This function converts the ascii grid files to tvalue files and back to ascii grid file.
    Sub ConvertToTValue(ByVal DestFile As String, _
    ByVal SourceFile As String, ByVal TValue As Single, _
    ByVal UseEng As String)

        ' Replaces every value of an ASCII grid with a class from 1 to 10 set by TValue and writes
        ' the result, under the original six header lines, to DestFile; SourceFile is not changed.
        ' Data rows are split on single spaces, so values must be exactly one space apart.
        On Error GoTo CTValErr
        Dim GridWriter As System.IO.StreamWriter
        Dim BufOld As Single, ChangeVal, ncols, nrows, ManVal, ManVal2, Row, Col As Integer
        Dim nodata_val, Buf As Single
        Dim FromFile As System.IO.StreamReader = System.IO.File.OpenText(SourceFile)
        Dim Header(6) As String, Items As String()
        Dim HeadNum As String, GRID(,) As Single

        'Get Header Info
        For Row = 0 To 5
            Header(Row) = FromFile.ReadLine
        Next Row
        HeadNum = Header(0)
        HeadNum = Replace(HeadNum, "ncols", " ")
        HeadNum = Trim(HeadNum)
        ncols = CInt(HeadNum)

        HeadNum = Header(1)
        HeadNum = Replace(HeadNum, "nrows", " ")
        HeadNum = Trim(HeadNum)
        nrows = CInt(HeadNum)

        ' Only ncols, nrows and nodata_value are parsed; the header is otherwise copied as it is.
        ' The sixth line must carry nodata_value in lower case for CSng to succeed.
        HeadNum = Header(5)
        HeadNum = Replace(HeadNum, "nodata_value", " ")
        HeadNum = Trim(HeadNum)
        nodata_val = CSng(HeadNum)


        'Create an array that covers the extent of the GRID
        ReDim GRID(nrows, ncols)
        ReDim Items(ncols)
        'Populate the array with data from the GRID
        nrows -= 1
        ncols -= 1
        For Row = 0 To nrows
            HeadNum = FromFile.ReadLine
            HeadNum = Trim(HeadNum)
            Items = Split(HeadNum, " ")
            For Col = 0 To ncols
                GRID(Row, Col) = CSng(Items(Col))
            Next
        Next
        ' When UseEng is exactly "True", every value except nodata is multiplied by 0.466 before
        ' classing; any other text leaves the values as they are.
        If UseEng = "True" Then
            For Row = 0 To nrows
                For Col = 0 To ncols
                    If Not GRID(Row, Col) = nodata_val Then
                        GRID(Row, Col) *= 0.466
                    End If
                Next Col
            Next Row
        End If

        FromFile.Close()

        ' Each test reads Buf, the original value, so writing a class into GRID cannot push a cell
        ' into a later band, and the bands do not overlap. With TValue 2: -3 gives 1, -1 gives 2,
        ' 0.4 gives 3, 0.8 gives 4, 1.2 gives 5, 1.8 gives 6, 3 gives 7, 5 gives 8, 7 gives 9 and
        ' 9 gives 10. Nodata is kept only when it lies below -TValue, as -9999 does; a nodata
        ' value inside a band is classed like data. With TValue 0, negatives give 1, exactly 0
        ' gives 3 and positives give 10.
        For Row = 0 To nrows
            For Col = 0 To ncols
                Buf = GRID(Row, Col)
                If Buf < ((-1 * TValue)) And Not Buf = nodata_val Then
                    GRID(Row, Col) = 1
                End If
                If Buf < 0 And Buf >= (-1 * TValue) Then
                    GRID(Row, Col) = 2
                End If
                If Buf >= 0 And Buf <= (0.25 * TValue) Then
                    GRID(Row, Col) = 3
                End If
                If Buf > (0.25 * TValue) And Buf <= (0.5 * TValue) Then
                    GRID(Row, Col) = 4
                End If
                If Buf > (0.5 * TValue) And Buf <= (0.75 * TValue) Then
                    GRID(Row, Col) = 5
                End If
                If Buf > (0.75 * TValue) And Buf <= (TValue) Then
                    GRID(Row, Col) = 6
                End If
                If Buf > (TValue) And Buf <= (2 * TValue) Then
                    GRID(Row, Col) = 7
                End If
                If Buf > (2 * TValue) And Buf <= (3 * TValue) Then
                    GRID(Row, Col) = 8
                End If
                If Buf > (3 * TValue) And Buf <= (4 * TValue) Then
                    GRID(Row, Col) = 9
                End If
                If Buf > (4 * TValue) Then
                    GRID(Row, Col) = 10
                End If
            Next Col
        Next Row

        GridWriter = System.IO.File.CreateText(DestFile)

        'Writes the Header Information
        For Row = 0 To 5
            GridWriter.WriteLine(Header(Row))
        Next Row

        'Writes the Grid data
        For Row = 0 To nrows
            ' Each output row ends with a trailing space. Classes are written as whole numbers,
            ' and kept nodata as the text of its Single value.
            HeadNum = ""
            For Col = 0 To ncols
                HeadNum = HeadNum & GRID(Row, Col) & " "
            Next Col
            GridWriter.WriteLine(HeadNum)
        Next Row
        GridWriter.Close()

        Exit Sub
CTValErr:
        MsgBox("An error has occured. Error code: CTValErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    Sub CorrectFlowCoord(ByVal OffsiteFile As String, ByVal OnsiteFile As String)
        ' Gives OnsiteFile the fourth header line of OffsiteFile and keeps the rest of OnsiteFile.
        ' The line count is OffsiteFile's nrows plus the six header lines, so nrows 100 gives 106.
        ' Lines of OnsiteFile beyond that count are dropped when it is rewritten.
        On Error GoTo CFlowErr
        Dim line As Integer, LineCount As Integer, Lines(), Yinfo, Xinfo As String
        Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(OffsiteFile)
        For line = 0 To 3
            Dim myinfo As String = objReader.ReadLine
            If line = 1 Then
                Yinfo = myinfo
            End If
            If line = 3 Then
                Xinfo = myinfo
            End If
        Next
        objReader.Close()
        Yinfo = Replace(Yinfo, "nrows", "")
        Yinfo = Trim(Yinfo)
        LineCount = CInt(Yinfo) + 6
        ReDim Lines(LineCount)

        Dim ObjectStream1 As System.IO.StreamReader = System.IO.File.OpenText(OnsiteFile)
        For line = 0 To LineCount - 1
            Lines(line) = ObjectStream1.ReadLine
            If line = 3 Then
                Lines(line) = Xinfo
            End If
        Next
        ObjectStream1.Close()

        ' The reader is closed before the delete, and the file is rebuilt from Lines.
        System.IO.File.Delete(OnsiteFile)

        Dim ObjectStream As System.IO.StreamWriter = System.IO.File.CreateText(OnsiteFile)
        For line = 0 To LineCount - 1
            ObjectStream.WriteLine(Lines(line))
        Next
        ObjectStream.Close()
        Exit Sub
CFlowErr:
        MsgBox("An error has occured. Error code: CFlowErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub


    'Creates .pnt file to be used to make a subwatershed
    Sub CreateSubCatch(ByVal WorkingDir As String, ByVal PointX As String, ByVal PointY As String)
        Dim okcell As Integer
        On Error GoTo CSubErr

        ' CheckChannelCell sets okcell. Because PointX and PointY are passed ByRef, it also
        ' replaces them with the centre of the chosen cell, but only when it returns 6. A result
        ' of 4 means the point is not on a network cell, 5 means no channel neighbour flows in,
        ' and 7 means more than one does. If CheckChannelCell fails, okcell stays 0 and the
        ' message box below shows no text.
        CheckChannelCell(WorkingDir, okcell, PointX, PointY)

        If okcell <> 6 Then
            Dim strfault As String
            If okcell = 4 Then
                strfault = "Not a channel cell."
            End If
            If okcell = 5 Then
                strfault = "Cell can not be a source cell."
            End If
            If okcell = 7 Then
                strfault = "Cell can not be a convergence cell."
            End If
            MsgBox(strfault, MsgBoxStyle.OKOnly, "Choose Another Channel Cell")
            System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Else


            ' Removes the outputs of an earlier subcatchment before the new input files are
            ' written and the batch recreates them.
            Dim tmpfile As String = WorkingDir & "tmpdem1.pnt"
            If System.IO.File.Exists(tmpfile) Then
                System.IO.File.Delete(tmpfile)
            End If
            tmpfile = WorkingDir & "bluebook.f81"
            If System.IO.File.Exists(tmpfile) Then
                System.IO.File.Delete(tmpfile)
            End If
            tmpfile = WorkingDir & "bluebook.f80"
            If System.IO.File.Exists(tmpfile) Then
                System.IO.File.Delete(tmpfile)
            End If
            tmpfile = WorkingDir & "bluebook.sum"
            If System.IO.File.Exists(tmpfile) Then
                System.IO.File.Delete(tmpfile)
            End If
            tmpfile = WorkingDir & "subwta.asc"
            If System.IO.File.Exists(tmpfile) Then
                System.IO.File.Delete(tmpfile)
            End If
            Dim Zone As String
            Dim ZoneTmp As String = WorkingDir & "utmzone.txt"
            ' The zone is asked for only once, with "16" suggested, and stored in utmzone.txt;
            ' later runs read it without asking. A cancelled dialog stores an empty line.
            If Not System.IO.File.Exists(ZoneTmp) Then
                Dim Prompt As String = "Please Specify the UTM Zone for your data - ", Descrip As String = "UTM Zone is needed to locate nearest GLIGEN climate station.", name As String = "16"
                Dim strname As String = InputBox(Prompt, Descrip, name, -1, -1)
                Zone = strname
                Dim source As System.IO.StreamWriter = System.IO.File.CreateText(ZoneTmp)
                source.WriteLine(Zone)
                source.Close()
            Else
                Dim source As System.IO.StreamReader = System.IO.File.OpenText(ZoneTmp)
                Zone = source.ReadLine()
                source.Close()
            End If

            Dim Point As String
            ' tmpdem1.pnt holds the point as "Point: X Y", using the cell centre that
            ' CheckChannelCell wrote back.
            Point = "Point: " & PointX & " " & PointY
            Dim PntFile As String = WorkingDir & "tmpdem1.pnt"
            Dim PntWriter As System.IO.StreamWriter = System.IO.File.CreateText(PntFile)
            PntWriter.WriteLine(Point)
            PntWriter.Close()

            ' bluebook.f81 gets one fixed-layout line in which each coordinate is framed by a
            ' leading "0" and a trailing "0000", followed by the zone.
            Dim strTemp As String = "      *81*    Point:                        0" & PointX & "0000" & PointY & "0000" & Zone & ""
            Dim F81File As String = WorkingDir & "bluebook.f81"
            Dim objStream As System.IO.StreamWriter = System.IO.File.CreateText(F81File)
            objStream.WriteLine(strTemp)
            objStream.Close()
            ChDir(WorkingDir)
            ' NotDone2.txt is created after the input files exist and just before the batch
            ' starts. The batch deletes it as its last step, and the loop below spins until then
            ' with no sleep or timeout. Only after that is NotDone.txt removed, so here the end
            ' marker follows the whole batch, unlike in CreateNetwork.
            CreateNotDoneFile(WorkingDir)
            Dim outfile As String = WorkingDir & "utms.bat"
            Dim outstream As System.IO.StreamWriter = System.IO.File.CreateText(outfile)
            outstream.WriteLine("@echo off")
            outstream.WriteLine("del bluebook.f80")
            outstream.WriteLine("del bluebook.sum")
            Dim cmd As String = WorkingDir & "utms.exe <utms.inp"
            outstream.WriteLine(cmd)
            cmd = WorkingDir & "convdem.exe"
            outstream.WriteLine(cmd)
            cmd = WorkingDir & "dednm.exe <one.inp"
            outstream.WriteLine(cmd)
            cmd = WorkingDir & "raspro.exe"
            outstream.WriteLine(cmd)
            cmd = WorkingDir & "rasfor.exe"
            outstream.WriteLine(cmd)
            outstream.WriteLine("del subwta.asc")
            outstream.WriteLine("copy SUBWTA.ARC subwta.asc")


            outstream.WriteLine("del NotDone2.txt")
            outstream.WriteLine("exit")
            outstream.WriteLine("@cls")
            outstream.Close()
            ' NormalFocus shows the batch window while it runs, unlike the hidden batches started
            ' elsewhere.
            Shell(outfile, AppWinStyle.NormalFocus, False)
            Dim strpath As String = WorkingDir & "NotDone2.txt"
            Do While System.IO.File.Exists(strpath)
                'do nothing
            Loop
            tmpfile = WorkingDir & "NotDone.txt"
            System.IO.File.Delete(tmpfile)
        End If

        Exit Sub
CSubErr:
        MsgBox("An error has occured. Error code: CSubErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub

    'Creates NotDone2.txt to show that a bat file has not finished yet
    Sub CreateNotDoneFile(ByVal Directory As String)
        ' Creates or overwrites NotDone2.txt in Directory, which must end with a path separator.
        ' ChangeHillParameters and CreateSubCatch create it just before starting a batch that
        ' deletes it, then poll until it is gone.
        On Error GoTo CND2Err
        Dim NotDoneFile As System.IO.StreamWriter = System.IO.File.CreateText(Directory & "NotDone2.txt")
        NotDoneFile.WriteLine("Not Done")
        NotDoneFile.Close()
        Exit Sub
CND2Err:
        MsgBox("An error has occured. Error code: CND2Err", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub

    'Checks whether a folder exists
    Function FolderExists(ByVal FolderPath As String) As Boolean
        ' Exists is False for a missing folder and also for a path that names a file. If the
        ' DirectoryInfo constructor throws, for example on characters not allowed in paths, the
        ' message is shown and False is returned, which the name prompts treat as a free name.
        On Error GoTo FldExErr
        Dim FolderInfo As New System.IO.DirectoryInfo(FolderPath)
        Return FolderInfo.Exists
        Exit Function
FldExErr:
        MsgBox("An error has occured. Error code: FldExErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Function

#Region "ConvertGRIDToGWDATA"
    Sub MapTextFile(ByVal Dest_file As String, ByVal SourceFile As String)
    End Sub
    Sub CreateTMPDEM1DAT(ByVal WorkingDir As String)
    End Sub
    Sub GetASCIIData(ByVal GeoWEPPDir As String)
    End Sub
    Sub CreateCMD2TXT(ByVal WorkingDir As String, ByVal WEPPDir As String)
    End Sub
#End Region

    Sub HillSlopeInfo(ByVal WorkingDir As String, ByVal X As String, ByVal Y As String)
        ' Shows the two hill numbers, climate, management and soil for the hill under the point.
        ' The outside-watershed and channel checks, and their use of End, work as in
        ' ChangeHillParameters.
        On Error GoTo HInfoErr
        Dim Hillnum As String = CheckCellData(WorkingDir, X, Y), HillType As Int32
        If Hillnum <> "0" Then
            HillType = CInt(Hillnum) Mod 10
        Else
            MsgBox("The point you selected is outside the watersed.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Please Select a Point Within the Watershed")
            System.IO.File.Delete(WorkingDir & "NotDone.txt")
            End
        End If

        If HillType = 4 Then
            MsgBox("This is a Channel Cell. Please Select a Hill.", MsgBoxStyle.OKOnly, "Channel Cell Selected")
            System.IO.File.Delete(WorkingDir & "NotDone.txt")
            End
        End If

        Dim Landuse As String, Soil As String, Climate As String, line As String
        Dim Weppnum As Integer, strMessage As String, Hillinfo() As String, strarray() As String
        ' The first line of topaz2wepp.txt is skipped, and every later line is split on three
        ' spaces. The line whose first field equals the cell value supplies Weppnum from its
        ' second field. Lines must not start with spaces, or the first field is empty; with no
        ' match, Weppnum stays 0.
        Dim sourcefile As System.IO.StreamReader = System.IO.File.OpenText(WorkingDir & "topaz2wepp.txt")
        line = sourcefile.ReadLine
        While sourcefile.Peek <> -1
            line = sourcefile.ReadLine
            strarray = Split(line, "   ")
            If strarray(0) = Hillnum Then
                Weppnum = CInt(strarray(1))
            End If
        End While
        sourcefile.Close()
        sourcefile = System.IO.File.OpenText(WorkingDir & "weppshed.txt")
        While sourcefile.Peek <> -1
            line = sourcefile.ReadLine
            ' climate has no hill index, and the text after "climate =" keeps its leading space in
            ' the message.
            If line.StartsWith("climate =") Then
                line = Replace(line, "climate =", "")
                line = Replace(line, """", "")
                Climate = line
            End If
            If line.StartsWith("management[" & Hillnum & "]") Then
                line = Replace(line, "management[" & Hillnum & "] = ", "")
                line = Replace(line, """", "")
                Landuse = line
            End If
            If line.StartsWith("soil[" & Hillnum & "]") Then
                line = Replace(line, "soil[" & Hillnum & "] = ", "")
                line = Replace(line, """", "")
                Soil = line
            End If
        End While
        sourcefile.Close()

        strMessage = "Topaz Hill Number: " & Hillnum & Chr(13) & Chr(10)
        strMessage &= "WEPP Hill Number: " & Weppnum & Chr(13) & Chr(10)
        strMessage &= "Climate: " & Climate & Chr(13) & Chr(10)
        strMessage &= "Land Management: " & Landuse & Chr(13) & Chr(10)
        strMessage &= "Soil: " & Soil
        MsgBox(strMessage, MsgBoxStyle.OKOnly, "Selected Hill Parameters")
        System.IO.File.Delete(WorkingDir & "NotDone.txt")
        Exit Sub
HInfoErr:
        MsgBox("An error has occured. Error code: HInfoErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub
    ''' <summary>
    ''' Checks whether the point lies on a network cell of netful.arc and how many channel
    ''' neighbours flow into it, and returns 4, 5, 6 or 7 in okcell. X and Y are ByRef: decimal
    ''' commas are turned into points in the caller's strings, and on a result of 6 the strings are
    ''' replaced with the cell centre.
    ''' </summary>
    Sub CheckChannelCell(ByVal WorkingDir As String, ByRef okcell As Integer, ByRef X As String, ByRef Y As String)
        Dim centerX As Double, centerY As Double
        On Error GoTo CkChanErr
        Dim i As Integer
        Dim FileHeader(6) As String
        Dim FlowCodes(,) As String
        Dim line As String, FlowLine As String
        Dim HotPoint() As String
        Dim NumRows As Integer, NumCols As Integer
        Dim chanData(,) As String, FlowItems As String()
        Dim numData As String
        Dim j As Integer, k As Integer, XL, YL As Double, h As Double
        Dim cellsz As Double, newXl As Double, newYL As Double
        Dim rowIndex As Integer, colindex As Integer, AK As Integer


        'get coord from point then check around point
        Y = Replace(Y, ",", ".")
        X = Replace(X, ",", ".")

        Dim CurGridFile As String = WorkingDir & "netful.arc"
        Dim objCurrentFile As System.IO.StreamReader = System.IO.File.OpenText(CurGridFile)
        'gets the header info
        For i = 0 To 5
            FileHeader(i) = objCurrentFile.ReadLine()
        Next i
        line = FileHeader(0)
        line = Replace(line, "ncols", " ")
        line = Trim(line)
        NumCols = CInt(line)
        line = FileHeader(1)
        line = Replace(line, "nrows", " ")
        line = Trim(line)
        NumRows = CInt(line)
        line = FileHeader(2)
        line = Replace(line, "xllcorner", " ")
        line = Trim(line)
        XL = CDbl(line)
        line = FileHeader(3)
        line = Replace(line, "yllcorner", " ")
        line = Trim(line)
        YL = CDbl(line)
        line = FileHeader(4)
        line = Replace(line, "cellsize", " ")
        line = Trim(line)
        cellsz = CDbl(line)

        ReDim FlowCodes(NumRows, NumCols)
        ReDim chanData(NumRows, NumCols)
        ReDim HotPoint(NumCols)

        NumRows -= 1
        NumCols -= 1

        For j = 0 To NumRows
            line = objCurrentFile.ReadLine
            line = Trim(line)
            line = Replace(line, "          ", " ")
            line = Replace(line, "         ", " ")
            line = Replace(line, "        ", " ")
            line = Replace(line, "       ", " ")
            line = Replace(line, "      ", " ")
            line = Replace(line, "     ", " ")
            line = Replace(line, "    ", " ")
            line = Replace(line, "   ", " ")
            line = Replace(line, "  ", " ")

            HotPoint = Split(line, " ")
            For k = 0 To NumCols
                chanData(j, k) = HotPoint(k)
            Next k

        Next j

        objCurrentFile.Close()

        ' Walks the columns from xllcorner one cellsize at a time. The first interval [left, left
        ' + cellsize) that holds X gives the column, and setting k to NumCols ends the loop.
        ' Example: with xllcorner 1000, cellsize 30 and X 1065, the third interval [1060, 1090)
        ' matches, so colindex is 2 and centreX is 1075. A point outside every interval leaves
        ' colindex at 0.
        newXl = XL
        h = newXl + cellsz
        AK = NumCols
        For k = 0 To AK
            If CDbl(X) >= newXl And CDbl(X) < h Then
                colindex = k
                centerX = newXl + (0.5 * cellsz)
                k = NumCols
            Else
                newXl = h
                h = newXl + cellsz
            End If
        Next k


        ' Rows are walked from the bottom, since row 0 is the top line of the file. Example: with
        ' yllcorner 0, cellsize 30, Y 40 and 100 rows, [0, 30) is row 99 and [30, 60) matches as
        ' row 98, with centre 45. No match leaves rowIndex at 0.
        newYL = YL
        h = newYL + cellsz
        AK = NumRows
        For j = NumRows To 0 Step -1
            If CDbl(Y) >= newYL And CDbl(Y) < h Then
                rowIndex = j
                centerY = newYL + (0.5 * cellsz)
                j = 0
            Else
                newYL = h
                h = newYL + cellsz
            End If
        Next j


        ' A value of 1 in netful.arc marks a network cell; any other value gives okcell 4.
        Dim NetworkCode As Integer = CInt(chanData(rowIndex, colindex))
        If NetworkCode = 1 Then
            'check center cell for 1.  Then check around and find the flow network
            Dim CurGridFile2 As String = WorkingDir & "flovec.arc"
            Dim objCurrentFile2 As System.IO.StreamReader = System.IO.File.OpenText(CurGridFile2)
            'skip the header info
            For i = 0 To 5
                objCurrentFile2.ReadLine()
            Next i
            For j = 0 To NumRows
                FlowLine = objCurrentFile2.ReadLine
                FlowLine = Trim(FlowLine)
                FlowLine = Replace(FlowLine, "          ", " ")
                FlowLine = Replace(FlowLine, "         ", " ")
                FlowLine = Replace(FlowLine, "        ", " ")
                FlowLine = Replace(FlowLine, "       ", " ")
                FlowLine = Replace(FlowLine, "      ", " ")
                FlowLine = Replace(FlowLine, "     ", " ")
                FlowLine = Replace(FlowLine, "    ", " ")
                FlowLine = Replace(FlowLine, "   ", " ")
                FlowLine = Replace(FlowLine, "  ", " ")

                FlowItems = Split(FlowLine, " ")
                For k = 0 To NumCols
                    FlowCodes(j, k) = FlowItems(k)
                Next k
            Next j
            objCurrentFile2.Close()

            ' Counts neighbours that are network cells and whose flow code points at the centre.
            ' The codes follow the table in StartConversion: 9 moves one row down and one column
            ' right, so it is tested on the upper-left neighbour, 8 on the one above, and so on
            ' round the ring. A centre cell on the outer row or column makes one lookup fall
            ' outside the arrays, which goes to CkChanErr with okcell unchanged.
            Dim v As Integer = 0


            If FlowCodes(rowIndex - 1, colindex - 1) = "9" And chanData(rowIndex - 1, colindex - 1) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex - 1, colindex) = "8" And chanData(rowIndex - 1, colindex) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex - 1, colindex + 1) = "7" And chanData(rowIndex - 1, colindex + 1) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex, colindex - 1) = "6" And chanData(rowIndex, colindex - 1) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex, colindex + 1) = "4" And chanData(rowIndex, colindex + 1) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex + 1, colindex - 1) = "3" And chanData(rowIndex + 1, colindex - 1) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex + 1, colindex) = "2" And chanData(rowIndex + 1, colindex) = "1" Then
                v += 1
            End If

            If FlowCodes(rowIndex + 1, colindex + 1) = "1" And chanData(rowIndex + 1, colindex + 1) = "1" Then
                v += 1
            End If

            ' No inflow gives 5 and several give 7. Exactly one gives 6, and the cell centre is
            ' written back into X and Y.
            If v = 0 Then
                'If there is no inlet then give error.
                okcell = 5
            ElseIf v > 1 Then
                'more then one connecting channel.
                okcell = 7
            Else
                'good to go for create sub catch
                okcell = 6
                X = CStr(centerX)
                Y = CStr(centerY)
            End If
        Else

            okcell = 4
        End If
        Exit Sub
CkChanErr:
        MsgBox("An error has occured. Error code: CkChanErr", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "GWTask Internal Error")
    End Sub

    'Use to create significant changes to the watershed grid.
    Sub StartConversion(ByVal WorkingDir As String)
        ' Expands SBCT.TAB and NETW.TAB so that a channel of several cells becomes one row per
        ' cell, gives each of those cells its own number in the watershed grid, and lets
        ' CreateFlowCatchment relabel the cells draining into it. SBCT.TAB, NETW.TAB and
        ' SUBWTA.arc are overwritten only after everything has been read, and copies are kept
        ' under copy* names. finishup.bat then refreshes subwta.asc and deletes NotDone.txt. There
        ' is no handler here, so errors go to Main's MainErr.
        Dim WaterShedLayer As String
        'Create a copy of Subwta.arc.  Save differences on Copysubwta.arc
        'Read from copysubwta.arc.  Save useful information on subwta.arc
        'Copy sbct.tab to copysbct.tab   SBCT = Table linking NTAB to Hillslope/Channel
        'Copy netw.tab to copynetw.tab   

        Dim a As Integer, b As Integer, i As Integer, j As Integer, col As Integer, rw As Integer
        Dim tt As Integer, uu As Integer, x As Integer
        Dim stream As String, str As String, path As String
        Dim objStreamW As System.IO.StreamWriter, CellCount As Integer
        Dim BatFile As String, objStrWriter As System.IO.StreamWriter, pnt2 As String
        Dim Down As Integer
        Dim objFileIO As System.IO.StreamReader, Network(,) As Integer
        Dim objFromFile As System.IO.StreamReader, SubBasin(,) As Integer
        Dim objReader As System.IO.StreamReader, sFileHeader() As String
        Dim PrevFlowVecNum As Integer, strDest As String, objFileR As System.IO.StreamReader, Valus() As Decimal
        Dim Boundary(,) As Integer, FlowVectors(,) As Integer, sbctTAB(,) As Decimal
        Dim netwTAB(,) As Decimal
        Dim ncols As Integer, nrows As Integer, Elevation(,) As Decimal, UpslopeArea(,) As Integer, DecDown As Decimal
        Dim objReaderd As System.IO.StreamReader
        Dim StepStraight As Decimal, StepDiagonal As Decimal, StepMixed As Decimal, StepSameParity As Decimal, StepLength As Decimal
        Dim ChannelCount As Integer, tmpExist As Boolean
        Dim useGRID(,) As Integer
        Dim CellCounts() As Integer
        Dim SbctHeader(29) As String, SbctTrailer(19) As String
        Dim NetwHeader() As String, NetwTrailer() As String
        Dim RowNum As Decimal, ColNum As Decimal
        Dim FromRow As Integer, FromCol As Integer, ToRow As Integer, ToCol As Integer
        Dim FlowVecNum As Integer, FlowParity As Integer, PrevParity As Integer
        Dim Type1Count As Integer, Type2Count As Integer, Type3Count As Integer, HillID As Integer, CellValue As Integer
        Dim TableLine As String
        Dim objSBCT As System.IO.StreamWriter, objFileIOw As System.IO.StreamWriter

        ' SUBWTA.arc is read with FirstSixLines, so ncols and nrows become upper bounds and
        ' sFileHeader is kept for the rewrite. NETFUL, FLOVEC, BOUND, INELEV and UPAREA are read
        ' into arrays of the same size, so all six grids must share one extent.
        WaterShedLayer = WorkingDir & "copySUBWTA.arc"
        Dim orignWatershed As String = WorkingDir & "SUBWTA.arc"
        FileCopy(orignWatershed, WaterShedLayer)

        objFromFile = System.IO.File.OpenText(orignWatershed)
        ReDim sFileHeader(5)
        sFileHeader = FirstSixLines(objFromFile, ncols, nrows)
        ReDim SubBasin(nrows, ncols)
        CopyGRID(SubBasin, objFromFile, False)
        objFromFile.Close()

        Dim filepath As String = WorkingDir & "NETFUL.arc" 'Import Network layer
        objFileIO = System.IO.File.OpenText(filepath)
        ReDim Network(nrows, ncols)
        CopyGRID(Network, objFileIO, True)
        objFileIO.Close()


        Dim flovec As String = WorkingDir & "FLOVEC.arc"
        Dim objFlowReader As System.IO.StreamReader = System.IO.File.OpenText(flovec)
        ReDim FlowVectors(nrows, ncols)
        CopyGRID(FlowVectors, objFlowReader, True)
        objFlowReader.Close()

        filepath = WorkingDir & "BOUND.arc"
        objReader = System.IO.File.OpenText(filepath)
        ReDim Boundary(nrows, ncols)
        CopyGRID(Boundary, objReader, True)
        objReader.Close()


        filepath = WorkingDir & "INELEV.arc"
        Dim objFIO As System.IO.StreamReader = System.IO.File.OpenText(filepath)
        ReDim Elevation(nrows, ncols)
        CopyDecGRID(Elevation, objFIO, True)
        objFIO.Close()


        filepath = WorkingDir & "UPAREA.arc"
        Dim objFIO1 As System.IO.StreamReader = System.IO.File.OpenText(filepath)
        ReDim UpslopeArea(nrows, ncols)
        CopyGRID(UpslopeArea, objFIO1, True)
        objFIO1.Close()


        ' The count starts at 1 so sbctTAB and netwTAB get a row for the -1 terminator line. Each
        ' cell that lies on NETFUL and inside BOUND adds one more row.
        ChannelCount = 1

        For i = 0 To nrows
            For j = 0 To ncols
                If Boundary(i, j) = 1 And Network(i, j) = 1 Then
                    ChannelCount = ChannelCount + 1
                End If
            Next
        Next

        ' Later loops run over ChannelCount rows, so the rows produced by the expansion, one per
        ' cell plus the -1 row, are expected to equal ChannelCount.
        ReDim sbctTAB(ChannelCount, 8)

        stream = WorkingDir & "copySBCT.TAB"
        path = WorkingDir & "SBCT.TAB"
        FileCopy(path, stream)
        objReaderd = System.IO.File.OpenText(path)

        ReDim CellCounts(ChannelCount)
        ReDim Valus(8)

        ' SBCT.TAB is read as 29 header lines, then data rows up to the one with -1 in column 6,
        ' then 19 trailer lines; all three parts are written back in that order.
        For a = 0 To 28
            str = objReaderd.ReadLine()
            SbctHeader(a) = str
        Next a

        a = 0
        b = 0
        tmpExist = True
        Do While tmpExist = True
            str = objReaderd.ReadLine()
            Valus = GetDecValues(str)
            ' Column 6 of each SBCT.TAB data row is its cell count, and -1 marks the last row. The
            ' row is stored that many times, so sbctTAB ends with one row per channel cell.
            ' Example: a row with 3 in column 6 becomes three rows. CellCounts keeps the counts so
            ' NETW.TAB can be expanded the same way.
            CellCounts(b) = CInt(Valus(6))
            ' The -1 row is stored once, as the last row, and ends the loop, so the trailer read
            ' next starts on the line after it.
            If CellCounts(b) = -1 Then
                CellCount = 1
                tmpExist = False
            Else
                CellCount = CellCounts(b)
            End If
            For rw = 1 To CellCount
                For col = 0 To 7
                    sbctTAB(a, col) = Valus(col)
                    ' On the repeated copies of a row whose column 1 is 1, column 3 is set to -1;
                    ' this -1 later keeps the type-1 count out of columns 3 and 7.
                    If Not rw = 1 And sbctTAB(a, 1) = 1 Then
                        sbctTAB(a, 3) = -1
                    End If
                Next col
                a += 1
            Next rw
            b += 1
        Loop

        For a = 0 To 18
            str = objReaderd.ReadLine()
            SbctTrailer(a) = str
        Next a

        objReaderd.Close()

        ' Rows are numbered 1 to ChannelCount in column 0. Column 6, the count used for expanding,
        ' becomes 1 on each cell row and stays -1 on the terminator.
        For a = 0 To (ChannelCount - 1)
            sbctTAB(a, 0) = a + 1
            If Not sbctTAB(a, 6) = -1 Then
                sbctTAB(a, 6) = 1
            End If
        Next a


        stream = WorkingDir & "copyNETW.TAB"
        path = WorkingDir & "NETW.TAB"
        FileCopy(path, stream)
        objFileR = System.IO.File.OpenText(path)

        ReDim NetwHeader(27)
        ReDim netwTAB(ChannelCount, 24)
        ReDim NetwTrailer(45)
        ReDim Valus(24)

        ' NETW.TAB has 27 header lines and 45 trailer lines. Its data rows are repeated using the
        ' counts read from SBCT.TAB, so both tables must list their rows in the same order.
        For a = 0 To 26
            str = objFileR.ReadLine()
            NetwHeader(a) = str
        Next a

        a = 0
        b = 0
        tmpExist = True
        Do While tmpExist = True
            str = objFileR.ReadLine()
            Valus = GetDecValues(str)
            CellCount = CellCounts(b)
            If CellCount = -1 Then
                CellCount = 1
                tmpExist = False
            End If
            For rw = 1 To CellCount
                For col = 0 To 23
                    netwTAB(a, col) = Valus(col)
                Next col
                a += 1
            Next rw
            b += 1
        Loop

        For a = 0 To 44
            str = objFileR.ReadLine()
            NetwTrailer(a) = str
        Next a

        objFileR.Close()

        For a = 0 To (ChannelCount - 1)
            netwTAB(a, 0) = a + 1
        Next a

        ' Column 2 is renumbered downwards except where it is already 1; with ChannelCount 6, the
        ' rows get 6, 5, 4, 3, 2, 1. NETW.TAB column 15 then takes the same numbers.
        For a = 0 To (ChannelCount - 1)
            If Not sbctTAB(a, 2) = 1 Then
                sbctTAB(a, 2) = ChannelCount - a
            End If
        Next a

        For a = 0 To (ChannelCount - 1)
            netwTAB(a, 15) = sbctTAB(a, 2)
        Next a

        'Follow the flow vectors to find the next cell of each channel cell
        a = 0
        b = 0
        tmpExist = True
        Do While tmpExist = True
            If Not CellCounts(b) = -1 Then
                CellCount = CellCounts(b)
                For rw = 1 To CellCount
                    RowNum = netwTAB(a, 2)
                    ColNum = netwTAB(a, 3)
                    netwTAB(a, 4) = netwTAB(a, 2)
                    netwTAB(a, 5) = netwTAB(a, 3)
                    If Not rw = CellCounts(b) Then
                        ' FlowVectors is 0-based, hence the -1 on the 1-based table positions.
                        Select Case FlowVectors(CInt(RowNum - 1), CInt(ColNum - 1))
                            Case 1
                                netwTAB(a, 6) = RowNum - 1
                                netwTAB(a, 7) = ColNum - 1
                            Case 2
                                netwTAB(a, 6) = RowNum - 1
                                netwTAB(a, 7) = ColNum
                            Case 3
                                netwTAB(a, 6) = RowNum - 1
                                netwTAB(a, 7) = ColNum + 1
                            Case 4
                                netwTAB(a, 6) = RowNum
                                netwTAB(a, 7) = ColNum - 1
                            Case 6
                                netwTAB(a, 6) = RowNum
                                netwTAB(a, 7) = ColNum + 1
                            Case 7
                                netwTAB(a, 6) = RowNum + 1
                                netwTAB(a, 7) = ColNum - 1
                            Case 8
                                netwTAB(a, 6) = RowNum + 1
                                netwTAB(a, 7) = ColNum
                            Case 9
                                netwTAB(a, 6) = RowNum + 1
                                netwTAB(a, 7) = ColNum + 1
                        End Select

                        netwTAB(a + 1, 2) = netwTAB(a, 6)
                        netwTAB(a + 1, 3) = netwTAB(a, 7)

                    End If
                    a += 1
                Next rw
            Else
                tmpExist = False
            End If
            b += 1
        Loop

        ' Elevation and upslope area are looked up at both ends of each step, with the 1-based
        ' table positions turned into array indexes. Column 12 repeats column 11.
        For a = 0 To ChannelCount - 1
            FromRow = CInt(netwTAB(a, 2) - 1)
            FromCol = CInt(netwTAB(a, 3) - 1)
            ToRow = CInt(netwTAB(a, 6) - 1)
            ToCol = CInt(netwTAB(a, 7) - 1)
            netwTAB(a, 9) = Elevation(FromRow, FromCol)
            netwTAB(a, 10) = Elevation(ToRow, ToCol)
            netwTAB(a, 11) = UpslopeArea(FromRow, FromCol)
            netwTAB(a, 12) = netwTAB(a, 11)
            netwTAB(a, 13) = UpslopeArea(ToRow, ToCol)
        Next a

        ' Even codes move along one axis and odd codes move diagonally, as in the table above.
        ' Each later cell of a channel gets a step length from its own code and the previous
        ' cell's: both even gives 1.0, both odd gives 1.41, and mixed gives 1.21. The first cell
        ' keeps what is left of the original length, so the lengths still add up: 5.0 with codes
        ' 6, 6, 3 gives 1.0 and 1.21 to cells two and three, and 2.79 to the first.
        StepStraight = 1.0
        StepDiagonal = 1.41
        StepMixed = 1.21
        StepSameParity = StepDiagonal
        a = 0
        b = 0
        tmpExist = True
        Do While tmpExist = True
            ' Each pass ends with a on the next channel's first row: the inner loop steps through
            ' the extra cells, and the increment below moves past the last one.
            If CellCounts(b) > 1 Then
                DecDown = netwTAB(a, 8)
                Down = a
                For rw = 2 To CellCounts(b)
                    FromRow = CInt(netwTAB(a, 2)) - 1
                    FromCol = CInt(netwTAB(a, 3)) - 1
                    PrevFlowVecNum = FlowVectors(FromRow, FromCol)
                    a += 1
                    FromRow = CInt(netwTAB(a, 2)) - 1
                    FromCol = CInt(netwTAB(a, 3)) - 1
                    FlowVecNum = FlowVectors(FromRow, FromCol)
                    FlowParity = FlowVecNum Mod 2
                    PrevParity = PrevFlowVecNum Mod 2
                    If FlowVecNum = PrevFlowVecNum Then
                        If FlowParity = 0 Then
                            StepLength = StepStraight
                        Else
                            StepLength = StepDiagonal
                        End If
                    Else
                        If FlowParity = PrevParity Then
                            If FlowParity = 0 Then
                                StepLength = StepStraight
                            Else
                                StepLength = StepSameParity
                            End If
                        Else
                            StepLength = StepMixed
                        End If
                    End If
                    netwTAB(a, 8) = StepLength
                    DecDown = DecDown - StepLength
                Next rw
                ' DecDown began as the first row's column 8, the channel's whole length, and now
                ' holds what the later steps leave over.
                netwTAB(Down, 8) = DecDown
            End If
            If CellCounts(b) = -1 Then
                tmpExist = False
            Else
                b += 1
                a += 1
            End If

        Loop

        ReDim useGRID(nrows, ncols)
        For a = 0 To ChannelCount - 2
            FromRow = CInt(netwTAB(a, 2)) - 1
            FromCol = CInt(netwTAB(a, 3)) - 1
            ' Each channel cell gets its sbctTAB column-2 number times ten, which leaves the last
            ' digit free for the cell type: number 7 becomes 70. ChannelCount counts one row for
            ' the terminator, so stopping at ChannelCount - 2 skips that row.
            useGRID(FromRow, FromCol) = CInt(sbctTAB(a, 2)) * 10
        Next a

        ' CreateFlowCatchment spreads each channel cell's value to the cells that drain into it;
        ' afterwards the last digit from the original SUBWTA.arc is added back to cells inside
        ' BOUND.
        CreateFlowCatchment(useGRID, FlowVectors, Network, Boundary, nrows, ncols)

        ' Mod binds tighter than +, so this adds SubBasin Mod 10: 70 with an original value of 233
        ' gives 73.
        For tt = 0 To nrows
            For uu = 0 To ncols
                If Boundary(tt, uu) = 1 Then
                    useGRID(tt, uu) = useGRID(tt, uu) + SubBasin(tt, uu) Mod 10
                End If
            Next uu
        Next tt

        ' For each channel, the cells ending in 1, 2 and 3 are counted over the whole grid. The
        ' counts fill NETW.TAB column 14 and SBCT.TAB columns 3, 4, 5 and 7.
        For a = 0 To ChannelCount - 2
            Type1Count = 0
            Type2Count = 0
            Type3Count = 0
            HillID = CInt(sbctTAB(a, 2)) * 10
            For tt = 0 To nrows
                For x = 0 To ncols
                    CellValue = useGRID(tt, x)
                    If CellValue = (HillID + 1) Then
                        Type1Count = Type1Count + 1
                    Else
                        If CellValue = (HillID + 2) Then
                            Type2Count = Type2Count + 1
                        Else
                            If CellValue = (HillID + 3) Then
                                Type3Count += 1
                            End If
                        End If
                    End If
                Next x
            Next tt
            ' Example: counts of 4, 3 and 2 for types 1, 2 and 3 give 6 in column 14 and 10 in
            ' column 7, or 6 in column 7 when column 3 holds -1.
            netwTAB(a, 14) = 1 + Type2Count + Type3Count
            sbctTAB(a, 4) = Type3Count
            sbctTAB(a, 5) = Type2Count
            If Not sbctTAB(a, 3) = -1 Then
                sbctTAB(a, 3) = Type1Count
                sbctTAB(a, 7) = Type1Count + Type3Count + Type2Count + 1
            Else
                sbctTAB(a, 7) = Type3Count + Type2Count + 1
            End If
        Next a

        'CreateNewtext
        stream = WorkingDir & "SBCT.TAB"
        objSBCT = System.IO.File.CreateText(stream)
        For i = 0 To 28
            TableLine = SbctHeader(i)
            objSBCT.WriteLine(TableLine)
        Next i

        ' Each data row is the values joined with single leading spaces, using CStr, so every row
        ' starts with a space.
        For a = 0 To (ChannelCount - 1)
            TableLine = ""
            For b = 0 To 7
                TableLine = TableLine & " " & CStr(sbctTAB(a, b))
            Next b
            objSBCT.WriteLine(TableLine)
        Next a

        For i = 0 To 18
            TableLine = SbctTrailer(i)
            objSBCT.WriteLine(TableLine)
        Next i
        objSBCT.Close()

        stream = WorkingDir & "NETW.TAB"
        objFileIOw = System.IO.File.CreateText(stream)

        For i = 0 To 26
            TableLine = NetwHeader(i)
            objFileIOw.WriteLine(TableLine)
        Next i

        For a = 0 To (ChannelCount - 1)
            TableLine = ""
            For b = 0 To 23
                TableLine = TableLine & " " & CStr(netwTAB(a, b))
                ' Columns 22 and 23 have ".000" appended after the value's text.
                If b = 22 Or b = 23 Then
                    TableLine += ".000"
                End If
            Next b
            objFileIOw.WriteLine(TableLine)
        Next a

        For i = 0 To 44
            TableLine = NetwTrailer(i)
            objFileIOw.WriteLine(TableLine)
        Next i
        objFileIOw.Close()

        ' SUBWTA.arc is rewritten under its original header. finishup.bat, started hidden and
        ' without waiting, then copies it to subwta.asc and deletes NotDone.txt.
        strDest = WorkingDir & "SUBWTA.arc"
        objStreamW = System.IO.File.CreateText(strDest)
        writeGRID(useGRID, sFileHeader, objStreamW, nrows, ncols)
        objStreamW.Close()

        BatFile = WorkingDir & "finishup.bat"
        objStrWriter = System.IO.File.CreateText(BatFile)
        objStrWriter.WriteLine("@echo off")
        pnt2 = "copy SUBWTA.ARC subwta.asc"
        objStrWriter.WriteLine(pnt2)
        objStrWriter.WriteLine("del NotDone.txt")
        objStrWriter.WriteLine("exit")
        objStrWriter.WriteLine("@cls")
        objStrWriter.Close()

        Shell(BatFile, AppWinStyle.Hide, False)
    End Sub
    ''' <summary>
    ''' Splits like GetValues but converts to Decimal and handles gaps of up to ten spaces; with no
    ''' handler, a bad item raises an error to the caller. Example: " 3   12.5 -1" gives {3, 12.5,
    ''' -1}.
    ''' </summary>
    Function GetDecValues(ByVal Line As String) As Decimal()
        Dim Item As String, Items As String(), NewLine As Object()
        Dim Info As Decimal()
        Dim a As Integer
        Line = Line.Trim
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
        Items = Line.Split(",")
        ReDim Info(Items.GetUpperBound(0))
        For a = 0 To Items.GetUpperBound(0)
            Info(a) = CDec(Items(a))
        Next
        Return Info
    End Function
    ''' <summary>
    ''' Fills the 3 by 3 Neighbors array for the cell at (i, j). A neighbour gets a positive label
    ''' when it is still 0 in GRID and its flow code points at the centre, and -1 otherwise.
    ''' CreateFlowCatchment only looks at whether an entry is -1.
    ''' </summary>
    Function CreateNeighborhood(ByVal i As Integer, ByVal j As Integer, _
    ByRef GRID(,) As Integer, _
    ByRef FlowVectors(,) As Integer, _
    ByRef Boundary(,) As Integer, _
    ByRef Neighbors(,) As Integer) As Boolean
        Dim k, a, b As Integer
        For a = 0 To 2
            For b = 0 To 2
                Neighbors(a, b) = 0
            Next
        Next

        ' Labels start at 10 and go clockwise from the upper left, and k grows by 10 after each
        ' blocked neighbour past the first, so a run of inflowing neighbours shares one label.
        ' Example: if the upper-left and upper-right neighbours flow in but the one above does
        ' not, they get 10 and 20.
        k = 10
        If GRID(i - 1, j - 1) = 0 And FlowVectors(i - 1, j - 1) = 9 Then
            Neighbors(0, 0) = k
        Else
            Neighbors(0, 0) = -1
        End If

        If GRID(i - 1, j) = 0 And FlowVectors(i - 1, j) = 8 Then
            Neighbors(0, 1) = k
        Else
            Neighbors(0, 1) = -1
            k = k + 10
        End If

        If GRID(i - 1, j + 1) = 0 And FlowVectors(i - 1, j + 1) = 7 Then
            Neighbors(0, 2) = k
        Else
            Neighbors(0, 2) = -1
            k = k + 10
        End If

        If GRID(i, j + 1) = 0 And FlowVectors(i, j + 1) = 4 Then
            Neighbors(1, 2) = k
        Else
            Neighbors(1, 2) = -1
            k = k + 10
        End If

        If GRID(i + 1, j + 1) = 0 And FlowVectors(i + 1, j + 1) = 1 Then
            Neighbors(2, 2) = k
        Else
            Neighbors(2, 2) = -1
            k = k + 10
        End If

        If GRID(i + 1, j) = 0 And FlowVectors(i + 1, j) = 2 Then
            Neighbors(2, 1) = k
        Else
            Neighbors(2, 1) = -1
            k = k + 10
        End If

        If GRID(i + 1, j - 1) = 0 And FlowVectors(i + 1, j - 1) = 3 Then
            Neighbors(2, 0) = k
        Else
            Neighbors(2, 0) = -1
            k = k + 10
        End If

        ' The left neighbour closes the ring. When the upper-left one also flows in, the left one
        ' takes that label, and the label is carried on to (2,0), (2,1), (2,2), (1,2), (0,2) and
        ' (0,1) in turn, stopping at the first blocked neighbour.
        If GRID(i, j - 1) = 0 And FlowVectors(i, j - 1) = 6 Then
            'Can not have (1,0) connect to (0,0) unless (1, 0) has an inflow from (0,0)
            If Neighbors(0, 0) <> -1 Then
                Neighbors(1, 0) = Neighbors(0, 0)
                Dim start As Boolean = True
                While start = True
                    If Neighbors(2, 0) = -1 Then
                        Exit While
                    End If
                    Neighbors(2, 0) = Neighbors(1, 0)
                    If Neighbors(2, 1) = -1 Then
                        Exit While
                    End If
                    Neighbors(2, 1) = Neighbors(2, 0)
                    If Neighbors(2, 2) = -1 Then
                        Exit While
                    End If
                    Neighbors(2, 2) = Neighbors(2, 1)
                    If Neighbors(1, 2) = -1 Then
                        Exit While
                    End If
                    Neighbors(1, 2) = Neighbors(2, 2)
                    If Neighbors(0, 2) = -1 Then
                        Exit While
                    End If
                    Neighbors(0, 2) = Neighbors(1, 2)
                    If Neighbors(0, 1) = -1 Then
                        Exit While
                    End If
                    Neighbors(0, 1) = Neighbors(0, 2)
                    ' One pass round the ring reaches every neighbour that can take the label.
                    start = False
                End While
            Else
                Neighbors(1, 0) = k
            End If
        Else
            Neighbors(1, 0) = -1
        End If

    End Function

    ''' <summary>
    ''' Decimal version of CopyGRID, used for INELEV.arc. It has no handler, so a bad row raises an
    ''' error to StartConversion.
    ''' </summary>
    Sub CopyDecGRID(ByRef GRID(,) As Decimal, ByRef File As System.IO.StreamReader, Optional ByVal Flag As Boolean = True)
        Dim MyInfo As Decimal(), Line As String
        Dim a, X As Integer

        If Flag = True Then
            For a = 1 To 6
                File.ReadLine()
            Next
        End If
        While File.Peek <> -1
            Line = File.ReadLine
            MyInfo = GetDecValues(Line)
            For a = 0 To MyInfo.GetUpperBound(0)
                GRID(X, a) = MyInfo(a)
            Next
            X = X + 1
        End While


    End Sub

    'Puts the Final Grid on the drive
    Sub writeGRID(ByRef GRID(,) As Integer, ByRef SixLines() As String, ByRef File As System.IO.StreamWriter, ByVal Y As Integer, ByVal X As Integer)
        ' Y and X are the last row and column indexes, not counts. The six header lines are
        ' written unchanged, and each cell is written after a space, so every data row starts with
        ' a space.
        Dim a, b As Integer, Line As String
        For a = 0 To 5
            Line = SixLines(a)
            File.WriteLine(Line)
        Next
        For a = 0 To Y
            Line = ""
            For b = 0 To X
                Line = Line & " " & GRID(a, b)
            Next
            File.WriteLine(Line)
        Next
    End Sub
    'Finds the subwatershed area
    Sub CreateFlowCatchment(ByRef GRID(,) As Integer, _
    ByRef FlowVectors(,) As Integer, ByRef Network(,) As Integer, _
    ByRef Boundary(,) As Integer, ByVal Y As Integer, ByVal X As Integer)

        ' Scans the grid row by row. At each network cell inside BOUND, it takes the cell's
        ' current value, gives it to each inflowing neighbour that is still 0, and follows the
        ' flow upstream from there with FlowPathRecurrsion. A labelled cell is non-zero, so a
        ' later channel cannot claim it. Y and X are upper bounds here, whereas FlowPathRecurrsion
        ' uses them as a row and column.
        Dim GRIDHill As Integer, HasNeighbors As Boolean = False
        Dim i, j As Integer
        Dim Neighbors(,) As Integer
        ReDim Neighbors(2, 2)

        For i = 0 To Y
            For j = 0 To X
                If Network(i, j) = 1 And Boundary(i, j) = 1 Then
                    GRIDHill = GRID(i, j)
                    HasNeighbors = CreateNeighborhood(i, j, GRID, FlowVectors, Boundary, Neighbors)
                    If Neighbors(0, 0) <> -1 Then
                        GRID(i - 1, j - 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i - 1, j - 1, GRIDHill)
                    End If
                    If Neighbors(0, 1) <> -1 Then
                        GRID(i - 1, j) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i - 1, j, GRIDHill)
                    End If
                    If Neighbors(0, 2) <> -1 Then
                        GRID(i - 1, j + 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i - 1, j + 1, GRIDHill)
                    End If

                    If Neighbors(1, 2) <> -1 Then
                        GRID(i, j + 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i, j + 1, GRIDHill)
                    End If
                    If Neighbors(2, 2) <> -1 Then
                        GRID(i + 1, j + 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i + 1, j + 1, GRIDHill)
                    End If
                    If Neighbors(2, 1) <> -1 Then
                        GRID(i + 1, j) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i + 1, j, GRIDHill)
                    End If
                    If Neighbors(2, 0) <> -1 Then
                        GRID(i + 1, j - 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i + 1, j - 1, GRIDHill)
                    End If
                    If Neighbors(1, 0) <> -1 Then
                        GRID(i, j - 1) = GRIDHill
                        FlowPathRecurrsion(GRID, Boundary, FlowVectors, i, j - 1, GRIDHill)
                    End If
                End If
            Next
        Next
    End Sub
    'Recursively checks if the next cell down has a cell value of 0, if it does change it to GRIDHill and then
    'with this cell call the same subrountine again.
    Sub FlowPathRecurrsion(ByRef GRID(,) As Integer, ByRef Bound(,) As Integer, _
    ByRef FlowVector(,) As Integer, ByVal Y As Integer, ByVal X As Integer, _
    ByVal HillNum As Integer)

        'Only check boundary cells. Change value to hill num if it is 1, otherwise call
        'the same subroutine again with the new plotted cell.
        If GRID(Y - 1, X - 1) = 0 And Bound(Y - 1, X - 1) = 1 Then
            If FlowVector(Y - 1, X - 1) = 9 Then
                GRID(Y - 1, X - 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y - 1, X - 1, HillNum)
            End If
        End If

        If GRID(Y - 1, X) = 0 And Bound(Y - 1, X) = 1 Then
            If FlowVector(Y - 1, X) = 8 Then
                GRID(Y - 1, X) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y - 1, X, HillNum)
            End If
        End If

        If GRID(Y - 1, X + 1) = 0 And Bound(Y - 1, X + 1) = 1 Then
            If FlowVector(Y - 1, X + 1) = 7 Then
                GRID(Y - 1, X + 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y - 1, X + 1, HillNum)
            End If
        End If

        If GRID(Y, X + 1) = 0 And Bound(Y, X + 1) = 1 Then
            If FlowVector(Y, X + 1) = 4 Then
                GRID(Y, X + 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y, X + 1, HillNum)
            End If
        End If

        If GRID(Y + 1, X + 1) = 0 And Bound(Y + 1, X + 1) = 1 Then
            If FlowVector(Y + 1, X + 1) = 1 Then
                GRID(Y + 1, X + 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y + 1, X + 1, HillNum)
            End If
        End If

        If GRID(Y + 1, X) = 0 And Bound(Y + 1, X) = 1 Then
            If FlowVector(Y + 1, X) = 2 Then
                GRID(Y + 1, X) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y + 1, X, HillNum)
            End If
        End If

        If GRID(Y + 1, X - 1) = 0 And Bound(Y + 1, X - 1) = 1 Then
            If FlowVector(Y + 1, X - 1) = 3 Then
                GRID(Y + 1, X - 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y + 1, X - 1, HillNum)
            End If
        End If

        If GRID(Y, X - 1) = 0 And Bound(Y, X - 1) = 1 Then
            If FlowVector(Y, X - 1) = 6 Then
                GRID(Y, X - 1) = HillNum
                FlowPathRecurrsion(GRID, Bound, FlowVector, Y, X - 1, HillNum)
            End If
        End If

    End Sub
End Module
