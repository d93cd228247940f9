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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdLdProj = New System.Windows.Forms.Button
        Me.cmdLdASCII = New System.Windows.Forms.Button
        Me.cmdExamples = New System.Windows.Forms.Button
        Me.cmdExitGW = New System.Windows.Forms.Button
        Me.cmdUSDALink = New System.Windows.Forms.Button
        Me.cmdJFSLink = New System.Windows.Forms.Button
        Me.cmdCASLink = New System.Windows.Forms.Button
        Me.cmdARSLink = New System.Windows.Forms.Button
        Me.cmdBLMLink = New System.Windows.Forms.Button
        Me.cmdUSFWLink = New System.Windows.Forms.Button
        Me.cmdBIALink = New System.Windows.Forms.Button
        Me.cmdUSParkLink = New System.Windows.Forms.Button
        Me.cmdUSGSLink = New System.Windows.Forms.Button
        Me.cmdGWLink = New System.Windows.Forms.Button
        Me.cmdEPALink = New System.Windows.Forms.Button
        Me.grpTasks = New System.Windows.Forms.GroupBox
        Me.grpLinks = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpTasks.SuspendLayout()
        Me.grpLinks.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdLdProj
        '
        Me.cmdLdProj.Location = New System.Drawing.Point(12, 24)
        Me.cmdLdProj.Name = "cmdLdProj"
        Me.cmdLdProj.Size = New System.Drawing.Size(196, 36)
        Me.cmdLdProj.TabIndex = 0
        Me.cmdLdProj.Text = "Load an Existing Project (.mxd)"
        '
        'cmdLdASCII
        '
        Me.cmdLdASCII.Location = New System.Drawing.Point(12, 68)
        Me.cmdLdASCII.Name = "cmdLdASCII"
        Me.cmdLdASCII.Size = New System.Drawing.Size(196, 36)
        Me.cmdLdASCII.TabIndex = 1
        Me.cmdLdASCII.Text = "Load Your Own ASCII Data"
        '
        'cmdExamples
        '
        Me.cmdExamples.Location = New System.Drawing.Point(12, 112)
        Me.cmdExamples.Name = "cmdExamples"
        Me.cmdExamples.Size = New System.Drawing.Size(196, 36)
        Me.cmdExamples.TabIndex = 2
        Me.cmdExamples.Text = "Examples"
        '
        'cmdExitGW
        '
        Me.cmdExitGW.Location = New System.Drawing.Point(12, 156)
        Me.cmdExitGW.Name = "cmdExitGW"
        Me.cmdExitGW.Size = New System.Drawing.Size(196, 36)
        Me.cmdExitGW.TabIndex = 3
        Me.cmdExitGW.Text = "E&xit"
        '
        'cmdUSDALink
        '
        Me.cmdUSDALink.Location = New System.Drawing.Point(12, 20)
        Me.cmdUSDALink.Name = "cmdUSDALink"
        Me.cmdUSDALink.Size = New System.Drawing.Size(236, 24)
        Me.cmdUSDALink.TabIndex = 0
        Me.cmdUSDALink.Text = "Forest Service WEPP Tools"
        '
        'cmdJFSLink
        '
        Me.cmdJFSLink.Location = New System.Drawing.Point(12, 47)
        Me.cmdJFSLink.Name = "cmdJFSLink"
        Me.cmdJFSLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdJFSLink.TabIndex = 1
        Me.cmdJFSLink.Text = "Joint Fire Science Program"
        '
        'cmdCASLink
        '
        Me.cmdCASLink.Location = New System.Drawing.Point(12, 74)
        Me.cmdCASLink.Name = "cmdCASLink"
        Me.cmdCASLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdCASLink.TabIndex = 2
        Me.cmdCASLink.Text = "Landscape Lab"
        '
        'cmdARSLink
        '
        Me.cmdARSLink.Location = New System.Drawing.Point(12, 101)
        Me.cmdARSLink.Name = "cmdARSLink"
        Me.cmdARSLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdARSLink.TabIndex = 3
        Me.cmdARSLink.Text = "ARS WEPP Model"
        '
        'cmdBLMLink
        '
        Me.cmdBLMLink.Location = New System.Drawing.Point(12, 128)
        Me.cmdBLMLink.Name = "cmdBLMLink"
        Me.cmdBLMLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdBLMLink.TabIndex = 4
        Me.cmdBLMLink.Text = "BLM National Training Center"
        '
        'cmdUSFWLink
        '
        Me.cmdUSFWLink.Location = New System.Drawing.Point(12, 155)
        Me.cmdUSFWLink.Name = "cmdUSFWLink"
        Me.cmdUSFWLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdUSFWLink.TabIndex = 5
        Me.cmdUSFWLink.Text = "Fish and Wildlife Service Fire"
        '
        'cmdBIALink
        '
        Me.cmdBIALink.Location = New System.Drawing.Point(12, 182)
        Me.cmdBIALink.Name = "cmdBIALink"
        Me.cmdBIALink.Size = New System.Drawing.Size(236, 24)
        Me.cmdBIALink.TabIndex = 6
        Me.cmdBIALink.Text = "Bureau of Indian Affairs"
        '
        'cmdUSParkLink
        '
        Me.cmdUSParkLink.Location = New System.Drawing.Point(12, 209)
        Me.cmdUSParkLink.Name = "cmdUSParkLink"
        Me.cmdUSParkLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdUSParkLink.TabIndex = 7
        Me.cmdUSParkLink.Text = "National Park Service Fire"
        '
        'cmdUSGSLink
        '
        Me.cmdUSGSLink.Location = New System.Drawing.Point(12, 236)
        Me.cmdUSGSLink.Name = "cmdUSGSLink"
        Me.cmdUSGSLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdUSGSLink.TabIndex = 8
        Me.cmdUSGSLink.Text = "US Geological Survey"
        '
        'cmdGWLink
        '
        Me.cmdGWLink.Location = New System.Drawing.Point(12, 263)
        Me.cmdGWLink.Name = "cmdGWLink"
        Me.cmdGWLink.Size = New System.Drawing.Size(236, 24)
        Me.cmdGWLink.TabIndex = 9
        Me.cmdGWLink.Text = "Project Home Page"
        '
        'cmdEPALink
        '
        Me.cmdEPALink.Location = New System.Drawing.Point(12, 290)
        Me.cmdEPALink.Name = "cmdEPALink"
        Me.cmdEPALink.Size = New System.Drawing.Size(236, 24)
        Me.cmdEPALink.TabIndex = 10
        Me.cmdEPALink.Text = "EPA Watershed Tools"
        '
        'grpTasks
        '
        Me.grpTasks.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdLdProj, Me.cmdLdASCII, Me.cmdExamples, Me.cmdExitGW})
        Me.grpTasks.Location = New System.Drawing.Point(12, 48)
        Me.grpTasks.Name = "grpTasks"
        Me.grpTasks.Size = New System.Drawing.Size(220, 200)
        Me.grpTasks.TabIndex = 1
        Me.grpTasks.TabStop = False
        Me.grpTasks.Text = "What do you want to do?"
        '
        'grpLinks
        '
        Me.grpLinks.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdUSDALink, Me.cmdJFSLink, Me.cmdCASLink, Me.cmdARSLink, Me.cmdBLMLink, Me.cmdUSFWLink, Me.cmdBIALink, Me.cmdUSParkLink, Me.cmdUSGSLink, Me.cmdGWLink, Me.cmdEPALink})
        Me.grpLinks.Location = New System.Drawing.Point(244, 48)
        Me.grpLinks.Name = "grpLinks"
        Me.grpLinks.Size = New System.Drawing.Size(260, 320)
        Me.grpLinks.TabIndex = 2
        Me.grpLinks.TabStop = False
        Me.grpLinks.Text = "Links"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(492, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Watershed Erosion Start-up Wizard"
        '
        'Wizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(516, 380)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.grpTasks, Me.grpLinks})
        Me.Name = "Wizard"
        Me.Text = "Start-up Wizard"
        Me.grpTasks.ResumeLayout(False)
        Me.grpLinks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
