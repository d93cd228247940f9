' Lets the user adjust a station's twelve monthly climate values before use: maximum and minimum
' temperature, precipitation and wet days. Station figures sit in read-only labels (lblMean...,
' lblNumWetD...), and the working copies sit in txtP... text boxes. Most handlers copy one column
' into a 13-slot string array, transform it, and write it back. The cmdChg... buttons both start a
' change and show the current offset or annual total, so their text is state that later clicks
' read back. cmdGoPrism_Click validates a changed location, fills PrismGrid and shows it modally;
' cmdChgAnnMeanP_Click reads PrismGrid's labels when lblMMP begins with "PRISM".
Option Strict Off
Option Explicit On
Partial Public Class frmStaCli
    ''' <summary>
    ''' Returns every editable column to the station values and zeroes the column-change buttons.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click

        ' A failure anywhere in the copy goes to ECClearStaCli, which reports the handler's code
        ' and ends through ExitPrism.
        On Error GoTo ECClearStaCli
        cmdChgMaxT.Text = "0.00"
        cmdChgMinT.Text = "0.00"
        cmdChgMeanP.Text = "0%"
        cmdChgNumWDs.Text = "0%"
        txtPMaxT1.Text = lblMeanMaxT1.Text
        txtPMaxT2.Text = lblMeanMaxT2.Text
        txtPMaxT3.Text = lblMeanMaxT3.Text
        txtPMaxT4.Text = lblMeanMaxT4.Text
        txtPMaxT5.Text = lblMeanMaxT5.Text
        txtPMaxT6.Text = lblMeanMaxT6.Text
        txtPMaxT7.Text = lblMeanMaxT7.Text
        txtPMaxT8.Text = lblMeanMaxT8.Text
        txtPMaxT9.Text = lblMeanMaxT9.Text
        txtPMaxT10.Text = lblMeanMaxT10.Text
        txtPMaxT11.Text = lblMeanMaxT11.Text
        txtPMaxT12.Text = lblMeanMaxT12.Text
        txtPMinT1.Text = lblMeanMinT1.Text
        txtPMinT2.Text = lblMeanMinT2.Text
        txtPMinT3.Text = lblMeanMinT3.Text
        txtPMinT4.Text = lblMeanMinT4.Text
        txtPMinT5.Text = lblMeanMinT5.Text
        txtPMinT6.Text = lblMeanMinT6.Text
        txtPMinT7.Text = lblMeanMinT7.Text
        txtPMinT8.Text = lblMeanMinT8.Text
        txtPMinT9.Text = lblMeanMinT9.Text
        txtPMinT10.Text = lblMeanMinT10.Text
        txtPMinT11.Text = lblMeanMinT11.Text
        txtPMinT12.Text = lblMeanMinT12.Text
        txtPPrec1.Text = lblMeanP1.Text
        txtPPrec2.Text = lblMeanP2.Text
        txtPPrec3.Text = lblMeanP3.Text
        txtPPrec4.Text = lblMeanP4.Text
        txtPPrec5.Text = lblMeanP5.Text
        txtPPrec6.Text = lblMeanP6.Text
        txtPPrec7.Text = lblMeanP7.Text
        txtPPrec8.Text = lblMeanP8.Text
        txtPPrec9.Text = lblMeanP9.Text
        txtPPrec10.Text = lblMeanP10.Text
        txtPPrec11.Text = lblMeanP11.Text
        txtPPrec12.Text = lblMeanP12.Text
        ' The annual button must be restored with the monthly boxes, because cmdChgAnnMeanP_Click
        ' uses its text as the base for proportional scaling.
        cmdChgAnnMeanP.Text = lblAnnualMeanPrec.Text
        txtPWetDays1.Text = lblNumWetD1.Text
        txtPWetDays2.Text = lblNumWetD2.Text
        txtPWetDays3.Text = lblNumWetD3.Text
        txtPWetDays4.Text = lblNumWetD4.Text
        txtPWetDays5.Text = lblNumWetD5.Text
        txtPWetDays6.Text = lblNumWetD6.Text
        txtPWetDays7.Text = lblNumWetD7.Text
        txtPWetDays8.Text = lblNumWetD8.Text
        txtPWetDays9.Text = lblNumWetD9.Text
        txtPWetDays10.Text = lblNumWetD10.Text
        txtPWetDays11.Text = lblNumWetD11.Text
        txtPWetDays12.Text = lblNumWetD12.Text
        ' Same pairing for wet days: cmdChgAnnNumWDs_Click divides by this text, so it has to
        ' match the restored months.
        cmdChgAnnNumWDs.Text = lblAnnualWetD.Text

        Exit Sub
ECClearStaCli:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECClearStaCli", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub


    ''' <summary>
    ''' Opens the help page by running explorer on a quoted path, so spaces in GeoWEPPDir survive.
    ''' GeoWEPPDir is joined directly, so it must end with a path separator.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

        On Error GoTo ECHelpStaCli
        webpage = "explorer """ & GeoWEPPDir & "PRISM_Files\PrismHelp2.htm"""
        ' Shell starts the process and returns at once, so the form stays usable while the help is
        ' open.
        Shell(webpage, AppWinStyle.MaximizedFocus)

        Exit Sub
ECHelpStaCli:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECHelpStaCli", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' The location is checked and the PRISM grid rebuilt only when a location label differs from
    ''' its original. The test is a text comparison, so "40" against "40.0" counts as a change.
    ''' Otherwise the grid from the previous run is shown again.
    ''' </summary>
    Private Sub cmdGoPrism_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGoPrism.Click

        On Error GoTo ECGoPrism
        Dim IsNumber As Boolean
        ' Thirteen slots: indexes 0 to 11 hold the monthly station precipitation and index 12
        ' holds the annual total.
        Dim OrigStaMonData(12) As String

        ' Each failed check below puts the original text back and exits before the grid is built
        ' or shown.
        If (lblMLat.Text <> lblOLat.Text) Or (lblMLong.Text <> lblOLong.Text) Then 'if sta li changed...
            IsNumber = IsNumeric(lblMLat.Text) 'DETERMINING THAT LAT AND LONG ARE NUMBER
            If IsNumber = False Then
                MsgBox("The latitude you entered is not a number. Please try again.", MsgBoxStyle.Critical, "Latitude is Not in Number Format") 'latitude not a number
                lblMLat.Text = lblOLat.Text 'resets lblMLat to its original number if it is not a number
                Exit Sub
            End If 'IsNumber = False

            IsNumber = IsNumeric(lblMLong.Text)
            If IsNumber = False Then
                MsgBox("The longitude you entered is not a number. Please try again.", MsgBoxStyle.Critical, "Longitude is Not in Number Format") 'longitude not a number
                lblMLong.Text = lblOLong.Text 'resets lblMLong to its original number if it is not a number
                Exit Sub
            End If 'IsNumber = False

            ' CDbl succeeds here because IsNumeric has already passed. The latitude must lie
            ' within 24.2 to 49.7 inclusive.
            If (CDbl(lblMLat.Text) < 24.2) Or (CDbl(lblMLat.Text) > 49.7) Then
                MsgBox("The latitude you provided is not within the accepted range. Plaes enter a new latitude.", MsgBoxStyle.Critical, "Latitude Out of Range") 'if the latitude for the Sta Lo is out of accepted range.
                lblMLat.Text = lblOLat.Text
                Exit Sub
            End If

            ' Longitude is entered as a positive number; for example, -96.7 fails the 66.5 lower
            ' bound and is rejected.
            If (CDbl(lblMLong.Text) < 66.5) Or (CDbl(lblMLong.Text) > 125.5) Then
                MsgBox("The longitude you provided is not within the accepted range. Plaes enter a new longitude.", MsgBoxStyle.Critical, "Longitude Out of Range") 'if the longitude for the Sta Lo is out of accepted range.
                lblMLong.Text = lblOLong.Text
                Exit Sub
            End If

            OrigStaMonData(0) = lblMeanP1.Text
            OrigStaMonData(1) = lblMeanP2.Text
            OrigStaMonData(2) = lblMeanP3.Text
            OrigStaMonData(3) = lblMeanP4.Text
            OrigStaMonData(4) = lblMeanP5.Text
            OrigStaMonData(5) = lblMeanP6.Text
            OrigStaMonData(6) = lblMeanP7.Text
            OrigStaMonData(7) = lblMeanP8.Text
            OrigStaMonData(8) = lblMeanP9.Text
            OrigStaMonData(9) = lblMeanP10.Text
            OrigStaMonData(10) = lblMeanP11.Text
            OrigStaMonData(11) = lblMeanP12.Text
            OrigStaMonData(12) = lblAnnualMeanPrec.Text
            ' Both values are stored as text; the longitude gets a "-" prefix, so an entry of 96.7
            ' becomes "-96.7".
            OutletLat = lblMLat.Text
            OutletLong = "-" & lblMLong.Text
            PopulatePrismGrid(OrigStaMonData)
        End If

        ' ShowDialog blocks until PrismGrid is closed or hidden, and only then does the line after
        ' it run.
        Me.Hide() 'user will not be able to see this form.
        PrismGrid.ShowDialog()
        ' Mono leaves this form disabled after the dialog, which is hidden rather than closed.
        Me.Enabled = True

        Exit Sub
ECGoPrism:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECGoPrism", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' Deletes NotDone.txt from ProjectDir, then End stops the application at once, so Exit Sub is
    ''' reached only if the deletion raises an error.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        On Error GoTo ECExitStaCli
        ' File.Delete does not fail when the file is absent, but it does fail on a missing
        ' directory or a locked file, and that leads to ECExitStaCli.
        System.IO.File.Delete(ProjectDir & "NotDone.txt")
        End

        Exit Sub
ECExitStaCli:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECExitStaCli", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' Shifts both temperature columns for the difference between two elevations. Checking
    ''' subtracts the shift and unchecking adds it back. The elevations are read in feet and divided
    ''' by 3.28 to get metres. The rates are 5 and 6 degrees C per 1000 m, times 1.8 for Fahrenheit
    ''' steps. Example: previous 3280 ft (1000 m) and new 6560 ft (2000 m) give a minimum shift of
    ''' 9.00 and a maximum shift of 10.80, so checking lowers January's minimum from 30.00 to 21.00.
    ''' </summary>
    Private Sub chbxLapseRate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chbxLapseRate.CheckedChanged

        On Error GoTo EClapseRate
        Dim I As Integer
        Dim prevElev As Double
        Dim mElev As Double
        Dim mTrf As Double
        Dim MaxTrf As Double
        Dim SMaxT(12) As String
        Dim SMinT(12) As String

        ' With Option Strict Off, the label text converts to Double implicitly. Non-numeric text
        ' raises an error, which leads to EClapseRate and ExitPrism.
        mElev = lblMElev.Text
        prevElev = lblPrevElev.Text
        prevElev /= 3.28
        mElev /= 3.28
        ' The current text boxes are used, not the station labels, so the shift stacks on top of
        ' any column change already applied.
        SMinT(0) = txtPMinT1.Text
        SMinT(1) = txtPMinT2.Text
        SMinT(2) = txtPMinT3.Text
        SMinT(3) = txtPMinT4.Text
        SMinT(4) = txtPMinT5.Text
        SMinT(5) = txtPMinT6.Text
        SMinT(6) = txtPMinT7.Text
        SMinT(7) = txtPMinT8.Text
        SMinT(8) = txtPMinT9.Text
        SMinT(9) = txtPMinT10.Text
        SMinT(10) = txtPMinT11.Text
        SMinT(11) = txtPMinT12.Text
        SMaxT(0) = txtPMaxT1.Text
        SMaxT(1) = txtPMaxT2.Text
        SMaxT(2) = txtPMaxT3.Text
        SMaxT(3) = txtPMaxT4.Text
        SMaxT(4) = txtPMaxT5.Text
        SMaxT(5) = txtPMaxT6.Text
        SMaxT(6) = txtPMaxT7.Text
        SMaxT(7) = txtPMaxT8.Text
        SMaxT(8) = txtPMaxT9.Text
        SMaxT(9) = txtPMaxT10.Text
        SMaxT(10) = txtPMaxT11.Text
        SMaxT(11) = txtPMaxT12.Text

        If chbxLapseRate.Checked = True Then
            ' The shift is rounded to 2 decimals before use. The same rounded amount is added back
            ' on uncheck, so a toggle pair restores the values exactly if both elevation labels
            ' are unchanged in between.
            mTrf = CDbl(FormatNumber(-5 * ((prevElev - mElev) / 1000) * 1.8, 2)) 'LapseRate every 1000 meters temperature decreases 5 degreesC
            For I = 0 To 11
                SMinT(I) = FormatNumber(CDbl(SMinT(I)) - mTrf, 2)
            Next I
            txtPMinT1.Text = SMinT(0)
            txtPMinT2.Text = SMinT(1)
            txtPMinT3.Text = SMinT(2)
            txtPMinT4.Text = SMinT(3)
            txtPMinT5.Text = SMinT(4)
            txtPMinT6.Text = SMinT(5)
            txtPMinT7.Text = SMinT(6)
            txtPMinT8.Text = SMinT(7)
            txtPMinT9.Text = SMinT(8)
            txtPMinT10.Text = SMinT(9)
            txtPMinT11.Text = SMinT(10)
            txtPMinT12.Text = SMinT(11)

            MaxTrf = CDbl(FormatNumber(-6 * ((prevElev - mElev) / 1000) * 1.8, 2)) 'LapseRate every 1000 meters temperature decreases 6 degreesC
            For I = 0 To 11
                SMaxT(I) = FormatNumber(CDbl(SMaxT(I)) - MaxTrf, 2)
            Next I
            txtPMaxT1.Text = SMaxT(0)
            txtPMaxT2.Text = SMaxT(1)
            txtPMaxT3.Text = SMaxT(2)
            txtPMaxT4.Text = SMaxT(3)
            txtPMaxT5.Text = SMaxT(4)
            txtPMaxT6.Text = SMaxT(5)
            txtPMaxT7.Text = SMaxT(6)
            txtPMaxT8.Text = SMaxT(7)
            txtPMaxT9.Text = SMaxT(8)
            txtPMaxT10.Text = SMaxT(9)
            txtPMaxT11.Text = SMaxT(10)
            txtPMaxT12.Text = SMaxT(11)
        Else
            ' Reverses the checked branch with the same formula, so the two branches must keep
            ' identical rates.
            mTrf = CDbl(FormatNumber(-5 * ((prevElev - mElev) / 1000) * 1.8, 2))
            For I = 0 To 11
                SMinT(I) = FormatNumber(CDbl(SMinT(I)) + mTrf, 2)
            Next I
            txtPMinT1.Text = SMinT(0)
            txtPMinT2.Text = SMinT(1)
            txtPMinT3.Text = SMinT(2)
            txtPMinT4.Text = SMinT(3)
            txtPMinT5.Text = SMinT(4)
            txtPMinT6.Text = SMinT(5)
            txtPMinT7.Text = SMinT(6)
            txtPMinT8.Text = SMinT(7)
            txtPMinT9.Text = SMinT(8)
            txtPMinT10.Text = SMinT(9)
            txtPMinT11.Text = SMinT(10)
            txtPMinT12.Text = SMinT(11)

            MaxTrf = CDbl(FormatNumber(-6 * ((prevElev - mElev) / 1000) * 1.8, 2)) 'LapseRate every 1000 meters temperature decreases 6 degreesC
            For I = 0 To 11
                SMaxT(I) = FormatNumber(CDbl(SMaxT(I)) + MaxTrf, 2)
            Next I
            txtPMaxT1.Text = SMaxT(0)
            txtPMaxT2.Text = SMaxT(1)
            txtPMaxT3.Text = SMaxT(2)
            txtPMaxT4.Text = SMaxT(3)
            txtPMaxT5.Text = SMaxT(4)
            txtPMaxT6.Text = SMaxT(5)
            txtPMaxT7.Text = SMaxT(6)
            txtPMaxT8.Text = SMaxT(7)
            txtPMaxT9.Text = SMaxT(8)
            txtPMaxT10.Text = SMaxT(9)
            txtPMaxT11.Text = SMaxT(10)
            txtPMaxT12.Text = SMaxT(11)
        End If

        Exit Sub
EClapseRate:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECLapseRate", MsgBoxStyle.Critical, "Error")
        ExitPrism()
    End Sub

    ''' <summary>
    ''' Scales all twelve precipitation boxes so they sum in proportion to a new annual amount. A
    ''' blank reply (Cancel) changes nothing. A reply of -1 restores values from PRISM or from the
    ''' station.
    ''' </summary>
    Private Sub cmdChgAnnMeanP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChgAnnMeanP.Click

        On Error GoTo NotNumeric
        Dim OrigStr As String
        Dim I As Integer
        Dim OrigAnnMeanP As Double
        Dim SMeanP(12) As String
        Dim NewAnnMeanP As Double
        Dim dblMeanP As Double
        Dim strMeanP As String
        Dim UsePrismData As Boolean
        Dim mesg As String

        UsePrismData = True
        mesg = "Enter the NEW annual precipitation amount. "
        mesg += "Note: Enter -1 to reset to the original station or PRISM values."
        OrigStr = cmdChgAnnMeanP.Text
        ' The current annual text is the divisor for scaling; if it or the reply is not a number,
        ' NotNumeric shows a message and the form is left as it was.
        OrigAnnMeanP = CDbl(OrigStr)
        strMeanP = InputBox(mesg, "Modified Annual Precipitation", OrigStr)

        If strMeanP = "" Then
            'Do Nathing
        ElseIf CDbl(strMeanP) = -1 Then 'reset values based on PRISM data
            ' Only the first five characters are compared. The PRISM choice is offered only when
            ' lblMMP starts with "PRISM"; in every other case the station values are restored.
            If Mid(lblMMP.Text, 1, 5) = "PRISM" Then
                If MsgBox("Click Yes to use PRISM data. Click No to use Original Station Data.", MsgBoxStyle.YesNo, "Use PRISM Data?") = MsgBoxResult.Yes Then
                    ' Setting this flag to False marks that PRISM values were copied, which skips
                    ' the station copy below. On No, or without the PRISM prefix, it stays True.
                    UsePrismData = False
                    txtPPrec1.Text = PrismGrid.lblPMP1.Text
                    txtPPrec2.Text = PrismGrid.lblPMP2.Text
                    txtPPrec3.Text = PrismGrid.lblPMP3.Text
                    txtPPrec4.Text = PrismGrid.lblPMP4.Text
                    txtPPrec5.Text = PrismGrid.lblPMP5.Text
                    txtPPrec6.Text = PrismGrid.lblPMP6.Text
                    txtPPrec7.Text = PrismGrid.lblPMP7.Text
                    txtPPrec8.Text = PrismGrid.lblPMP8.Text
                    txtPPrec9.Text = PrismGrid.lblPMP9.Text
                    txtPPrec10.Text = PrismGrid.lblPMP10.Text
                    txtPPrec11.Text = PrismGrid.lblPMP11.Text
                    txtPPrec12.Text = PrismGrid.lblPMP12.Text
                    cmdChgAnnMeanP.Text = PrismGrid.lblPMPAnnual.Text
                End If
            End If
            If UsePrismData = True Then 'otherwise user clicked no, and wants to use original station data
                txtPPrec1.Text = lblMeanP1.Text
                txtPPrec2.Text = lblMeanP2.Text
                txtPPrec3.Text = lblMeanP3.Text
                txtPPrec4.Text = lblMeanP4.Text
                txtPPrec5.Text = lblMeanP5.Text
                txtPPrec6.Text = lblMeanP6.Text
                txtPPrec7.Text = lblMeanP7.Text
                txtPPrec8.Text = lblMeanP8.Text
                txtPPrec9.Text = lblMeanP9.Text
                txtPPrec10.Text = lblMeanP10.Text
                txtPPrec11.Text = lblMeanP11.Text
                txtPPrec12.Text = lblMeanP12.Text
                cmdChgAnnMeanP.Text = lblAnnualMeanPrec.Text
            End If
        Else 'change column values
            SMeanP(0) = txtPPrec1.Text
            SMeanP(1) = txtPPrec2.Text
            SMeanP(2) = txtPPrec3.Text
            SMeanP(3) = txtPPrec4.Text
            SMeanP(4) = txtPPrec5.Text
            SMeanP(5) = txtPPrec6.Text
            SMeanP(6) = txtPPrec7.Text
            SMeanP(7) = txtPPrec8.Text
            SMeanP(8) = txtPPrec9.Text
            SMeanP(9) = txtPPrec10.Text
            SMeanP(10) = txtPPrec11.Text
            SMeanP(11) = txtPPrec12.Text
            If strMeanP <> "" Then
                NewAnnMeanP = CDbl(strMeanP)
                For I = 0 To 11
                    strMeanP = SMeanP(I) 'assign the temp string to the array of strings
                    dblMeanP = CDbl(strMeanP)
                    ' Each month keeps its share of the annual total. Example: original annual
                    ' 800, January 50 and new annual 1000 give 50 / 800 * 1000 = 62.50.
                    dblMeanP = (dblMeanP / OrigAnnMeanP) * NewAnnMeanP
                    strMeanP = FormatNumber(dblMeanP, 2)
                    SMeanP(I) = strMeanP
                Next I
                ' The new total becomes the base for the next change, so changes compound.
                ' Continuing the example, going from 1000 to 900 turns 62.50 into 56.25.
                cmdChgAnnMeanP.Text = FormatNumber(NewAnnMeanP, 2, TriState.True)
            End If
            txtPPrec1.Text = SMeanP(0)
            txtPPrec2.Text = SMeanP(1)
            txtPPrec3.Text = SMeanP(2)
            txtPPrec4.Text = SMeanP(3)
            txtPPrec5.Text = SMeanP(4)
            txtPPrec6.Text = SMeanP(5)
            txtPPrec7.Text = SMeanP(6)
            txtPPrec8.Text = SMeanP(7)
            txtPPrec9.Text = SMeanP(8)
            txtPPrec10.Text = SMeanP(9)
            txtPPrec11.Text = SMeanP(10)
            txtPPrec12.Text = SMeanP(11)
        End If

        Exit Sub
NotNumeric:
        MsgBox("You did not enter a number. Please try again.", MsgBoxStyle.Critical, "Error. Try Again.")
    End Sub

    ''' <summary>
    ''' Proportional rescaling of the monthly wet-day counts to a new annual count, with the same
    ''' blank and -1 rules as precipitation. The -1 reply has no PRISM option.
    ''' </summary>
    Private Sub cmdChgAnnNumWDs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChgAnnNumWDs.Click

        On Error GoTo NaN
        Dim OrigStr As String
        Dim I As Integer
        Dim OrigAnnNumWD As Double
        Dim SNumWD(12) As String
        Dim NewAnnNumWD As Double
        Dim dblNumWD As Double
        Dim strNumWD As String
        Dim mesg As String

        mesg = "Enter the NEW annual number of wet days amount. "
        mesg += "Note: Enter -1 to reset to the original station values."
        OrigStr = cmdChgAnnNumWDs.Text
        ' A non-numeric button text or reply jumps to NaN, which only reports the problem and
        ' leaves the boxes unchanged.
        OrigAnnNumWD = CDbl(OrigStr)
        strNumWD = InputBox(mesg, "Modified Annual Precipitation", OrigStr)
        If strNumWD = "" Then
            'Do Nathing
        ElseIf CDbl(strNumWD) = -1 Then 'reset values based on original station information
            txtPWetDays1.Text = lblNumWetD1.Text
            txtPWetDays2.Text = lblNumWetD2.Text
            txtPWetDays3.Text = lblNumWetD3.Text
            txtPWetDays4.Text = lblNumWetD4.Text
            txtPWetDays5.Text = lblNumWetD5.Text
            txtPWetDays6.Text = lblNumWetD6.Text
            txtPWetDays7.Text = lblNumWetD7.Text
            txtPWetDays8.Text = lblNumWetD8.Text
            txtPWetDays9.Text = lblNumWetD9.Text
            txtPWetDays10.Text = lblNumWetD10.Text
            txtPWetDays11.Text = lblNumWetD11.Text
            txtPWetDays12.Text = lblNumWetD12.Text
            cmdChgAnnNumWDs.Text = lblAnnualWetD.Text
        Else 'change column values
            SNumWD(0) = txtPWetDays1.Text
            SNumWD(1) = txtPWetDays2.Text
            SNumWD(2) = txtPWetDays3.Text
            SNumWD(3) = txtPWetDays4.Text
            SNumWD(4) = txtPWetDays5.Text
            SNumWD(5) = txtPWetDays6.Text
            SNumWD(6) = txtPWetDays7.Text
            SNumWD(7) = txtPWetDays8.Text
            SNumWD(8) = txtPWetDays9.Text
            SNumWD(9) = txtPWetDays10.Text
            SNumWD(10) = txtPWetDays11.Text
            SNumWD(11) = txtPWetDays12.Text
            If strNumWD <> "" Then
                NewAnnNumWD = CDbl(strNumWD)
                For I = 0 To 11
                    strNumWD = SNumWD(I) 'assign the temp string to the array of strings
                    dblNumWD = CDbl(strNumWD)
                    ' Example: annual 100 wet days, January 8 and new annual 120 give 8 / 100 *
                    ' 120 = 9.60. The results are not rounded to whole days.
                    dblNumWD = (dblNumWD / OrigAnnNumWD) * NewAnnNumWD
                    strNumWD = FormatNumber(dblNumWD, 2)
                    SNumWD(I) = strNumWD
                Next I
                ' The displayed total becomes the divisor for the next change, as with
                ' precipitation.
                cmdChgAnnNumWDs.Text = FormatNumber(NewAnnNumWD, 2, TriState.True)
            End If
            txtPWetDays1.Text = SNumWD(0)
            txtPWetDays2.Text = SNumWD(1)
            txtPWetDays3.Text = SNumWD(2)
            txtPWetDays4.Text = SNumWD(3)
            txtPWetDays5.Text = SNumWD(4)
            txtPWetDays6.Text = SNumWD(5)
            txtPWetDays7.Text = SNumWD(6)
            txtPWetDays8.Text = SNumWD(7)
            txtPWetDays9.Text = SNumWD(8)
            txtPWetDays10.Text = SNumWD(9)
            txtPWetDays11.Text = SNumWD(10)
            txtPWetDays12.Text = SNumWD(11)
        End If

        Exit Sub
NaN:
        MsgBox("You did not enter a number. Please try again.", MsgBoxStyle.Critical, "Error. Try Again.")
    End Sub

    ''' <summary>
    ''' Applies one offset to the whole maximum-temperature column. The offset is measured from the
    ''' station labels, not from the current boxes, so a new entry replaces the old one rather than
    ''' adding to it. Example: station 20.5 with an offset of 2 gives 22.5; a later entry of 3 gives
    ''' 23.5, not 25.5.
    ''' </summary>
    Private Sub cmdChgMaxT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChgMaxT.Click

        On Error GoTo ECChgMaxT
        Dim OrigStr As String
        Dim I As Integer
        Dim SMaxT(12) As String
        Dim ChgMaxT As Double
        Dim dblMaxT As Double
        Dim strMaxT As String
        Dim mesg As String

        mesg = "Enter the amount you wish to modify the entire column by. "
        mesg += "Note: This is the TOTAL the original station information will be modified by, "
        mesg += "not how much will be added to the current column's values."
        OrigStr = cmdChgMaxT.Text
        strMaxT = InputBox(mesg, "Modified Maximum Temperature Column", OrigStr)
        ' The station values are loaded before the reply is checked. A blank reply (Cancel)
        ' therefore still writes the station values into the boxes, replacing earlier edits or
        ' lapse-rate shifts, while the button keeps its old offset.
        SMaxT(0) = lblMeanMaxT1.Text
        SMaxT(1) = lblMeanMaxT2.Text
        SMaxT(2) = lblMeanMaxT3.Text
        SMaxT(3) = lblMeanMaxT4.Text
        SMaxT(4) = lblMeanMaxT5.Text
        SMaxT(5) = lblMeanMaxT6.Text
        SMaxT(6) = lblMeanMaxT7.Text
        SMaxT(7) = lblMeanMaxT8.Text
        SMaxT(8) = lblMeanMaxT9.Text
        SMaxT(9) = lblMeanMaxT10.Text
        SMaxT(10) = lblMeanMaxT11.Text
        SMaxT(11) = lblMeanMaxT12.Text
        If strMaxT <> "" Then
            ChgMaxT = CDbl(strMaxT)
            ' TriState.True keeps a leading zero, so an offset of .5 displays as 0.50.
            cmdChgMaxT.Text = FormatNumber(ChgMaxT, 2, TriState.True)
            For I = 0 To 11
                strMaxT = SMaxT(I) 'assign the temp string to the array of strings
                dblMaxT = CDbl(strMaxT)
                dblMaxT = dblMaxT + ChgMaxT
                ' CStr does no 2-decimal rounding here, unlike the precipitation and lapse-rate
                ' handlers.
                strMaxT = CStr(dblMaxT)
                SMaxT(I) = strMaxT
            Next I
        End If
        txtPMaxT1.Text = SMaxT(0)
        txtPMaxT2.Text = SMaxT(1)
        txtPMaxT3.Text = SMaxT(2)
        txtPMaxT4.Text = SMaxT(3)
        txtPMaxT5.Text = SMaxT(4)
        txtPMaxT6.Text = SMaxT(5)
        txtPMaxT7.Text = SMaxT(6)
        txtPMaxT8.Text = SMaxT(7)
        txtPMaxT9.Text = SMaxT(8)
        txtPMaxT10.Text = SMaxT(9)
        txtPMaxT11.Text = SMaxT(10)
        txtPMaxT12.Text = SMaxT(11)

        Exit Sub
ECChgMaxT:
        MsgBox("You did not enter a number. Please try again.", MsgBoxStyle.Critical, "Error. Try Again.")
    End Sub

    ''' <summary>
    ''' Same whole-column offset as cmdChgMaxT_Click, applied to the minimum-temperature station
    ''' labels; the same rules on replacing the offset and on a blank reply hold.
    ''' </summary>
    Private Sub cmdChgMinT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChgMinT.Click

        On Error GoTo ECChgMinT
        Dim OrigStr As String
        Dim I As Integer
        Dim SMinT(12) As String
        Dim ChgMinT As Double
        Dim dblMinT As Double
        Dim strMinT As String
        Dim mesg As String

        mesg = "Enter the amount you wish to modify the entire column by. "
        mesg += "Note: This is the TOTAL the original station information will be modified by, "
        mesg += "not how much will be added to the current column's values."
        OrigStr = cmdChgMinT.Text
        strMinT = InputBox(mesg, "Modified Minimum Temperature Column", OrigStr)
        SMinT(0) = lblMeanMinT1.Text
        SMinT(1) = lblMeanMinT2.Text
        SMinT(2) = lblMeanMinT3.Text
        SMinT(3) = lblMeanMinT4.Text
        SMinT(4) = lblMeanMinT5.Text
        SMinT(5) = lblMeanMinT6.Text
        SMinT(6) = lblMeanMinT7.Text
        SMinT(7) = lblMeanMinT8.Text
        SMinT(8) = lblMeanMinT9.Text
        SMinT(9) = lblMeanMinT10.Text
        SMinT(10) = lblMeanMinT11.Text
        SMinT(11) = lblMeanMinT12.Text
        If strMinT <> "" Then
            ' A non-numeric reply fails here, before any box is written, and leads to ECChgMinT.
            ChgMinT = CDbl(strMinT)
            cmdChgMinT.Text = FormatNumber(ChgMinT, 2, TriState.True)
            For I = 0 To 11
                strMinT = SMinT(I) 'assign the temp string to the array of strings
                dblMinT = CDbl(strMinT)
                dblMinT = dblMinT + ChgMinT
                strMinT = CStr(dblMinT)
                SMinT(I) = strMinT
            Next I
        End If
        txtPMinT1.Text = SMinT(0)
        txtPMinT2.Text = SMinT(1)
        txtPMinT3.Text = SMinT(2)
        txtPMinT4.Text = SMinT(3)
        txtPMinT5.Text = SMinT(4)
        txtPMinT6.Text = SMinT(5)
        txtPMinT7.Text = SMinT(6)
        txtPMinT8.Text = SMinT(7)
        txtPMinT9.Text = SMinT(8)
        txtPMinT10.Text = SMinT(9)
        txtPMinT11.Text = SMinT(10)
        txtPMinT12.Text = SMinT(11)

        Exit Sub
ECChgMinT:
        MsgBox("You did not enter a number. Please try again.", MsgBoxStyle.Critical, "Error. Try Again.")
    End Sub

End Class
