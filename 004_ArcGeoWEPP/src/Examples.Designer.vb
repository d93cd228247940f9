Partial Class Examples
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
    Friend WithEvents lstExamples As System.Windows.Forms.ListBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstExamples = New System.Windows.Forms.ListBox
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstExamples
        '
        Me.lstExamples.Location = New System.Drawing.Point(8, 8)
        Me.lstExamples.Name = "lstExamples"
        Me.lstExamples.Size = New System.Drawing.Size(276, 160)
        Me.lstExamples.TabIndex = 0
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(104, 176)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(80, 32)
        Me.cmdOpen.TabIndex = 1
        Me.cmdOpen.Text = "&Open"
        '
        'Examples
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 216)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstExamples, Me.cmdOpen})
        Me.Name = "Examples"
        Me.Text = "Example Projects"
        Me.ResumeLayout(False)

    End Sub

End Class
