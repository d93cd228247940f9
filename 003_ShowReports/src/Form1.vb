Imports System.IO

Partial Public Class Form1

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A missing Reports folder makes GetFiles fail and land at LdRErr, leaving the list empty.
        On Error GoTo LdRErr

        Dim strPath As String
        Dim strFilename() As String
        Dim intLoop, intMax As Integer
        Dim strList As String

        'store path
        strPath = CurDir() & "\Reports"

        'retrieve files

        strFilename = Directory.GetFiles(strPath, "*.txt")

        intMax = strFilename.Length

        For intLoop = 0 To intMax - 1

            'get each filename

            strList = strFilename(intLoop)

            'strip out file path and txt modifier

            ' Only the .txt files are listed, by name without the extension, since cmdShow rebuilds
            ' the path by appending ".txt".
            strList = System.IO.Path.GetFileNameWithoutExtension(strList)

            'load into box

            lstbxReports.Items.Add(strList)

        Next

        ' Keeps the normal path from falling into the error message.
        Exit Sub

LdRErr:
        MsgBox("An error has occured. Error code: LdRErr", , "Reports Internal Error")

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        On Error GoTo AddErr

        If lstbxReports.SelectedItem <> Nothing Then 'if an item has been selected then
            ' Copy before removing, because removing the item clears SelectedItem.
            lstbxDisplay.Items.Add(lstbxReports.SelectedItem) 'copy it to the new listbox
            lstbxReports.Items.Remove(lstbxReports.SelectedItem) 'pull it from the other
        End If

        Exit Sub

AddErr:
        MsgBox("An error has occured. Error code: AddErr", , "Reports Internal Error")

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        On Error GoTo ReMErr

        If lstbxDisplay.SelectedItem <> Nothing Then
            ' Same order as cmdAdd: add first, since the removal clears the selection.
            lstbxReports.Items.Add(lstbxDisplay.SelectedItem)
            lstbxDisplay.Items.Remove(lstbxDisplay.SelectedItem)
        End If

        Exit Sub

ReMErr:
        MsgBox("An error has occured. Error code: ReMErr", , "Reports Internal Error")

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        On Error GoTo ExitErr
        End

        Exit Sub

ExitErr:
        MsgBox("An error has occured. Error code: ExitErr", , "Reports Internal Error")

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click

        On Error GoTo SRErr

        'shell command that comes up with notepad to display the contents of the specified file
        'this may need to be replaced with custom code if some eventual Linux version is developed

        'Shell command requires executeable extention so if this was to be modified to open 
        'some other Windows program then futher testing would be required

        Dim intShow As Integer
        Dim intMax As Integer
        Dim strShow As String

        intMax = lstbxDisplay.Items.Count()

        ' Each selected report opens in its own Notepad process, and the application ends after
        ' the loop.
        For intShow = 0 To intMax - 1
            strShow = lstbxDisplay.Items(intShow)
            strShow = CurDir() & "\Reports\" & strShow & ".txt"
            Shell("notepad.exe " & strShow, AppWinStyle.NormalFocus)
        Next

        End

        Exit Sub

SRErr:
        MsgBox("An error has occured. Error code: SRErr", , "Reports Internal Error")

    End Sub

    Private Sub cmdPrevRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevRep.Click

        On Error GoTo PvRErr

        'displays list of files for selection and passes user selected files to shell command
        'shell command that comes up with notepad to open the specified file (multiple files may be open at once)
        'this may need to be replaced with custom code if some eventual Linux version is developed

        'Shell command requires executeable extention so if this was to be modified to open 
        'some other Windows program then futher testing would be required

        Dim intLoop As Integer
        Dim intMax As Integer
        Dim Dlg As New OpenFileDialog

        ' Show all Text files.
        Dlg.InitialDirectory = CurDir() & "\Reports"
        Dlg.Filter = "Text files (*.txt)|*.txt"
        Dlg.FilterIndex = 2
        Dlg.Multiselect = True
        ' This puts the current directory back after the dialog, so later CurDir() calls still
        ' point at the Reports folder's parent.
        Dlg.RestoreDirectory = True
        Dlg.ShowDialog()

        'displays list of files for selection and gets user chosen files

        Dim filenames() As String = Dlg.FileNames

        ' Nothing compares as 0 here, so this is Length <> 0; cancelling the dialog gives an empty
        ' array and opens nothing.
        If filenames.Length <> Nothing Then 'checks some sort of file name is going to be passed to shell command
            For intLoop = 0 To filenames.Length - 1
                Shell("notepad.exe " & filenames(intLoop), AppWinStyle.NormalFocus)
            Next
        End If

        Exit Sub

PvRErr:
        MsgBox("An error has occured. Error code: PvRErr", , "Reports Internal Error")
    End Sub

End Class
