''' <summary>
''' Status display whose designer removes the control box, so users cannot close it.
''' </summary>
Public Class frmStatus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
