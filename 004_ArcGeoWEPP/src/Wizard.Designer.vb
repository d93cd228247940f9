Partial Class Wizard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdExitGW As System.Windows.Forms.Button
    Friend WithEvents cmdCASLink As System.Windows.Forms.Button
    Friend WithEvents cmdLdProj As System.Windows.Forms.Button
    Friend WithEvents cmdARSLink As System.Windows.Forms.Button
    Friend WithEvents cmdLdASCII As System.Windows.Forms.Button
    Friend WithEvents cmdExamples As System.Windows.Forms.Button
    Friend WithEvents grpLinks As System.Windows.Forms.GroupBox
    Friend WithEvents grpTasks As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUSDALink As System.Windows.Forms.Button
    Friend WithEvents cmdEPALink As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdGWLink As System.Windows.Forms.Button
    Friend WithEvents cmdUSGSLink As System.Windows.Forms.Button
    Friend WithEvents cmdUSParkLink As System.Windows.Forms.Button
    Friend WithEvents cmdBIALink As System.Windows.Forms.Button
    Friend WithEvents cmdJFSLink As System.Windows.Forms.Button
    Friend WithEvents cmdBLMLink As System.Windows.Forms.Button
    Friend WithEvents cmdUSFWLink As System.Windows.Forms.Button

#End Region

End Class
