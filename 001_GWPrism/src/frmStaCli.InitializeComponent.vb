Option Strict Off
Option Explicit On
Partial Public Class frmStaCli
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblAnnualWetD = New System.Windows.Forms.Label()
        Me.lblAnnualMeanPrec = New System.Windows.Forms.Label()
        Me.lblNumWetD12 = New System.Windows.Forms.Label()
        Me.lblNumWetD11 = New System.Windows.Forms.Label()
        Me.lblNumWetD10 = New System.Windows.Forms.Label()
        Me.lblNumWetD9 = New System.Windows.Forms.Label()
        Me.lblNumWetD8 = New System.Windows.Forms.Label()
        Me.lblNumWetD7 = New System.Windows.Forms.Label()
        Me.lblNumWetD6 = New System.Windows.Forms.Label()
        Me.lblNumWetD5 = New System.Windows.Forms.Label()
        Me.lblNumWetD4 = New System.Windows.Forms.Label()
        Me.lblNumWetD3 = New System.Windows.Forms.Label()
        Me.lblNumWetD2 = New System.Windows.Forms.Label()
        Me.lblNumWetD1 = New System.Windows.Forms.Label()
        Me.lblMeanP12 = New System.Windows.Forms.Label()
        Me.lblMeanP11 = New System.Windows.Forms.Label()
        Me.lblMeanP10 = New System.Windows.Forms.Label()
        Me.lblMeanP9 = New System.Windows.Forms.Label()
        Me.lblMeanP8 = New System.Windows.Forms.Label()
        Me.lblMeanP7 = New System.Windows.Forms.Label()
        Me.lblMeanP6 = New System.Windows.Forms.Label()
        Me.lblMeanP5 = New System.Windows.Forms.Label()
        Me.lblMeanP4 = New System.Windows.Forms.Label()
        Me.lblMeanP3 = New System.Windows.Forms.Label()
        Me.lblMeanP2 = New System.Windows.Forms.Label()
        Me.lblMeanP1 = New System.Windows.Forms.Label()
        Me.lblMeanMinT12 = New System.Windows.Forms.Label()
        Me.lblMeanMinT11 = New System.Windows.Forms.Label()
        Me.lblMeanMinT10 = New System.Windows.Forms.Label()
        Me.lblMeanMinT9 = New System.Windows.Forms.Label()
        Me.lblMeanMinT8 = New System.Windows.Forms.Label()
        Me.lblMeanMinT7 = New System.Windows.Forms.Label()
        Me.lblMeanMinT6 = New System.Windows.Forms.Label()
        Me.lblMeanMinT5 = New System.Windows.Forms.Label()
        Me.lblMeanMinT4 = New System.Windows.Forms.Label()
        Me.lblMeanMinT3 = New System.Windows.Forms.Label()
        Me.lblMeanMinT2 = New System.Windows.Forms.Label()
        Me.lblMeanMinT1 = New System.Windows.Forms.Label()
        Me.lblOCliFile = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lblOLong = New System.Windows.Forms.Label()
        Me.lblOLat = New System.Windows.Forms.Label()
        Me.lblOElev = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.lblMNWD = New System.Windows.Forms.Label()
        Me.lblMMP = New System.Windows.Forms.Label()
        Me.lblMMMT = New System.Windows.Forms.Label()
        Me.lblMMxT = New System.Windows.Forms.Label()
        Me.lblONWD = New System.Windows.Forms.Label()
        Me.lblOMP = New System.Windows.Forms.Label()
        Me.lblOMMT = New System.Windows.Forms.Label()
        Me.lblOMxMT = New System.Windows.Forms.Label()
        Me.lblMeanMaxT12 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT11 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT10 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT9 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT8 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT7 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT6 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT5 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT4 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT3 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT2 = New System.Windows.Forms.Label()
        Me.lblMeanMaxT1 = New System.Windows.Forms.Label()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.lblColChng = New System.Windows.Forms.Label()
        Me.lblPElev = New System.Windows.Forms.Label()
        Me.txtMCliFile = New System.Windows.Forms.TextBox()
        Me.cmdGoPrism = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.chbxLapseRate = New System.Windows.Forms.CheckBox()
        Me.lblPCli = New System.Windows.Forms.Label()
        Me.lblCElev = New System.Windows.Forms.Label()
        Me.lblCW = New System.Windows.Forms.Label()
        Me.lblCN = New System.Windows.Forms.Label()
        Me.lblCliPara = New System.Windows.Forms.Label()
        Me.txtPWetDays12 = New System.Windows.Forms.TextBox()
        Me.txtPPrec12 = New System.Windows.Forms.TextBox()
        Me.txtPMinT12 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT12 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays11 = New System.Windows.Forms.TextBox()
        Me.txtPPrec11 = New System.Windows.Forms.TextBox()
        Me.txtPMinT11 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT11 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays10 = New System.Windows.Forms.TextBox()
        Me.txtPPrec10 = New System.Windows.Forms.TextBox()
        Me.txtPMinT10 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT10 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays9 = New System.Windows.Forms.TextBox()
        Me.txtPPrec9 = New System.Windows.Forms.TextBox()
        Me.txtPMinT9 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT9 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays8 = New System.Windows.Forms.TextBox()
        Me.txtPPrec8 = New System.Windows.Forms.TextBox()
        Me.txtPMinT8 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT8 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays7 = New System.Windows.Forms.TextBox()
        Me.txtPPrec7 = New System.Windows.Forms.TextBox()
        Me.txtPMinT7 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT7 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays6 = New System.Windows.Forms.TextBox()
        Me.txtPPrec6 = New System.Windows.Forms.TextBox()
        Me.txtPMinT6 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT6 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays5 = New System.Windows.Forms.TextBox()
        Me.txtPPrec5 = New System.Windows.Forms.TextBox()
        Me.txtPMinT5 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT5 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays4 = New System.Windows.Forms.TextBox()
        Me.txtPPrec4 = New System.Windows.Forms.TextBox()
        Me.txtPMinT4 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT4 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays3 = New System.Windows.Forms.TextBox()
        Me.txtPPrec3 = New System.Windows.Forms.TextBox()
        Me.txtPMinT3 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT3 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays2 = New System.Windows.Forms.TextBox()
        Me.txtPPrec2 = New System.Windows.Forms.TextBox()
        Me.txtPMinT2 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT2 = New System.Windows.Forms.TextBox()
        Me.txtPWetDays1 = New System.Windows.Forms.TextBox()
        Me.txtPPrec1 = New System.Windows.Forms.TextBox()
        Me.txtPMinT1 = New System.Windows.Forms.TextBox()
        Me.txtPMaxT1 = New System.Windows.Forms.TextBox()
        Me.cmdChgMinT = New System.Windows.Forms.Button()
        Me.cmdChgMaxT = New System.Windows.Forms.Button()
        Me.cmdChgMeanP = New System.Windows.Forms.Button()
        Me.cmdChgNumWDs = New System.Windows.Forms.Button()
        Me.cmdChgAnnMeanP = New System.Windows.Forms.Button()
        Me.cmdChgAnnNumWDs = New System.Windows.Forms.Button()
        Me.lblMLat = New System.Windows.Forms.TextBox()
        Me.lblMLong = New System.Windows.Forms.TextBox()
        Me.lblMElev = New System.Windows.Forms.TextBox()
        Me.lblPrevElev = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblAnnualWetD
        '
        Me.lblAnnualWetD.BackColor = System.Drawing.SystemColors.Window
        Me.lblAnnualWetD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnnualWetD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnualWetD.Location = New System.Drawing.Point(269, 526)
        Me.lblAnnualWetD.Name = "lblAnnualWetD"
        Me.lblAnnualWetD.Size = New System.Drawing.Size(86, 28)
        Me.lblAnnualWetD.TabIndex = 447
        Me.lblAnnualWetD.Text = "-99.99"
        Me.lblAnnualWetD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnnualMeanPrec
        '
        Me.lblAnnualMeanPrec.BackColor = System.Drawing.SystemColors.Window
        Me.lblAnnualMeanPrec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnnualMeanPrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnualMeanPrec.Location = New System.Drawing.Point(182, 526)
        Me.lblAnnualMeanPrec.Name = "lblAnnualMeanPrec"
        Me.lblAnnualMeanPrec.Size = New System.Drawing.Size(87, 28)
        Me.lblAnnualMeanPrec.TabIndex = 446
        Me.lblAnnualMeanPrec.Text = "-99.99"
        Me.lblAnnualMeanPrec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD12
        '
        Me.lblNumWetD12.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD12.Location = New System.Drawing.Point(269, 489)
        Me.lblNumWetD12.Name = "lblNumWetD12"
        Me.lblNumWetD12.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD12.TabIndex = 445
        Me.lblNumWetD12.Text = "-99.99"
        Me.lblNumWetD12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD11
        '
        Me.lblNumWetD11.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD11.Location = New System.Drawing.Point(269, 462)
        Me.lblNumWetD11.Name = "lblNumWetD11"
        Me.lblNumWetD11.Size = New System.Drawing.Size(86, 27)
        Me.lblNumWetD11.TabIndex = 444
        Me.lblNumWetD11.Text = "-99.99"
        Me.lblNumWetD11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD10
        '
        Me.lblNumWetD10.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD10.Location = New System.Drawing.Point(269, 434)
        Me.lblNumWetD10.Name = "lblNumWetD10"
        Me.lblNumWetD10.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD10.TabIndex = 443
        Me.lblNumWetD10.Text = "-99.99"
        Me.lblNumWetD10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD9
        '
        Me.lblNumWetD9.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD9.Location = New System.Drawing.Point(269, 406)
        Me.lblNumWetD9.Name = "lblNumWetD9"
        Me.lblNumWetD9.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD9.TabIndex = 442
        Me.lblNumWetD9.Text = "-99.99"
        Me.lblNumWetD9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD8
        '
        Me.lblNumWetD8.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD8.Location = New System.Drawing.Point(269, 378)
        Me.lblNumWetD8.Name = "lblNumWetD8"
        Me.lblNumWetD8.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD8.TabIndex = 441
        Me.lblNumWetD8.Text = "-99.99"
        Me.lblNumWetD8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD7
        '
        Me.lblNumWetD7.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD7.Location = New System.Drawing.Point(269, 351)
        Me.lblNumWetD7.Name = "lblNumWetD7"
        Me.lblNumWetD7.Size = New System.Drawing.Size(86, 27)
        Me.lblNumWetD7.TabIndex = 440
        Me.lblNumWetD7.Text = "-99.99"
        Me.lblNumWetD7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD6
        '
        Me.lblNumWetD6.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD6.Location = New System.Drawing.Point(269, 323)
        Me.lblNumWetD6.Name = "lblNumWetD6"
        Me.lblNumWetD6.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD6.TabIndex = 439
        Me.lblNumWetD6.Text = "-99.99"
        Me.lblNumWetD6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD5
        '
        Me.lblNumWetD5.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD5.Location = New System.Drawing.Point(269, 295)
        Me.lblNumWetD5.Name = "lblNumWetD5"
        Me.lblNumWetD5.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD5.TabIndex = 438
        Me.lblNumWetD5.Text = "-99.99"
        Me.lblNumWetD5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD4
        '
        Me.lblNumWetD4.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD4.Location = New System.Drawing.Point(269, 268)
        Me.lblNumWetD4.Name = "lblNumWetD4"
        Me.lblNumWetD4.Size = New System.Drawing.Size(86, 27)
        Me.lblNumWetD4.TabIndex = 437
        Me.lblNumWetD4.Text = "-99.99"
        Me.lblNumWetD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD3
        '
        Me.lblNumWetD3.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD3.Location = New System.Drawing.Point(269, 240)
        Me.lblNumWetD3.Name = "lblNumWetD3"
        Me.lblNumWetD3.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD3.TabIndex = 436
        Me.lblNumWetD3.Text = "-99.99"
        Me.lblNumWetD3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD2
        '
        Me.lblNumWetD2.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD2.Location = New System.Drawing.Point(269, 212)
        Me.lblNumWetD2.Name = "lblNumWetD2"
        Me.lblNumWetD2.Size = New System.Drawing.Size(86, 28)
        Me.lblNumWetD2.TabIndex = 435
        Me.lblNumWetD2.Text = "-99.99"
        Me.lblNumWetD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumWetD1
        '
        Me.lblNumWetD1.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumWetD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumWetD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumWetD1.Location = New System.Drawing.Point(269, 185)
        Me.lblNumWetD1.Name = "lblNumWetD1"
        Me.lblNumWetD1.Size = New System.Drawing.Size(86, 27)
        Me.lblNumWetD1.TabIndex = 434
        Me.lblNumWetD1.Text = "-99.99"
        Me.lblNumWetD1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP12
        '
        Me.lblMeanP12.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP12.Location = New System.Drawing.Point(182, 489)
        Me.lblMeanP12.Name = "lblMeanP12"
        Me.lblMeanP12.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP12.TabIndex = 433
        Me.lblMeanP12.Text = "-99.99"
        Me.lblMeanP12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP11
        '
        Me.lblMeanP11.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP11.Location = New System.Drawing.Point(182, 462)
        Me.lblMeanP11.Name = "lblMeanP11"
        Me.lblMeanP11.Size = New System.Drawing.Size(87, 27)
        Me.lblMeanP11.TabIndex = 432
        Me.lblMeanP11.Text = "-99.99"
        Me.lblMeanP11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP10
        '
        Me.lblMeanP10.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP10.Location = New System.Drawing.Point(182, 434)
        Me.lblMeanP10.Name = "lblMeanP10"
        Me.lblMeanP10.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP10.TabIndex = 431
        Me.lblMeanP10.Text = "-99.99"
        Me.lblMeanP10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP9
        '
        Me.lblMeanP9.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP9.Location = New System.Drawing.Point(182, 406)
        Me.lblMeanP9.Name = "lblMeanP9"
        Me.lblMeanP9.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP9.TabIndex = 430
        Me.lblMeanP9.Text = "-99.99"
        Me.lblMeanP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP8
        '
        Me.lblMeanP8.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP8.Location = New System.Drawing.Point(182, 378)
        Me.lblMeanP8.Name = "lblMeanP8"
        Me.lblMeanP8.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP8.TabIndex = 429
        Me.lblMeanP8.Text = "-99.99"
        Me.lblMeanP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP7
        '
        Me.lblMeanP7.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP7.Location = New System.Drawing.Point(182, 351)
        Me.lblMeanP7.Name = "lblMeanP7"
        Me.lblMeanP7.Size = New System.Drawing.Size(87, 27)
        Me.lblMeanP7.TabIndex = 428
        Me.lblMeanP7.Text = "-99.99"
        Me.lblMeanP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP6
        '
        Me.lblMeanP6.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP6.Location = New System.Drawing.Point(182, 323)
        Me.lblMeanP6.Name = "lblMeanP6"
        Me.lblMeanP6.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP6.TabIndex = 427
        Me.lblMeanP6.Text = "-99.99"
        Me.lblMeanP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP5
        '
        Me.lblMeanP5.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP5.Location = New System.Drawing.Point(182, 295)
        Me.lblMeanP5.Name = "lblMeanP5"
        Me.lblMeanP5.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP5.TabIndex = 426
        Me.lblMeanP5.Text = "-99.99"
        Me.lblMeanP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP4
        '
        Me.lblMeanP4.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP4.Location = New System.Drawing.Point(182, 268)
        Me.lblMeanP4.Name = "lblMeanP4"
        Me.lblMeanP4.Size = New System.Drawing.Size(87, 27)
        Me.lblMeanP4.TabIndex = 425
        Me.lblMeanP4.Text = "-99.99"
        Me.lblMeanP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP3
        '
        Me.lblMeanP3.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP3.Location = New System.Drawing.Point(182, 240)
        Me.lblMeanP3.Name = "lblMeanP3"
        Me.lblMeanP3.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP3.TabIndex = 424
        Me.lblMeanP3.Text = "-99.99"
        Me.lblMeanP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP2
        '
        Me.lblMeanP2.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP2.Location = New System.Drawing.Point(182, 212)
        Me.lblMeanP2.Name = "lblMeanP2"
        Me.lblMeanP2.Size = New System.Drawing.Size(87, 28)
        Me.lblMeanP2.TabIndex = 423
        Me.lblMeanP2.Text = "-99.99"
        Me.lblMeanP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanP1
        '
        Me.lblMeanP1.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanP1.Location = New System.Drawing.Point(182, 185)
        Me.lblMeanP1.Name = "lblMeanP1"
        Me.lblMeanP1.Size = New System.Drawing.Size(87, 27)
        Me.lblMeanP1.TabIndex = 422
        Me.lblMeanP1.Text = "-99.99"
        Me.lblMeanP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT12
        '
        Me.lblMeanMinT12.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT12.Location = New System.Drawing.Point(96, 489)
        Me.lblMeanMinT12.Name = "lblMeanMinT12"
        Me.lblMeanMinT12.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT12.TabIndex = 421
        Me.lblMeanMinT12.Text = "-99.99"
        Me.lblMeanMinT12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT11
        '
        Me.lblMeanMinT11.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT11.Location = New System.Drawing.Point(96, 462)
        Me.lblMeanMinT11.Name = "lblMeanMinT11"
        Me.lblMeanMinT11.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMinT11.TabIndex = 420
        Me.lblMeanMinT11.Text = "-99.99"
        Me.lblMeanMinT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT10
        '
        Me.lblMeanMinT10.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT10.Location = New System.Drawing.Point(96, 434)
        Me.lblMeanMinT10.Name = "lblMeanMinT10"
        Me.lblMeanMinT10.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT10.TabIndex = 419
        Me.lblMeanMinT10.Text = "-99.99"
        Me.lblMeanMinT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT9
        '
        Me.lblMeanMinT9.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT9.Location = New System.Drawing.Point(96, 406)
        Me.lblMeanMinT9.Name = "lblMeanMinT9"
        Me.lblMeanMinT9.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT9.TabIndex = 418
        Me.lblMeanMinT9.Text = "-99.99"
        Me.lblMeanMinT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT8
        '
        Me.lblMeanMinT8.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT8.Location = New System.Drawing.Point(96, 378)
        Me.lblMeanMinT8.Name = "lblMeanMinT8"
        Me.lblMeanMinT8.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT8.TabIndex = 417
        Me.lblMeanMinT8.Text = "-99.99"
        Me.lblMeanMinT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT7
        '
        Me.lblMeanMinT7.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT7.Location = New System.Drawing.Point(96, 351)
        Me.lblMeanMinT7.Name = "lblMeanMinT7"
        Me.lblMeanMinT7.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMinT7.TabIndex = 416
        Me.lblMeanMinT7.Text = "-99.99"
        Me.lblMeanMinT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT6
        '
        Me.lblMeanMinT6.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT6.Location = New System.Drawing.Point(96, 323)
        Me.lblMeanMinT6.Name = "lblMeanMinT6"
        Me.lblMeanMinT6.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT6.TabIndex = 415
        Me.lblMeanMinT6.Text = "-99.99"
        Me.lblMeanMinT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT5
        '
        Me.lblMeanMinT5.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT5.Location = New System.Drawing.Point(96, 295)
        Me.lblMeanMinT5.Name = "lblMeanMinT5"
        Me.lblMeanMinT5.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT5.TabIndex = 414
        Me.lblMeanMinT5.Text = "-99.99"
        Me.lblMeanMinT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT4
        '
        Me.lblMeanMinT4.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT4.Location = New System.Drawing.Point(96, 268)
        Me.lblMeanMinT4.Name = "lblMeanMinT4"
        Me.lblMeanMinT4.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMinT4.TabIndex = 413
        Me.lblMeanMinT4.Text = "-99.99"
        Me.lblMeanMinT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT3
        '
        Me.lblMeanMinT3.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT3.Location = New System.Drawing.Point(96, 240)
        Me.lblMeanMinT3.Name = "lblMeanMinT3"
        Me.lblMeanMinT3.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT3.TabIndex = 412
        Me.lblMeanMinT3.Text = "-99.99"
        Me.lblMeanMinT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT2
        '
        Me.lblMeanMinT2.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT2.Location = New System.Drawing.Point(96, 212)
        Me.lblMeanMinT2.Name = "lblMeanMinT2"
        Me.lblMeanMinT2.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMinT2.TabIndex = 411
        Me.lblMeanMinT2.Text = "-99.99"
        Me.lblMeanMinT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMinT1
        '
        Me.lblMeanMinT1.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMinT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMinT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMinT1.Location = New System.Drawing.Point(96, 185)
        Me.lblMeanMinT1.Name = "lblMeanMinT1"
        Me.lblMeanMinT1.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMinT1.TabIndex = 410
        Me.lblMeanMinT1.Text = "-99.99"
        Me.lblMeanMinT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOCliFile
        '
        Me.lblOCliFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOCliFile.Location = New System.Drawing.Point(154, 9)
        Me.lblOCliFile.Name = "lblOCliFile"
        Me.lblOCliFile.Size = New System.Drawing.Size(211, 19)
        Me.lblOCliFile.TabIndex = 409
        Me.lblOCliFile.Text = "Current Unmodified Climate Name"
        Me.lblOCliFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(657, 33)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(36, 28)
        Me.Label78.TabIndex = 406
        Me.Label78.Text = "°N"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(533, 33)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(36, 28)
        Me.Label79.TabIndex = 405
        Me.Label79.Text = "°W"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLong
        '
        Me.lblOLong.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOLong.Location = New System.Drawing.Point(134, 37)
        Me.lblOLong.Name = "lblOLong"
        Me.lblOLong.Size = New System.Drawing.Size(87, 28)
        Me.lblOLong.TabIndex = 404
        Me.lblOLong.Text = "LONG"
        Me.lblOLong.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOLat
        '
        Me.lblOLat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOLat.Location = New System.Drawing.Point(10, 37)
        Me.lblOLat.Name = "lblOLat"
        Me.lblOLat.Size = New System.Drawing.Size(86, 28)
        Me.lblOLat.TabIndex = 403
        Me.lblOLat.Text = "LAT"
        Me.lblOLat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOElev
        '
        Me.lblOElev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOElev.Location = New System.Drawing.Point(10, 65)
        Me.lblOElev.Name = "lblOElev"
        Me.lblOElev.Size = New System.Drawing.Size(86, 27)
        Me.lblOElev.TabIndex = 402
        Me.lblOElev.Text = "ELEV"
        Me.lblOElev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(355, 526)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(106, 28)
        Me.Label72.TabIndex = 401
        Me.Label72.Text = "Annual"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(355, 489)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(106, 28)
        Me.Label69.TabIndex = 400
        Me.Label69.Text = "December"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(355, 462)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(106, 27)
        Me.Label70.TabIndex = 399
        Me.Label70.Text = "November"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(355, 434)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(106, 28)
        Me.Label71.TabIndex = 398
        Me.Label71.Text = "October"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(355, 406)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(106, 28)
        Me.Label66.TabIndex = 397
        Me.Label66.Text = "September"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(355, 378)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(106, 28)
        Me.Label67.TabIndex = 396
        Me.Label67.Text = "August"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(355, 351)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(106, 27)
        Me.Label68.TabIndex = 395
        Me.Label68.Text = "July"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(355, 323)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(106, 28)
        Me.Label63.TabIndex = 394
        Me.Label63.Text = "June"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(355, 295)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(106, 28)
        Me.Label64.TabIndex = 393
        Me.Label64.Text = "May"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(355, 268)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(106, 27)
        Me.Label65.TabIndex = 392
        Me.Label65.Text = "April"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(355, 240)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(106, 28)
        Me.Label62.TabIndex = 391
        Me.Label62.Text = "March"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(355, 212)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(106, 28)
        Me.Label61.TabIndex = 390
        Me.Label61.Text = "February"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(355, 185)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(106, 27)
        Me.Label60.TabIndex = 389
        Me.Label60.Text = "January"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.Location = New System.Drawing.Point(355, 111)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(106, 74)
        Me.lblMonth.TabIndex = 388
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMNWD
        '
        Me.lblMNWD.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMNWD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMNWD.Location = New System.Drawing.Point(720, 111)
        Me.lblMNWD.Name = "lblMNWD"
        Me.lblMNWD.Size = New System.Drawing.Size(86, 74)
        Me.lblMNWD.TabIndex = 387
        Me.lblMNWD.Text = "Number of Wet Days"
        Me.lblMNWD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMMP
        '
        Me.lblMMP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMP.Location = New System.Drawing.Point(634, 111)
        Me.lblMMP.Name = "lblMMP"
        Me.lblMMP.Size = New System.Drawing.Size(86, 74)
        Me.lblMMP.TabIndex = 386
        Me.lblMMP.Text = "Mean Precipitation (in)"
        Me.lblMMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMMMT
        '
        Me.lblMMMT.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMMMT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMMT.Location = New System.Drawing.Point(547, 111)
        Me.lblMMMT.Name = "lblMMMT"
        Me.lblMMMT.Size = New System.Drawing.Size(87, 74)
        Me.lblMMMT.TabIndex = 385
        Me.lblMMMT.Text = "Mean Minimum Temperature (°F)"
        Me.lblMMMT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMMxT
        '
        Me.lblMMxT.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMMxT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMxT.Location = New System.Drawing.Point(461, 111)
        Me.lblMMxT.Name = "lblMMxT"
        Me.lblMMxT.Size = New System.Drawing.Size(86, 74)
        Me.lblMMxT.TabIndex = 384
        Me.lblMMxT.Text = "Mean Maximum Temperature (°F)"
        Me.lblMMxT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblONWD
        '
        Me.lblONWD.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblONWD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblONWD.Location = New System.Drawing.Point(269, 111)
        Me.lblONWD.Name = "lblONWD"
        Me.lblONWD.Size = New System.Drawing.Size(86, 74)
        Me.lblONWD.TabIndex = 383
        Me.lblONWD.Text = "Number of Wet Days"
        Me.lblONWD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOMP
        '
        Me.lblOMP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblOMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOMP.Location = New System.Drawing.Point(182, 111)
        Me.lblOMP.Name = "lblOMP"
        Me.lblOMP.Size = New System.Drawing.Size(87, 74)
        Me.lblOMP.TabIndex = 382
        Me.lblOMP.Text = "Mean Precipitation (in)"
        Me.lblOMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOMMT
        '
        Me.lblOMMT.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblOMMT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOMMT.Location = New System.Drawing.Point(100, 111)
        Me.lblOMMT.Name = "lblOMMT"
        Me.lblOMMT.Size = New System.Drawing.Size(86, 74)
        Me.lblOMMT.TabIndex = 381
        Me.lblOMMT.Text = "Mean Minimum Temperature (°F)"
        Me.lblOMMT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOMxMT
        '
        Me.lblOMxMT.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblOMxMT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOMxMT.Location = New System.Drawing.Point(10, 111)
        Me.lblOMxMT.Name = "lblOMxMT"
        Me.lblOMxMT.Size = New System.Drawing.Size(86, 74)
        Me.lblOMxMT.TabIndex = 380
        Me.lblOMxMT.Text = "Mean Maximum Temperature (°F)"
        Me.lblOMxMT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT12
        '
        Me.lblMeanMaxT12.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT12.Location = New System.Drawing.Point(10, 489)
        Me.lblMeanMaxT12.Name = "lblMeanMaxT12"
        Me.lblMeanMaxT12.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT12.TabIndex = 379
        Me.lblMeanMaxT12.Text = "-99.99"
        Me.lblMeanMaxT12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT11
        '
        Me.lblMeanMaxT11.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT11.Location = New System.Drawing.Point(10, 462)
        Me.lblMeanMaxT11.Name = "lblMeanMaxT11"
        Me.lblMeanMaxT11.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMaxT11.TabIndex = 378
        Me.lblMeanMaxT11.Text = "-99.99"
        Me.lblMeanMaxT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT10
        '
        Me.lblMeanMaxT10.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT10.Location = New System.Drawing.Point(10, 434)
        Me.lblMeanMaxT10.Name = "lblMeanMaxT10"
        Me.lblMeanMaxT10.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT10.TabIndex = 377
        Me.lblMeanMaxT10.Text = "-99.99"
        Me.lblMeanMaxT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT9
        '
        Me.lblMeanMaxT9.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT9.Location = New System.Drawing.Point(10, 406)
        Me.lblMeanMaxT9.Name = "lblMeanMaxT9"
        Me.lblMeanMaxT9.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT9.TabIndex = 376
        Me.lblMeanMaxT9.Text = "-99.99"
        Me.lblMeanMaxT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT8
        '
        Me.lblMeanMaxT8.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT8.Location = New System.Drawing.Point(10, 378)
        Me.lblMeanMaxT8.Name = "lblMeanMaxT8"
        Me.lblMeanMaxT8.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT8.TabIndex = 375
        Me.lblMeanMaxT8.Text = "-99.99"
        Me.lblMeanMaxT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT7
        '
        Me.lblMeanMaxT7.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT7.Location = New System.Drawing.Point(10, 351)
        Me.lblMeanMaxT7.Name = "lblMeanMaxT7"
        Me.lblMeanMaxT7.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMaxT7.TabIndex = 374
        Me.lblMeanMaxT7.Text = "-99.99"
        Me.lblMeanMaxT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT6
        '
        Me.lblMeanMaxT6.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT6.Location = New System.Drawing.Point(10, 323)
        Me.lblMeanMaxT6.Name = "lblMeanMaxT6"
        Me.lblMeanMaxT6.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT6.TabIndex = 373
        Me.lblMeanMaxT6.Text = "-99.99"
        Me.lblMeanMaxT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT5
        '
        Me.lblMeanMaxT5.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT5.Location = New System.Drawing.Point(10, 295)
        Me.lblMeanMaxT5.Name = "lblMeanMaxT5"
        Me.lblMeanMaxT5.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT5.TabIndex = 372
        Me.lblMeanMaxT5.Text = "-99.99"
        Me.lblMeanMaxT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT4
        '
        Me.lblMeanMaxT4.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT4.Location = New System.Drawing.Point(10, 268)
        Me.lblMeanMaxT4.Name = "lblMeanMaxT4"
        Me.lblMeanMaxT4.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMaxT4.TabIndex = 371
        Me.lblMeanMaxT4.Text = "-99.99"
        Me.lblMeanMaxT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT3
        '
        Me.lblMeanMaxT3.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT3.Location = New System.Drawing.Point(10, 240)
        Me.lblMeanMaxT3.Name = "lblMeanMaxT3"
        Me.lblMeanMaxT3.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT3.TabIndex = 370
        Me.lblMeanMaxT3.Text = "-99.99"
        Me.lblMeanMaxT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT2
        '
        Me.lblMeanMaxT2.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT2.Location = New System.Drawing.Point(10, 212)
        Me.lblMeanMaxT2.Name = "lblMeanMaxT2"
        Me.lblMeanMaxT2.Size = New System.Drawing.Size(86, 28)
        Me.lblMeanMaxT2.TabIndex = 369
        Me.lblMeanMaxT2.Text = "-99.99"
        Me.lblMeanMaxT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeanMaxT1
        '
        Me.lblMeanMaxT1.BackColor = System.Drawing.SystemColors.Window
        Me.lblMeanMaxT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMeanMaxT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeanMaxT1.Location = New System.Drawing.Point(10, 185)
        Me.lblMeanMaxT1.Name = "lblMeanMaxT1"
        Me.lblMeanMaxT1.Size = New System.Drawing.Size(86, 27)
        Me.lblMeanMaxT1.TabIndex = 368
        Me.lblMeanMaxT1.Text = "-99.99"
        Me.lblMeanMaxT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(29, 572)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(125, 37)
        Me.cmdHelp.TabIndex = 367
        Me.cmdHelp.Text = "Help"
        '
        'lblColChng
        '
        Me.lblColChng.Location = New System.Drawing.Point(182, 563)
        Me.lblColChng.Name = "lblColChng"
        Me.lblColChng.Size = New System.Drawing.Size(269, 28)
        Me.lblColChng.TabIndex = 366
        Me.lblColChng.Text = "Change entire column (enter 0 to reset) >>"
        Me.lblColChng.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPElev
        '
        Me.lblPElev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPElev.Location = New System.Drawing.Point(538, 65)
        Me.lblPElev.Name = "lblPElev"
        Me.lblPElev.Size = New System.Drawing.Size(124, 27)
        Me.lblPElev.TabIndex = 365
        Me.lblPElev.Text = "feet elevation"
        Me.lblPElev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMCliFile
        '
        Me.txtMCliFile.Location = New System.Drawing.Point(605, 9)
        Me.txtMCliFile.Name = "txtMCliFile"
        Me.txtMCliFile.Size = New System.Drawing.Size(192, 22)
        Me.txtMCliFile.TabIndex = 364
        Me.txtMCliFile.TabStop = False
        Me.txtMCliFile.Text = "Modified Climate PAR"
        Me.txtMCliFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdGoPrism
        '
        Me.cmdGoPrism.Location = New System.Drawing.Point(710, 46)
        Me.cmdGoPrism.Name = "cmdGoPrism"
        Me.cmdGoPrism.Size = New System.Drawing.Size(87, 56)
        Me.cmdGoPrism.TabIndex = 363
        Me.cmdGoPrism.Text = "PRISM"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(259, 591)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(125, 27)
        Me.cmdExit.TabIndex = 362
        Me.cmdExit.Text = "Exit"
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(470, 526)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(144, 28)
        Me.cmdClear.TabIndex = 361
        Me.cmdClear.Text = "Clear All Changes"
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(19, 526)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(154, 28)
        Me.cmdAccept.TabIndex = 360
        Me.cmdAccept.Text = "Accept These Values"
        '
        'chbxLapseRate
        '
        Me.chbxLapseRate.Location = New System.Drawing.Point(470, 591)
        Me.chbxLapseRate.Name = "chbxLapseRate"
        Me.chbxLapseRate.Size = New System.Drawing.Size(327, 27)
        Me.chbxLapseRate.TabIndex = 359
        Me.chbxLapseRate.Text = "Adjust temperature for elevation by lapse rate"
        '
        'lblPCli
        '
        Me.lblPCli.Location = New System.Drawing.Point(451, 9)
        Me.lblPCli.Name = "lblPCli"
        Me.lblPCli.Size = New System.Drawing.Size(154, 19)
        Me.lblPCli.TabIndex = 358
        Me.lblPCli.Text = "Modified Climate Name"
        Me.lblPCli.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCElev
        '
        Me.lblCElev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCElev.Location = New System.Drawing.Point(96, 65)
        Me.lblCElev.Name = "lblCElev"
        Me.lblCElev.Size = New System.Drawing.Size(125, 27)
        Me.lblCElev.TabIndex = 357
        Me.lblCElev.Text = "feet elevation"
        Me.lblCElev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCW
        '
        Me.lblCW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCW.Location = New System.Drawing.Point(214, 37)
        Me.lblCW.Name = "lblCW"
        Me.lblCW.Size = New System.Drawing.Size(38, 28)
        Me.lblCW.TabIndex = 356
        Me.lblCW.Text = "°N"
        Me.lblCW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCN
        '
        Me.lblCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCN.Location = New System.Drawing.Point(92, 37)
        Me.lblCN.Name = "lblCN"
        Me.lblCN.Size = New System.Drawing.Size(40, 28)
        Me.lblCN.TabIndex = 355
        Me.lblCN.Text = "°W"
        Me.lblCN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCliPara
        '
        Me.lblCliPara.Location = New System.Drawing.Point(10, 9)
        Me.lblCliPara.Name = "lblCliPara"
        Me.lblCliPara.Size = New System.Drawing.Size(144, 19)
        Me.lblCliPara.TabIndex = 354
        Me.lblCliPara.Text = "Climate Paramters for"
        '
        'txtPWetDays12
        '
        Me.txtPWetDays12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays12.Location = New System.Drawing.Point(720, 489)
        Me.txtPWetDays12.Name = "txtPWetDays12"
        Me.txtPWetDays12.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays12.TabIndex = 347
        Me.txtPWetDays12.Text = "99.99"
        Me.txtPWetDays12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec12
        '
        Me.txtPPrec12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec12.Location = New System.Drawing.Point(634, 489)
        Me.txtPPrec12.Name = "txtPPrec12"
        Me.txtPPrec12.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec12.TabIndex = 346
        Me.txtPPrec12.Text = "99.99"
        Me.txtPPrec12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT12
        '
        Me.txtPMinT12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT12.Location = New System.Drawing.Point(547, 489)
        Me.txtPMinT12.Name = "txtPMinT12"
        Me.txtPMinT12.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT12.TabIndex = 345
        Me.txtPMinT12.Text = "99.99"
        Me.txtPMinT12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT12
        '
        Me.txtPMaxT12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT12.Location = New System.Drawing.Point(461, 489)
        Me.txtPMaxT12.Name = "txtPMaxT12"
        Me.txtPMaxT12.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT12.TabIndex = 344
        Me.txtPMaxT12.Text = "99.99"
        Me.txtPMaxT12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays11
        '
        Me.txtPWetDays11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays11.Location = New System.Drawing.Point(720, 462)
        Me.txtPWetDays11.Name = "txtPWetDays11"
        Me.txtPWetDays11.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays11.TabIndex = 343
        Me.txtPWetDays11.Text = "99.99"
        Me.txtPWetDays11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec11
        '
        Me.txtPPrec11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec11.Location = New System.Drawing.Point(634, 462)
        Me.txtPPrec11.Name = "txtPPrec11"
        Me.txtPPrec11.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec11.TabIndex = 342
        Me.txtPPrec11.Text = "99.99"
        Me.txtPPrec11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT11
        '
        Me.txtPMinT11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT11.Location = New System.Drawing.Point(547, 462)
        Me.txtPMinT11.Name = "txtPMinT11"
        Me.txtPMinT11.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT11.TabIndex = 341
        Me.txtPMinT11.Text = "99.99"
        Me.txtPMinT11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT11
        '
        Me.txtPMaxT11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT11.Location = New System.Drawing.Point(461, 462)
        Me.txtPMaxT11.Name = "txtPMaxT11"
        Me.txtPMaxT11.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT11.TabIndex = 340
        Me.txtPMaxT11.Text = "99.99"
        Me.txtPMaxT11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays10
        '
        Me.txtPWetDays10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays10.Location = New System.Drawing.Point(720, 434)
        Me.txtPWetDays10.Name = "txtPWetDays10"
        Me.txtPWetDays10.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays10.TabIndex = 339
        Me.txtPWetDays10.Text = "99.99"
        Me.txtPWetDays10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec10
        '
        Me.txtPPrec10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec10.Location = New System.Drawing.Point(634, 434)
        Me.txtPPrec10.Name = "txtPPrec10"
        Me.txtPPrec10.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec10.TabIndex = 338
        Me.txtPPrec10.Text = "99.99"
        Me.txtPPrec10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT10
        '
        Me.txtPMinT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT10.Location = New System.Drawing.Point(547, 434)
        Me.txtPMinT10.Name = "txtPMinT10"
        Me.txtPMinT10.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT10.TabIndex = 337
        Me.txtPMinT10.Text = "99.99"
        Me.txtPMinT10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT10
        '
        Me.txtPMaxT10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT10.Location = New System.Drawing.Point(461, 434)
        Me.txtPMaxT10.Name = "txtPMaxT10"
        Me.txtPMaxT10.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT10.TabIndex = 336
        Me.txtPMaxT10.Text = "99.99"
        Me.txtPMaxT10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays9
        '
        Me.txtPWetDays9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays9.Location = New System.Drawing.Point(720, 406)
        Me.txtPWetDays9.Name = "txtPWetDays9"
        Me.txtPWetDays9.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays9.TabIndex = 335
        Me.txtPWetDays9.Text = "99.99"
        Me.txtPWetDays9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec9
        '
        Me.txtPPrec9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec9.Location = New System.Drawing.Point(634, 406)
        Me.txtPPrec9.Name = "txtPPrec9"
        Me.txtPPrec9.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec9.TabIndex = 334
        Me.txtPPrec9.Text = "99.99"
        Me.txtPPrec9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT9
        '
        Me.txtPMinT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT9.Location = New System.Drawing.Point(547, 406)
        Me.txtPMinT9.Name = "txtPMinT9"
        Me.txtPMinT9.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT9.TabIndex = 333
        Me.txtPMinT9.Text = "99.99"
        Me.txtPMinT9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT9
        '
        Me.txtPMaxT9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT9.Location = New System.Drawing.Point(461, 406)
        Me.txtPMaxT9.Name = "txtPMaxT9"
        Me.txtPMaxT9.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT9.TabIndex = 332
        Me.txtPMaxT9.Text = "99.99"
        Me.txtPMaxT9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays8
        '
        Me.txtPWetDays8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays8.Location = New System.Drawing.Point(720, 378)
        Me.txtPWetDays8.Name = "txtPWetDays8"
        Me.txtPWetDays8.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays8.TabIndex = 331
        Me.txtPWetDays8.Text = "99.99"
        Me.txtPWetDays8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec8
        '
        Me.txtPPrec8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec8.Location = New System.Drawing.Point(634, 378)
        Me.txtPPrec8.Name = "txtPPrec8"
        Me.txtPPrec8.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec8.TabIndex = 330
        Me.txtPPrec8.Text = "99.99"
        Me.txtPPrec8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT8
        '
        Me.txtPMinT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT8.Location = New System.Drawing.Point(547, 378)
        Me.txtPMinT8.Name = "txtPMinT8"
        Me.txtPMinT8.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT8.TabIndex = 329
        Me.txtPMinT8.Text = "99.99"
        Me.txtPMinT8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT8
        '
        Me.txtPMaxT8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT8.Location = New System.Drawing.Point(461, 378)
        Me.txtPMaxT8.Name = "txtPMaxT8"
        Me.txtPMaxT8.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT8.TabIndex = 328
        Me.txtPMaxT8.Text = "99.99"
        Me.txtPMaxT8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays7
        '
        Me.txtPWetDays7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays7.Location = New System.Drawing.Point(720, 351)
        Me.txtPWetDays7.Name = "txtPWetDays7"
        Me.txtPWetDays7.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays7.TabIndex = 327
        Me.txtPWetDays7.Text = "99.99"
        Me.txtPWetDays7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec7
        '
        Me.txtPPrec7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec7.Location = New System.Drawing.Point(634, 351)
        Me.txtPPrec7.Name = "txtPPrec7"
        Me.txtPPrec7.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec7.TabIndex = 326
        Me.txtPPrec7.Text = "99.99"
        Me.txtPPrec7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT7
        '
        Me.txtPMinT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT7.Location = New System.Drawing.Point(547, 351)
        Me.txtPMinT7.Name = "txtPMinT7"
        Me.txtPMinT7.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT7.TabIndex = 325
        Me.txtPMinT7.Text = "99.99"
        Me.txtPMinT7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT7
        '
        Me.txtPMaxT7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT7.Location = New System.Drawing.Point(461, 351)
        Me.txtPMaxT7.Name = "txtPMaxT7"
        Me.txtPMaxT7.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT7.TabIndex = 324
        Me.txtPMaxT7.Text = "99.99"
        Me.txtPMaxT7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays6
        '
        Me.txtPWetDays6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays6.Location = New System.Drawing.Point(720, 323)
        Me.txtPWetDays6.Name = "txtPWetDays6"
        Me.txtPWetDays6.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays6.TabIndex = 323
        Me.txtPWetDays6.Text = "99.99"
        Me.txtPWetDays6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec6
        '
        Me.txtPPrec6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec6.Location = New System.Drawing.Point(634, 323)
        Me.txtPPrec6.Name = "txtPPrec6"
        Me.txtPPrec6.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec6.TabIndex = 322
        Me.txtPPrec6.Text = "99.99"
        Me.txtPPrec6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT6
        '
        Me.txtPMinT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT6.Location = New System.Drawing.Point(547, 323)
        Me.txtPMinT6.Name = "txtPMinT6"
        Me.txtPMinT6.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT6.TabIndex = 321
        Me.txtPMinT6.Text = "99.99"
        Me.txtPMinT6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT6
        '
        Me.txtPMaxT6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT6.Location = New System.Drawing.Point(461, 323)
        Me.txtPMaxT6.Name = "txtPMaxT6"
        Me.txtPMaxT6.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT6.TabIndex = 320
        Me.txtPMaxT6.Text = "99.99"
        Me.txtPMaxT6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays5
        '
        Me.txtPWetDays5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays5.Location = New System.Drawing.Point(720, 295)
        Me.txtPWetDays5.Name = "txtPWetDays5"
        Me.txtPWetDays5.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays5.TabIndex = 319
        Me.txtPWetDays5.Text = "99.99"
        Me.txtPWetDays5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec5
        '
        Me.txtPPrec5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec5.Location = New System.Drawing.Point(634, 295)
        Me.txtPPrec5.Name = "txtPPrec5"
        Me.txtPPrec5.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec5.TabIndex = 318
        Me.txtPPrec5.Text = "99.99"
        Me.txtPPrec5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT5
        '
        Me.txtPMinT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT5.Location = New System.Drawing.Point(547, 295)
        Me.txtPMinT5.Name = "txtPMinT5"
        Me.txtPMinT5.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT5.TabIndex = 317
        Me.txtPMinT5.Text = "99.99"
        Me.txtPMinT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT5
        '
        Me.txtPMaxT5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT5.Location = New System.Drawing.Point(461, 295)
        Me.txtPMaxT5.Name = "txtPMaxT5"
        Me.txtPMaxT5.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT5.TabIndex = 316
        Me.txtPMaxT5.Text = "99.99"
        Me.txtPMaxT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays4
        '
        Me.txtPWetDays4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays4.Location = New System.Drawing.Point(720, 268)
        Me.txtPWetDays4.Name = "txtPWetDays4"
        Me.txtPWetDays4.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays4.TabIndex = 315
        Me.txtPWetDays4.Text = "99.99"
        Me.txtPWetDays4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec4
        '
        Me.txtPPrec4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec4.Location = New System.Drawing.Point(634, 268)
        Me.txtPPrec4.Name = "txtPPrec4"
        Me.txtPPrec4.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec4.TabIndex = 314
        Me.txtPPrec4.Text = "99.99"
        Me.txtPPrec4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT4
        '
        Me.txtPMinT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT4.Location = New System.Drawing.Point(547, 268)
        Me.txtPMinT4.Name = "txtPMinT4"
        Me.txtPMinT4.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT4.TabIndex = 313
        Me.txtPMinT4.Text = "99.99"
        Me.txtPMinT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT4
        '
        Me.txtPMaxT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT4.Location = New System.Drawing.Point(461, 268)
        Me.txtPMaxT4.Name = "txtPMaxT4"
        Me.txtPMaxT4.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT4.TabIndex = 312
        Me.txtPMaxT4.Text = "99.99"
        Me.txtPMaxT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays3
        '
        Me.txtPWetDays3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays3.Location = New System.Drawing.Point(720, 240)
        Me.txtPWetDays3.Name = "txtPWetDays3"
        Me.txtPWetDays3.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays3.TabIndex = 311
        Me.txtPWetDays3.Text = "99.99"
        Me.txtPWetDays3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec3
        '
        Me.txtPPrec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec3.Location = New System.Drawing.Point(634, 240)
        Me.txtPPrec3.Name = "txtPPrec3"
        Me.txtPPrec3.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec3.TabIndex = 310
        Me.txtPPrec3.Text = "99.99"
        Me.txtPPrec3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT3
        '
        Me.txtPMinT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT3.Location = New System.Drawing.Point(547, 240)
        Me.txtPMinT3.Name = "txtPMinT3"
        Me.txtPMinT3.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT3.TabIndex = 309
        Me.txtPMinT3.Text = "99.99"
        Me.txtPMinT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT3
        '
        Me.txtPMaxT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT3.Location = New System.Drawing.Point(461, 240)
        Me.txtPMaxT3.Name = "txtPMaxT3"
        Me.txtPMaxT3.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT3.TabIndex = 308
        Me.txtPMaxT3.Text = "99.99"
        Me.txtPMaxT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays2
        '
        Me.txtPWetDays2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays2.Location = New System.Drawing.Point(720, 212)
        Me.txtPWetDays2.Name = "txtPWetDays2"
        Me.txtPWetDays2.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays2.TabIndex = 307
        Me.txtPWetDays2.Text = "99.99"
        Me.txtPWetDays2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec2
        '
        Me.txtPPrec2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec2.Location = New System.Drawing.Point(634, 212)
        Me.txtPPrec2.Name = "txtPPrec2"
        Me.txtPPrec2.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec2.TabIndex = 306
        Me.txtPPrec2.Text = "99.99"
        Me.txtPPrec2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT2
        '
        Me.txtPMinT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT2.Location = New System.Drawing.Point(547, 212)
        Me.txtPMinT2.Name = "txtPMinT2"
        Me.txtPMinT2.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT2.TabIndex = 305
        Me.txtPMinT2.Text = "99.99"
        Me.txtPMinT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT2
        '
        Me.txtPMaxT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT2.Location = New System.Drawing.Point(461, 212)
        Me.txtPMaxT2.Name = "txtPMaxT2"
        Me.txtPMaxT2.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT2.TabIndex = 304
        Me.txtPMaxT2.Text = "99.99"
        Me.txtPMaxT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWetDays1
        '
        Me.txtPWetDays1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWetDays1.Location = New System.Drawing.Point(720, 185)
        Me.txtPWetDays1.Name = "txtPWetDays1"
        Me.txtPWetDays1.Size = New System.Drawing.Size(86, 26)
        Me.txtPWetDays1.TabIndex = 303
        Me.txtPWetDays1.Text = "99.99"
        Me.txtPWetDays1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPPrec1
        '
        Me.txtPPrec1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPrec1.Location = New System.Drawing.Point(634, 185)
        Me.txtPPrec1.Name = "txtPPrec1"
        Me.txtPPrec1.Size = New System.Drawing.Size(86, 26)
        Me.txtPPrec1.TabIndex = 302
        Me.txtPPrec1.Text = "99.99"
        Me.txtPPrec1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMinT1
        '
        Me.txtPMinT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMinT1.Location = New System.Drawing.Point(547, 185)
        Me.txtPMinT1.Name = "txtPMinT1"
        Me.txtPMinT1.Size = New System.Drawing.Size(87, 26)
        Me.txtPMinT1.TabIndex = 301
        Me.txtPMinT1.Text = "99.99"
        Me.txtPMinT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPMaxT1
        '
        Me.txtPMaxT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMaxT1.Location = New System.Drawing.Point(461, 185)
        Me.txtPMaxT1.Name = "txtPMaxT1"
        Me.txtPMaxT1.Size = New System.Drawing.Size(86, 26)
        Me.txtPMaxT1.TabIndex = 300
        Me.txtPMaxT1.Text = "99.99"
        Me.txtPMaxT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdChgMinT
        '
        Me.cmdChgMinT.Location = New System.Drawing.Point(547, 563)
        Me.cmdChgMinT.Name = "cmdChgMinT"
        Me.cmdChgMinT.Size = New System.Drawing.Size(87, 28)
        Me.cmdChgMinT.TabIndex = 449
        Me.cmdChgMinT.Text = "0.00"
        '
        'cmdChgMaxT
        '
        Me.cmdChgMaxT.Location = New System.Drawing.Point(461, 563)
        Me.cmdChgMaxT.Name = "cmdChgMaxT"
        Me.cmdChgMaxT.Size = New System.Drawing.Size(86, 28)
        Me.cmdChgMaxT.TabIndex = 450
        Me.cmdChgMaxT.Text = "0.00"
        '
        'cmdChgMeanP
        '
        Me.cmdChgMeanP.Location = New System.Drawing.Point(634, 563)
        Me.cmdChgMeanP.Name = "cmdChgMeanP"
        Me.cmdChgMeanP.Size = New System.Drawing.Size(86, 28)
        Me.cmdChgMeanP.TabIndex = 451
        Me.cmdChgMeanP.Text = "0.0%"
        '
        'cmdChgNumWDs
        '
        Me.cmdChgNumWDs.Location = New System.Drawing.Point(720, 563)
        Me.cmdChgNumWDs.Name = "cmdChgNumWDs"
        Me.cmdChgNumWDs.Size = New System.Drawing.Size(86, 28)
        Me.cmdChgNumWDs.TabIndex = 452
        Me.cmdChgNumWDs.Text = "0.0%"
        '
        'cmdChgAnnMeanP
        '
        Me.cmdChgAnnMeanP.Location = New System.Drawing.Point(634, 526)
        Me.cmdChgAnnMeanP.Name = "cmdChgAnnMeanP"
        Me.cmdChgAnnMeanP.Size = New System.Drawing.Size(86, 28)
        Me.cmdChgAnnMeanP.TabIndex = 453
        Me.cmdChgAnnMeanP.Text = "0.00"
        '
        'cmdChgAnnNumWDs
        '
        Me.cmdChgAnnNumWDs.Location = New System.Drawing.Point(720, 526)
        Me.cmdChgAnnNumWDs.Name = "cmdChgAnnNumWDs"
        Me.cmdChgAnnNumWDs.Size = New System.Drawing.Size(86, 28)
        Me.cmdChgAnnNumWDs.TabIndex = 454
        Me.cmdChgAnnNumWDs.Text = "0.0"
        '
        'lblMLat
        '
        Me.lblMLat.Location = New System.Drawing.Point(451, 37)
        Me.lblMLat.Name = "lblMLat"
        Me.lblMLat.Size = New System.Drawing.Size(87, 22)
        Me.lblMLat.TabIndex = 455
        Me.lblMLat.Text = "LAT"
        Me.lblMLat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMLong
        '
        Me.lblMLong.Location = New System.Drawing.Point(575, 37)
        Me.lblMLong.Name = "lblMLong"
        Me.lblMLong.Size = New System.Drawing.Size(87, 22)
        Me.lblMLong.TabIndex = 456
        Me.lblMLong.Text = "LONG"
        Me.lblMLong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMElev
        '
        Me.lblMElev.Location = New System.Drawing.Point(451, 65)
        Me.lblMElev.Name = "lblMElev"
        Me.lblMElev.Size = New System.Drawing.Size(87, 22)
        Me.lblMElev.TabIndex = 457
        Me.lblMElev.Text = "0"
        Me.lblMElev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPrevElev
        '
        Me.lblPrevElev.Location = New System.Drawing.Point(355, 65)
        Me.lblPrevElev.Name = "lblPrevElev"
        Me.lblPrevElev.Size = New System.Drawing.Size(87, 27)
        Me.lblPrevElev.TabIndex = 458
        Me.lblPrevElev.Text = "0"
        Me.lblPrevElev.Visible = False
        '
        'frmStaCli
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(847, 644)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPrevElev)
        Me.Controls.Add(Me.lblMElev)
        Me.Controls.Add(Me.lblMLong)
        Me.Controls.Add(Me.lblMLat)
        Me.Controls.Add(Me.cmdChgAnnNumWDs)
        Me.Controls.Add(Me.cmdChgAnnMeanP)
        Me.Controls.Add(Me.cmdChgNumWDs)
        Me.Controls.Add(Me.cmdChgMeanP)
        Me.Controls.Add(Me.cmdChgMaxT)
        Me.Controls.Add(Me.cmdChgMinT)
        Me.Controls.Add(Me.lblAnnualWetD)
        Me.Controls.Add(Me.lblAnnualMeanPrec)
        Me.Controls.Add(Me.lblNumWetD12)
        Me.Controls.Add(Me.lblNumWetD11)
        Me.Controls.Add(Me.lblNumWetD10)
        Me.Controls.Add(Me.lblNumWetD9)
        Me.Controls.Add(Me.lblNumWetD8)
        Me.Controls.Add(Me.lblNumWetD7)
        Me.Controls.Add(Me.lblNumWetD6)
        Me.Controls.Add(Me.lblNumWetD5)
        Me.Controls.Add(Me.lblNumWetD4)
        Me.Controls.Add(Me.lblNumWetD3)
        Me.Controls.Add(Me.lblNumWetD2)
        Me.Controls.Add(Me.lblNumWetD1)
        Me.Controls.Add(Me.lblMeanP12)
        Me.Controls.Add(Me.lblMeanP11)
        Me.Controls.Add(Me.lblMeanP10)
        Me.Controls.Add(Me.lblMeanP9)
        Me.Controls.Add(Me.lblMeanP8)
        Me.Controls.Add(Me.lblMeanP7)
        Me.Controls.Add(Me.lblMeanP6)
        Me.Controls.Add(Me.lblMeanP5)
        Me.Controls.Add(Me.lblMeanP4)
        Me.Controls.Add(Me.lblMeanP3)
        Me.Controls.Add(Me.lblMeanP2)
        Me.Controls.Add(Me.lblMeanP1)
        Me.Controls.Add(Me.lblMeanMinT12)
        Me.Controls.Add(Me.lblMeanMinT11)
        Me.Controls.Add(Me.lblMeanMinT10)
        Me.Controls.Add(Me.lblMeanMinT9)
        Me.Controls.Add(Me.lblMeanMinT8)
        Me.Controls.Add(Me.lblMeanMinT7)
        Me.Controls.Add(Me.lblMeanMinT6)
        Me.Controls.Add(Me.lblMeanMinT5)
        Me.Controls.Add(Me.lblMeanMinT4)
        Me.Controls.Add(Me.lblMeanMinT3)
        Me.Controls.Add(Me.lblMeanMinT2)
        Me.Controls.Add(Me.lblMeanMinT1)
        Me.Controls.Add(Me.lblOCliFile)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.lblOLong)
        Me.Controls.Add(Me.lblOLat)
        Me.Controls.Add(Me.lblOElev)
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
        Me.Controls.Add(Me.lblMNWD)
        Me.Controls.Add(Me.lblMMP)
        Me.Controls.Add(Me.lblMMMT)
        Me.Controls.Add(Me.lblMMxT)
        Me.Controls.Add(Me.lblONWD)
        Me.Controls.Add(Me.lblOMP)
        Me.Controls.Add(Me.lblOMMT)
        Me.Controls.Add(Me.lblOMxMT)
        Me.Controls.Add(Me.lblMeanMaxT12)
        Me.Controls.Add(Me.lblMeanMaxT11)
        Me.Controls.Add(Me.lblMeanMaxT10)
        Me.Controls.Add(Me.lblMeanMaxT9)
        Me.Controls.Add(Me.lblMeanMaxT8)
        Me.Controls.Add(Me.lblMeanMaxT7)
        Me.Controls.Add(Me.lblMeanMaxT6)
        Me.Controls.Add(Me.lblMeanMaxT5)
        Me.Controls.Add(Me.lblMeanMaxT4)
        Me.Controls.Add(Me.lblMeanMaxT3)
        Me.Controls.Add(Me.lblMeanMaxT2)
        Me.Controls.Add(Me.lblMeanMaxT1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.lblColChng)
        Me.Controls.Add(Me.lblPElev)
        Me.Controls.Add(Me.txtMCliFile)
        Me.Controls.Add(Me.cmdGoPrism)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.chbxLapseRate)
        Me.Controls.Add(Me.lblPCli)
        Me.Controls.Add(Me.lblCElev)
        Me.Controls.Add(Me.lblCW)
        Me.Controls.Add(Me.lblCN)
        Me.Controls.Add(Me.lblCliPara)
        Me.Controls.Add(Me.txtPWetDays12)
        Me.Controls.Add(Me.txtPPrec12)
        Me.Controls.Add(Me.txtPMinT12)
        Me.Controls.Add(Me.txtPMaxT12)
        Me.Controls.Add(Me.txtPWetDays11)
        Me.Controls.Add(Me.txtPPrec11)
        Me.Controls.Add(Me.txtPMinT11)
        Me.Controls.Add(Me.txtPMaxT11)
        Me.Controls.Add(Me.txtPWetDays10)
        Me.Controls.Add(Me.txtPPrec10)
        Me.Controls.Add(Me.txtPMinT10)
        Me.Controls.Add(Me.txtPMaxT10)
        Me.Controls.Add(Me.txtPWetDays9)
        Me.Controls.Add(Me.txtPPrec9)
        Me.Controls.Add(Me.txtPMinT9)
        Me.Controls.Add(Me.txtPMaxT9)
        Me.Controls.Add(Me.txtPWetDays8)
        Me.Controls.Add(Me.txtPPrec8)
        Me.Controls.Add(Me.txtPMinT8)
        Me.Controls.Add(Me.txtPMaxT8)
        Me.Controls.Add(Me.txtPWetDays7)
        Me.Controls.Add(Me.txtPPrec7)
        Me.Controls.Add(Me.txtPMinT7)
        Me.Controls.Add(Me.txtPMaxT7)
        Me.Controls.Add(Me.txtPWetDays6)
        Me.Controls.Add(Me.txtPPrec6)
        Me.Controls.Add(Me.txtPMinT6)
        Me.Controls.Add(Me.txtPMaxT6)
        Me.Controls.Add(Me.txtPWetDays5)
        Me.Controls.Add(Me.txtPPrec5)
        Me.Controls.Add(Me.txtPMinT5)
        Me.Controls.Add(Me.txtPMaxT5)
        Me.Controls.Add(Me.txtPWetDays4)
        Me.Controls.Add(Me.txtPPrec4)
        Me.Controls.Add(Me.txtPMinT4)
        Me.Controls.Add(Me.txtPMaxT4)
        Me.Controls.Add(Me.txtPWetDays3)
        Me.Controls.Add(Me.txtPPrec3)
        Me.Controls.Add(Me.txtPMinT3)
        Me.Controls.Add(Me.txtPMaxT3)
        Me.Controls.Add(Me.txtPWetDays2)
        Me.Controls.Add(Me.txtPPrec2)
        Me.Controls.Add(Me.txtPMinT2)
        Me.Controls.Add(Me.txtPMaxT2)
        Me.Controls.Add(Me.txtPWetDays1)
        Me.Controls.Add(Me.txtPPrec1)
        Me.Controls.Add(Me.txtPMinT1)
        Me.Controls.Add(Me.txtPMaxT1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmStaCli"
        Me.Text = "Climate Modification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
