' Lets the user move six fixed report names between a source list and a display list. Load fills
' the source list, and Add and Remove move the selected item across so that it leaves the list it
' came from; Exit stops the program.
Partial Public Class frmReports

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstbxReports.Items.Add("One")
        lstbxReports.Items.Add("Two")
        lstbxReports.Items.Add("Three")
        lstbxReports.Items.Add("Four")
        lstbxReports.Items.Add("Five")
        lstbxReports.Items.Add("Six")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If lstbxReports.SelectedItem IsNot Nothing Then
            ' The item is added before it is removed because removing it clears SelectedItem, so
            ' reading it afterwards would yield Nothing.
            lstbxDisplay.Items.Add(lstbxReports.SelectedItem)
            lstbxReports.Items.Remove(lstbxReports.SelectedItem)
        End If
    End Sub
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If lstbxDisplay.SelectedItem IsNot Nothing Then
            lstbxReports.Items.Add(lstbxDisplay.SelectedItem)
            lstbxDisplay.Items.Remove(lstbxDisplay.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, without raising the forms' closing events.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click

    End Sub

End Class
