' Lets the user choose the climate parameter file for PRISM in one of several ways: keep the
' current climate file, pick a state and then one of its stations from stations.txt, or browse to
' their own .par file. Each path sets shared values such as CliFileName, StateFolder and
' StationFile, then hides the form and calls PopulateCliForm, so those values must be set before
' that call. Any runtime error in a handler shows a message with its own code and then calls
' ExitPrism.
Imports System.IO

Public Class frmCliSel


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        On Error GoTo RunError

        ' The marker file is removed before End stops the whole program; File.Delete does not fail
        ' when the file is already gone.
        File.Delete(ProjectDir & "NotDone.txt")

        End

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECExitCliSel", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    Private Sub cmdUseClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseClose.Click
        On Error GoTo RunError

        Call GettingClimateFile()
        Me.Hide()
        Call PopulateCliForm()

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECUseClose", MsgBoxStyle.Critical, "Error")
        ExitPrism()

    End Sub

    Private Sub cbxSt_Name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSt_Name.SelectedIndexChanged
        On Error GoTo RunError
        Dim LeftOver, ChkStr() As String
        ReDim ChkStr(7)

        ' The state entry has the form "name - code", so the last two characters are the code,
        ' e.g. "Iowa - IA" gives "IA", which is matched against the first field of each
        ' stations.txt line.
        LeftOver = Microsoft.VisualBasic.Right(Trim(cbxSt_Name.Text), 2)

        Dim stasearch As System.IO.StreamReader = File.OpenText(ProjectDir & "stations.txt")

        ' The station list is rebuilt for each state change, and Use stays off until a station is
        ' picked from it.
        cbxStaList.Text = "Select Station Name"
        cbxStaList.Items.Clear()
        cmdUseNewSta.Enabled = False

        Do While stasearch.Peek <> -1
            ' Each line must split on ";" into at least three fields (quoted code, quoted name,
            ' number); a shorter line raises an index error and goes to RunError.
            ChkStr = Split(stasearch.ReadLine(), ";")
            If Replace(ChkStr(0), Chr(34), "") = LeftOver Then

                ' Entries are built as "name - number", the format that cmdUseNewSta_Click splits
                ' apart again.
                cbxStaList.Items.Add(Replace(ChkStr(1), Chr(34), "") & " - " & ChkStr(2))

            End If
        Loop
        stasearch.Close()

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECSelStName", MsgBoxStyle.Critical, "Error")
        ExitPrism()

    End Sub

    Private Sub cmdUseNewSta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseNewSta.Click
        On Error GoTo RunError
        Dim ChkStr(2) As String

        ' " - " is turned into ";" before splitting, so "Iowa - IA" yields StateName "Iowa" and
        ' StateFolder "IA"; a name that itself contains " - " would shift the fields.
        ChkStr = Split(Replace(Trim(cbxSt_Name.Text), " - ", ";"), ";")
        StateName = Trim(ChkStr(0))
        StateFolder = Trim(ChkStr(1))

        ChkStr = Split(Replace(Trim(cbxStaList.Text), " - ", ";"), ";")
        ' The second field of the station entry is the number; CInt on non-numeric text raises an
        ' error and goes to RunError.
        StationFile = Trim(ChkStr(1))
        ' Only one zero is added, e.g. "13004" becomes "013004", so a six-digit name results only
        ' for five-digit numbers.
        If CInt(StationFile) < 100000 Then
            StationFile = "0" & StationFile
        End If
        ClimateFolder = StateFolder
        ' For example, StateFolder "IA" and StationFile "013004" give
        ' Prism_Files\Prism_Par\IA013004.PAR under GeoWEPPDir.
        CliFileName = GeoWEPPDir & "Prism_Files\Prism_Par\" & StateFolder & StationFile & ".PAR"

        OutletLat = "-1"
        OutletLong = "-1"

        Me.Hide() 'this not necessary, here just in case
        Call PopulateCliForm()

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECUseNewSta", MsgBoxStyle.Critical, "Error")
        ExitPrism()


    End Sub

    Private Sub cbxStaList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStaList.SelectedIndexChanged
        cmdUseNewSta.Enabled = True      'This activates the Use button for the new Selected station
    End Sub

    Private Sub cbxStaList_TextUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStaList.TextUpdate
        cmdUseNewSta.Enabled = False     'Typed text names no station from the list
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        On Error GoTo RunError
        ' The help page path is wrapped in quotes so a GeoWEPPDir containing spaces is passed to
        ' explorer as one argument.
        webpage = "explorer """ & GeoWEPPDir & "PRISM_Files\PrismHelp.htm"""
        Shell(webpage, AppWinStyle.MaximizedFocus)

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECHelpCliSel", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        On Error GoTo RunError
        Dim CliDialog As New OpenFileDialog
        CliDialog.InitialDirectory = ProjectDir
        CliDialog.Filter = "Parameter files (*.par)|*.par"
        CliDialog.FilterIndex = 2
        CliDialog.RestoreDirectory = True
        CliDialog.ShowDialog()

        ' A cancelled dialog leaves FileName empty, so the Use button and text box keep their
        ' earlier state.
        If CliDialog.FileName <> "" Then
            cmdUseOwnFile.Enabled = True
            txtOwnParFile.Text = CliDialog.FileName
        End If

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECBrowse", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    Private Sub cmdUseOwnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUseOwnFile.Click
        On Error GoTo RunError

        ' CliFileName keeps the picked path, not the project copy made below.
        CliFileName = txtOwnParFile.Text
        ' File.Copy without overwrite fails when the target exists, so the old copy is removed
        ' first. The project's own copy, when picked, is used as it is.
        If LCase(Path.GetFullPath(CliFileName)) <> LCase(Path.GetFullPath(ProjectDir & "OriginalProject.par")) Then
            If File.Exists(ProjectDir & "OriginalProject.par") = True Then
                File.Delete(ProjectDir & "OriginalProject.par")
            End If
            File.Copy(CliFileName, ProjectDir & "OriginalProject.par")
        End If
        Me.Hide()
        Call PopulateCliForm()

        Exit Sub
        RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECUseOwn", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

End Class
