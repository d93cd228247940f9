<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ChgHillPara
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdChgLand As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLand As System.Windows.Forms.Label
    Friend WithEvents lblSoil As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdChgSoil As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLand = New System.Windows.Forms.Label()
        Me.lblSoil = New System.Windows.Forms.Label()
        Me.cmdChgLand = New System.Windows.Forms.Button()
        Me.cmdChgSoil = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Landuse:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Current Soil:"
        '
        'lblLand
        '
        Me.lblLand.Location = New System.Drawing.Point(112, 16)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(176, 16)
        Me.lblLand.TabIndex = 2
        '
        'lblSoil
        '
        Me.lblSoil.Location = New System.Drawing.Point(112, 48)
        Me.lblSoil.Name = "lblSoil"
        Me.lblSoil.Size = New System.Drawing.Size(176, 16)
        Me.lblSoil.TabIndex = 3
        '
        'cmdChgLand
        '
        Me.cmdChgLand.Location = New System.Drawing.Point(296, 8)
        Me.cmdChgLand.Name = "cmdChgLand"
        Me.cmdChgLand.Size = New System.Drawing.Size(104, 24)
        Me.cmdChgLand.TabIndex = 4
        Me.cmdChgLand.Text = "Change &Land"
        '
        'cmdChgSoil
        '
        Me.cmdChgSoil.Location = New System.Drawing.Point(296, 40)
        Me.cmdChgSoil.Name = "cmdChgSoil"
        Me.cmdChgSoil.Size = New System.Drawing.Size(104, 24)
        Me.cmdChgSoil.TabIndex = 5
        Me.cmdChgSoil.Text = "Change &Soil"
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(416, 40)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(104, 24)
        Me.cmdDone.TabIndex = 6
        Me.cmdDone.Text = "&Done"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(416, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Cancel Changes"
        '
        'ChgHillPara
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 69)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.cmdDone, Me.cmdChgSoil, Me.cmdChgLand, Me.lblSoil, Me.lblLand, Me.Label2, Me.Label1})
        Me.Name = "ChgHillPara"
        Me.Text = "Hill"
        Me.ResumeLayout(False)
    End Sub

End Class
