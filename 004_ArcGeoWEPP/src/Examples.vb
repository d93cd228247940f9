''' <summary>
''' Lists the example projects, a folder each under the current folder's Examples, and opens the
''' chosen one as the Wizard opens a project: its RunGeoWEPP.bat runs, then the program ends.
''' </summary>
Public Class Examples
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Examples_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHand
        For Each folder As String In IO.Directory.GetDirectories(CurDir() & "\Examples")
            lstExamples.Items.Add(IO.Path.GetFileName(folder))
        Next
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: ExLdErr", , "AGW Internal Error")
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        On Error GoTo ErrHand
        If lstExamples.SelectedItem Is Nothing Then Exit Sub
        Shell(CurDir() & "\Examples\" & lstExamples.SelectedItem & "\RunGeoWEPP.bat", AppWinStyle.Hide)
        End
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: ExOpenErr", , "AGW Internal Error")
    End Sub

End Class
