' Collects the app's shared helpers: number formatting and input checks, error-message display,
' DataGridView clipboard copy and paste, parallel-array sorting, linear interpolation, point
' rotation, file handling through the late-bound Scripting.FileSystemObject, and text export of
' tables. Most routines stand alone, but a few depend on others: JT_Rect interpolates with
' Interpola, the aligned export pads each cell with Allinea, IsIntOrHhalf relies on IsEqual,
' SaveBackup calls ExistsFile and ValWArrayString calls ValW. CopySpecialDataGridView fills a
' caller-owned list and two counts, and PasteSpecialDataGridView reads them back, so the copy has
' to run before the paste.
Imports System.Globalization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Module Funzioni
    ''' <summary>
    ''' Read once, when the module is first initialised, so later changes to FormPrincipale.Lingua
    ''' do not show up in this field.
    ''' </summary>
    Dim LinguaCorrente As String = FormPrincipale.Lingua

    ''' <summary>
    ''' Finds the power of ten by stepping ipower from -300 up to 300 until 10^ipower &lt;= x &lt;
    ''' 10^(ipower+1), then divides x by that power and rounds. For example, x = -1234.5 and ndec =
    ''' 2 give the sign "-", ipower 3 and mantissa 1.2345, which rounds to 1.23, so the result is
    ''' "-1.23E+3". The exponent is not zero-padded except in the zero case, and CStr writes the
    ''' decimal separator of the current culture.
    ''' </summary>
    Public Function EngFmt(x As Double, ndec As Integer) As String
        Try
            'Format using exponential notation. Use 'ndec' to set the number
            'of decimals desired.
            Dim absval As Double 'lower bound: absval <= x
            Dim minval As Double 'upper bound: x < minval
            Dim expof10 As String 'string for exponent
            Dim vsign As String 'string for sign
            'Get the sign of the number and take absolute value
            If (x < 0) Then
                x = Math.Abs(x)
                vsign = "-"
            Else
                vsign = ""
            End If
            'Special case
            If (x = 0) Then
                ' Zero skips the power search and always gets the fixed exponent text "E+00"; it
                ' carries no sign because the negative branch above only runs for x < 0.
                x = Math.Round(x, ndec)
                EngFmt = CStr(x) & "E+00"
                Exit Function
            End If 'If (x = 0)
            For ipower As Integer = -300 To 300
                absval = 10 ^ ipower
                minval = 10 ^ (ipower + 1)
                If (ipower < 0) Then 'Be honest with the sign
                    expof10 = "E" & CStr(ipower)
                Else
                    expof10 = "E+" & CStr(ipower)
                End If 'If (ipower < 0)
                If (x >= absval And x < minval) Then 'Got it
                    x = x / absval
                    x = Math.Round(x, ndec)
                    EngFmt = vsign & CStr(x) & expof10
                    Exit Function
                End If 'If (x >= absval...
            Next ipower
        Catch
            Return "########"
        End Try
    End Function 'Function EngFmt

    ''' <summary>
    ''' Chooses an exponent that is a multiple of three by subtracting exponent Mod 3. VB Mod keeps
    ''' the sign of the dividend, so negative exponents move toward zero. For example, 12340 has
    ''' exponent 4, 4 Mod 3 = 1, engExponent 3, so the result is "12.34E3". For 0.00012 the exponent
    ''' is -4, -4 Mod 3 = -1, engExponent -3, so the result is "0.12E-3".
    ''' </summary>
    Public Function RoundEngineering(value As Double, Optional decimals As Integer = 2) As String
        If value = 0 Then Return "0"
        Dim exponent As Integer = Math.Floor(Math.Log10(Math.Abs(value)))
        Dim engExponent As Integer = exponent - (exponent Mod 3)
        Dim scaledValue As Double = value / (10 ^ engExponent)
        Dim roundedValue As Double = Math.Round(scaledValue, decimals)
        Return roundedValue.ToString & "E" & engExponent.ToString
    End Function

    ''' <summary>
    ''' Returns True only for values that IsNumeric accepts and that are strictly greater than zero.
    ''' Numeric strings pass too, because the comparison is late-bound and converts them.
    ''' </summary>
    Public Function CheckNumber(ByVal Field As Object) As Boolean
        Dim CNumber As Boolean = True
        If IsNumeric(Field) Then
            If Field <= 0 Then CNumber = False Else CNumber = True
        Else
            CNumber = False
        End If
        Return CNumber
    End Function

    ''' <summary>
    ''' Same as CheckNumber, except that zero is also accepted (value &gt;= 0).
    ''' </summary>
    Public Function CheckPosZeroNumber(ByVal Field As Object) As Boolean
        Dim CNumber As Boolean = True
        If IsNumeric(Field) Then
            If Field < 0 Then CNumber = False Else CNumber = True
        Else
            CNumber = False
        End If
        Return CNumber
    End Function

    ''' <summary>
    ''' Returns True only for numeric values strictly below zero; zero and non-numeric input give
    ''' False.
    ''' </summary>
    Public Function CheckNegNumber(ByVal Field As Object) As Boolean
        Dim CNumber As Boolean = True
        If IsNumeric(Field) Then
            If Field >= 0 Then CNumber = False Else CNumber = True
        Else
            CNumber = False
        End If
        Return CNumber
    End Function

    'Verifica le flag associate ai messaggi d'errore
    Public Sub CheckErrorType(ByVal ErrorFlags() As Boolean, ByVal ErrorMessages() As String, ByVal ScrptNme As String)
        ' Joins every flagged message into one text, each line starting with "-", and clears each
        ' flag it uses. The box is shown once, whatever the number of flags set. ErrorMessages
        ' needs at least as many entries as ErrorFlags.
        Dim ind As Integer
        Dim allmsg As String = ""
        For ind = 0 To UBound(ErrorFlags)
            If ErrorFlags(ind) Then
                allmsg = allmsg & "-" & ErrorMessages(ind) & vbLf
                ' The array elements are changed in place: arrays are references even when passed
                ' ByVal, so the caller's flags are reset.
                ErrorFlags(ind) = False
            End If
        Next
        MsgBox(allmsg, MsgBoxStyle.Critical, ScrptNme)
    End Sub
    ''' <summary>
    ''' Shows one message box per flagged entry and clears each flag after its box.
    ''' </summary>
    Public Sub CheckErrorType_OLD(ByVal ErrorFlags() As Boolean, ByVal ErrorMessages() As String, ByVal ScrptNme As String)
        Dim ind
        For ind = 0 To UBound(ErrorFlags)
            If ErrorFlags(ind) Then
                MsgBox(ErrorMessages(ind), MsgBoxStyle.Critical, ScrptNme)
                ErrorFlags(ind) = False
            End If
        Next
    End Sub
    'Funzione che converte i Secondi in formato hh:mm:ss
    Public Function hhmmss(ByVal Secondi)
        Dim t1, ss, mm, hh '  Variable name for frequently changing temp string. 
        ' Worked case: 3725 seconds gives hh = Int(1.0347) = 1, sstemp = 0.0347 * 60 = 2.083, mm =
        ' 2 and ss = Round(0.083 * 60) = 5, so the result is "1:2:5". The fields are not
        ' zero-padded.
        hh = Int(Secondi / (60 * 60))
        Dim sstemp As Double = (((Secondi / (60 * 60)) - hh) * 60)
        mm = Int(sstemp)
        ss = Math.Round(((sstemp - mm) * 60), 0)
        t1 = hh & ":" & mm & ":" & ss
        Return t1
    End Function
    'Funzione che trova il massimo valore in un arrai
    Public Function Max(ByVal ParamArray tempArray() As Double) As Double
        Dim intCount
        ' The array needs at least one element.
        Max = tempArray(0)
        ' UBound of a one-element array is 0, so the loop body does not run and the single value
        ' is returned.
        For intCount = 1 To UBound(tempArray)
            If tempArray(intCount) > Max Then
                Max = tempArray(intCount)
            End If
        Next
    End Function
    'Funzione che trova il minimo valore in un arrai
    Public Function Min(ByVal ParamArray tempArray() As Double) As Double
        Dim intCount
        ' The array needs at least one element.
        Min = tempArray(0)
        For intCount = 1 To UBound(tempArray)
            If tempArray(intCount) < Min Then
                Min = tempArray(intCount)
            End If
        Next
    End Function
    Public Sub OpenHelp(FileHelp, Arg)
        ' Builds the winhlp32 command line as "-N" followed by Arg, a space, then the help file
        ' path.
        Dim psi As New ProcessStartInfo("winhlp32.exe", "-N" & Arg & " " & FileHelp)
        Try
            Using proc As Process = Process.Start(psi)
                ' The help window runs on its own; only the process handle is released here.
            End Using
        Catch ex As ComponentModel.Win32Exception
        End Try
    End Sub
    Public Sub CopyDatagridView(ByVal dgdata As Windows.Forms.DataGridView)
        If dgdata.SelectedCells.Count > 0 Then
            Dim ErrorMessages(1) As String
            ' The same resource string serves as both the prompt text and the caption of the
            ' question box.
            ErrorMessages(0) = My.Resources.Funzioni_Msg0
            ErrorMessages(1) = My.Resources.Funzioni_Msg0

            If MessageBox.Show(ErrorMessages(0), ErrorMessages(1), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Yes copies the column header text with the cells; No copies only the selected
                ' cell values.
                dgdata.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            Else
                dgdata.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            End If

            ' Does nothing when no cell is selected, and the clipboard stays unchanged.
            Clipboard.SetDataObject(dgdata.GetClipboardContent())
        End If
    End Sub
    Public Sub PasteClipboard(ByVal dgdata As Windows.Forms.DataGridView)
        Dim s As New List(Of String)
        Dim ca As DataGridViewCell
        Dim iData As System.Windows.Forms.IDataObject = Clipboard.GetDataObject()
        ' Reads the clipboard in CSV format as a stream; each line becomes one grid row in the
        ' list.
        Dim cData As Stream = CType(iData.GetData(DataFormats.CommaSeparatedValue), Stream)
        Dim sr As New StreamReader(cData)
        ' Peek returns -1 at the end of the stream, which ends the read loop.
        While sr.Peek > 0
            s.Add(sr.ReadLine)     ' read each line as a row of array 
        End While

        Dim irow As Integer = dgdata.CurrentCell.RowIndex   ' get starting cell

        'Add rows in datagridview if AllowUserToAddRows=True and Clippboard contains more Rows 
        If dgdata.AllowUserToAddRows = True Then
            For i As Integer = 0 To s.Count - 1
                ' Each pass adds one row while the grid has no more rows than the pasted lines
                ' plus the start row, so rows are added only when the paste would run past the
                ' bottom.
                If dgdata.Rows.Count <= s.Count + irow Then
                    dgdata.Rows.Add()
                End If
            Next
        End If

        For Each st As String In s
            Dim icol As Integer = dgdata.CurrentCell.ColumnIndex ' get starting cell for each row
            ' The paste stops at the first empty line or once the target row goes past the last
            ' grid row.
            If irow >= dgdata.RowCount Or st.Length <= 0 Then
                Exit For
            End If
            ' Cells are split on the current culture's list separator, so the clipboard text must
            ' use that same separator.
            Dim sCells() As String = st.Split(CChar(System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator))  'Seperate by default Listseparator 
            Dim i As Integer = 0
            For j As Integer = icol To dgdata.ColumnCount - 1
                ' Read-only and hidden cells are skipped without using up a value, so the next
                ' value goes into the next editable visible column. Extra values beyond the last
                ' column are dropped.
                If dgdata(icol, irow).ReadOnly = False And dgdata.Columns(icol).Visible = True And i <= sCells.GetLength(0) - 1 Then
                    ca = dgdata(icol, irow) 'Desired cell 
                    ' Convert.ChangeType turns the text into the column's value type; text that
                    ' cannot be converted throws.
                    ca.Value = Convert.ChangeType(sCells(i), ca.ValueType)
                    i = i + 1
                End If
                icol = icol + 1
            Next
            irow = irow + 1
        Next
    End Sub
    ''' <summary>
    ''' Gathers the selected cell values in row-major order into CopiedItems and counts the rows
    ''' that contain any selection. The column count is derived as items divided by rows, which
    ''' assumes a rectangular selection. For example, 2 rows of 3 selected cells give 6 items,
    ''' CopiedNRows = 2 and CopiedNColumns = 3.
    ''' </summary>
    Public Sub CopySpecialDataGridView(ByVal dgdata As Windows.Forms.DataGridView, ByVal CopiedItems As List(Of Object), _
                                       ByRef CopiedNRows As Integer, ByRef CopiedNColumns As Integer)

        CopiedItems.Clear()
        CopiedNRows = 0
        CopiedNColumns = 0

        Dim Row_Old As Integer
        For Rw As Integer = 0 To dgdata.Rows.Count - 1
            ' Row_Old is reset to the current row at the start of each row and moved past it on
            ' the first selected cell, so each row adds at most one to CopiedNRows.
            Row_Old = Rw
            For Cl As Integer = 0 To dgdata.Columns.Count - 1
                If dgdata.SelectedCells.Contains(dgdata(Cl, Rw)) Then
                    CopiedItems.Add(dgdata(Cl, Rw).Value)

                    If Rw = Row_Old Then
                        CopiedNRows += 1
                        Row_Old += 1
                    End If
                End If
            Next
        Next

        If CopiedNRows > 0 Then
            CopiedNColumns = CInt(CopiedItems.Count / CopiedNRows)
        End If
    End Sub
    ''' <summary>
    ''' Finds the selection's bounding box and then pastes in one of three ways. A single copied row
    ''' over a selection spanning several rows is repeated into each selected row. A single copied
    ''' column over a selection spanning several columns is repeated into each selected column. Any
    ''' other case pastes the block once, starting from the top-left selected cell.
    ''' </summary>
    Public Sub PasteSpecialDataGridView(ByVal dgdata As Windows.Forms.DataGridView, ByVal CopiedItems As List(Of Object), ByVal CopiedNRows As Integer, _
                                        ByVal CopiedNColumns As Integer)

        ' RowTot and ColTot begin at the largest indexes and shrink to the top-left of the
        ' selection, while RowCopia and ColCopia grow to its bottom-right.
        Dim RowTot As Integer = dgdata.Rows.Count - 1
        Dim ColTot As Integer = dgdata.Columns.Count - 1
        Dim RowCopia As Integer = 0
        Dim ColCopia As Integer = 0
        For Rw As Integer = 0 To dgdata.Rows.Count - 1
            For Cl As Integer = 0 To dgdata.Columns.Count - 1
                If dgdata.SelectedCells.Contains(dgdata(Cl, Rw)) Then
                    If Rw < RowTot Then RowTot = Rw
                    If Cl < ColTot Then ColTot = Cl
                    If Rw > RowCopia Then RowCopia = Rw
                    If Cl > ColCopia Then ColCopia = Cl
                End If
            Next
        Next

        If CopiedNRows = 1 And RowCopia - RowTot + 1 > 1 Then
            ' Example: one copied row of 3 values with rows 2 to 4 selected writes those 3 values
            ' into each of rows 2, 3 and 4, starting at column ColTot. Item restarts at 0 for
            ' every row.
            For Rw2 As Integer = RowTot To RowCopia
                Dim Item As Integer = 0
                Dim Col_PT2 As Integer = ColTot
                For Cl2 As Integer = ColTot To dgdata.Columns.Count - 1
                    If Rw2 <= dgdata.Rows.Count - 1 And Col_PT2 <= dgdata.Columns.Count - 1 And _
                        Cl2 <= ColTot + CopiedNColumns - 1 Then

                        ' Read-only or hidden target columns are skipped without using up a value,
                        ' but they still count toward the CopiedNColumns limit set by Cl2.
                        If dgdata(Col_PT2, Rw2).ReadOnly = False And dgdata.Columns(Col_PT2).Visible = True Then
                            dgdata(Col_PT2, Rw2).Value = CopiedItems(Item)
                            Item += 1
                        End If
                        Col_PT2 += 1
                    End If
                Next
            Next
        ElseIf CopiedNColumns = 1 And ColCopia - ColTot + 1 > 1 Then
            For Col2 As Integer = ColTot To ColCopia
                Dim Item As Integer = 0
                For Rw2 As Integer = RowTot To RowTot + CopiedNRows - 1
                    If Item <= CopiedItems.Count - 1 And Rw2 <= dgdata.Rows.Count - 1 And Col2 <= dgdata.Columns.Count - 1 Then
                        If dgdata(Col2, Rw2).ReadOnly = False And dgdata.Columns(Col2).Visible = True Then
                            dgdata(Col2, Rw2).Value = CopiedItems(Item)
                        End If
                        ' Here Item advances even when the cell is skipped, so a read-only or
                        ' hidden cell drops its value rather than passing it down to the next row.
                        Item += 1
                    End If
                Next
            Next
        Else
            Dim Item As Integer = 0
            For Rw2 As Integer = RowTot To RowTot + CopiedNRows - 1
                Dim Col_PT2 As Integer = ColTot
                For Cl2 As Integer = ColTot To dgdata.Columns.Count - 1
                    If Item <= CopiedItems.Count - 1 And Rw2 <= dgdata.Rows.Count - 1 And Cl2 <= dgdata.Columns.Count - 1 And _
                        Col_PT2 <= ColTot + CopiedNColumns - 1 Then

                        ' In the block case Item advances only when a value is written, so a
                        ' skipped cell pushes the remaining values one column to the right.
                        If dgdata(Cl2, Rw2).ReadOnly = False And dgdata.Columns(Cl2).Visible = True Then
                            dgdata(Cl2, Rw2).Value = CopiedItems(Item)
                            Item += 1
                        End If
                        Col_PT2 += 1
                    End If
                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' Sorts Array1 in ascending order and applies each swap to Array2 as well, so paired entries
    ''' stay aligned. The arrays are changed in place for the caller. The loop repeats full passes
    ''' until a pass makes no swap. Array2 needs at least as many elements as Array1.
    ''' </summary>
    Public Function BubbleSort(ByVal Array1() As Double, ByVal Array2() As Double)
        Dim tempD As Double, tempD1 As Double
        Dim j As Integer
        Dim flag As Boolean
        Do
            flag = True
            For j = 0 To UBound(Array1) - 1
                If Array1(j) > Array1(j + 1) Then
                    flag = False
                    tempD = Array1(j)
                    tempD1 = Array2(j)
                    Array1(j) = Array1(j + 1)
                    Array2(j) = Array2(j + 1)
                    Array1(j + 1) = tempD
                    Array2(j + 1) = tempD1
                End If
            Next j
        Loop Until flag
    End Function
    ''' <summary>
    ''' Same parallel bubble sort, with string partners for the numeric keys.
    ''' </summary>
    Public Function BubbleSortString(ByVal Array1() As Double, ByVal Array2() As String)
        Dim tempD As Double, tempD1 As String
        Dim j As Integer
        Dim flag As Boolean
        Do
            flag = True
            For j = 0 To UBound(Array1) - 1
                If Array1(j) > Array1(j + 1) Then
                    flag = False
                    tempD = Array1(j)
                    tempD1 = Array2(j)
                    Array1(j) = Array1(j + 1)
                    Array2(j) = Array2(j + 1)
                    Array1(j + 1) = tempD
                    Array2(j + 1) = tempD1
                End If
            Next j
        Loop Until flag
    End Function
    Public Function IsInteger(ByVal StringNumber) As Boolean
        Dim i As Integer
        ' Integer.TryParse accepts an optional sign and surrounding spaces within the Int32 range.
        ' Decimal text such as "3.0" and exponent forms return False.
        If Integer.TryParse(StringNumber, i) Then
            'Input is an integer 
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Compares up to four dot-separated numeric parts from left to right; missing parts count as
    ''' 0. Returns True only when the first version is strictly greater. For example, "1.2.10"
    ''' against "1.2.9" is True because 10 &gt; 9, and "1.2" against "1.2.0" is False because they
    ''' are equal. The parts are converted implicitly to Integer, so non-numeric text throws.
    ''' </summary>
    Public Function IsMajorVersion(ByVal StringVersion1 As String, ByVal StringVersion2 As String) As Boolean
        Dim VerStr1 = Split(StringVersion1, ".")
        Dim V1_1, V1_2, V1_3, V1_4 As Integer
        If UBound(VerStr1) >= 0 Then V1_1 = VerStr1(0)
        If UBound(VerStr1) >= 1 Then V1_2 = VerStr1(1)
        If UBound(VerStr1) >= 2 Then V1_3 = VerStr1(2)
        If UBound(VerStr1) >= 3 Then V1_4 = VerStr1(3)
        Dim VerStr2 = Split(StringVersion2, ".")
        Dim V2_1, V2_2, V2_3, V2_4 As Integer
        If UBound(VerStr2) >= 0 Then V2_1 = VerStr2(0)
        If UBound(VerStr2) >= 1 Then V2_2 = VerStr2(1)
        If UBound(VerStr2) >= 2 Then V2_3 = VerStr2(2)
        If UBound(VerStr2) >= 3 Then V2_4 = VerStr2(3)
        If V1_1 > V2_1 Then
            Return True
        ElseIf V1_1 < V2_1 Then
            Return False
        ElseIf V1_1 = V2_1 Then
            If V1_2 > V2_2 Then
                Return True
            ElseIf V1_2 < V2_2 Then
                Return False
            ElseIf V1_2 = V2_2 Then
                If V1_3 > V2_3 Then
                    Return True
                ElseIf V1_3 < V2_3 Then
                    Return False
                Else
                    If V1_4 > V2_4 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End If
        End If
    End Function

    'Funzione interpolazione lineare
    Public Function Interpola(ByVal ArrayX() As Double, ByVal ArrayY() As Double, ByVal Xinp As Double) As Double
        'Ricava il punto Y di interesse nota la X
        'almeno 2 punti in ArrayX, ArrayY
        Dim DX, DY As Double
        Try
            ' ArrayX must be in ascending order. For example, the points (1, 10) and (3, 30) with
            ' Xinp = 2 give 20/2 * 1 + 10 = 20. An Xinp outside the table matches no segment and
            ' the result is 0, the Double default.
            For i = 0 To UBound(ArrayX) - 1
                If Xinp >= ArrayX(i) And Xinp <= ArrayX(i + 1) Then
                    DX = ArrayX(i + 1) - ArrayX(i)
                    DY = ArrayY(i + 1) - ArrayY(i)
                    Interpola = (DY / DX) * (Xinp - ArrayX(i)) + ArrayY(i)
                End If
            Next
        Catch
            ' Any exception during the scan, such as unequal array lengths, also makes the result
            ' 0.
            Interpola = 0
        End Try
    End Function

    'Funzione per ruotare le celle
    Public Sub Rotate(ByVal ORIG As Point, ByRef p1 As Point, ByRef p2 As Point, ByRef p3 As Point, ByRef p4 As Point, ByVal teta As Double)
        ' Each point is moved so that ORIG becomes the origin, rotated by teta, then moved back;
        ' the points are structures passed ByRef, so the caller receives the new positions.
        p1.X = p1.X - ORIG.X
        p1.Y = p1.Y - ORIG.Y
        p2.X = p2.X - ORIG.X
        p2.Y = p2.Y - ORIG.Y
        p3.X = p3.X - ORIG.X
        p3.Y = p3.Y - ORIG.Y
        p4.X = p4.X - ORIG.X
        p4.Y = p4.Y - ORIG.Y


        ' teta is in radians, because Math.Cos and Math.Sin expect radians. Assigning the Double
        ' product to an Integer rounds to the nearest whole value, so repeated rotations can drift
        ' by up to half a pixel each time.
        Dim xt As Integer = p1.X * Math.Cos(teta) - p1.Y * Math.Sin(teta)
        Dim yt As Integer = p1.X * Math.Sin(teta) + p1.Y * Math.Cos(teta)
        p1.X = xt
        p1.Y = yt

        xt = p2.X * Math.Cos(teta) - p2.Y * Math.Sin(teta)
        yt = p2.X * Math.Sin(teta) + p2.Y * Math.Cos(teta)
        p2.X = xt
        p2.Y = yt

        xt = p3.X * Math.Cos(teta) - p3.Y * Math.Sin(teta)
        yt = p3.X * Math.Sin(teta) + p3.Y * Math.Cos(teta)
        p3.X = xt
        p3.Y = yt

        xt = p4.X * Math.Cos(teta) - p4.Y * Math.Sin(teta)
        yt = p4.X * Math.Sin(teta) + p4.Y * Math.Cos(teta)
        p4.X = xt
        p4.Y = yt

        p1.X = p1.X + ORIG.X
        p1.Y = p1.Y + ORIG.Y
        p2.X = p2.X + ORIG.X
        p2.Y = p2.Y + ORIG.Y
        p3.X = p3.X + ORIG.X
        p3.Y = p3.Y + ORIG.Y
        p4.X = p4.X + ORIG.X
        p4.Y = p4.Y + ORIG.Y
    End Sub

    Public Function IsEqual(ByVal N1 As Double, ByVal N2 As Double) As Boolean
        ' Fixed absolute tolerance of 1E-6, whatever the size of the numbers.
        Dim eps As Double = 0.000001
        If Math.Abs(N1 - N2) < eps Then IsEqual = True Else IsEqual = False
    End Function

    Public Function IsIntOrHhalf(ByVal X As Double)
        ' Int rounds down, so X - Int(X) is the fractional part in [0, 1) even for negative X; for
        ' example, -2.5 gives 0.5 and counts as a half.
        If IsEqual(X - Int(X), 0) Or IsEqual(X - Int(X), 0.5) Then
            IsIntOrHhalf = True
        Else
            IsIntOrHhalf = False
        End If
    End Function

    Public Function IsHhalf(ByVal X As Double)
        If IsEqual(X - Int(X), 0.5) Then
            IsHhalf = True
        Else
            IsHhalf = False
        End If
    End Function

    'Funzione di controllo esistenza di un file su disco
    Public Function ExistsFile(ByVal NFile As String) As Boolean
        Dim fileobject 'As New Scripting.FileSystemObject
        ' Late-bound COM object created at run time; its methods are resolved only when called.
        fileobject = CreateObject("Scripting.FileSystemObject")
        If fileobject.FileExists(NFile) Then
            Return True
        Else
            Return False
        End If
    End Function
    'Funzione di cancellazione file su disco
    Public Sub DeleteFile(ByVal NFile As String)
        Dim fileobject 'As New Scripting.FileSystemObject
        fileobject = CreateObject("Scripting.FileSystemObject")
        If fileobject.FileExists(NFile) Then
            fileobject.DeleteFile(NFile)
        End If
        fileobject = Nothing
    End Sub

    'Funzione di salvataggio tabella in formato separato da ";" (writeline mode)
    Public Sub PlotDGVinTextFiles(ByVal TitleDGV As String, ByVal DGV As DataGridView, ByVal NFile As String)
        Dim fileobject, tempFile As Object, lineStr As String
        tempFile = CreateObject("Scripting.FileSystemObject") 'Oggetto scripting.filesystemobject
        ' Opens the file in append mode and creates it if it is absent. Each call adds one more
        ' table block under the earlier ones.
        fileobject = tempFile.OpenTextFile(NFile, FormPrincipale.ForAppending, True) 'Apertura del file di testo
        fileobject.writeline(NFile)
        fileobject.writeline("**** " & TitleDGV & " ****")
        lineStr = ""
        For i = 0 To DGV.Columns.Count - 1
            ' Every header and every value is followed by ";", so each line ends with a trailing
            ' separator.
            lineStr = lineStr & DGV.Columns(i).HeaderText & ";"
        Next
        fileobject.writeline(lineStr)
        ' Rows.Count includes the grid's new-row placeholder when one is shown, and its empty
        ' values are written as an empty field.
        For i = 0 To DGV.Rows.Count - 1
            lineStr = ""
            For j = 0 To DGV.Columns.Count - 1
                lineStr = lineStr & DGV(j, i).Value & ";"
            Next
            fileobject.writeline(lineStr)
        Next

        ' A line holding only an apostrophe closes the table block.
        fileobject.writeline("'")
        fileobject.close()
        fileobject = Nothing
    End Sub

    'Funzione di salvataggio tabella con valori allineati (writeline mode)
    Public Sub PlotDGVinTextFilesFORMTEXT(ByVal TitleDGV As String, ByVal DGV As DataGridView, ByVal NFile As String)
        Dim fileobject, tempFile As Object, lineStr As String
        tempFile = CreateObject("Scripting.FileSystemObject") 'Oggetto scripting.filesystemobject
        fileobject = tempFile.OpenTextFile(NFile, FormPrincipale.ForAppending, True) 'Apertura del file di testo
        fileobject.writeline(NFile)
        fileobject.writeline("**** " & TitleDGV & " ****")
        lineStr = ""
        For i = 0 To DGV.Columns.Count - 1
            lineStr = lineStr & DGV.Columns(i).HeaderText & ";"
        Next
        fileobject.writeline(lineStr)
        For i = 0 To DGV.Rows.Count - 1
            lineStr = ""
            For j = 0 To DGV.Columns.Count - 1
                ' Each value is formatted with 3 decimals and padded to 15 characters, so the
                ' columns line up without separators.
                lineStr = lineStr & Allinea(DGV(j, i).Value, 3, 15)
            Next
            fileobject.writeline(lineStr)
        Next

        fileobject.writeline("'")
        fileobject.close()
        fileobject = Nothing
    End Sub

    ''' <summary>
    ''' Non-numeric k comes back unchanged. Numbers are formatted without digit grouping, then
    ''' left-padded with spaces. For example, k = 12.3456, dv = 3 and n = 15 give c = 2 integer
    ''' digits and the text "12.346", padded with 15 - 2 - 1 - 3 = 9 spaces to 15 characters. A
    ''' number whose integer part is wider than n is replaced by n asterisks.
    ''' </summary>
    Public Function Allinea(ByVal k, ByVal dv, ByVal n)
        'Funzione che rende uguale il # di cifre dopo la virgola DV della stringa per tabelle
        'k=numero, n=# caratteri totali, dv=# cifre dopo la virgola
        Allinea = ""
        If IsNumeric(k) Then Allinea = FormatNumber(k, dv, , , False) Else Allinea = k : Exit Function
        Dim c
        ' c counts the integer digits; magnitudes up to 1 count as one digit (the leading 0), and
        ' a minus sign adds one more.
        If Math.Abs(k) > 1 Then
            c = Int(Math.Log10(Math.Abs(k))) + 1
        Else
            c = 1
        End If
        If k < 0 Then c = c + 1
        If dv > 0 Then
            ' When the digits, the decimal point and the decimals together exceed n, the decimals
            ' are cut to fit, down to none.
            If dv + c + 1 > n Then
                dv = n - c - 1
                If dv < 0 Then dv = 0
                Allinea = FormatNumber(k, dv, , , False)
            End If
        End If
        If dv = 0 Then
            For i = 1 To n - c - 1
                Allinea = " " & Allinea
            Next
        Else
            For i = 1 To n - c - 1 - dv
                Allinea = " " & Allinea
            Next
        End If
        If c > n Then
            Allinea = ""
            For i = 0 To n - 1
                Allinea = Allinea & "*"
            Next
        End If
    End Function

#Region "Funzioni Utilizzate Nel Complesso"

    Public Function Delta() 'Restituisce Delta di Variazione
        ' Returns the Greek capital letter delta (U+0394) for use in labels.
        Return ChrW(&H394)
    End Function

    Public Function Resultant(ByVal sa As Double, ByVal sb As Double, ByVal h As Double, ByVal t As Double) As Double
        ' The average of the two values times h times t; for example, sa = 10, sb = 20, h = 2 and
        ' t = 3 give 15 * 2 * 3 = 90.
        Return (sa + sb) / 2 * h * t
    End Function

    Public Function CleanArrayString(ByVal arrayString As String, ByVal strSp As String) As String
        Dim Thesame As Boolean = True
        Dim S() As String = Split(arrayString, strSp)
        For ii As Integer = 1 To UBound(S)
            ' The string items are subtracted late-bound, which converts them to numbers using the
            ' current culture; a non-numeric item throws.
            If Math.Abs(S(ii) - S(ii - 1)) > 0.01 Then Thesame = False
        Next
        If Thesame Then
            ' When every item is within 0.01 of the one before it, the whole list collapses to its
            ' first item as written. For example, "1.00;1.005" returns "1.00", while "1;2.34"
            ' returns "1;2.3".
            CleanArrayString = S(0)
        Else
            Dim Sn As String = ""
            For ii As Integer = 0 To UBound(S)
                If ii < UBound(S) Then
                    Sn = Sn & Math.Round(CDbl(S(ii)), 1) & strSp
                Else
                    Sn = Sn & Math.Round(CDbl(S(ii)), 1)
                End If
            Next
            CleanArrayString = Sn
        End If
    End Function


    Public Function ChangeListSeparator(ByVal ArrayString As String, ByVal CurrentSep As String, ByVal NewSep As String) As String
        Dim Str As String = ""
        If Len(ArrayString) > 0 Then
            Dim S() As String = Split(ArrayString, CurrentSep)
            For ii As Integer = 0 To UBound(S)
                If ii < UBound(S) Then
                    ' Val reads each item with "." as the decimal mark and stops at the first
                    ' character it cannot parse; joining the Double back into text uses the
                    ' current culture, so 1.5 can come out as "1,5".
                    Str = Str & Val(S(ii)) & NewSep
                Else
                    Str = Str & Val(S(ii))
                End If
            Next
            ChangeListSeparator = Str
        Else
            ChangeListSeparator = ArrayString
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the list with the same separator, passing each item through Val and then through
    ''' the current culture's number text.
    ''' </summary>
    Public Function ValArrayString(ByVal ArrayString As String, ByVal StrSep As String) As String
        Dim Str As String = ""
        If Len(ArrayString) > 0 Then
            Dim S() As String = Split(ArrayString, StrSep)
            For ii As Integer = 0 To UBound(S)
                If ii < UBound(S) Then
                    Str = Str & Val(S(ii)) & StrSep
                Else
                    Str = Str & Val(S(ii))
                End If
            Next
            ValArrayString = Str
        Else
            ValArrayString = ArrayString
        End If
    End Function

    Public Function ValW(ByVal x As Double) As String
        ' Always writes "." as the decimal mark, whatever the current culture.
        ValW = x.ToString(CultureInfo.InvariantCulture)
    End Function

    Public Function ValWArrayString(ByVal ArrayString As String, ByVal StrSep As String) As String
        Dim Str As String = ""
        If Len(ArrayString) > 0 Then
            Dim S() As String = Split(ArrayString, StrSep)
            For ii As Integer = 0 To UBound(S)
                If ii < UBound(S) Then
                    ' Passing the text item to the Double parameter converts it using the current
                    ' culture; ValW then writes it invariantly. Under a comma-decimal culture
                    ' "1,5" becomes "1.5".
                    Str = Str & ValW(S(ii)) & StrSep
                Else
                    Str = Str & ValW(S(ii))
                End If
            Next
            ValWArrayString = Str
        Else
            ValWArrayString = ArrayString
        End If
    End Function

    Public Sub SaveBackup(ByVal FileToCopy As String, ByVal BackupFile As String)
        If ExistsFile(FileToCopy) Then
            Dim fileobject As Object 'As New Scripting.FileSystemObject
            fileobject = CreateObject("Scripting.FileSystemObject")
            ' The third argument True overwrites an existing backup file; a missing source file
            ' skips the copy silently.
            fileobject.CopyFile(FileToCopy, BackupFile, True)
        End If
    End Sub
    'Calcolo del JT per le piastre rettangolari
    Public Function JT_Rect(ByVal B As Double, ByVal D As Double) As Double
        'D=Maggiore, B=Minore
        Dim diam(9) As Double, JT(9) As Double
        ' Table of long-to-short side ratios against torsion coefficients. The last entry, at
        ' 1E+50, keeps the coefficient at 1/3 for any larger ratio.
        diam(0) = 1 : JT(0) = 0.141
        diam(1) = 1.2 : JT(1) = 0.166
        diam(2) = 1.5 : JT(2) = 0.196
        diam(3) = 2 : JT(3) = 0.229
        diam(4) = 2.5 : JT(4) = 0.249
        diam(5) = 3 : JT(5) = 0.263
        diam(6) = 5 : JT(6) = 0.291
        diam(7) = 10 : JT(7) = 0.312
        diam(8) = 20 : JT(8) = 0.333333333333333
        diam(9) = 1.0E+50 : JT(9) = 0.333333333333333
        ' The ratio is always taken as the larger side over the smaller, so the argument order
        ' does not matter. For example, B = 2 and D = 4 give a ratio of 2, coefficient 0.229, and
        ' 0.229 * 4 * 2^3 = 7.328.
        If B > D Then
            Dim DB As Double = B / D
            JT_Rect = Interpola(diam, JT, DB) * B * D ^ 3
        Else
            Dim BD As Double = D / B
            JT_Rect = Interpola(diam, JT, BD) * D * B ^ 3
        End If
    End Function

    'Crea cloni delle classi per poterne cambiare le proprieta' senza influenzare l'originale (DIFFERENT OBJECTS!!)
    Public Function DeepClone(ByVal source As Object) As Object

        Dim ms As New MemoryStream

        ' The Clone streaming context tells serialisation callbacks that the data is being copied
        ' rather than persisted. Every object in the graph must be serialisable or Serialize
        ' throws.
        Dim bf As New BinaryFormatter(Nothing, _
                                      New Runtime.Serialization.StreamingContext(System.Runtime.Serialization.StreamingContextStates.Clone))
        bf.Serialize(ms, source)

        ' The stream has to be rewound to the start before Deserialize, which builds a new object
        ' graph separate from source.
        ms.Seek(0, IO.SeekOrigin.Begin)
        Dim o As Object = bf.Deserialize(ms)

        Return o

    End Function

#End Region


End Module
