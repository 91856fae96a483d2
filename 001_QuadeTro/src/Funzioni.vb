' Copy of EngFmt from 004_PontiEC4/src/Funzioni.vb: that one is Friend inside the exe, which this library cannot reference.
Friend Module Funzioni
    ''' <summary>
    ''' Mantissa in [1,10) rounded to ndec, with the exponent unpadded and the decimal sign from the
    ''' current culture. Example: -1234.5 with ndec 2 gives "-1.23E+3". NaN, infinity or magnitudes
    ''' outside 1E-300 to 1E+301 match no decade, and Nothing is returned.
    ''' </summary>
    Friend Function EngFmt(x As Double, ndec As Integer) As String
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
                x = Math.Round(x, ndec)
                ' Zero gives "0E+00" with no sign.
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

End Module
