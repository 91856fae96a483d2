Option Strict Off

Imports LorvilorM14_7
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Public Class Utilities


#Region " Declarations "

    ' For RunProgram
    Private WshShell As Object

#End Region

#Region "********* Public Methods *********"

    ''' <summary>
    ''' Items come back in ss(0..n-1). nrec is ByVal, so the caller gets the count only as
    ''' UBound(ss)+1 when at least one item was found. delim must be one character, since each
    ''' position is compared singly.
    ''' </summary>
    Public Sub AwkClone(ByVal inLine As String, ByVal delim As String, ByVal nrec As Integer, ByRef ss As Object)
        ' Break InLine into nrec substring delimeted by delim; ss are return strings
        ' Returns nrec substrings delimted by delim returned in array ss(nrec)
        Dim SC(0 To 0) As Long, EC(0 To 0) As Long, ee As String, vs As Long, ve As Long, ls As Long, le As Long
        ' Whatever the caller passed is replaced. If no item is found, ss keeps one unset element.
        ReDim ss(0 To 0)
        ' Wrapping inLine in delim gives every item a delimiter before and after it, so the scan
        ' finds a start and an end for each.
        ee = delim & inLine & delim
        nrec = 0
        ' The scan starts at 2 so each position can be compared with the one before it. le is the
        ' added trailing delimiter.
        ls = 2 : le = Len(inLine) + 2
        For vs = ls To le
            ve = vs - 1
            ' Identify start and end locations of substrings
            If (Mid(ee, vs, 1) <> delim) And (Mid(ee, ve, 1) = delim) Then
                ' Start of substring
                nrec = nrec + 1
                ' SC, EC and ss are grown together and stay the same length. The first item fits
                ' the initial one-element arrays.
                If nrec > UBound(ss) + 1 Then ReDim Preserve SC(0 To nrec - 1), EC(0 To nrec - 1), ss(0 To nrec - 1)
                SC(nrec - 1) = vs
            ElseIf (Mid(ee, vs, 1) = delim) And (Not Mid(ee, ve, 1) = delim) Then
                ' End of substring (here null substring could occur, no end marker to compensate for)
                EC(nrec - 1) = vs - 1
            ElseIf Mid(ee, vs, 1) = delim And Mid(ee, ve, 1) = delim And (delim = ",") Then ' handle consecutive empty items
                ' Only a comma keeps empty items. For other delimiters a run counts as one, so
                ' with " " the text "a  b" gives two items, while "a,,b" gives three.
                nrec = nrec + 1
                If nrec > UBound(ss) + 1 Then ReDim Preserve SC(0 To nrec - 1), EC(0 To nrec - 1), ss(0 To nrec - 1)
                SC(nrec - 1) = vs
                ' Setting EC one below SC marks the item as empty.
                EC(nrec - 1) = vs - 1
            End If
        Next
        If nrec > 0 Then
            For vs = 1 To nrec
                If EC(vs - 1) >= SC(vs - 1) Then
                    ss(vs - 1) = Mid(ee, SC(vs - 1), EC(vs - 1) - SC(vs - 1) + 1)
                Else
                    ' Empty items are returned as a single space, not as "".
                    ss(vs - 1) = " "
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Both ListSeparator and ";" count, even when mixed. With "," as list separator, "1,2,3" gives
    ''' 3 and "1,2," gives 2, and runs of separators count empty items.
    ''' </summary>
    Public Function countItems(ByVal text As String) As Long
        '****************************************************************************************
        '*       DESCRIPTION: returns number of items in text delimited by ','                  *
        '*       NOTES: sentinel = ','                                                          *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, i As Long, nofitems As Long

        vse = Len(text)
        nofitems = 0

        If vse = 0 Then
            countItems = 0
            Exit Function
        End If

        For i = 1 To vse
            If Mid(text, i, 1) = ListSeparator() Or Mid(text, i, 1) = ";" Then
                nofitems = nofitems + 1
            End If
        Next i
        ' Add last unfinished record starting with an item
        If Not (Mid(text, vse, 1) = ListSeparator() Or Mid(text, vse, 1) = ";") Then
            nofitems = nofitems + 1
        End If

        countItems = nofitems

    End Function

    Public Function getItem(ByVal text As String, ByRef n As Integer) As Object
        getItem = getItemD(text, n, ",")
    End Function

    ''' <summary>
    ''' n is 1-based and is always incremented, so repeated calls walk through the items. An n past
    ''' the last item returns Nothing, and an n of 0 or below shows a localized message and returns
    ''' Nothing.
    ''' </summary>
    Public Function getItemD(ByVal text As String, ByRef n As Integer, ByVal d As String) As Object
        '****************************************************************************************
        '*       DESCRIPTION: returns xth item from text delimited by item in d vbNullString    *
        '*           if nothing found at nth item, x returning nth item found                   *
        '*           (avoids incrementing static variable with each call to getitem)            *
        '*           (ignores items between which are between quotes (i.e. """" Whatever))      *
        '*       NOTES: sentinal = text()                                                       *
        '*       RELATED FUNCTIONS:                                                             *
        '*       MODIFICATIONS:                                                                 *
        '*       C: 000627 +v.08.02                                                             *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, i As Long, bFirst As Boolean
        Dim [Char] As String, r As Long, nofitems As Long, tx As String, dtext As String
        Dim isQuoted As Boolean, isFound As Boolean
        Dim s() As Object

        tx = ""
        nofitems = 0
        ' s starts with one unset element, so text with no items returns Nothing for n = 1.
        ReDim s(0 To nofitems)
        isQuoted = False
        isFound = False

        If Not (Mid(text, 1, 1) = d) Or Not Mid(text, 1, 1) = """" Then
            ' The leading delimiter gives the first item a start marker like the rest.
            dtext = d & text
        Else
            dtext = text
        End If

        ' find records between delimiters
        vse = Len(dtext)
        For i = 1 To vse
            [Char] = Mid(dtext, i, 1)
            If [Char] = """" Then
                If (Not isQuoted) Then
                    isQuoted = True
                    vsl = i
                Else
                    isQuoted = False
                    ' Clearing isFound makes the delimiter after a closing quote open the next
                    ' item instead of closing an empty one. Delimiters inside quotes are ignored.
                    isFound = False

                    tx = Mid(dtext, vsl + 1, (i - vsl - 1))
                    ReDim Preserve s(0 To nofitems)
                    s(nofitems) = tx
                    nofitems = nofitems + 1
                    tx = ""
                End If
            ElseIf [Char] = d Then
                ' found delimiter
                If Not isQuoted Then
                    ' A delimiter either opens an item or closes the open one and opens the next,
                    ' so consecutive delimiters give "" items. Text ending in a delimiter gets no
                    ' empty trailing item.
                    If (Not isFound) Then
                        ' capture start position of text item
                        vsl = i
                        isFound = True
                    Else
                        tx = Mid(dtext, vsl + 1, (i - vsl - 1))
                        ReDim Preserve s(0 To nofitems)
                        s(nofitems) = tx
                        nofitems = nofitems + 1
                        tx = ""
                        ' capture start position of text item
                        vsl = i
                    End If
                End If
            ElseIf i = Len(dtext) Then
                ' last item may not end with delimiter
                tx = Mid(dtext, vsl + 1, (i - vsl))
                ReDim Preserve s(0 To nofitems)
                s(nofitems) = tx
                nofitems = nofitems + 1
            End If
        Next i

        getItemD = Nothing
        If (n - 1) <= UBound(s) Then
            If n <= LBound(s) Then
                'CAUSE OF ERROR = GOING BACKWARD THROUGH A STRING   : REPLACE WITH getitemD(text,N-1,D)
                TxtMsg(m_modeller.localFormat(18513))
            Else
                getItemD = s(n - 1)
            End If
        End If
        n = n + 1

    End Function

    ''' <summary>
    ''' Runs of delim are collapsed, so "a,,b" has two items. n is 1-based and is not changed for
    ''' the caller.
    ''' </summary>
    Public Function getitemB(ByVal text As String, ByVal n As Integer, ByVal delim As String) As String
        '****************************************************************************************
        '*       DESCRIPTION: returns xth item from text delimited by delim                     *
        '*           if nothing found at nth item, x returning nth item found                   *
        '*           (avoids incrementing static variable with each call to getitem)            *
        '*       NOTES: sentinal = ;text()                                                      *
        '*       RELATED FUNCTIONS:                                                             *
        '*       MODIFICATIONS:                                                                 *
        '*       C: 991210 To mimic GetItem, Rewrite for speed and generality +v.08.12          *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, ve As Long, i As Long, r As Long
        Dim [Char] As String

        vse = Len(text)
        vsl = 0 : ve = vse
        r = 0
        For i = 1 To vse
            [Char] = Mid(text, i, 1)
            If vsl > 0 And [Char] = delim Then
                ve = i - 1
                r = r + 1
                If r = n Then
                    getitemB = Mid(text, vsl, ve)
                    Exit For
                Else
                    vsl = 0 : ve = vse
                End If
            ElseIf vsl = 0 And Not [Char] = delim Then
                vsl = i
            End If
        Next i
        If vsl > 0 Then
            ' This is also reached after Exit For, with vsl and ve still marking the nth item, so
            ' this line sets the returned value in both cases. With fewer than n items it returns
            ' the last item, unless the text ends with delim.
            getitemB = Mid(text, vsl, ve - vsl + 1)
        Else
            ' Text that is empty or all delimiters, or that ends with delim while n is past the
            ' last item, gives a single space.
            getitemB = " "
        End If

    End Function

    Public Function CheckList(ByVal InString As String) As Boolean
        '****************************************************************************************
        '*       DESCRIPTION: Checks a string containing a list of integers for validity        *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, vs As Long, ve As Long
        Dim STokens() As String, tokens() As String, bOK As Boolean

        bOK = True
        ' A ";" anywhere makes ";" the only separator; otherwise ListSeparator is used.
        If InStr(InString, ";", vbBinaryCompare) > 0 Then
            STokens = Split(InString, ";", , vbTextCompare)
        Else
            STokens = Split(InString, ListSeparator(), , vbTextCompare)
        End If

        For vs = 0 To UBound(STokens)
            If Not IsNumeric(EvaluateToLocale(STokens(vs), False, True)) Then
                ' To allow for a numeric sequence
                If InStr(1, STokens(vs), "T", vbTextCompare) Then
                    tokens = Split(STokens(vs), "T", , vbTextCompare)
                Else
                    tokens = Split(STokens(vs), "-", , vbTextCompare)
                End If
                If UBound(tokens) > 0 Then
                    For ve = 0 To UBound(tokens)
                        If Not IsNumeric(EvaluateToLocale(tokens(ve), False, True)) Then
                            If UCase(Right(tokens(ve), 1)) = "E" Then
                                If Not IsNumeric(EvaluateToLocale(Left(tokens(ve), Len(tokens(ve)) - 1), False, True)) Then bOK = False
                            Else
                                bOK = False
                            End If
                        End If
                    Next
                Else
                    ' Checking goes on through all tokens, but any one failure makes the result
                    ' False.
                    bOK = False
                End If
            End If
        Next

        CheckList = bOK

    End Function

    Public Function ExpandList(ByVal InString As String) As String
        '****************************************************************************************
        '*       DESCRIPTION: Incredible as it seems, not implemented elsewhere?                *
        '*       RESULT: Expands a list like "1-3;4;8" to "1;2;3;4;8"                           *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, vs As Long, ve As Long, i As Long
        Dim ss As String, OutString As String, starts As Long, ends As Long, Cont As String

        OutString = "" : ss = "" : starts = 0 : ve = 1
        ' A T anywhere, in either case, makes T the range marker for the whole string, and "-" is
        ' then not treated as a range marker.
        If InStr(1, InString, "T", vbTextCompare) Then Cont = "T" Else Cont = "-"
        For vs = 1 To Len(InString)
            If Mid(InString, vs, 1) = ";" Or Mid(InString, vs, 1) = ListSeparator() Then ' found item marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                ' Non-numeric items become 0. A range expands only when its start is above zero;
                ' otherwise only the end value is output, and an end below the start outputs
                ' nothing.
                If IsNumeric(ss) Then ends = ss Else ends = 0
                ' process number or loop
                If starts > 0 Then
                    ' We have a loop to perform between start and ends values
                    For i = starts To ends
                        OutString = OutString & i & ";"
                    Next
                    starts = 0 ' loop end
                Else
                    ' process number
                    OutString = OutString & ends & ";"
                End If
                ve = vs + 1
            ElseIf Mid(InString, vs, 1) = Cont Then ' found loop marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                If IsNumeric(ss) Then starts = ss Else starts = 0
                ve = vs + 1
            End If
        Next
        ' This handles the last item when InString does not end with a separator. A trailing
        ' separator leaves ve past the end, so this step is skipped.
        If ve <= Len(InString) Then
            ss = EvaluateToLocale(Mid(InString, ve), False, True)
            If IsNumeric(ss) Then ends = ss Else ends = 0
            ' process number or loop
            If starts > 0 Then
                ' We have a loop to perform between start and ends values
                For i = starts To ends
                    OutString = OutString & i & ";"
                Next
            Else
                ' process number
                OutString = OutString & ends & ";"
            End If
        End If
        ' This drops the trailing ";", and output always uses ";" whatever ListSeparator is. An
        ' empty InString leaves OutString empty, so Mid gets a length of -1 and raises an
        ' ArgumentException.
        ExpandList = Mid(OutString, 1, Len(OutString) - 1)

    End Function

    ''' <summary>
    ''' Items are a value or count@value. The result is False if any value or count is not numeric.
    ''' </summary>
    Public Function CheckRealList(ByVal InString As String) As Boolean
        '****************************************************************************************
        '*       DESCRIPTION: Checks a string containing a list of reals for validity          *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, vs As Long, ve As Long
        Dim ss As String, OutString As String, starts As Long, ends As Double, bOK As Boolean

        OutString = "" : ss = "" : bOK = True : starts = 0 : ve = 1
        For vs = 1 To Len(InString)
            If Mid(InString, vs, 1) = ListSeparator() Or Mid(InString, vs, 1) = ";" Then ' found item marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                ' In a single-line If, both statements after Else belong to the Else, so bOK is
                ' cleared only for a non-numeric item.
                If IsNumeric(ss) Then ends = CDbl(ss) Else ends = 0 : bOK = False
                If starts > 0 Then
                    ' We have a loop to perform between start and ends values
                    For vse = 1 To starts
                        OutString = OutString & ends & ListSeparator()
                    Next
                    starts = 0 ' loop end
                Else
                    ' process number
                    OutString = OutString & ends & ListSeparator()
                End If
                ve = vs + 1
            ElseIf Mid(InString, vs, 1) = "@" Then ' found loop marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                ' The count goes through CLng, so 2.5 rounds to 2, and a count beyond the Long
                ' range raises an OverflowException instead of returning False.
                If IsNumeric(ss) Then starts = CLng(ss) Else starts = 0 : bOK = False
                ve = vs + 1
            End If
        Next
        If ve <= Len(InString) Then
            ss = EvaluateToLocale(Mid(InString, ve), False, True)
            If IsNumeric(ss) Then ends = CDbl(ss) Else ends = 0 : bOK = False
            ' process number or loop
            If starts > 0 Then
                ' We have a loop to perform between start and ends values
                For vse = 1 To starts
                    OutString = OutString & ends & ListSeparator()
                Next
            Else
                ' process number
                OutString = OutString & ends & ListSeparator()
            End If
        End If
        CheckRealList = bOK

    End Function

    ''' <summary>
    ''' Output is joined with ListSeparator, unlike ExpandList. A count of 0 or below, or a
    ''' non-numeric one, outputs the value once, and non-numeric values become 0.
    ''' </summary>
    Public Function ExpandRealList(ByVal InString As String) As String
        '****************************************************************************************
        '*       DESCRIPTION: Incredible as it seems, not implemented elsewhere?                *
        '*       RESULT: Expands a list like "5@1.0,2.35" to "1,1,1,1,1,2.35"                   *
        '*            Allows reals to be swapped with integers in GetSelectionGroupAs procs     *
        '*           Also allows for reals to be used with LinePointList selection              *
        '****************************************************************************************
        Dim vsl As Long, vse As Long, vs As Long, ve As Long
        Dim ss As String, OutString As String, starts As Long, ends As Double
        OutString = "" : ss = "" : starts = 0 : ve = 1
        For vs = 1 To Len(InString)
            If Mid(InString, vs, 1) = ListSeparator() Or Mid(InString, vs, 1) = ";" Then ' found item marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                If IsNumeric(ss) Then ends = CDbl(ss) Else ends = 0
                If starts > 0 Then
                    ' We have a loop to perform between start and ends values
                    For vse = 1 To starts
                        OutString = OutString & ends & ListSeparator()
                    Next
                    starts = 0 ' loop end
                Else
                    ' process number
                    OutString = OutString & ends & ListSeparator()
                End If
                ve = vs + 1
            ElseIf Mid(InString, vs, 1) = "@" Then ' found loop marker
                ss = EvaluateToLocale(Mid(InString, ve, vs - ve), False, True)
                If IsNumeric(ss) Then starts = CLng(ss) Else starts = 0
                ve = vs + 1
            End If
        Next
        If ve <= Len(InString) Then
            ss = EvaluateToLocale(Mid(InString, ve), False, True)
            If IsNumeric(ss) Then ends = CDbl(ss) Else ends = 0
            ' process number or loop
            If starts > 0 Then
                ' We have a loop to perform between start and ends values
                For vse = 1 To starts
                    OutString = OutString & ends & ListSeparator()
                Next
            Else
                ' process number
                OutString = OutString & ends & ListSeparator()
            End If
        End If
        ' An empty InString gives Mid a length of -1, which raises an ArgumentException.
        ExpandRealList = Mid(OutString, 1, Len(OutString) - 1)

    End Function

    Public Function EngFmt(ByVal RealNumber) As String
        '****************************************************************************************
        '*       DESCRIPTION: format a number to engineering format with number of digits at 4  *
        '*       RELATED FUNCTIONS: surfaceLightName, lineLightName                             *
        '****************************************************************************************
        Dim leadDigit As Integer, expon As Long

        '    Enforce formatting of X.YZ for minimum exponent representation by
        '    INSEAD usage of X.YZEXPON rather than XY.ZEXPON-1 or XYZ.EEXPON-2

        If (major > 13 Or (major = 13 And minor >= 4)) And buildid <> 51 Then
            ' When the version fields pass this test, the modeller formats the value and the local
            ' code below is not used.
            EngFmt = m_modeller.convertToString(RealNumber, False)
        Else

            ' Zero must be caught here because Log(0) is negative infinity, and converting that to
            ' Long raises an OverflowException.
            If RealNumber = 0 Then
                EngFmt = "0.0"
            Else
                ' Math.Floor takes the whole part of the log before it is assigned to the Long. So
                ' 5000 (log 3.70) gives 3, and 700 (log 2.85) gives 2, which leaves a mantissa of
                ' 700.
                expon = Math.Floor(Math.Log10(Math.Abs(RealNumber)))

                ' Mod keeps the sign of expon, so negative exponents move toward zero. 0.05 gives
                ' expon -2, leadDigit -2, expon 0 and no E suffix. Positive ones move down: 5000
                ' gives expon 3 and mantissa 5.
                leadDigit = expon Mod 3
                expon = expon - leadDigit
                RealNumber = RealNumber / 10 ^ expon

                If expon = 0 Then
                    ' The output has no digit grouping, keeps the leading zero, and shows
                    ' negatives with a minus sign rather than parentheses.
                    EngFmt = FormatNumber(RealNumber, ndp, True, False, False)
                Else
                    EngFmt = FormatNumber(RealNumber, ndp, True, False, False) & "E" & CStr(expon)
                End If
            End If
        End If
    End Function

    Public Sub RunProgram(ByVal programAndArgs As Object, ByVal intWindowStyle As Object, ByVal bWaitOnReturn As Object)

        ' With bWaitOnReturn true this blocks until the program exits, and the exit code Run
        ' returns is discarded.
        WshShell.Run(programAndArgs, intWindowStyle, bWaitOnReturn)

    End Sub

    ''' <summary>
    ''' Any error from RegRead counts as missing, including a value whose data cannot be converted
    ''' to String.
    ''' </summary>
    Public Function RegistryExist(ByVal RegString As String) As Boolean
        ' Reads key from the registry and return normally
        On Error Resume Next

        Dim RegValue As String

        RegValue = WshShell.RegRead(RegString)

        If Err.Number = 0 Then
            RegistryExist = True
        Else
            RegistryExist = False
        End If

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' DefaultVal is returned as a String, so the default 0 comes back as "0". Errors are treated
    ''' as in RegistryExist.
    ''' </summary>
    Public Function RegistryRead(ByVal RegString As String, Optional ByVal DefaultVal As Object = 0) As String
        ' Reads key from the registry and return normally
        On Error Resume Next

        Dim RegValue As String

        RegValue = WshShell.RegRead(RegString)

        If Err.Number = 0 Then
            RegistryRead = RegValue
        Else
            RegistryRead = DefaultVal
        End If

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' strType is a WSH registry type name such as "REG_SZ". There is no error handler, so a failed
    ''' write raises to the caller.
    ''' </summary>
    Public Sub RegistryWrite(ByVal RegString, ByVal anyValue, ByVal strType)
        ' write registry key of specified type
        WshShell.RegWrite(RegString, anyValue, strType)
    End Sub


#End Region   ' Public Routines

End Class
