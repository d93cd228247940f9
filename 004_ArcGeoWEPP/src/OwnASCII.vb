' Builds a new GeoWEPP project folder from ASCII grids that the user picks, then launches it.
' cmdOk_Click takes the user through a fixed sequence. It asks for a project name under
' CP\Projects, copies the Required_Files template and a patched GeoWEPPDirInfo.txt, and writes
' NotDone.txt. It then takes a required DEM, optional soil and landuse grids with their text
' tables, and any number of topo TIFFs. Finally it records task.txt, starts stream-network
' preprocessing through GWMeat, waits until NotDone.txt is gone, and writes and runs
' RunGeoWEPP.bat before ending the application. UserLegendFile is called only from the landuse
' step, to derive a legend file from a copied landcov.txt.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
''' <summary>
''' Dialog form whose Ok click drives the whole ASCII load; it hides itself while the load runs, and
''' on cancel or error a new Wizard form is shown in its place.
''' </summary>
Public Class OwnASCII
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is necessary by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Every exit path either shows FormHome (cancel or error) or ends the application after
    ''' launching the batch file, so this handler never shows this form again after Me.Hide.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'This process copies user selected ASCII layers to the WorkingProject_t directory
        'Variables
        Dim frmStat As New frmStatus
        ' A new Wizard instance, shown on cancel or error so the user is returned to the starting
        ' form.
        Dim FormHome As New Wizard
        Dim response As Short
        Dim DefaultfilePath As String
        Dim iReader As IO.StreamReader
        Dim filePath As String
        Dim WorkingProjectDir As String
        Dim fileiter As Integer
        ' A separate dialog used only for topo images, so its settings never disturb the shared
        ' layer dialog dlg.
        Dim addTopo As OpenFileDialog = New OpenFileDialog()

        ' Any runtime error jumps to ASCIIErr, which shows a message and a new Wizard form; the files
        ' created up to that point stay in the project folder.
        On Error GoTo ASCIIErr
        Dim CP As String
        Dim f As IO.StreamWriter
        Dim WorkingProjectDir_t As String
        Dim SelSoilFil, SelLandFil As String
        Dim CheckTFile As String
        Dim TaskWriter As IO.StreamWriter
        Dim AddAnotherFile, checkExistance As Boolean
        Dim filestring As String
        Dim TopoCount As Integer
        Dim firstTime As Boolean
        'Setup file paths
        firstTime = True
        ' CP is the working directory at click time; the template, the directory information file,
        ' the Projects folder and every dialog's start folder are all built from it.
        CP = CurDir()
        TopoCount = 0
        checkExistance = False

        Me.Hide()
        frmStat.Show()
        frmStat.txtStatus.AppendText("Begin ASCII Load Preprocessing" & vbCrLf)
        frmStat.txtStatus.AppendText("Create Working Directory ...")
        'Create working directory
        While firstTime = True

            ' Repeats until a folder is ready: a new name is created at once, and an existing one
            ' is used only after the user agrees to hand it to GWMeat.PrepDir.
            WorkingProjectDir = InputBox("Provide a project name. No Spaces!", "Working Project Name", "My_Project")
            ' A cancelled or empty name would leave the Projects folder itself, so the load ends
            ' as it does without a DEM.
            If WorkingProjectDir = "" Then
                MsgBox("ASCII Load process cancelled.", MsgBoxStyle.OKOnly, "Project Name Required! Process Cancelled.")
                frmStat.Hide()
                FormHome.Show()
                Exit Sub
            End If
            ' For example "My Watershed 2" becomes "My_Watershed_2", giving
            ' CP\Projects\My_Watershed_2.
            WorkingProjectDir = Replace(WorkingProjectDir, " ", "_") 'User may forget the underscores
            WorkingProjectDir_t = CP + "\Projects\" & WorkingProjectDir
            Dim di As New IO.DirectoryInfo(WorkingProjectDir_t)
            If di.Exists Then
                response = MsgBox("This directory already exists. Do you wish to delete it?", MsgBoxStyle.YesNo, "Directory Exists")
                ' Answering No leaves firstTime True, so the loop asks for another name.
                If response = MsgBoxResult.Yes Then
                    GWMeat.PrepDir(WorkingProjectDir_t)
                    firstTime = False
                End If
            Else
                di.Create()
                firstTime = False
            End If
        End While
        frmStat.txtStatus.AppendText("Done." & vbCrLf)

        frmStat.txtStatus.AppendText("Copying Required Files" & vbCrLf)
        ' Seeds the project folder from the CP\Required_Files template; this runs before any user
        ' file is copied into the same folder.
        GWMeat.CopyDirectory(CP + "\Required_Files\", WorkingProjectDir_t)

        'Create directory information file
        frmStat.txtStatus.AppendText("Copying Directory Information" & vbCrLf)
        ' Copies exactly 11 lines from CP\GeoWEPPDirInfo.txt, replacing entry 7 (the eighth line)
        ' with the project folder path. Entries 0 to 6 and 8 to 10 pass through unchanged. If the
        ' source is shorter, ReadLine returns Nothing and a blank line is written for it.
        Dim DirInfoWriter As IO.StreamWriter = IO.File.CreateText(WorkingProjectDir_t & "\GeoWEPPDirInfo.txt")
        Dim DirInfoReader As IO.StreamReader = IO.File.OpenText(CP & "\GeoWEPPDirInfo.txt")
        Dim DirCounter As Integer
        Dim textLine As String
        DirCounter = 0
        Do
            textLine = DirInfoReader.ReadLine()
            If DirCounter = 7 Then textLine = WorkingProjectDir_t
            DirInfoWriter.WriteLine(textLine)
            DirCounter = DirCounter + 1
        Loop Until DirCounter = 11
        DirInfoWriter.Close()
        DirInfoReader.Close()

        'Create NotDone file
        Dim nullfileP As String
        Dim null1File As IO.StreamWriter
        ' NotDone.txt marks the project as unfinished; the wait loop after CreateNetwork does not
        ' continue until this file has been removed.
        nullfileP = WorkingProjectDir_t & "\NotDone.txt"
        null1File = IO.File.CreateText(nullfileP)
        null1File.WriteLine("Not Done")
        null1File.Close()

        'step 1 - DEM
        frmStat.txtStatus.AppendText("Load DEM ...")
        ' dlg is reused for every layer dialog; each later use clears FileName, so a cancelled
        ' dialog yields an empty name rather than the previous pick.
        Dim dlg As OpenFileDialog = New OpenFileDialog()
        Dim filePath1 As String
        dlg.InitialDirectory = CP
        dlg.Filter = "ASCII files (*.asc)|*.asc"
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True
        dlg.ShowDialog()
        filePath1 = dlg.FileName

        ' A cancelled dialog leaves FileName empty, which VB treats as equal to Nothing, so the
        ' load stops here; the folder and the files written so far remain.
        If filePath1 = Nothing Then
            MsgBox("ASCII Load process cancelled.", MsgBoxStyle.OKOnly, "DEM Required! Process Cancelled.")
            frmStat.Hide()
            FormHome.Show()
            Exit Sub
        End If

        ' The DEM is always stored as dem.asc, whatever its source name.
        FileCopy(filePath1, WorkingProjectDir_t & "\dem.asc")
        frmStat.txtStatus.AppendText("Done." & vbCrLf)

        'step 2 - SOIL
        response = MsgBox("Do you want to add a soil ASCII file?", MsgBoxStyle.YesNo, "Add Soil Layer?")
        ' The grid is saved as soilsmap.asc. soilsmap.txt is copied from the user, or is generated
        ' from the grid when the user has none or cancels the pick. soilsdb.txt is copied only if
        ' one is supplied.
        If response = MsgBoxResult.Yes Then
            frmStat.txtStatus.AppendText("Load Soil Layer ...")
            dlg.InitialDirectory = CP
            dlg.FileName = ""   'Reset last selection
            dlg.Filter = "ASCII files (*.asc)|*.asc"
            dlg.FilterIndex = 2
            dlg.RestoreDirectory = True
            dlg.ShowDialog()
            SelSoilFil = dlg.FileName
            If SelSoilFil = Nothing Then
                MsgBox("Soil Layer will not be added to this GeoWEPP project.", MsgBoxStyle.OKOnly, "No Soil File Selected.")
            Else
                FileCopy(SelSoilFil, WorkingProjectDir_t & "\soilsmap.asc")
                frmStat.txtStatus.AppendText("Done." & vbCrLf)

                response = MsgBox("Do you have a soilsmap.txt file?", MsgBoxStyle.YesNo, "Load Soilsmap.txt File")
                If response = MsgBoxResult.Yes Then
                    frmStat.txtStatus.AppendText("Load Soilsmap.txt ...")
                    dlg.InitialDirectory = CP
                    dlg.FileName = ""   'Reset last selection
                    dlg.Filter = "Text files (*.txt)|*.txt"
                    dlg.FilterIndex = 2
                    dlg.RestoreDirectory = True
                    dlg.ShowDialog()
                    CheckTFile = dlg.FileName
                    If CheckTFile = Nothing Then  'They don't, create one
                        MsgBox("A default soilmap.txt file will be created.", MsgBoxStyle.OKOnly, "Default File Created.")
                        frmStat.txtStatus.AppendText("Default values will be used." & vbCrLf)
                        checkExistance = True
                    Else
                        FileCopy(CheckTFile, WorkingProjectDir_t & "\soilsmap.txt")
                        frmStat.txtStatus.AppendText("Done." & vbCrLf)

                        response = MsgBox("Do you have a soilsdb.txt file?", MsgBoxStyle.YesNo, "Load Soils Database File.")
                        If response = MsgBoxResult.Yes Then
                            frmStat.txtStatus.AppendText("Load Soilsdb.txt ...")
                            dlg.InitialDirectory = CP
                            dlg.FileName = ""   'Reset last selection
                            dlg.Filter = "Text files (*.txt)|*.txt"
                            dlg.FilterIndex = 2
                            dlg.RestoreDirectory = True
                            dlg.ShowDialog()
                            CheckTFile = dlg.FileName
                            If CheckTFile = Nothing Then  'User doesn't want to alter soil database files
                                MsgBox("GeoWEPP and WEPP will assign default soil paramters.", , "Default Values Used.")
                                frmStat.txtStatus.AppendText("Default values will be used." & vbCrLf)
                            Else
                                FileCopy(CheckTFile, WorkingProjectDir_t & "\soilsdb.txt")
                                frmStat.txtStatus.AppendText("Done." & vbCrLf)
                            End If
                        End If
                    End If
                Else
                    MsgBox("A default soilmap.txt file will be created.", , "Default File Created.")
                    checkExistance = True
                End If

                ' Both "no table" paths set checkExistance; it is cleared here so that the landuse
                ' step starts from False.
                If checkExistance Then
                    checkExistance = False
                    frmStat.txtStatus.AppendText("Create Default soilsmap.txt ...")
                    ' Generated from the copied soilsmap.asc, so it must run after that copy.
                    GWMeat.MapTextFile(WorkingProjectDir_t & "\soilsmap.asc", "soil")
                    frmStat.txtStatus.AppendText("Done." & vbCrLf)
                End If


            End If
        Else
            MsgBox("Soil Layer will not be added to this GeoWEPP project.", MsgBoxStyle.OKOnly, "No Soil File Selected.")
        End If

        'step 3 - LC
        response = MsgBox("Do you want to add a landuse ASCII file?", MsgBoxStyle.YesNo, "Add Land Coverage Layer?")
        ' Mirrors the soil step, except that a user landcov.txt is also passed to UserLegendFile;
        ' the files are named landcov.asc, landcov.txt and landusedb.txt.
        If response = MsgBoxResult.Yes Then
            frmStat.txtStatus.AppendText("Load Landuse Layer ...")
            dlg.InitialDirectory = CP
            dlg.FileName = ""   'Reset last selection
            dlg.Filter = "ASCII files (*.asc)|*.asc"
            dlg.FilterIndex = 2
            dlg.RestoreDirectory = True
            dlg.ShowDialog()
            SelLandFil = dlg.FileName
            If SelLandFil = Nothing Then
                MsgBox("Landuse Layer will not be added to this GeoWEPP project.", MsgBoxStyle.OKOnly, "No Landuse File Selected.")
            Else
                FileCopy(SelLandFil, WorkingProjectDir_t & "\landcov.asc")
                frmStat.txtStatus.AppendText("Done." & vbCrLf)
                response = MsgBox("Do you have a landcov.txt file?", MsgBoxStyle.YesNo, "Load Landcov.txt File")
                If response = MsgBoxResult.Yes Then
                    frmStat.txtStatus.AppendText("Load Landcov.txt ...")
                    dlg.InitialDirectory = CP
                    dlg.FileName = ""   'Reset last selection
                    dlg.Filter = "Text files (*.txt)|*.txt"
                    dlg.FilterIndex = 2
                    dlg.RestoreDirectory = True
                    dlg.ShowDialog()
                    CheckTFile = dlg.FileName
                    If CheckTFile = Nothing Then  'They don't, create one
                        MsgBox("A default landcov.txt file will be created.", MsgBoxStyle.OKOnly, "Default File Created.")
                        frmStat.txtStatus.AppendText("Default values will be used." & vbCrLf)
                        checkExistance = True
                    Else
                        FileCopy(CheckTFile, WorkingProjectDir_t & "\landcov.txt")
                        ' Writes landcovlegend.txt beside the copied table; "Land" selects the
                        ' only branch that UserLegendFile handles.
                        UserLegendFile(WorkingProjectDir_t & "\landcov.txt", "Land")
                        frmStat.txtStatus.AppendText("Done." & vbCrLf)

                        response = MsgBox("Do you have a landusedb.txt file?", MsgBoxStyle.YesNo, "Load Landuse Database File.")
                        If response = MsgBoxResult.Yes Then
                            frmStat.txtStatus.AppendText("Load Landusedb.txt ...")
                            dlg.InitialDirectory = CP
                            dlg.FileName = ""   'Reset last selection
                            dlg.Filter = "Text files (*.txt)|*.txt"
                            dlg.FilterIndex = 2
                            dlg.RestoreDirectory = True
                            dlg.ShowDialog()
                            CheckTFile = dlg.FileName
                            If CheckTFile = Nothing Then  'User doesn't want to alter landuse database files
                                MsgBox("GeoWEPP and WEPP will assign default landuse paramters.", , "Default Values Used.")
                                frmStat.txtStatus.AppendText("Default values will be used." & vbCrLf)
                            Else
                                FileCopy(CheckTFile, WorkingProjectDir_t & "\landusedb.txt")
                                frmStat.txtStatus.AppendText("Done." & vbCrLf)
                            End If
                        End If
                    End If
                Else
                    MsgBox("A default landcov.txt file will be created.", , "Default File Created.")
                    checkExistance = True
                End If

                ' Generated from the copied landcov.asc, so it must run after that copy.
                If checkExistance Then
                    checkExistance = False
                    frmStat.txtStatus.AppendText("Create Default landcov.txt ...")
                    GWMeat.MapTextFile(WorkingProjectDir_t & "\landcov.asc", "land")
                    frmStat.txtStatus.AppendText("Done." & vbCrLf)
                End If

            End If
        Else
            MsgBox("Landuse Layer will not be added to this GeoWEPP project.", MsgBoxStyle.OKOnly, "No Landuse File Selected.")
        End If


        'after the layers do topos
        response = MsgBox("Do you want to add a Topo Image (TIFF)?", MsgBoxStyle.YesNo, "Add Topo Image?")
        If response = MsgBoxResult.Yes Then    'User wants to add a Topo Image
            AddAnotherFile = True
            frmStat.txtStatus.AppendText("Load Topo Image (*.tif) ...")
            ' Each picked TIFF is numbered in pick order as Topo1.tif, Topo2.tif and so on, and
            ' TopoCount ends as the number of images copied.
            While AddAnotherFile = True
                'Load topo file
                addTopo.InitialDirectory = CP
                addTopo.FileName = ""          'Reset last selection
                addTopo.Filter = "Load Topo Image (*.tif)|*.tif"
                addTopo.FilterIndex = 2
                addTopo.RestoreDirectory = True
                addTopo.ShowDialog()          'Display Dialog Box
                filestring = addTopo.FileName 'Get filename from user
                If filestring <> Nothing Then 'If a file has been selected
                    TopoCount = TopoCount + 1
                    FileCopy(filestring, WorkingProjectDir_t & "\Topo" & TopoCount & ".tif")
                    ' Looks for the world file beside the image by swapping the extension; the
                    ' text compare ignores case, so "quad.TIF" gives "quad.tfw". The world file is
                    ' copied only when it exists.
                    filePath = Replace(filestring, ".tif", ".tfw", , , CompareMethod.Text)
                    If File.Exists(filePath) Then
                        FileCopy(filePath, WorkingProjectDir_t & "\Topo" & TopoCount & ".tfw")
                    End If
                Else
                    ' A cancelled pick ends the loop; the "another image?" question is still asked
                    ' once, but answering Yes then does not restart it.
                    AddAnotherFile = False
                End If
                'Ask user if they want to add another topo image to the workspace
                response = MsgBox("Do you have another topo image to load?", MsgBoxStyle.YesNo, "Another Topo Image?")
                If response <> MsgBoxResult.Yes Then 'User says they don't want to load a Topo Image
                    AddAnotherFile = False
                End If
            End While
            frmStat.txtStatus.AppendText("Done." & vbCrLf)
        End If
        ' task.txt holds the mode label and then the topo count, which is 0 when no image was
        ' added.
        TaskWriter = IO.File.CreateText(WorkingProjectDir_t & "\task.txt")
        TaskWriter.WriteLine("Own Data")
        TaskWriter.WriteLine(TopoCount)
        TaskWriter.Close()

        'step 4 - now all the extra reports
        frmStat.txtStatus.AppendText("Creating Stream Networks" & vbCrLf)

        ' Reads the first five lines of the project's GeoWEPPDirInfo.txt and keeps only the last
        ' one read (entry 4) as DefaultfilePath for CreateCMD2TXT.
        iReader = File.OpenText(WorkingProjectDir_t & "\GeoWEPPDirInfo.txt")
        For fileiter = 0 To 4
            DefaultfilePath = iReader.ReadLine()
        Next fileiter
        iReader.Close()

        ' The three GWMeat calls run in this order, each given the project folder with a trailing
        ' backslash; CreateNetwork also receives the fixed values "5" and "100" as strings.
        GWMeat.CreateTMPDEM1DAT(WorkingProjectDir_t & "\")
        GWMeat.CreateCMD2TXT(WorkingProjectDir_t & "\", DefaultfilePath & "\")
        GWMeat.CreateNetwork(WorkingProjectDir_t & "\", "5", "100")

        Dim fileExists As Boolean
        fileExists = True
        nullfileP = WorkingProjectDir_t & "\NotDone.txt"
        ' Polls File.Exists until NotDone.txt has been deleted; the handler, and with it the
        ' form's thread, stays in this loop until then.
        While fileExists = True
            fileExists = File.Exists(nullfileP)
        End While

        frmStat.txtStatus.AppendText("ASCII Load Preprocessing Complete" & vbCrLf)
        frmStat.txtStatus.AppendText("Starting ArcMap" & vbCrLf)

        Dim WorkingProjectScript As String
        ' The batch file names the project's ArcGeoWEPP.mxd on a line of its own, so Windows opens
        ' it with the program associated with .mxd; the quotes keep paths with spaces in one
        ' piece.
        WorkingProjectScript = WorkingProjectDir_t + "\RunGeoWEPP.bat"
        f = File.CreateText(WorkingProjectScript)
        f.WriteLine("@echo off")
        f.WriteLine("""" & WorkingProjectDir_t + "\ArcGeoWEPP.mxd""")
        f.WriteLine("exit")
        f.WriteLine("@cls")
        f.Close()

        ' Shell starts the batch file, then End stops the whole application at once, without
        ' returning to the Wizard.
        Shell("""" & WorkingProjectScript & """")
        End

ASCIIErr:
        ' Reached only through On Error, since the success path leaves through End before this
        ' label.
        MsgBox("An error has occured. Error code: ASCIIErr" & vbCrLf & Err.Description, , "AGW Internal Error")
        frmStat.Hide()
        FormHome.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes a legend file whose name inserts "legend" before ".txt", so landcov.txt gives
    ''' landcovlegend.txt. After the header line, each data line is split on spaces and commas. The
    ''' first field is written on one line and the remaining fields on the next. For any LayerType
    ''' other than "Land", the legend file is created but left empty.
    ''' </summary>
    Public Sub UserLegendFile(ByVal SrcFile As String, ByVal LayerType As String)
        Dim fileR As IO.StreamReader
        Dim FW As IO.StreamWriter
        Dim nameT, foldLeg, PrVal As String
        Dim strArray() As String
        Dim arrayCount, i As Integer
        Dim FirstLine As Boolean

        ' On error a message is shown, after any reader or writer already opened is closed.
        On Error GoTo ULegErr
        FirstLine = True
        ' A line starting with "<p>" is dropped, and the line after it is processed in its place.
        foldLeg = "<p>"
        fileR = File.OpenText(SrcFile)
        nameT = Replace(SrcFile, ".txt", "legend.txt")
        FW = File.CreateText(nameT)

        'Bbl over extraneous column header
        While fileR.Peek <> -1
            ' On the first pass, an extra read consumes the header, so only data lines reach the
            ' splitting below.
            If FirstLine = True Then
                PrVal = fileR.ReadLine()
                FirstLine = False
            End If
            PrVal = fileR.ReadLine()
            ' A blank line, or the end of a file that holds only the header, has no code.
            If PrVal = "" Then Continue While

            If PrVal.StartsWith(foldLeg) Then  'Should fall into a second line, ditch it
                PrVal = fileR.ReadLine()
            End If

            'Begin land code
            If LayerType = "Land" Then
                ' Spaces become commas so that both separators split alike; for example "12
                ' Deciduous Forest" becomes the fields 12, Deciduous and Forest.
                PrVal = Replace(PrVal, " ", ",")
                strArray = Split(PrVal, ",")
                arrayCount = strArray.Length
                FW.WriteLine(strArray(0))
                ' Three or more fields mean the description held separators, so fields 1 onward
                ' are joined back with single spaces: the example writes "12" and then "Deciduous
                ' Forest". A line such as "12,Grass" writes "12" and "Grass".
                If arrayCount > 2 Then
                    PrVal = ""
                    For i = 1 To arrayCount - 1
                        PrVal = PrVal & strArray(i) & " "
                    Next
                    PrVal = Trim(PrVal)
                    FW.WriteLine(PrVal)
                Else
                    FW.WriteLine(Trim(strArray(1)))
                End If
            End If


        End While

        fileR.Close()
        FW.Close()
        Exit Sub

ULegErr:
        ' Each handle is checked before closing because the error can occur before either file was
        ' opened.
        If Not fileR Is Nothing Then fileR.Close()
        If Not FW Is Nothing Then FW.Close()
        MsgBox("An error has occured. Error code: ULegErr", , "AGW Internal Error")
        Exit Sub
    End Sub

End Class
