Partial Public Class Form1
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

    Friend WithEvents lstbxReports As System.Windows.Forms.ListBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdPrevRep As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lstbxDisplay As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstbxReports = New System.Windows.Forms.ListBox
        Me.lstbxDisplay = New System.Windows.Forms.ListBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdShow = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdPrevRep = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstbxReports
        '
        Me.lstbxReports.Location = New System.Drawing.Point(8, 32)
        Me.lstbxReports.Name = "lstbxReports"
        Me.lstbxReports.Size = New System.Drawing.Size(176, 173)
        Me.lstbxReports.TabIndex = 0
        '
        'lstbxDisplay
        '
        Me.lstbxDisplay.Location = New System.Drawing.Point(200, 32)
        Me.lstbxDisplay.Name = "lstbxDisplay"
        Me.lstbxDisplay.Size = New System.Drawing.Size(176, 173)
        Me.lstbxDisplay.TabIndex = 1
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(48, 208)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(96, 24)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Add >>>"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(240, 208)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(96, 24)
        Me.cmdRemove.TabIndex = 3
        Me.cmdRemove.Text = "<<<Remove"
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(16, 240)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(96, 32)
        Me.cmdShow.TabIndex = 4
        Me.cmdShow.Text = "&Show Reports"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(272, 240)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(96, 32)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "E&xit"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Available Reports"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(232, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Reports to be Displayed"
        '
        'cmdPrevRep
        '
        Me.cmdPrevRep.Location = New System.Drawing.Point(144, 240)
        Me.cmdPrevRep.Name = "cmdPrevRep"
        Me.cmdPrevRep.Size = New System.Drawing.Size(88, 32)
        Me.cmdPrevRep.TabIndex = 8
        Me.cmdPrevRep.Text = "&Previous Reports"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 273)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdPrevRep, Me.Label2, Me.Label1, Me.cmdExit, Me.cmdShow, Me.cmdRemove, Me.cmdAdd, Me.lstbxDisplay, Me.lstbxReports})
        Me.Name = "Form1"
        Me.Text = "Select Reports to Display"
        Me.ResumeLayout(False)

    End Sub

End Class
