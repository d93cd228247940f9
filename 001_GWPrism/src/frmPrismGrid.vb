' Shows a 3-by-3 neighbourhood of PRISM grid cells, with annual precipitation in one set of labels
' and elevation in another, around a centre cell held in the shared PRow and PCols indices. The
' user moves the centre one cell in any of eight directions by clicking a neighbour. Each click
' handler shifts the indices and lets RedoGrid reload the underlying arrays when the centre
' reaches an edge index. It then moves the PRISM latitude and longitude by a fixed amount per step
' through ModLatLongValues and repaints everything through ReDoPrismInfo. Accepting copies the
' centre cell's monthly values, elevation and position back into CliStation.
Option Strict Off
Option Explicit On
Imports System.Math
Public Class frmPrismGrid
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Cells are numbered row by row, 1 top-left through 9 bottom-right, with 5 the centre, so cell
	''' 1 moves the centre up one row and left one column; every neighbour handler follows the same
	''' three-call pattern and differs only in its offsets and the error code it reports.
	''' </summary>
	Private Sub lblAPGrid1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid1.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		PCols = PCols - 1
		' RedoGrid may reset PRow and PCols to 10, and because ReDoPrismInfo's arguments are read
		' only after RedoGrid returns, it receives the reset values rather than the edge ones.
		Call RedoGrid(PRow, PCols)
		' Arguments are (column change, row change); a row change of -1 raises latitude, as worked
		' out in ModLatLongValues.
		Call ModLatLongValues (- 1, - 1)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
' Any runtime error in the three calls lands here; the suffix of the message (ECPG1 to ECPG9,
' ECEG1 to ECEG9) tells which cell was clicked.
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG1", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblAPGrid2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid2.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues(0, - 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG2", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
		
	End Sub
	
	Private Sub lblAPGrid3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid3.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		PCols = PCols + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (+ 1,- 1)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG3", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblAPGrid4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid4.Click
        On Error GoTo RunError
        
		PCols = PCols - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (- 1,0)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG4", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
		
	End Sub
	
	Private Sub lblAPGrid6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid6.Click
        On Error GoTo RunError
        
		PCols = PCols + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (+ 1,0)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG6", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblAPGrid7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid7.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		PCols = PCols - 1
		' ModLatLongValues touches only the latitude and longitude fields, not PRow or PCols, so
		' calling it before RedoGrid here gives the same result as the order used in the other
		' handlers.
		Call ModLatLongValues (- 1,+ 1)
		Call RedoGrid(PRow, PCols)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG7", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblAPGrid8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid8.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues(0, + 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG8", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblAPGrid9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAPGrid9.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		PCols = PCols + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (+ 1,+ 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECPG9", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
		
	End Sub
	
	''' <summary>
	''' The elevation cells move the centre exactly as the precipitation cells at the same position
	''' do, so either grid can be used to navigate.
	''' </summary>
	Private Sub lblEGrid1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid1.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		PCols = PCols - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues(- 1, - 1)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG1", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblEGrid2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid2.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (0, - 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG2", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblEGrid3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid3.Click
        On Error GoTo RunError
        
		PRow = PRow - 1
		PCols = PCols + 1
		Call ModLatLongValues (+ 1,- 1)
		Call RedoGrid(PRow, PCols)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG3", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
		
	End Sub
	
	Private Sub lblEGrid4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid4.Click
        On Error GoTo RunError
        
		PCols = PCols - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (- 1, 0)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG4", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblEGrid6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid6.Click
        On Error GoTo RunError
        
		PCols = PCols + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (+ 1,0)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG6", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
		
	End Sub
	
	Private Sub lblEGrid7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid7.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		PCols = PCols - 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (- 1, + 1)
        Call ReDoPrismInfo (PRow, PCols)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG7", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblEGrid8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid8.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (0, + 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG8", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub lblEGrid9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEGrid9.Click
        On Error GoTo RunError
        
		PRow = PRow + 1
		PCols = PCols + 1
		Call RedoGrid(PRow, PCols)
		Call ModLatLongValues (+ 1, + 1)
        Call ReDoPrismInfo (PRow, PCols)
        Exit Sub
RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECEG9", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	''' <summary>
	''' Removes the NotDone.txt marker in ProjectDir before shutting down; if the delete raises an
	''' error, control jumps to RunError, which shows no message and still calls ExitPrism, so the
	''' program exits either way.
	''' </summary>
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        On Error GoTo RunError
        
		' Exit program.
        System.IO.File.Delete(ProjectDir & "NotDone.txt")

		Call ExitPrism()
		Exit Sub
RunError: 
		
		Call ExitPrism()
	End Sub
	
	''' <summary>
	''' Hides this form without copying anything, so CliStation keeps the values it had before PRISM
	''' was opened.
	''' </summary>
	Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
        On Error GoTo RunError
        
		Me.Hide()
		CliStation.Show()
		
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECReturn", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        On Error GoTo RunError
        
		' Display a help file.
		
		webpage = "explorer """ & GeoWEPPDir & "PRISM_Files\PrismHelp3.htm"""
		' The help path is wrapped in doubled quotes so explorer receives it as one argument even
		' if GeoWEPPDir contains spaces; the False argument means the handler does not wait for
		' the help window to close.
		Shell(webpage, AppWinStyle.MaximizedFocus, False)
		Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECHelpPrism", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	''' <summary>
	''' Mid checks the first five characters, so the "PRISM " prefix is added to lblMMP only once,
	''' however many times Accept is pressed.
	''' </summary>
	Private Sub cmdAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccept.Click
        On Error GoTo RunError
        
		' fill in the text boxes in CliStation with the values from PRISM
		If Mid(CliStation.lblMMP.Text, 1, 5) <> "PRISM" Then CliStation.lblMMP.Text = "PRISM " & CliStation.lblMMP.Text
		
        ' Labels 1 through 12 are filled by ReDoPrismInfo from PrismJan through PrismDec at the
        ' centre cell, so these lines copy the centre cell's monthly values in month order.
        CliStation.txtPPrec1.Text = Me.lblPMP1.Text
        CliStation.txtPPrec2.Text = Me.lblPMP2.Text
		CliStation.txtPPrec3.Text = Me.lblPMP3.Text
		CliStation.txtPPrec4.Text = Me.lblPMP4.Text
		CliStation.txtPPrec5.Text = Me.lblPMP5.Text
		CliStation.txtPPrec6.Text = Me.lblPMP6.Text
		CliStation.txtPPrec7.Text = Me.lblPMP7.Text
		CliStation.txtPPrec8.Text = Me.lblPMP8.Text
		CliStation.txtPPrec9.Text = Me.lblPMP9.Text
		CliStation.txtPPrec10.Text = Me.lblPMP10.Text
		CliStation.txtPPrec11.Text = Me.lblPMP11.Text
		CliStation.txtPPrec12.Text = Me.lblPMP12.Text
		CliStation.cmdChgAnnMeanP.Text = Me.lblPMPAnnual.Text 
		' Cell 5 is the centre, so its elevation label holds the elevation of the accepted
		' location.
		CliStation.lblMElev.Text = Me.lblEGrid5.Text
		
		' also change the lat/long/elev info
		CliStation.lblMLat.Text = PrismLat
		' The minus sign is stripped from the longitude for display, matching the "W" suffix
		' ReDoPrismInfo uses; PrismLong itself keeps its sign.
		CliStation.lblMLong.Text = Replace(PrismLong, "-", "")
		
		' and done
		Me.Hide()
		CliStation.Show()
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECAcceptPrism", MsgBoxStyle.Critical, "Error")
		Call ExitPrism()
	End Sub
	
	
	
	''' <summary>
	''' Called with the already-shifted centre indices, it reloads data only when the centre has
	''' reached index 0 or 20 on either axis. That keeps ReDoPrismInfo's one-cell-either-side reads
	''' from asking for index -1 or 21. Row and Cols are taken as the absolute row and column that
	''' index 10 stood for when the arrays were last built.
	''' </summary>
	Private Sub RedoGrid(ByVal TGridRow As Integer, ByVal TGridCol As Integer)
		' this sub reads in new data if the grid has shifted
		On Error GoTo RunError
		Dim GridOver As Boolean
		GridOver = False
		If TGridRow = 0 Or TGridRow = 20 Then
			GridOver = True
			
		End If
		If TGridCol = 0 Or TGridCol = 20 Then
			GridOver = True
		End If
		
		
		If GridOver = True Then
			' figure out new cols/rows
			Dim TempRow, TCols As Integer
			' Converts the edge index to an absolute row: index i stands for Row + (i - 10), so
			' reaching index 20 gives Row + 10 and index 0 gives Row - 10, while an axis still at
			' 10 keeps its value. For example, Row = 250 and TGridRow = 20 give TempRow = 260.
			If TGridRow < 10 Then
				TempRow = Row - (10 - TGridRow)
			ElseIf TGridRow > 10 Then 
				TempRow = Row + (TGridRow - 10)
			Else
				TempRow = Row
			End If
			
			If TGridCol < 10 Then
				TCols = Cols - (10 - TGridCol)
			ElseIf TGridCol > 10 Then 
				TCols = Cols + (TGridCol - 10)
			Else
				TCols = Cols
			End If
			
			' get new data
			Call CreatePrismGrids(TempRow, TCols)
			
			' reinitialize the grids
			PRow = 10
			PCols = 10
			
			' After the reload the new centre sits at index 10, so these labels take indices 9 to
			' 11; ReDoPrismInfo, which every caller runs next, then fills this form's labels from
			' the same cells.
			PrismGrid.lblAPGrid1.Text = PrismAnnualPrecip(9, 9)
			PrismGrid.lblAPGrid2.Text = PrismAnnualPrecip(9, 10)
			PrismGrid.lblAPGrid3.Text = PrismAnnualPrecip(9, 11)
			PrismGrid.lblAPGrid4.Text = PrismAnnualPrecip(10, 9)
			PrismGrid.lblAPGrid5.Text = PrismAnnualPrecip(10, 10)
			PrismGrid.lblAPGrid6.Text = PrismAnnualPrecip(10, 11)
			PrismGrid.lblAPGrid7.Text = PrismAnnualPrecip(11, 9)
			PrismGrid.lblAPGrid8.Text = PrismAnnualPrecip(11, 10)
			PrismGrid.lblAPGrid9.Text = PrismAnnualPrecip(11, 11)
			
			PrismGrid.lblEGrid1.Text = PrismElev(9, 9)
			PrismGrid.lblEGrid2.Text = PrismElev(9, 10)
			PrismGrid.lblEGrid3.Text = PrismElev(9, 11)
			PrismGrid.lblEGrid4.Text = PrismElev(10, 9)
			PrismGrid.lblEGrid5.Text = PrismElev(10, 10)
			PrismGrid.lblEGrid6.Text = PrismElev(10, 11)
			PrismGrid.lblEGrid7.Text = PrismElev(11, 9)
			PrismGrid.lblEGrid8.Text = PrismElev(11, 10)
			PrismGrid.lblEGrid9.Text = PrismElev(11, 11)
			
		End If
        Exit Sub
RunError:
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECRedoGrid", MsgBoxStyle.Critical, "Error")
        Call ExitPrism()
	End Sub
	
	''' <summary>
	''' Each unit of change moves the position by 2 minutes 30 seconds. Latitude moves opposite to
	''' the row change, so moving down the grid (LatChange +1) lowers latitude; longitude moves with
	''' the column change. Seconds and then minutes carry into the next field up.
	''' </summary>
	Private Sub ModLatLongValues(ByVal LongChange As Integer, ByVal LatChange As Integer)
        On Error GoTo RunError
        
		PrismLatMin = PrismLatMin + (- 2 * LatChange)
		PrismLatSec = PrismLatSec + (- 30 * LatChange)
		' One carry test per direction is enough when the fields start in the range 0 to 59,
		' because a step moves seconds by at most 30 and minutes by at most 3 including the carry.
		' Example: minutes 10 and seconds 45 with LatChange -1 become 12 and 75, then 13 and 15,
		' with no minute carry.
		If PrismLatSec >= 60 Then
			PrismLatSec = PrismLatSec - 60
			PrismLatMin = PrismLatMin + 1
		End If
		
        If PrismLatSec < 0 Then
            PrismLatSec = PrismLatSec + 60
            PrismLatMin = PrismLatMin - 1
        End If

        If PrismLatMin >= 60 Then
            PrismLatMin = PrismLatMin - 60
            PrismLatDeg = PrismLatDeg + 1
        End If

        If PrismLatMin < 0 Then
            PrismLatMin = PrismLatMin + 60
            PrismLatDeg = PrismLatDeg - 1
        End If

		' Same carry logic as the latitude block, but the sign of the change is not inverted.
		PrismLongMin = PrismLongMin + (2 * LongChange)
		PrismLongSec = PrismLongSec + (30 * LongChange)
		If PrismLongSec >= 60 Then
			PrismLongSec = PrismLongSec - 60
			PrismLongMin = PrismLongMin + 1
		End If
        If PrismLongSec < 0 Then
            PrismLongSec = PrismLongSec + 60
            PrismLongMin = PrismLongMin - 1
        End If

        If PrismLongMin >= 60 Then
            PrismLongMin = PrismLongMin - 60
            PrismLongDeg = PrismLongDeg + 1
        End If

        If PrismLongMin < 0 Then
            PrismLongMin = PrismLongMin + 60
            PrismLongDeg = PrismLongDeg - 1
        End If

        ' Degrees, minutes and seconds are combined into decimal degrees; for example 40° 13' 15"
        ' gives 40 + 0.2167 + 0.0042 = 40.2208, shown as 40.22 after the next line.
        PrismLong = PrismLongDeg + (PrismLongMin / 60) + (PrismLongSec / 3600)
        ' FormatNumber returns text with two decimal places, and Option Strict Off lets it be
        ' assigned back to PrismLong without an explicit conversion; this text is what
        ' lblPrismLocInfo shows and cmdAccept copies.
        PrismLong = FormatNumber(Round(PrismLong, 2), 2)
        PrismLat = PrismLatDeg + (PrismLatMin / 60) + (PrismLatSec / 3600)
        PrismLat = FormatNumber(Round(PrismLat, 2), 2)
        
        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. EClatLongValues", MsgBoxStyle.Critical, "Error")
        Call ExitPrism()
    End Sub

    ''' <summary>
    ''' Repaints the form for the centre at (ReDoRow, ReDoCols). The monthly and annual values come
    ''' from the centre cell alone, while the two 3-by-3 grids read one cell either side. Both
    ''' indices must therefore lie between 1 and 19, which RedoGrid arranges before each call from
    ''' the click handlers.
    ''' </summary>
    Public Sub ReDoPrismInfo(ByVal ReDoRow As Integer, ByVal ReDoCols As Integer)
        On Error GoTo RunError

        Me.lblPMP1.Text = PrismJan(ReDoRow, ReDoCols)
        Me.lblPMP2.Text = PrismFeb(ReDoRow, ReDoCols)
        Me.lblPMP3.Text = PrismMar(ReDoRow, ReDoCols)
        Me.lblPMP4.Text = PrismApr(ReDoRow, ReDoCols)
        Me.lblPMP5.Text = PrismMay(ReDoRow, ReDoCols)
        Me.lblPMP6.Text = PrismJun(ReDoRow, ReDoCols)
        Me.lblPMP7.Text = PrismJul(ReDoRow, ReDoCols)
        Me.lblPMP8.Text = PrismAug(ReDoRow, ReDoCols)
        Me.lblPMP9.Text = PrismSep(ReDoRow, ReDoCols)
        Me.lblPMP10.Text = PrismOct(ReDoRow, ReDoCols)
        Me.lblPMP11.Text = PrismNov(ReDoRow, ReDoCols)
        Me.lblPMP12.Text = PrismDec(ReDoRow, ReDoCols)
        Me.lblPMPAnnual.Text = PrismAnnualPrecip(ReDoRow, ReDoCols)

        ' these are values. They show the change in climate.
        Me.lblAPGrid1.Text = PrismAnnualPrecip(ReDoRow - 1, ReDoCols - 1)
        ' Neighbour offsets match the cell numbering used by the click handlers, so the label that
        ' was clicked now shows the cell one further step in that direction.
        Me.lblAPGrid2.Text = PrismAnnualPrecip(ReDoRow - 1, ReDoCols)
        Me.lblAPGrid3.Text = PrismAnnualPrecip(ReDoRow - 1, ReDoCols + 1)
        Me.lblAPGrid4.Text = PrismAnnualPrecip(ReDoRow, ReDoCols - 1)
        Me.lblAPGrid5.Text = PrismAnnualPrecip(ReDoRow, ReDoCols)
        Me.lblAPGrid6.Text = PrismAnnualPrecip(ReDoRow, ReDoCols + 1)
        Me.lblAPGrid7.Text = PrismAnnualPrecip(ReDoRow + 1, ReDoCols - 1)
        Me.lblAPGrid8.Text = PrismAnnualPrecip(ReDoRow + 1, ReDoCols)
        Me.lblAPGrid9.Text = PrismAnnualPrecip(ReDoRow + 1, ReDoCols + 1)

        ' same for elev
        Me.lblEGrid1.Text = PrismElev(ReDoRow - 1, ReDoCols - 1)
        Me.lblEGrid2.Text = PrismElev(ReDoRow - 1, ReDoCols)
        Me.lblEGrid3.Text = PrismElev(ReDoRow - 1, ReDoCols + 1)
        Me.lblEGrid4.Text = PrismElev(ReDoRow, ReDoCols - 1)
        Me.lblEGrid5.Text = PrismElev(ReDoRow, ReDoCols)
        Me.lblEGrid6.Text = PrismElev(ReDoRow, ReDoCols + 1)
        Me.lblEGrid7.Text = PrismElev(ReDoRow + 1, ReDoCols - 1)
        Me.lblEGrid8.Text = PrismElev(ReDoRow + 1, ReDoCols)
        Me.lblEGrid9.Text = PrismElev(ReDoRow + 1, ReDoCols + 1)

        ' Built after the grids so lblEGrid5 already holds the new centre elevation; PrismLat and
        ' PrismLong have already been updated by ModLatLongValues, which every click handler calls
        ' before this.
        Me.lblPrismLocInfo.Text = "PRISM Location: " & PrismLat & " N " & Replace(PrismLong, "-", "") & " W and " & Me.lblEGrid5.Text & " ft elevation"

        Exit Sub
RunError: 
        MsgBox("An Internal Error has occurred. Try PRISM again; if another error occured, please contact developers. ECReDoPrism", MsgBoxStyle.Critical, "Error")
        Call ExitPrism()
    End Sub

End Class
