<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrismGrid
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents lblAPGrid5 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid5 As System.Windows.Forms.Label
    Friend WithEvents lblPMPAnnual As System.Windows.Forms.Label
    Friend WithEvents lblPMP12 As System.Windows.Forms.Label
    Friend WithEvents lblPMP11 As System.Windows.Forms.Label
    Friend WithEvents lblPMP10 As System.Windows.Forms.Label
    Friend WithEvents lblPMP9 As System.Windows.Forms.Label
    Friend WithEvents lblPMP8 As System.Windows.Forms.Label
    Friend WithEvents lblPMP7 As System.Windows.Forms.Label
    Friend WithEvents lblPMP6 As System.Windows.Forms.Label
    Friend WithEvents lblPMP5 As System.Windows.Forms.Label
    Friend WithEvents lblPMP4 As System.Windows.Forms.Label
    Friend WithEvents lblPMP3 As System.Windows.Forms.Label
    Friend WithEvents lblPMP2 As System.Windows.Forms.Label
    Friend WithEvents lblPMP1 As System.Windows.Forms.Label
    Friend WithEvents lblPMP As System.Windows.Forms.Label
    Friend WithEvents lblSMPAnnual As System.Windows.Forms.Label
    Friend WithEvents lblSMP12 As System.Windows.Forms.Label
    Friend WithEvents lblSMP11 As System.Windows.Forms.Label
    Friend WithEvents lblSMP10 As System.Windows.Forms.Label
    Friend WithEvents lblSMP9 As System.Windows.Forms.Label
    Friend WithEvents lblSMP8 As System.Windows.Forms.Label
    Friend WithEvents lblSMP7 As System.Windows.Forms.Label
    Friend WithEvents lblSMP6 As System.Windows.Forms.Label
    Friend WithEvents lblSMP5 As System.Windows.Forms.Label
    Friend WithEvents lblSMP4 As System.Windows.Forms.Label
    Friend WithEvents lblSMP3 As System.Windows.Forms.Label
    Friend WithEvents lblSMP2 As System.Windows.Forms.Label
    Friend WithEvents lblSMP1 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblSMP As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid6 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid4 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid6 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid4 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid9 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid8 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid7 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid3 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid2 As System.Windows.Forms.Label
    Friend WithEvents lblEGrid1 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid9 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid8 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid7 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid3 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid2 As System.Windows.Forms.Label
    Friend WithEvents lblAPGrid1 As System.Windows.Forms.Label
    Friend WithEvents lblPrismLocInfo As System.Windows.Forms.Label
    Friend WithEvents lblStaLocInfo As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrismGrid))
        Me.lblAPGrid5 = New System.Windows.Forms.Label
        Me.lblEGrid5 = New System.Windows.Forms.Label
        Me.lblPMPAnnual = New System.Windows.Forms.Label
        Me.lblPMP12 = New System.Windows.Forms.Label
        Me.lblPMP11 = New System.Windows.Forms.Label
        Me.lblPMP10 = New System.Windows.Forms.Label
        Me.lblPMP9 = New System.Windows.Forms.Label
        Me.lblPMP8 = New System.Windows.Forms.Label
        Me.lblPMP7 = New System.Windows.Forms.Label
        Me.lblPMP6 = New System.Windows.Forms.Label
        Me.lblPMP5 = New System.Windows.Forms.Label
        Me.lblPMP4 = New System.Windows.Forms.Label
        Me.lblPMP3 = New System.Windows.Forms.Label
        Me.lblPMP2 = New System.Windows.Forms.Label
        Me.lblPMP1 = New System.Windows.Forms.Label
        Me.lblPMP = New System.Windows.Forms.Label
        Me.lblSMPAnnual = New System.Windows.Forms.Label
        Me.lblSMP12 = New System.Windows.Forms.Label
        Me.lblSMP11 = New System.Windows.Forms.Label
        Me.lblSMP10 = New System.Windows.Forms.Label
        Me.lblSMP9 = New System.Windows.Forms.Label
        Me.lblSMP8 = New System.Windows.Forms.Label
        Me.lblSMP7 = New System.Windows.Forms.Label
        Me.lblSMP6 = New System.Windows.Forms.Label
        Me.lblSMP5 = New System.Windows.Forms.Label
        Me.lblSMP4 = New System.Windows.Forms.Label
        Me.lblSMP3 = New System.Windows.Forms.Label
        Me.lblSMP2 = New System.Windows.Forms.Label
        Me.lblSMP1 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblSMP = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdReturn = New System.Windows.Forms.Button
        Me.cmdAccept = New System.Windows.Forms.Button
        Me.lblPrismLocInfo = New System.Windows.Forms.Label
        Me.lblStaLocInfo = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblEGrid6 = New System.Windows.Forms.Label
        Me.lblEGrid4 = New System.Windows.Forms.Label
        Me.lblAPGrid6 = New System.Windows.Forms.Label
        Me.lblAPGrid4 = New System.Windows.Forms.Label
        Me.lblEGrid9 = New System.Windows.Forms.Label
        Me.lblEGrid8 = New System.Windows.Forms.Label
        Me.lblEGrid7 = New System.Windows.Forms.Label
        Me.lblEGrid3 = New System.Windows.Forms.Label
        Me.lblEGrid2 = New System.Windows.Forms.Label
        Me.lblEGrid1 = New System.Windows.Forms.Label
        Me.lblAPGrid9 = New System.Windows.Forms.Label
        Me.lblAPGrid8 = New System.Windows.Forms.Label
        Me.lblAPGrid7 = New System.Windows.Forms.Label
        Me.lblAPGrid3 = New System.Windows.Forms.Label
        Me.lblAPGrid2 = New System.Windows.Forms.Label
        Me.lblAPGrid1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblAPGrid5
        '
        Me.lblAPGrid5.BackColor = System.Drawing.SystemColors.Window
        Me.lblAPGrid5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid5.Location = New System.Drawing.Point(470, 175)
        Me.lblAPGrid5.Name = "lblAPGrid5"
        Me.lblAPGrid5.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid5.TabIndex = 417
        Me.lblAPGrid5.Text = "99.99"
        Me.lblAPGrid5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid5
        '
        Me.lblEGrid5.BackColor = System.Drawing.SystemColors.Window
        Me.lblEGrid5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid5.Location = New System.Drawing.Point(470, 378)
        Me.lblEGrid5.Name = "lblEGrid5"
        Me.lblEGrid5.Size = New System.Drawing.Size(77, 37)
        Me.lblEGrid5.TabIndex = 416
        Me.lblEGrid5.Text = "9999"
        Me.lblEGrid5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMPAnnual
        '
        Me.lblPMPAnnual.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMPAnnual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMPAnnual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMPAnnual.Location = New System.Drawing.Point(230, 489)
        Me.lblPMPAnnual.Name = "lblPMPAnnual"
        Me.lblPMPAnnual.Size = New System.Drawing.Size(87, 28)
        Me.lblPMPAnnual.TabIndex = 415
        Me.lblPMPAnnual.Text = "-99.99"
        Me.lblPMPAnnual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP12
        '
        Me.lblPMP12.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP12.Location = New System.Drawing.Point(230, 462)
        Me.lblPMP12.Name = "lblPMP12"
        Me.lblPMP12.Size = New System.Drawing.Size(87, 27)
        Me.lblPMP12.TabIndex = 414
        Me.lblPMP12.Text = "-99.99"
        Me.lblPMP12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP11
        '
        Me.lblPMP11.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP11.Location = New System.Drawing.Point(230, 434)
        Me.lblPMP11.Name = "lblPMP11"
        Me.lblPMP11.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP11.TabIndex = 413
        Me.lblPMP11.Text = "-99.99"
        Me.lblPMP11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP10
        '
        Me.lblPMP10.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP10.Location = New System.Drawing.Point(230, 406)
        Me.lblPMP10.Name = "lblPMP10"
        Me.lblPMP10.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP10.TabIndex = 412
        Me.lblPMP10.Text = "-99.99"
        Me.lblPMP10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP9
        '
        Me.lblPMP9.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP9.Location = New System.Drawing.Point(230, 378)
        Me.lblPMP9.Name = "lblPMP9"
        Me.lblPMP9.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP9.TabIndex = 411
        Me.lblPMP9.Text = "-99.99"
        Me.lblPMP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP8
        '
        Me.lblPMP8.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP8.Location = New System.Drawing.Point(230, 351)
        Me.lblPMP8.Name = "lblPMP8"
        Me.lblPMP8.Size = New System.Drawing.Size(87, 27)
        Me.lblPMP8.TabIndex = 410
        Me.lblPMP8.Text = "-99.99"
        Me.lblPMP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP7
        '
        Me.lblPMP7.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP7.Location = New System.Drawing.Point(230, 323)
        Me.lblPMP7.Name = "lblPMP7"
        Me.lblPMP7.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP7.TabIndex = 409
        Me.lblPMP7.Text = "-99.99"
        Me.lblPMP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP6
        '
        Me.lblPMP6.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP6.Location = New System.Drawing.Point(230, 295)
        Me.lblPMP6.Name = "lblPMP6"
        Me.lblPMP6.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP6.TabIndex = 408
        Me.lblPMP6.Text = "-99.99"
        Me.lblPMP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP5
        '
        Me.lblPMP5.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP5.Location = New System.Drawing.Point(230, 268)
        Me.lblPMP5.Name = "lblPMP5"
        Me.lblPMP5.Size = New System.Drawing.Size(87, 27)
        Me.lblPMP5.TabIndex = 407
        Me.lblPMP5.Text = "-99.99"
        Me.lblPMP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP4
        '
        Me.lblPMP4.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP4.Location = New System.Drawing.Point(230, 240)
        Me.lblPMP4.Name = "lblPMP4"
        Me.lblPMP4.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP4.TabIndex = 406
        Me.lblPMP4.Text = "-99.99"
        Me.lblPMP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP3
        '
        Me.lblPMP3.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP3.Location = New System.Drawing.Point(230, 212)
        Me.lblPMP3.Name = "lblPMP3"
        Me.lblPMP3.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP3.TabIndex = 405
        Me.lblPMP3.Text = "-99.99"
        Me.lblPMP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP2
        '
        Me.lblPMP2.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP2.Location = New System.Drawing.Point(230, 185)
        Me.lblPMP2.Name = "lblPMP2"
        Me.lblPMP2.Size = New System.Drawing.Size(87, 27)
        Me.lblPMP2.TabIndex = 404
        Me.lblPMP2.Text = "-99.99"
        Me.lblPMP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP1
        '
        Me.lblPMP1.BackColor = System.Drawing.SystemColors.Window
        Me.lblPMP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMP1.Location = New System.Drawing.Point(230, 157)
        Me.lblPMP1.Name = "lblPMP1"
        Me.lblPMP1.Size = New System.Drawing.Size(87, 28)
        Me.lblPMP1.TabIndex = 403
        Me.lblPMP1.Text = "-99.99"
        Me.lblPMP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPMP
        '
        Me.lblPMP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblPMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPMP.Location = New System.Drawing.Point(230, 83)
        Me.lblPMP.Name = "lblPMP"
        Me.lblPMP.Size = New System.Drawing.Size(87, 74)
        Me.lblPMP.TabIndex = 402
        Me.lblPMP.Text = "PRISM Mean Precipitation (in)"
        Me.lblPMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMPAnnual
        '
        Me.lblSMPAnnual.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMPAnnual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMPAnnual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMPAnnual.Location = New System.Drawing.Point(38, 489)
        Me.lblSMPAnnual.Name = "lblSMPAnnual"
        Me.lblSMPAnnual.Size = New System.Drawing.Size(87, 28)
        Me.lblSMPAnnual.TabIndex = 401
        Me.lblSMPAnnual.Text = "-99.99"
        Me.lblSMPAnnual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP12
        '
        Me.lblSMP12.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP12.Location = New System.Drawing.Point(38, 462)
        Me.lblSMP12.Name = "lblSMP12"
        Me.lblSMP12.Size = New System.Drawing.Size(87, 27)
        Me.lblSMP12.TabIndex = 400
        Me.lblSMP12.Text = "-99.99"
        Me.lblSMP12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP11
        '
        Me.lblSMP11.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP11.Location = New System.Drawing.Point(38, 434)
        Me.lblSMP11.Name = "lblSMP11"
        Me.lblSMP11.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP11.TabIndex = 399
        Me.lblSMP11.Text = "-99.99"
        Me.lblSMP11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP10
        '
        Me.lblSMP10.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP10.Location = New System.Drawing.Point(38, 406)
        Me.lblSMP10.Name = "lblSMP10"
        Me.lblSMP10.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP10.TabIndex = 398
        Me.lblSMP10.Text = "-99.99"
        Me.lblSMP10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP9
        '
        Me.lblSMP9.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP9.Location = New System.Drawing.Point(38, 378)
        Me.lblSMP9.Name = "lblSMP9"
        Me.lblSMP9.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP9.TabIndex = 397
        Me.lblSMP9.Text = "-99.99"
        Me.lblSMP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP8
        '
        Me.lblSMP8.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP8.Location = New System.Drawing.Point(38, 351)
        Me.lblSMP8.Name = "lblSMP8"
        Me.lblSMP8.Size = New System.Drawing.Size(87, 27)
        Me.lblSMP8.TabIndex = 396
        Me.lblSMP8.Text = "-99.99"
        Me.lblSMP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP7
        '
        Me.lblSMP7.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP7.Location = New System.Drawing.Point(38, 323)
        Me.lblSMP7.Name = "lblSMP7"
        Me.lblSMP7.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP7.TabIndex = 395
        Me.lblSMP7.Text = "-99.99"
        Me.lblSMP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP6
        '
        Me.lblSMP6.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP6.Location = New System.Drawing.Point(38, 295)
        Me.lblSMP6.Name = "lblSMP6"
        Me.lblSMP6.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP6.TabIndex = 394
        Me.lblSMP6.Text = "-99.99"
        Me.lblSMP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP5
        '
        Me.lblSMP5.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP5.Location = New System.Drawing.Point(38, 268)
        Me.lblSMP5.Name = "lblSMP5"
        Me.lblSMP5.Size = New System.Drawing.Size(87, 27)
        Me.lblSMP5.TabIndex = 393
        Me.lblSMP5.Text = "-99.99"
        Me.lblSMP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP4
        '
        Me.lblSMP4.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP4.Location = New System.Drawing.Point(38, 240)
        Me.lblSMP4.Name = "lblSMP4"
        Me.lblSMP4.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP4.TabIndex = 392
        Me.lblSMP4.Text = "-99.99"
        Me.lblSMP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP3
        '
        Me.lblSMP3.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP3.Location = New System.Drawing.Point(38, 212)
        Me.lblSMP3.Name = "lblSMP3"
        Me.lblSMP3.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP3.TabIndex = 391
        Me.lblSMP3.Text = "-99.99"
        Me.lblSMP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP2
        '
        Me.lblSMP2.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP2.Location = New System.Drawing.Point(38, 185)
        Me.lblSMP2.Name = "lblSMP2"
        Me.lblSMP2.Size = New System.Drawing.Size(87, 27)
        Me.lblSMP2.TabIndex = 390
        Me.lblSMP2.Text = "-99.99"
        Me.lblSMP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP1
        '
        Me.lblSMP1.BackColor = System.Drawing.SystemColors.Window
        Me.lblSMP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMP1.Location = New System.Drawing.Point(38, 157)
        Me.lblSMP1.Name = "lblSMP1"
        Me.lblSMP1.Size = New System.Drawing.Size(87, 28)
        Me.lblSMP1.TabIndex = 389
        Me.lblSMP1.Text = "-99.99"
        Me.lblSMP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(125, 489)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(105, 28)
        Me.Label72.TabIndex = 388
        Me.Label72.Text = "Annual"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(125, 462)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(105, 27)
        Me.Label69.TabIndex = 387
        Me.Label69.Text = "December"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(125, 434)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(105, 28)
        Me.Label70.TabIndex = 386
        Me.Label70.Text = "November"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(125, 406)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(105, 28)
        Me.Label71.TabIndex = 385
        Me.Label71.Text = "October"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(125, 378)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(105, 28)
        Me.Label66.TabIndex = 384
        Me.Label66.Text = "September"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(125, 351)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(105, 27)
        Me.Label67.TabIndex = 383
        Me.Label67.Text = "August"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(125, 323)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(105, 28)
        Me.Label68.TabIndex = 382
        Me.Label68.Text = "July"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(125, 295)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(105, 28)
        Me.Label63.TabIndex = 381
        Me.Label63.Text = "June"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(125, 268)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(105, 27)
        Me.Label64.TabIndex = 380
        Me.Label64.Text = "May"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(125, 240)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(105, 28)
        Me.Label65.TabIndex = 379
        Me.Label65.Text = "April"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(125, 212)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(105, 28)
        Me.Label62.TabIndex = 378
        Me.Label62.Text = "March"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(125, 185)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(105, 27)
        Me.Label61.TabIndex = 377
        Me.Label61.Text = "February"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(125, 157)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(105, 28)
        Me.Label60.TabIndex = 376
        Me.Label60.Text = "January"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.Location = New System.Drawing.Point(125, 83)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(105, 74)
        Me.lblMonth.TabIndex = 375
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSMP
        '
        Me.lblSMP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSMP.Location = New System.Drawing.Point(38, 83)
        Me.lblSMP.Name = "lblSMP"
        Me.lblSMP.Size = New System.Drawing.Size(87, 74)
        Me.lblSMP.TabIndex = 374
        Me.lblSMP.Text = "Station Mean Precipitation (in)"
        Me.lblSMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(490, 526)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(124, 37)
        Me.cmdExit.TabIndex = 373
        Me.cmdExit.Text = "Exit"
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(336, 526)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 37)
        Me.cmdHelp.TabIndex = 372
        Me.cmdHelp.Text = "Help"
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(154, 526)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(163, 37)
        Me.cmdReturn.TabIndex = 371
        Me.cmdReturn.Text = "Return with no Changes"
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(29, 526)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(105, 37)
        Me.cmdAccept.TabIndex = 370
        Me.cmdAccept.Text = "Accept Values"
        '
        'lblPrismLocInfo
        '
        Me.lblPrismLocInfo.Location = New System.Drawing.Point(10, 46)
        Me.lblPrismLocInfo.Name = "lblPrismLocInfo"
        Me.lblPrismLocInfo.Size = New System.Drawing.Size(336, 19)
        Me.lblPrismLocInfo.TabIndex = 369
        Me.lblPrismLocInfo.Text = "PRISM Location: LL.LL N ll.ll W and ELEV ft elevation"
        '
        'lblStaLocInfo
        '
        Me.lblStaLocInfo.Location = New System.Drawing.Point(10, 9)
        Me.lblStaLocInfo.Name = "lblStaLocInfo"
        Me.lblStaLocInfo.Size = New System.Drawing.Size(336, 19)
        Me.lblStaLocInfo.TabIndex = 368
        Me.lblStaLocInfo.Text = "For modifying CLIMATE at LL.LL N ll.ll W and ELEV ft elevation"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(394, 314)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(230, 18)
        Me.Label23.TabIndex = 367
        Me.Label23.Text = "Elevation (ft)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(394, 111)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(230, 18)
        Me.Label22.TabIndex = 366
        Me.Label22.Text = "Annual Precipitation (in)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(365, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(326, 74)
        Me.Label21.TabIndex = 365
        Me.Label21.Text = resources.GetString("Label21.Text")
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(634, 351)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(9, 129)
        Me.Label20.TabIndex = 364
        Me.Label20.Text = "^N|||||SV"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(634, 138)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(9, 130)
        Me.Label19.TabIndex = 363
        Me.Label19.Text = "^N|||||SV"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(403, 471)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(221, 18)
        Me.Label18.TabIndex = 362
        Me.Label18.Text = "< W ----------------------- E >"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(403, 258)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(221, 19)
        Me.Label17.TabIndex = 361
        Me.Label17.Text = "< W ----------------------- E >"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid6
        '
        Me.lblEGrid6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid6.Location = New System.Drawing.Point(547, 378)
        Me.lblEGrid6.Name = "lblEGrid6"
        Me.lblEGrid6.Size = New System.Drawing.Size(77, 37)
        Me.lblEGrid6.TabIndex = 360
        Me.lblEGrid6.Text = "9999"
        Me.lblEGrid6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid4
        '
        Me.lblEGrid4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid4.Location = New System.Drawing.Point(394, 378)
        Me.lblEGrid4.Name = "lblEGrid4"
        Me.lblEGrid4.Size = New System.Drawing.Size(76, 37)
        Me.lblEGrid4.TabIndex = 359
        Me.lblEGrid4.Text = "9999"
        Me.lblEGrid4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid6
        '
        Me.lblAPGrid6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid6.Location = New System.Drawing.Point(547, 175)
        Me.lblAPGrid6.Name = "lblAPGrid6"
        Me.lblAPGrid6.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid6.TabIndex = 358
        Me.lblAPGrid6.Text = "99.99"
        Me.lblAPGrid6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid4
        '
        Me.lblAPGrid4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid4.Location = New System.Drawing.Point(394, 175)
        Me.lblAPGrid4.Name = "lblAPGrid4"
        Me.lblAPGrid4.Size = New System.Drawing.Size(76, 37)
        Me.lblAPGrid4.TabIndex = 357
        Me.lblAPGrid4.Text = "99.99"
        Me.lblAPGrid4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid9
        '
        Me.lblEGrid9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid9.Location = New System.Drawing.Point(547, 415)
        Me.lblEGrid9.Name = "lblEGrid9"
        Me.lblEGrid9.Size = New System.Drawing.Size(77, 37)
        Me.lblEGrid9.TabIndex = 356
        Me.lblEGrid9.Text = "9999"
        Me.lblEGrid9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid8
        '
        Me.lblEGrid8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid8.Location = New System.Drawing.Point(470, 415)
        Me.lblEGrid8.Name = "lblEGrid8"
        Me.lblEGrid8.Size = New System.Drawing.Size(77, 37)
        Me.lblEGrid8.TabIndex = 355
        Me.lblEGrid8.Text = "9999"
        Me.lblEGrid8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid7
        '
        Me.lblEGrid7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid7.Location = New System.Drawing.Point(394, 415)
        Me.lblEGrid7.Name = "lblEGrid7"
        Me.lblEGrid7.Size = New System.Drawing.Size(76, 37)
        Me.lblEGrid7.TabIndex = 354
        Me.lblEGrid7.Text = "9999"
        Me.lblEGrid7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid3
        '
        Me.lblEGrid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid3.Location = New System.Drawing.Point(547, 342)
        Me.lblEGrid3.Name = "lblEGrid3"
        Me.lblEGrid3.Size = New System.Drawing.Size(77, 36)
        Me.lblEGrid3.TabIndex = 353
        Me.lblEGrid3.Text = "9999"
        Me.lblEGrid3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid2
        '
        Me.lblEGrid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid2.Location = New System.Drawing.Point(470, 342)
        Me.lblEGrid2.Name = "lblEGrid2"
        Me.lblEGrid2.Size = New System.Drawing.Size(77, 36)
        Me.lblEGrid2.TabIndex = 352
        Me.lblEGrid2.Text = "9999"
        Me.lblEGrid2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGrid1
        '
        Me.lblEGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGrid1.Location = New System.Drawing.Point(394, 342)
        Me.lblEGrid1.Name = "lblEGrid1"
        Me.lblEGrid1.Size = New System.Drawing.Size(76, 36)
        Me.lblEGrid1.TabIndex = 351
        Me.lblEGrid1.Text = "9999"
        Me.lblEGrid1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid9
        '
        Me.lblAPGrid9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid9.Location = New System.Drawing.Point(547, 212)
        Me.lblAPGrid9.Name = "lblAPGrid9"
        Me.lblAPGrid9.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid9.TabIndex = 350
        Me.lblAPGrid9.Text = "99.99"
        Me.lblAPGrid9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid8
        '
        Me.lblAPGrid8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid8.Location = New System.Drawing.Point(470, 212)
        Me.lblAPGrid8.Name = "lblAPGrid8"
        Me.lblAPGrid8.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid8.TabIndex = 349
        Me.lblAPGrid8.Text = "99.99"
        Me.lblAPGrid8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid7
        '
        Me.lblAPGrid7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid7.Location = New System.Drawing.Point(394, 212)
        Me.lblAPGrid7.Name = "lblAPGrid7"
        Me.lblAPGrid7.Size = New System.Drawing.Size(76, 37)
        Me.lblAPGrid7.TabIndex = 348
        Me.lblAPGrid7.Text = "99.99"
        Me.lblAPGrid7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid3
        '
        Me.lblAPGrid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid3.Location = New System.Drawing.Point(547, 138)
        Me.lblAPGrid3.Name = "lblAPGrid3"
        Me.lblAPGrid3.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid3.TabIndex = 347
        Me.lblAPGrid3.Text = "99.99"
        Me.lblAPGrid3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid2
        '
        Me.lblAPGrid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid2.Location = New System.Drawing.Point(470, 138)
        Me.lblAPGrid2.Name = "lblAPGrid2"
        Me.lblAPGrid2.Size = New System.Drawing.Size(77, 37)
        Me.lblAPGrid2.TabIndex = 346
        Me.lblAPGrid2.Text = "99.99"
        Me.lblAPGrid2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAPGrid1
        '
        Me.lblAPGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAPGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPGrid1.Location = New System.Drawing.Point(394, 138)
        Me.lblAPGrid1.Name = "lblAPGrid1"
        Me.lblAPGrid1.Size = New System.Drawing.Size(76, 37)
        Me.lblAPGrid1.TabIndex = 345
        Me.lblAPGrid1.Text = "99.99"
        Me.lblAPGrid1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPrismGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(686, 585)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAPGrid5)
        Me.Controls.Add(Me.lblEGrid5)
        Me.Controls.Add(Me.lblPMPAnnual)
        Me.Controls.Add(Me.lblPMP12)
        Me.Controls.Add(Me.lblPMP11)
        Me.Controls.Add(Me.lblPMP10)
        Me.Controls.Add(Me.lblPMP9)
        Me.Controls.Add(Me.lblPMP8)
        Me.Controls.Add(Me.lblPMP7)
        Me.Controls.Add(Me.lblPMP6)
        Me.Controls.Add(Me.lblPMP5)
        Me.Controls.Add(Me.lblPMP4)
        Me.Controls.Add(Me.lblPMP3)
        Me.Controls.Add(Me.lblPMP2)
        Me.Controls.Add(Me.lblPMP1)
        Me.Controls.Add(Me.lblPMP)
        Me.Controls.Add(Me.lblSMPAnnual)
        Me.Controls.Add(Me.lblSMP12)
        Me.Controls.Add(Me.lblSMP11)
        Me.Controls.Add(Me.lblSMP10)
        Me.Controls.Add(Me.lblSMP9)
        Me.Controls.Add(Me.lblSMP8)
        Me.Controls.Add(Me.lblSMP7)
        Me.Controls.Add(Me.lblSMP6)
        Me.Controls.Add(Me.lblSMP5)
        Me.Controls.Add(Me.lblSMP4)
        Me.Controls.Add(Me.lblSMP3)
        Me.Controls.Add(Me.lblSMP2)
        Me.Controls.Add(Me.lblSMP1)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lblSMP)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.lblPrismLocInfo)
        Me.Controls.Add(Me.lblStaLocInfo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblEGrid6)
        Me.Controls.Add(Me.lblEGrid4)
        Me.Controls.Add(Me.lblAPGrid6)
        Me.Controls.Add(Me.lblAPGrid4)
        Me.Controls.Add(Me.lblEGrid9)
        Me.Controls.Add(Me.lblEGrid8)
        Me.Controls.Add(Me.lblEGrid7)
        Me.Controls.Add(Me.lblEGrid3)
        Me.Controls.Add(Me.lblEGrid2)
        Me.Controls.Add(Me.lblEGrid1)
        Me.Controls.Add(Me.lblAPGrid9)
        Me.Controls.Add(Me.lblAPGrid8)
        Me.Controls.Add(Me.lblAPGrid7)
        Me.Controls.Add(Me.lblAPGrid3)
        Me.Controls.Add(Me.lblAPGrid2)
        Me.Controls.Add(Me.lblAPGrid1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPrismGrid"
        Me.Text = "PRISM Modification Window"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
