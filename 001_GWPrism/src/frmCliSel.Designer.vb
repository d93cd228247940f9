<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCliSel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdUseClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdUseNewSta As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cbxStaList As System.Windows.Forms.ComboBox
    Friend WithEvents lblCloseSta As System.Windows.Forms.Label
    Friend WithEvents cbxSt_Name As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUseOwnFile As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtOwnParFile As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCloseSta = New System.Windows.Forms.Label
        Me.cmdUseClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdUseNewSta = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cbxStaList = New System.Windows.Forms.ComboBox
        Me.cbxSt_Name = New System.Windows.Forms.ComboBox
        Me.txtOwnParFile = New System.Windows.Forms.TextBox
        Me.cmdUseOwnFile = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Closest Climate Station to Oulet Point"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCloseSta
        '
        Me.lblCloseSta.BackColor = System.Drawing.SystemColors.Window
        Me.lblCloseSta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCloseSta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseSta.Location = New System.Drawing.Point(10, 46)
        Me.lblCloseSta.Name = "lblCloseSta"
        Me.lblCloseSta.Size = New System.Drawing.Size(316, 28)
        Me.lblCloseSta.TabIndex = 1
        Me.lblCloseSta.Text = "Closest Station"
        Me.lblCloseSta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUseClose
        '
        Me.cmdUseClose.Location = New System.Drawing.Point(346, 46)
        Me.cmdUseClose.Name = "cmdUseClose"
        Me.cmdUseClose.Size = New System.Drawing.Size(96, 28)
        Me.cmdUseClose.TabIndex = 2
        Me.cmdUseClose.Text = "&Use"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(316, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Or Select a Different Station Below"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUseNewSta
        '
        Me.cmdUseNewSta.Enabled = False
        Me.cmdUseNewSta.Location = New System.Drawing.Point(346, 148)
        Me.cmdUseNewSta.Name = "cmdUseNewSta"
        Me.cmdUseNewSta.Size = New System.Drawing.Size(96, 27)
        Me.cmdUseNewSta.TabIndex = 4
        Me.cmdUseNewSta.Text = "U&se"
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(346, 295)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(96, 37)
        Me.cmdHelp.TabIndex = 5
        Me.cmdHelp.Text = "&Help"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(10, 295)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(96, 37)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "E&xit"
        '
        'cbxStaList
        '
        Me.cbxStaList.Location = New System.Drawing.Point(10, 148)
        Me.cbxStaList.Name = "cbxStaList"
        Me.cbxStaList.Size = New System.Drawing.Size(316, 24)
        Me.cbxStaList.TabIndex = 7
        Me.cbxStaList.Text = "Station Name"
        '
        'cbxSt_Name
        '
        Me.cbxSt_Name.Items.AddRange(New Object() {"Alabama - al", "Arizona - az", "Arkansas - ar", "California - ca", "Colorado - co", "Connecticut - ct", "Delaware - de", "Washington, D.C. - dc", "Florida - fl", "Georgia - ga", "Idaho - id", "Illinois - il", "Indiana - in", "Iowa - ia", "Kansas - ks", "Kentucky - ky", "Louisiana - la", "Maine - me", "Maryland - md", "Massachusetts - ma", "Michigan - mi", "Minnesota - mn", "Mississippi - ms", "Missouri - mo", "Montana - mt", "Nebraska - ne", "Nevada - nv", "New Hampshire - nh", "New Jersey - nj", "New Mexico - nm", "New York - ny", "North Carolina - nc", "North Dakota - nd", "Ohio - oh", "Oklahoma - ok", "Oregon - or", "Pennsylvania - pa", "Rhode Island - ri", "South Carolina - sc", "South Dakota - sd", "Tennessee - tn", "Texas - tx", "Utah - ut", "Vermont - vt", "Virginia - va", "Washington - wa", "West Virginia - wv", "Wisconsin - wi", "Wyoming - wy"})
        Me.cbxSt_Name.Location = New System.Drawing.Point(10, 120)
        Me.cbxSt_Name.Name = "cbxSt_Name"
        Me.cbxSt_Name.Size = New System.Drawing.Size(316, 24)
        Me.cbxSt_Name.TabIndex = 8
        Me.cbxSt_Name.Text = "State Name"
        '
        'txtOwnParFile
        '
        Me.txtOwnParFile.Location = New System.Drawing.Point(10, 240)
        Me.txtOwnParFile.Name = "txtOwnParFile"
        Me.txtOwnParFile.Size = New System.Drawing.Size(316, 22)
        Me.txtOwnParFile.TabIndex = 9
        Me.txtOwnParFile.Text = "Own File"
        '
        'cmdUseOwnFile
        '
        Me.cmdUseOwnFile.Enabled = False
        Me.cmdUseOwnFile.Location = New System.Drawing.Point(346, 240)
        Me.cmdUseOwnFile.Name = "cmdUseOwnFile"
        Me.cmdUseOwnFile.Size = New System.Drawing.Size(96, 28)
        Me.cmdUseOwnFile.TabIndex = 10
        Me.cmdUseOwnFile.Text = "Us&e"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(326, 28)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Or Use Your Own Climate Parameter File"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(346, 212)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(96, 28)
        Me.cmdBrowse.TabIndex = 12
        Me.cmdBrowse.Text = "&Browse..."
        '
        'frmCliSel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(468, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdUseOwnFile)
        Me.Controls.Add(Me.txtOwnParFile)
        Me.Controls.Add(Me.cbxSt_Name)
        Me.Controls.Add(Me.cbxStaList)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdUseNewSta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdUseClose)
        Me.Controls.Add(Me.lblCloseSta)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCliSel"
        Me.Text = "Climate Selecter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
