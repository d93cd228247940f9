Partial Public Class frmStaCli

    ''' <summary>
    ''' Scaling always starts from the lblMeanP labels, which hold the station values, not from the
    ''' text boxes. Percentages therefore never compound: entering 10 twice gives +10%, not +21%.
    ''' </summary>
    Private Sub cmdChgMeanP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChgMeanP.Click
        'Modifies the Mean Precipitation column

        On Error GoTo ErrorHandlerSub

        ' Seeded from the button caption, so the InputBox offers the last percentage applied, "%"
        ' sign included. That sign is stripped again below.
        Dim CurrentPercent As String
        Dim VerifyPercent As Double
        Dim Count As Integer
        Dim TempMP(12) As String  ' Placeholder for mean precipitation variable
        Dim TempString As String                 ' Placeholder for changed variable
        Dim Instructions As String = "Enter the amount you wish to modify the entire column by. "
        Instructions += "Note: This is the TOTAL the original station information will be modified by, "
        Instructions += "not how much will be added to the current column's values."
        Dim ReturnPercent As String
        Dim TempP As Double

        ' Set variable to start value
        CurrentPercent = cmdChgMeanP.Text

        ' Mean Precip
        ReturnPercent = InputBox(Instructions, "Modified Mean Precipitation Column (Percentage)", CurrentPercent)

        ' Place info from form into temporary variable to be modified
        TempMP(0) = lblMeanP1.Text
        TempMP(1) = lblMeanP2.Text
        TempMP(2) = lblMeanP3.Text
        TempMP(3) = lblMeanP4.Text
        TempMP(4) = lblMeanP5.Text
        TempMP(5) = lblMeanP6.Text
        TempMP(6) = lblMeanP7.Text
        TempMP(7) = lblMeanP8.Text
        TempMP(8) = lblMeanP9.Text
        TempMP(9) = lblMeanP10.Text
        TempMP(10) = lblMeanP11.Text
        TempMP(11) = lblMeanP12.Text

        ' Cancelling the InputBox or leaving it empty returns "". Scaling is then skipped, but the
        ' unscaled label values are still written to the text boxes, which resets the column.
        ' Converting the stripped text to Double throws on non-numeric input and jumps to
        ' ErrorHandlerSub before the caption or any text box changes.
        If ReturnPercent <> "" Then

            ' Remove all percent signs
            ' (user may enter one for visual aspect, or by custom)
            VerifyPercent = Replace(ReturnPercent, "%", "")

            ' Change the value of the button to show what percent has been changed by
            cmdChgMeanP.Text = (FormatNumber(VerifyPercent, 2, TriState.True)) + "%"

            For Count = 0 To 11
                TempString = TempMP(Count)
                TempP = CDbl(TempString)

                ' Example: 2.50 at 10 gives 2.75; 2.50 at -20 gives 2.00.
                TempP = TempP + (TempP * (VerifyPercent / 100))

                ' Rounds to two decimals. Digit grouping follows regional settings.
                TempString = FormatNumber(TempP, 2)
                TempMP(Count) = TempString
            Next

        End If

        ' Place new values into form
        txtPPrec1.Text = TempMP(0)
        txtPPrec2.Text = TempMP(1)
        txtPPrec3.Text = TempMP(2)
        txtPPrec4.Text = TempMP(3)
        txtPPrec5.Text = TempMP(4)
        txtPPrec6.Text = TempMP(5)
        txtPPrec7.Text = TempMP(6)
        txtPPrec8.Text = TempMP(7)
        txtPPrec9.Text = TempMP(8)
        txtPPrec10.Text = TempMP(9)
        txtPPrec11.Text = TempMP(10)
        txtPPrec12.Text = TempMP(11)
        Exit Sub

ErrorHandlerSub:
        MsgBox("You did not enter a number (percentage). Please try again.", MsgBoxStyle.Critical, Title:="Error. Try Again.")
    End Sub

    ''' <summary>
    ''' Same rules as the mean precipitation column, applied to the lblNumWetD labels. Results keep
    ''' two decimals, so a day count can come out fractional: 8 days at 15 gives 9.20.
    ''' </summary>
    Private Sub cmdChgNumWDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChgNumWDs.Click
        'Modifies the Number of Wet Days column

        On Error GoTo ErrorHandlerSub

        Dim CurrentPercent As String
        Dim VerifyPercent As Double
        Dim Count As Integer
        Dim TempP(12) As String
        Dim TempString As String
        Dim Instructions As String = "Enter the amount you wish to modify the entire column by. "
        Instructions += "Note: This is the TOTAL the original station information will be modified by, "
        Instructions += "not how much will be added to the current column's values."
        Dim ReturnPercent As String
        Dim TempD As Double

        ' Set variable to start value
        CurrentPercent = cmdChgNumWDs.Text

        ' Number of wet days
        ReturnPercent = InputBox(Instructions, "Modified Number of Wet Days Column (Percentage)", CurrentPercent)

        ' Place info from form into temporary variable to be modified
        TempP(0) = lblNumWetD1.Text
        TempP(1) = lblNumWetD2.Text
        TempP(2) = lblNumWetD3.Text
        TempP(3) = lblNumWetD4.Text
        TempP(4) = lblNumWetD5.Text
        TempP(5) = lblNumWetD6.Text
        TempP(6) = lblNumWetD7.Text
        TempP(7) = lblNumWetD8.Text
        TempP(8) = lblNumWetD9.Text
        TempP(9) = lblNumWetD10.Text
        TempP(10) = lblNumWetD11.Text
        TempP(11) = lblNumWetD12.Text

        If ReturnPercent <> "" Then

            ' Remove all percent signs
            ' (user may enter one for visual aspect, or by custom)
            VerifyPercent = Replace(ReturnPercent, "%", "")

            ' Change the value of the button to show what percent has been changed by
            cmdChgNumWDs.Text = (FormatNumber(VerifyPercent, 2, TriState.True)) + "%"

            For Count = 0 To 11
                TempString = TempP(Count)
                TempD = CDbl(TempString)

                TempD = TempD + (TempD * (VerifyPercent / 100))

                TempString = FormatNumber(TempD, 2)
                TempP(Count) = TempString
            Next

        End If

        ' Place new values into form
        txtPWetDays1.Text = TempP(0)
        txtPWetDays2.Text = TempP(1)
        txtPWetDays3.Text = TempP(2)
        txtPWetDays4.Text = TempP(3)
        txtPWetDays5.Text = TempP(4)
        txtPWetDays6.Text = TempP(5)
        txtPWetDays7.Text = TempP(6)
        txtPWetDays8.Text = TempP(7)
        txtPWetDays9.Text = TempP(8)
        txtPWetDays10.Text = TempP(9)
        txtPWetDays11.Text = TempP(10)
        txtPWetDays12.Text = TempP(11)
        Exit Sub

ErrorHandlerSub:
        MsgBox("You did not enter a number (percentage). Please try again.", MsgBoxStyle.Critical, Title:="Error. Try Again.")
    End Sub

    Private Sub lblMElev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMElev.TextChanged
        ' IsNumeric("") is False, so clearing the box reverts it at once to lblOElev.
        If Not IsNumeric(lblMElev.Text) Then
            MsgBox("You have entered an invalid elevation.", MsgBoxStyle.Critical, _
            Title:="Non-numeric Value Entered")

            ' Setting Text raises TextChanged again. That nested call passes only if lblOElev
            ' holds a number.
            lblMElev.Text = lblOElev.Text
        End If
    End Sub

    ''' <summary>
    ''' Writes the modified climate as a PAR file in the project, named by txtMCliFile: the lines of
    ''' the station's file with the modified location and elevation, MEAN P as the month's
    ''' precipitation over its wet days, P(W/D) such that the month has the modified wet days while
    ''' P(W/W) keeps its value, and the modified temperatures; every other line as it was. Then the
    ''' program ends as Exit does.
    ''' </summary>
    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click

        On Error GoTo ErrorHandlerSub

        Dim Lines() As String = IO.File.ReadAllLines(CliFileName)
        Dim MeanP(11), PWetDry(11), MaxT(11), MinT(11) As Double
        Dim WetDays, Fraction As Double
        Dim Count As Integer

        For Count = 0 To 11
            WetDays = CDbl(Controls.Find("txtPWetDays" & (Count + 1), True)(0).Text)
            MeanP(Count) = CDbl(Controls.Find("txtPPrec" & (Count + 1), True)(0).Text) / WetDays
            Fraction = WetDays / DaysInMonth(Count)
            PWetDry(Count) = Fraction * (1 - PWW(Count + 1)) / (1 - Fraction)
            MaxT(Count) = CDbl(Controls.Find("txtPMaxT" & (Count + 1), True)(0).Text)
            MinT(Count) = CDbl(Controls.Find("txtPMinT" & (Count + 1), True)(0).Text)
        Next

        Lines(1) = SetParValue(Lines(1), "LATT", LatitudeString(Format(CDbl(lblMLat.Text), "0.00")))
        Lines(1) = SetParValue(Lines(1), "LONG", LongitudeString(Format(-CDbl(lblMLong.Text), "0.00")))
        Lines(2) = SetParValue(Lines(2), "ELEVATION", Format(CDbl(lblMElev.Text), "0") & ".")
        For Count = 3 To Lines.Length - 1
            Select Case Trim(Mid(Lines(Count), 1, 8))
                Case "MEAN P"
                    Lines(Count) = ParRow(Lines(Count), MeanP)
                Case "P(W/D)"
                    Lines(Count) = ParRow(Lines(Count), PWetDry)
                Case "TMAX AV"
                    Lines(Count) = ParRow(Lines(Count), MaxT)
                Case "TMIN AV"
                    Lines(Count) = ParRow(Lines(Count), MinT)
            End Select
        Next
        IO.File.WriteAllLines(ProjectDir & Trim(txtMCliFile.Text) & ".par", Lines)

        ExitPrism()

        Exit Sub

ErrorHandlerSub:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECAccept", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ' A PAR row's label with twelve new values in its 6-character columns, two decimals each.
    Private Function ParRow(ByVal Line As String, ByVal Values() As Double) As String
        Return Mid(Line, 1, 8) & String.Concat(Values.Select(Function(v) String.Format("{0,6:F2}", v))) & Mid(Line, 81)
    End Function

    Private Sub frmStaCli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
