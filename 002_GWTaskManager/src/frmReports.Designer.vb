<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReports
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
    Friend WithEvents lstbxDisplay As System.Windows.Forms.ListBox
    Friend WithEvents lstbxReports As System.Windows.Forms.ListBox
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstbxReports = New System.Windows.Forms.ListBox()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lstbxDisplay = New System.Windows.Forms.ListBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstbxReports
        '
        Me.lstbxReports.Location = New System.Drawing.Point(16, 8)
        Me.lstbxReports.Name = "lstbxReports"
        Me.lstbxReports.Size = New System.Drawing.Size(176, 173)
        Me.lstbxReports.TabIndex = 0
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(16, 224)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(104, 24)
        Me.cmdShow.TabIndex = 1
        Me.cmdShow.Text = "&Show Report(s)"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(272, 224)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(104, 24)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "E&xit"
        '
        'lstbxDisplay
        '
        Me.lstbxDisplay.Location = New System.Drawing.Point(200, 8)
        Me.lstbxDisplay.Name = "lstbxDisplay"
        Me.lstbxDisplay.Size = New System.Drawing.Size(176, 173)
        Me.lstbxDisplay.TabIndex = 3
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(64, 184)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 24)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Add>>>"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(240, 184)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 24)
        Me.cmdRemove.TabIndex = 5
        Me.cmdRemove.Text = "<<Remove"
        '
        'frmReports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 253)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdRemove, Me.cmdAdd, Me.lstbxDisplay, Me.cmdExit, Me.cmdShow, Me.lstbxReports})
        Me.Name = "frmReports"
        Me.Text = "Available Reports"
        Me.ResumeLayout(False)
    End Sub

End Class
