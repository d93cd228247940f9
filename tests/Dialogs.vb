Imports System.Windows.Forms

' Answers the program's message, input and file boxes while a call runs: each answer in turn, ""
' to take a box's offered text, else the text to type or the button to press. The texts the boxes
' showed are kept in Seen and written out.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As Queue(Of String)
    Private WithEvents Tick As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As String)
        Me.Answers = New Queue(Of String)(answers)
        Tick.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim controls = All(f).ToList()
            ' Mono draws a message box's text itself and keeps it in a field of its own.
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' An input box's text box, or a file dialog's file name box.
            Dim box = controls.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
            Seen.Add(If(text IsNot Nothing, CStr(text.GetValue(f)), String.Join(" ", controls.OfType(Of Label)().Select(Function(l) l.Text)) & If(box IsNot Nothing, " [" & box.Text & "]", "")))
            Console.WriteLine(Seen.Last())
            Dim reply As String = If(Answers.Count > 0, Answers.Dequeue(), "")
            If box IsNot Nothing AndAlso reply <> "" Then box.Text = reply
            Dim button = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
            If button Is Nothing Then button = If(TryCast(f.AcceptButton, Button), controls.OfType(Of Button)().First())
            button.PerformClick()
            Return
        Next
    End Sub

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand In All(child)
                Yield grand
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
    End Sub
End Class
