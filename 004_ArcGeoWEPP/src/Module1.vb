''' <summary>
''' Builds tmpdem1.dat from dem.asc, both in a fixed folder. CreateTMPDEM1DAT reads the ASCII grid
''' header and cells into one in-memory array and turns negative elevations into the no-data value.
''' It then runs ordered passes over that same array, each overwriting cells on the edge of the
''' valid region with the lowest valid elevation. The row scan marks left and right edges. The
''' column scan marks top and bottom edges and carries marks downward, and the last pass forces
''' cells on the grid border. The header is then copied back with the edited grid, and every error
''' goes to one handler.
''' </summary>
Module Module1
#Region "Create TMPDEM1.DAT"
    ''' <summary>
    ''' Takes no arguments and returns nothing, so callers see results only in tmpdem1.dat and in
    ''' message boxes.
    ''' </summary>
    Sub CreateTMPDEM1DAT()
        On Error GoTo ErrHand
        Dim tmpString, NoDataValueString, ColumnString, RowString As String
        Dim Values() As String
        Dim dem_values(,) As Double
        Dim sourcestream As IO.StreamReader
        Dim deststream As IO.StreamWriter
        Dim destfile As String
        Dim NODATA_value As Double = 0
        Dim numcols, numrows As Integer
        Dim inputfile As String

        ' Both paths are built by plain concatenation from this folder, so the trailing backslash
        ' is needed and dem.asc must already be there.
        Dim rootdirectory As String = "C:\geowepp\GISascii\WestLafayette\"

        destfile = rootdirectory & "tmpdem1.dat"
        inputfile = rootdirectory & "dem.asc"

        sourcestream = IO.File.OpenText(inputfile)
        For i = 1 To 6    'parse the name of the DEM and the number of columns
            tmpString = sourcestream.ReadLine()
            If i = 1 Then
                ColumnString = tmpString        'contains ncols and number
            End If
            If i = 2 Then
                RowString = tmpString           'contains nrows and number
            End If
            If i = 6 Then
                NoDataValueString = tmpString   'contains No Data value and number
            End If
        Next

        'Parsing by hand here
        'The No Data value line looks like this
        '"NODATA_value -999" for example
        tmpString = Replace(NoDataValueString, "NODATA_value", " ")
        NoDataValueString = Trim(tmpString)
        ' Cells are later matched against this value by exact Double equality. For example,
        ' "NODATA_value -999" gives -999.0, which equals cells read as "-999" or "-999.0".
        NODATA_value = CDbl(NoDataValueString)

        'The cells per row line looks like this
        '"ncols  36" for example
        tmpString = Replace(ColumnString, "ncols", " ")
        ColumnString = Trim(tmpString)
        ' numCols and numRows hold upper bounds, not counts: "ncols 36" gives 35, so loops run 0
        ' To 35 over 36 cells.
        numCols = CInt(ColumnString) - 1

        'The rows line looks like this
        '"nrows  36" for example
        tmpString = Replace(RowString, "nrows", " ")
        RowString = Trim(tmpString)
        numRows = CInt(RowString) - 1

        ReDim dem_values(numRows, numCols)
        ReDim Values(numCols)
        For i = 0 To numRows    'Now load the values into the array
            tmpString = sourcestream.ReadLine()
            tmpString = Trim(tmpString)
            ' Values must be separated by single spaces. A double space yields an empty entry,
            ' CDbl fails and the handler at ErrHand runs.
            Values = Split(tmpString, " ")
            For j = 0 To numCols
                dem_values(i, j) = CDbl(Values(j))
            Next
        Next
        sourcestream.Close()

        Dim Flag As Boolean = False
        Dim FlagMsg As String = "Hole(s) found at loaction(s):" & vbCrLf
        For i = 0 To numRows
            For j = 0 To numCols
                ' Only strictly negative cells change, so a cell at 0 stays. Positions in the
                ' message are zero-based, so the first data row is row 0.
                If dem_values(i, j) < 0 And Not dem_values(i, j) = NODATA_value Then
                    dem_values(i, j) = NODATA_value
                    Flag = True
                    FlagMsg = FlagMsg & "row " & i & "; column " & j & vbCr & vbLf
                End If
            Next
        Next
        If Flag Then
            'There was a hole where water ponded in DEM
            FlagMsg = FlagMsg & "Holes converted to No Data Value. Please correct in future runs." & vbCr & vbLf
            MsgBox(FlagMsg, , "Holes found in DEM")
        End If
        Dim starting_row As Integer
        Dim starting_flag As Boolean = False
        ' Starts at 9999999 so the first valid value replaces it. With no valid cells it stays
        ' 9999999, and the later passes find nothing to mark.
        Dim lowest As Double = 9999999
        Dim tmpvalue As Double
        For i = 0 To numRows
            For j = 0 To numCols
                tmpvalue = dem_values(i, j)
                ' The first valid cell in reading order gets 9999999 before lowest is updated,
                ' while tmpvalue keeps its real elevation for the minimum. For example, valid
                ' cells 120, 95 and 110 give lowest 95, and the 120 cell becomes 9999999.
                If Not tmpvalue = NODATA_value And starting_flag = False Then
                    starting_flag = True
                    starting_row = i
                    dem_values(i, j) = lowest 'put a higher value here
                End If
                If tmpvalue < lowest And Not tmpvalue = NODATA_value Then
                    If lowest < 0 Then
                        lowest = 0
                    Else
                        lowest = tmpvalue
                    End If
                End If
            Next
        Next
        'Right-Left Scan
        For i = 0 To numRows
            ' Works row by row. A valid cell becomes lowest when it is in the last column or has
            ' no-data on its right. A valid cell after a no-data cell is written ahead through j +
            ' 1, and the next iteration then sees it as valid.
            For j = 0 To numCols
                If dem_values(i, j) = NODATA_value Then
                    If Not j = numCols Then
                        If Not dem_values(i, j + 1) = NODATA_value Then
                            dem_values(i, j + 1) = lowest
                        End If
                    End If
                ElseIf j = numCols Then
                    dem_values(i, j) = lowest
                Else
                    If dem_values(i, j + 1) = NODATA_value Then
                        dem_values(i, j) = lowest
                    End If
                End If
            Next
        Next
        'Up-Down Scan
        For j = 0 To numCols
            ' Works column by column, top to bottom. A valid cell under no-data becomes lowest,
            ' and a lowest cell passes the mark down when a side or a diagonal two rows down is
            ' no-data. Marks written below are read later in the same pass, so row order matters.
            For i = 0 To numRows
                If dem_values(i, j) = NODATA_value Then
                    If Not i = numRows Then
                        If Not dem_values(i + 1, j) = NODATA_value Then
                            dem_values(i + 1, j) = lowest
                        End If
                    End If
                Else
                    If dem_values(i, j) = lowest Then
                        If Not i = numRows Then
                            If Not dem_values(i + 1, j) = NODATA_value Then
                                If Not j = 0 Then
                                    If dem_values(i, j - 1) = NODATA_value Then
                                        dem_values(i + 1, j) = lowest
                                    ElseIf Not j = numCols Then
                                        If dem_values(i, j + 1) = NODATA_value Then
                                            dem_values(i + 1, j) = lowest
                                        ElseIf (i < numRows - 1) And Not j = numCols Then
                                            If dem_values(i + 2, j + 1) = NODATA_value Then
                                                dem_values(i + 1, j) = lowest
                                            ElseIf i < numRows - 1 And Not j = Nothing Then
                                                If dem_values(i + 2, j - 1) = NODATA_value Then
                                                    dem_values(i + 1, j) = lowest
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' Runs for every valid cell, not only lowest ones, so the bottom cell of each
                    ' valid run above no-data is marked.
                    If Not i = numRows Then
                        If dem_values(i + 1, j) = NODATA_value Then
                            dem_values(i, j) = lowest

                        ElseIf Not i = numRows Then
                            If dem_values(i + 1, j) = lowest Then
                                If Not i = 0 And Not j = 0 Then
                                    If dem_values(i - 1, j - 1) = NODATA_value Then
                                        dem_values(i, j) = lowest
                                    ElseIf Not i = 0 And Not j = numCols Then
                                        If dem_values(i - 1, j + 1) = NODATA_value Then
                                            dem_values(i, j) = lowest
                                        ElseIf Not i = numRows And Not j = numCols Then
                                            If dem_values(i + 1, j + 1) = NODATA_value Then
                                                dem_values(i, j) = lowest
                                            ElseIf Not i = numRows And Not j = 0 Then
                                                If dem_values(i + 1, j - 1) = NODATA_value Then
                                                    dem_values(i, j) = lowest
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
        'Top Bottom Scan
        'change top values back to no data
        For i = 0 To numRows
            ' No cell becomes no-data here. Any valid cell on the outer grid border that is not
            ' yet lowest is set to lowest, including the 9999999 cell when it lies on the border.
            For j = 0 To numCols
                If i = 0 Then
                    If Not dem_values(i, j) = NODATA_value And Not dem_values(i, j) = lowest Then
                        dem_values(i, j) = lowest
                    End If
                End If
                If i = numRows Then
                    If Not dem_values(i, j) = NODATA_value And Not dem_values(i, j) = lowest Then
                        dem_values(i, j) = lowest
                    End If
                End If
                If j = 0 Then
                    If Not dem_values(i, j) = NODATA_value And Not dem_values(i, j) = lowest Then
                        dem_values(i, j) = lowest
                    End If
                End If
                If j = numCols Then
                    If Not dem_values(i, j) = NODATA_value And Not dem_values(i, j) = lowest Then
                        dem_values(i, j) = lowest
                    End If
                End If
            Next
        Next
        'now write tmpdem.asc file out
        deststream = IO.File.CreateText(destfile)
        ' dem.asc is opened again only so the six header lines are copied unchanged; the grid body
        ' is not read a second time.
        sourcestream = IO.File.OpenText(inputfile)
        For i = 1 To 6
            tmpString = sourcestream.ReadLine
            deststream.WriteLine(tmpString)
        Next
        sourcestream.Close()
        For i = 0 To numRows
            ' Each row starts with one space and each value is followed by one. CStr uses the
            ' current culture's number format, so decimals may be written with a comma on some
            ' systems.
            tmpString = " "
            For j = 0 To numCols
                tmpString = tmpString & CStr(dem_values(i, j)) & " "
            Next
            deststream.WriteLine(tmpString)
        Next
        deststream.Close()
        Exit Sub
ErrHand:
        ' Any failure, from a missing file to a short row, ends here with one message, dem.asc
        ' closed. A failure while writing can leave tmpdem1.dat partly written.
        If Not sourcestream Is Nothing Then sourcestream.Close()
        MsgBox("An error has occurred. CODE TEMPDEM1.", 0, "Temp DEM Creation Error")
    End Sub
#End Region
End Module
