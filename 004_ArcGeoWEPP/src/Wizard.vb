''' <summary>
''' Start-up wizard form that sends the user down one of several paths: quitting, opening the
''' examples form, opening the own-ASCII-data form, launching a saved project's batch file, or
''' opening a web page. Each button handler works on its own and relies on On Error GoTo, so any
''' failure shows a message box with a short code naming that handler. The navigation handlers hide
''' the wizard before opening the next form. The link handlers all build a command line in the
''' shared webpage field and pass it to Shell.
''' </summary>
Public Class Wizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all the link handlers. Each handler sets it before using it.
    ''' </summary>
    Private webpage As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Asks for a Yes/No confirmation. On Yes, End ends the whole application at once, not just
    ''' this form. On No, the wizard stays open.
    ''' </summary>
    Private Sub cmdExitGW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitGW.Click
        On Error GoTo ErrHand
        Dim GWPrompt As Integer
        GWPrompt = MsgBox("Do you wish to exit GeoWEPP?", vbYesNo, "Exit GeoWEPP?")
        If GWPrompt = vbYes Then End
Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: ExitGWErr", , "AGW Internal Error")
End Sub

    Private Sub cmdExamples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExamples.Click
        On Error GoTo ErrHand
        ' The wizard is hidden first, then the Examples form is shown, and only then is the wizard
        ' closed, so a visible form is on screen throughout.
        Me.Hide()
        Dim ExampleForm As New Examples
        ExampleForm.Show()
        Me.Close()
Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: ExErr", , "AGW Internal Error")
End Sub

Private Sub cmdLdASCII_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLdASCII.Click
        On Error GoTo ErrHand
        ' Unlike the examples handler, the wizard is only hidden here and never closed, so it
        ' stays loaded behind the OwnASCII form.
        Me.Hide()
        Dim OwnDataForm As New OwnASCII
        OwnDataForm.Show()

        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: LdASCIIErr", , "AGW Internal Error")

End Sub

    Private Sub cmdLdProj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLdProj.Click
        On Error GoTo ErrHand
        ' The wizard is hidden while the file dialog is open. Each exit path that does not end the
        ' application (cancel or error) shows it again.
        Me.Hide()
        Dim LdProjFil As New OpenFileDialog()
        LdProjFil.InitialDirectory = "c:\"
        LdProjFil.Filter = "GeoWEPP Project files (*.mxd)|*.mxd"
        LdProjFil.FilterIndex = 2
        LdProjFil.RestoreDirectory = True
        LdProjFil.ShowDialog()
        Dim projfile As String = LdProjFil.FileName
        ' Swaps the project file name for the batch file in the same folder. For example,
        ' C:\proj\ArcGeoWEPP.mxd becomes C:\proj\RunGeoWEPP.bat. A path that does not contain that
        ' exact name is passed on unchanged.
        projfile = Replace(projfile, "ArcGeoWEPP.mxd", "RunGeoWEPP.bat")
        ' A cancelled dialog leaves FileName as an empty string. In VB an empty string compares
        ' equal to Nothing, so a cancel brings the wizard back instead of running anything.
        If projfile = Nothing Then
            Me.Show()
            Exit Sub
        Else
        ' Runs the selected file with its window hidden. End then stops this application, leaving
        ' the launched process to carry on.
        Shell(projfile, AppWinStyle.Hide)
        End
    End If

        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: LdPrjErr", , "AGW Internal Error")
        ' The wizard was hidden at the start, so it is shown again here to keep the user from
        ' being left with no window.
        Me.Show()
End Sub

Private Sub cmdUSDALink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUSDALink.Click
        On Error GoTo ErrHand

        ' Each link handler overwrites webpage with an "explorer <address>" command line before
        ' use. No value is carried from one click to the next.
        webpage = "explorer http://forest.moscowfsl.wsu.edu/fswepp"
        ' Explorer is handed the address to open.
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: FSWEPPLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdJFSLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJFSLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://jfsp.nifc.gov/index.html"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: JFSLink", , "AGW Internal Error")
    End Sub

    ''' <summary>
    ''' Same pattern as the other link handlers; only the address and the error code differ.
    ''' </summary>
    Private Sub cmdCASLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCASLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://landscape-lab.example/"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: CASLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdARSLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdARSLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://topsoil.nserl.purdue.edu/nserlweb/weppmain/wepp.html"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: ARSLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdBLMLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBLMLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://www.ntc.blm.gov/"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: BLMLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdUSFWLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUSFWLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://www.fws.gov/fire/"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: USFSLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdBIALink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBIALink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://www.doi.gov/bureau-indian-affairs.html"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: DOILink", , "AGW Internal Error")
    End Sub

    Private Sub cmdUSParkLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUSParkLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://www.nps.gov/applications/fire/index.cfm"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: NPLink", , "AGW Internal Error")
    End Sub

    ''' <summary>
    ''' Errors in any link handler, such as Shell failing to start explorer, are caught and reported
    ''' with that handler's own code.
    ''' </summary>
    Private Sub cmdUSGSLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUSGSLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://www.usgs.gov/"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: USGSLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdGWLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGWLink.Click
        On Error GoTo ErrHand
        webpage = "explorer http://geowepp.example/geowepp"
        Shell(webpage, AppWinStyle.MaximizedFocus)
        Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: GWLink", , "AGW Internal Error")
    End Sub

    Private Sub cmdEPALink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEPALink.Click
        On Error GoTo ErrHand
        ' The "#geowepp" fragment is part of the command-line text, so it reaches explorer along
        ' with the rest of the address.
        webpage = "explorer http://www.epa.gov/waterspace/toolpage.html#geowepp"
        Shell(webpage, AppWinStyle.MaximizedFocus)
Exit Sub
ErrHand:
        MsgBox("An error has occured. Error code: EPALink", , "AGW Internal Error")
    End Sub
End Class
