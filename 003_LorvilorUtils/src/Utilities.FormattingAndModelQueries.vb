' Formats numbers into fixed-width strings, keeps a textbox and a spin control in step, and
' answers a few questions about the model: the largest node and element IDs, whether any element
' has NCOR equal to 3, and the turning sense of an arc through three points. The methods share no
' state. The model queries each read a fresh array from db.getObjects and scan it, and the arc
' test compares angles from LocationAngleOnArc.
Imports System
Imports LorvilorM14_7
Imports System.Math
Imports Microsoft.VisualBasic

Partial Public Class Utilities


#Region " Variables and Constants"


#End Region

    '
    '  FormatFixedWidthReal
    '
    '  Description:
    '
    '  Converts a number to a string of fixed width
    '
    '  Arguments:
    '  
    '  number - Number to convert
    '  numchar - The fixed width to which to convert the number string
    '
    '  Returns:
    '  
    '  The number string
    '
    Public Function FormatFixedWidthReal(ByVal number, ByVal numchar) As String

        '------------------------------')
        ' Check For Upper Magnitude   ')
        '------------------------------')
        If number >= 10 ^ numchar Or number <= -1 * 10 ^ (numchar - 1) Then
            ' Rejected values fill the whole width with asterisks. Negatives have a lower limit
            ' because the minus sign takes one of the numchar places.
            FormatFixedWidthReal = New String("*", numchar)
            Exit Function
        End If

        '------------------------------')
        ' Check For Lower Magnitude   ')
        '------------------------------')
        If number < 10 ^ -(numchar - 2) And number > -1 * 10 ^ -(numchar - 3) Then
            ' Values too small to show are written as zero with numchar-2 decimals, so "0." plus
            ' the zeros fills the width. For example, numchar=5 turns anything between -0.01 and
            ' 0.001 into "0.000".
            FormatFixedWidthReal = FormatNumber(0, numchar - 2, TriState.True, TriState.False, TriState.False)
            Exit Function
        End If

        '-----------------------------------------')
        ' Calculate Required Decimal Places       ')
        '-----------------------------------------')
        Dim numDigits As Long
        Dim fraction As Double

        ' Fix(Log10(|n|))+1 counts the digits before the point: 123.4 gives Fix(2.09)+1 = 3. When
        ' eql(fraction, 0) is nonzero, RESLIN is added to the magnitude before the logarithm is
        ' taken.
        fraction = Log10(Abs(number)) Mod 1
        If eql(fraction, 0) <> 0 Then
            numDigits = Fix(Log10(Abs(number) + RESLIN)) + 1
        Else
            numDigits = Fix(Log10(Abs(number))) + 1
        End If

        ' Magnitudes below 1 give zero or fewer digits, so the count is raised to 1 for the
        ' leading "0".
        If numDigits < 1 Then numDigits = 1
        If number < 0 Then numDigits = numDigits + 1

        '-------------------------')
        ' Create Formatted String ')
        '-------------------------')
        Dim numRequired As Long
        ' One place is held back for the decimal point. For example, numchar=6 and -12.5 gives 2
        ' digits plus 1 for the sign, so 2 decimals and "-12.50".
        numRequired = numchar - numDigits - 1

        If numRequired >= 0 Then
            FormatFixedWidthReal = FormatNumber(number, numRequired, TriState.True, TriState.False, TriState.False)
        Else
            ' This is reached when the integer part alone fills the width, such as 999 with
            ' numchar=3. The value is then printed with no decimals.
            numRequired = 0
            FormatFixedWidthReal = FormatNumber(number, numRequired, TriState.True, TriState.False, TriState.False)
        End If

        '-----------------------------------------------')
        ' Check For Whole Number - required for display')
        '-----------------------------------------------')
        If Len(FormatFixedWidthReal) < numchar Then
            ' A whole number one place short gets a trailing point, so 99 with numchar=3 becomes
            ' "99.".
            FormatFixedWidthReal = FormatFixedWidthReal & "."
        End If

    End Function


    '
    '  FormatFixedWidthInteger
    '
    '  Description:
    '
    '  Converts a number to a string of fixed width
    '
    '  Arguments:
    '  
    '  number - Number to convert
    '  numchar - The fixed width to which to convert the number string
    '
    '  Returns:
    '  
    '  The number string
    '
    Public Function FormatFixedWidthInteger(ByVal number, ByVal numchar)

        Dim numDigits As Long

        '------------------------------')
        ' Check For Upper Magnitude   ')
        '------------------------------')
        If number >= 10 ^ numchar Or number <= -1 * 10 ^ (numchar - 1) Then
            ' The same limits as the real formatter apply. They guarantee the zero-padding counts
            ' below are never negative.
            FormatFixedWidthInteger = New String("*", numchar)
            Exit Function
        End If

        '----------------------------')
        ' Determine Length of Number ')
        '----------------------------')
        If Abs(number) > 0 Then
            numDigits = Fix(Log10(Abs(number)) + 1)
        Else
            numDigits = 1
        End If

        '-------------------------------------------------')
        ' Create Formatted String & Add Leading Zeros     ')
        '-------------------------------------------------')
        If number < 0 Then
            ' Padding leaves one place for the sign, so -42 with numchar=5 becomes "-0042". A
            ' positive 42 becomes "00042".
            FormatFixedWidthInteger = "-" & New String("0", numchar - numDigits - 1) & CLng(Abs(number))
        Else
            FormatFixedWidthInteger = New String("0", numchar - numDigits) & CLng(number)
        End If

    End Function
    Public Sub AdjustSpinButtonText(ByVal txtTextbox, ByVal spnButton, ByVal SpinUp)

        ' Numeric text is clamped to Min or Max without stepping. Otherwise it is rounded by CLng
        ' and moved one step in the spin direction, staying within the bounds. For example, "4.6"
        ' spun up gives 6. Whatever the path, the textbox ends up showing spnButton.Value.
        If IsNumeric(Trim(txtTextbox.text)) Then
            Dim val As Double = Trim(txtTextbox.text)
            If (val < CDbl(spnButton.Min)) Then
                spnButton.Value = spnButton.Min
                txtTextbox.text = CStr(spnButton.Value)
            ElseIf (val > CDbl(spnButton.Max)) Then
                spnButton.Value = spnButton.Max
                txtTextbox.text = CStr(spnButton.Value)
            Else
                spnButton.Value = CLng(val)
                txtTextbox.text = CStr(spnButton.Value)
                If (SpinUp And (spnButton.Value < spnButton.Max)) Then
                    Dim value As Long = spnButton.Value + 1
                    If (value > spnButton.Max) Then value = spnButton.Max
                    spnButton.Value = value
                    txtTextbox.text = CStr(spnButton.Value)
                ElseIf ((Not SpinUp) And (spnButton.Value > spnButton.Min)) Then
                    Dim value As Long = spnButton.Value - 1
                    If (value < spnButton.Min) Then value = spnButton.Min
                    spnButton.Value = value
                    txtTextbox.text = CStr(spnButton.Value)
                End If
            End If
        Else
            ' Non-numeric text resets to Min when spinning up and to Max when spinning down.
            If SpinUp Then spnButton.Value = spnButton.Min Else spnButton.Value = spnButton.Max
            txtTextbox.text = CStr(spnButton.Value)
        End If

    End Sub

    Public Function LargestNodeNumber()
        Dim ID As Long, maxID
        maxID = 0

        Dim objs
        ' The maximum starts at 0, so IDs that are all zero or below, or an empty scan, give 0.
        objs = db.getObjects("Node", "All")
        Dim totalObjs As Long = UBound(objs)
        Dim index As Long = 0
        While (index <= totalObjs)
            Dim obj = objs(index)
            ID = obj.getID
            If (ID > maxID) Then maxID = ID
            index = index + 1
        End While
        objs = Nothing
        LargestNodeNumber = maxID
    End Function

    Public Function LargestElementNumber()

        Dim ID As Long, maxID
        Dim objs
        maxID = 0

        ' This is the same max-ID scan as LargestNodeNumber, run over the "Element" objects.
        objs = db.getObjects("Element", "All")
        Dim totalObjs As Long = UBound(objs)
        Dim index As Long = 0
        While (index <= totalObjs)
            Dim obj = objs(index)
            ID = obj.getID
            If (ID > maxID) Then maxID = ID
            index = index + 1
        End While
        objs = Nothing
        LargestElementNumber = maxID
    End Function

    Public Function ThreeDModel()
        Dim result As Boolean = False
        Dim objs, obj
        Dim loop1 As Long
        objs = db.getObjects("Element", "All")
        ' The loop stops at the first element whose NCOR is 3. If none matches, the result is
        ' False.
        For loop1 = 0 To UBound(objs)
            obj = objs(loop1)
            If obj.getVariable("NCOR") = 3 Then
                result = True
                objs = Nothing
                Exit For
            End If
        Next
        ThreeDModel = result
    End Function

    Public Function PositiveArcDirection(ByVal centre_coord, ByVal start_coord, _
    ByVal mid_coord, ByVal end_coord, ByVal plane)

        Dim res As Boolean = True
        Dim anglea, angleb, anglec As Double
        ' The angles are taken at the start (c), the middle (b) and the end (a). The six branches
        ' decide whether going from start through middle to end increases the angle, allowing for
        ' one wrap past the zero angle. For example, c=5, b=1, a=2 wraps and then rises, so the
        ' result is True. With c=3, b=1, a=5 the angle falls and then wraps, so the result is
        ' False.
        anglec = LocationAngleOnArc(centre_coord, start_coord, plane)
        angleb = LocationAngleOnArc(centre_coord, mid_coord, plane)
        anglea = LocationAngleOnArc(centre_coord, end_coord, plane)

        If anglec < angleb And angleb < anglea And anglec < anglea Then
            res = True
        ElseIf anglec > angleb And angleb > anglea And anglec > anglea Then
            res = False
        ElseIf anglec > angleb And angleb < anglea And anglec > anglea Then
            res = True
        ElseIf anglec < angleb And angleb > anglea And anglec > anglea Then
            res = True
        ElseIf anglec > angleb And angleb < anglea And anglec < anglea Then
            res = False
        ElseIf anglec < angleb And angleb > anglea And anglec < anglea Then
            res = False
        End If
        PositiveArcDirection = res

    End Function

End Class
