' Collects numeric and file helpers for the Utilities class: a matrix product accumulator, angle
' conversion and inverse trigonometry, length unit lookup tables, input checks that report
' failures in a message box, a reversible three-digit character encoding, and a loader for section
' records. The three unit tables share the index 0 to 4 that SetLengthUnits derives from the
' model's unit name. Encode and Decode must use the same seed. getSections calls Decode for any
' file whose name lacks ".csv", which is the .lsv kind that csvEncodedCheck prefers.
Imports Microsoft.VisualBasic.CallType
Imports System.IO.File
Imports System.IO
Imports System.Math
Imports Microsoft.Win32


Partial Public Class Utilities : Implements IDisposable

    ''' <summary>
    ''' Adds the sum over k = 0..ib of a(i,k)*b(j,k) into c(i,j) for every i in 0..ia and j in
    ''' 0..ic, so c gains A times B transposed. All bounds are inclusive, and c must already be
    ''' sized at least (ia, ic).
    ''' </summary>
    Public Sub mtmabt(ByVal a As Object, ByVal b As Object, ByRef c As Object, ByVal ia As Integer, _
    ByVal ib As Integer, ByVal ic As Integer, ByVal imode As Integer)
        ' Firstly clear array if imode = 2

        Dim i0 As Long, i As Long, j As Long, jmod As Long
        ' With any other imode the products are added to what c already holds, which lets callers
        ' accumulate several products.
        If imode = 2 Then
            For j = 0 To ic
                For i = 0 To ia
                    c(i, j) = 0.0
                Next i
            Next j
        End If

        ' The ib+1 terms are split into a remainder of 1 or 2 columns, handled first, and then
        ' blocks of three. For ib = 4 there are five terms: jmod is 2, so columns 0 and 1 go
        ' first, then i0 = 4 covers columns 2 to 4.
        jmod = (ib + 1) Mod 3
        If jmod = 1 Then
            For j = 0 To ic
                For i = 0 To ia
                    c(i, j) = c(i, j) + CDbl(a(i, 0)) * CDbl(b(j, 0))
                Next i
            Next j
            ' With a single term nothing is left for the three-column loop.
            If ib = 0 Then Exit Sub
        ElseIf jmod = 2 Then
            For j = 0 To ic
                For i = 0 To ia
                    c(i, j) = c(i, j) + CDbl(a(i, 0)) * CDbl(b(j, 0)) + _
                    CDbl(a(i, 1)) * CDbl(b(j, 1))
                Next i
            Next j
            If ib = 1 Then Exit Sub
        End If

        ' Each block starts at column jmod and adds columns i0-2, i0-1 and i0. For ib = 2, jmod is
        ' 0 and the one block i0 = 2 covers columns 0 to 2.
        For j = 0 To ic
            For i0 = jmod + 2 To ib Step 3
                For i = 0 To ia
                    c(i, j) = c(i, j) + CDbl(a(i, i0 - 2)) * CDbl(b(j, i0 - 2)) + _
                    CDbl(a(i, i0 - 1)) * CDbl(b(j, i0 - 1)) + _
                    CDbl(a(i, i0 - 0)) * CDbl(b(j, i0 - 0))
                Next i
            Next i0
        Next j
    End Sub

    'returns the arc cosine of a value
    Public Function Acos(ByVal radian As Double) As Double

        On Error GoTo bye
        ' The result uses acos(x) = atan(-x / sqrt(1 - x²)) + π/2, where 2*Atan(1) gives π/2.
        Dim h As Double = Sqrt(-radian * radian + 1)

        Return Atan(-radian / h) + (2 * Atan(1))
bye:
        'math error (overflow or division by 0)
        If radian < 0 Then
            ' The handler returns π for negative input and 0 otherwise, which are the arc cosine
            ' values at -1 and 1.
            Return Pi
        Else
            Return 0
        End If
    End Function
    'returns the arc sine of a value
    Public Function Asin(ByVal radian As Double) As Double

        On Error GoTo bye
        Dim h As Double = Sqrt(-radian * radian + 1)

        Return Atan(radian / h)

bye:
        'math error (overflow or division by 0)
        If radian < 0 Then
            Return 3 * Pi / 2
        Else
            Return Pi / 2
        End If
    End Function
    'returns the degrees by a given radian number
    Public Function r2d(ByVal radian As Double) As Double
        Dim d As Double
        ' For example, π radians gives 180 degrees.
        d = radian * 180 / Pi
        Return d
    End Function
    'returns the radian by a given degree number
    Public Function d2r(ByVal degree As Double) As Double
        Dim d As Double
        ' For example, 90 degrees gives π/2.
        d = degree * Pi / 180
        Return d
    End Function

    Public Function SetLengthUnits() As Integer
        ' Gives the index used by LengthUnitFactor, LengthUnitTitle and LengthUnitSymbol. An
        ' unknown name gives -1, which those functions cannot index.
        Select Case db.getModelUnits.getShortLengthName()
            Case "m" : Return 0
            Case "cm" : Return 1
            Case "mm" : Return 2
            Case "in" : Return 3
            Case "ft" : Return 4
            Case Else : Return -1
        End Select
    End Function

    Public Function LengthUnitFactor(ByVal iunt As Integer)
        ' The array is sized by LengthUnits, and only indices 0 to 4 are filled.
        Dim Factor(LengthUnits) 'factor relative to centimetres
        Factor(0) = 100 'metres
        Factor(1) = 1 'centimetres
        Factor(2) = 0.1 'millimetres
        Factor(3) = 2.54 'inches
        Factor(4) = 30.48 'feet

        ' Multiplying a length by this factor gives centimetres. For example, 3 inches with index
        ' 3 gives 3 * 2.54 = 7.62 cm.
        LengthUnitFactor = Factor(iunt)
    End Function

    Public Function LengthUnitTitle(ByVal iunt As Integer)
        Dim Title(LengthUnits)
        Title(0) = "metres"
        Title(1) = "centimetres"
        Title(2) = "millimetres"
        Title(3) = "inches"
        Title(4) = "feet"

        ' For example, index 2 gives "millimetres (mm)".
        LengthUnitTitle = Title(iunt) & " " & LengthUnitSymbol(iunt)
    End Function

    Public Function LengthUnitSymbol(ByVal iunt As Integer)
        Dim Symbol(LengthUnits)
        Symbol(0) = "(m)"
        Symbol(1) = "(cm)"
        Symbol(2) = "(mm)"
        Symbol(3) = "(in)"
        Symbol(4) = "(ft)"
        LengthUnitSymbol = Symbol(iunt)
    End Function

    Public Function CheckNumberPositive(ByVal Field As Object, ByVal Description As String, ByVal ScriptName As String) As Boolean
        Dim ErrorFlag As Boolean = False
        ' Zero passes, and only negative or non-numeric input fails. Each Check function shows a
        ' localized critical message titled with ScriptName and returns True when the value is
        ' acceptable.
        If IsNumeric(Field) Then
            If CDbl(Field) < 0 Then
                ErrorFlag = True
            End If
        Else
            ErrorFlag = True
        End If
        If ErrorFlag Then
            Dim S As String = m_modeller.localFormat(18517, Description)
            LorvilorGlobal.MsgBox(S, MsgBoxStyle.Critical, ScriptName)
        End If
        CheckNumberPositive = Not ErrorFlag
    End Function


    Public Function CheckNumberGT(ByVal Field As Object, ByVal Description As String, ByVal Minimum As Object, ByVal ScriptName As String) As Boolean
        Dim ErrorFlag As Boolean = False
        If IsNumeric(Field) Then
            ' A value equal to Minimum fails, so the bound is strict.
            If CDbl(Field) <= Minimum Then
                ErrorFlag = True
            End If
        Else
            ErrorFlag = True
        End If
        If ErrorFlag Then
            Dim S As String = m_modeller.localFormat(19499, Description, Minimum)
            LorvilorGlobal.MsgBox(S, MsgBoxStyle.Critical, ScriptName)
        End If
        CheckNumberGT = Not ErrorFlag
    End Function

    Public Function CheckNumber(ByVal Field As Object, ByVal Description As String, ByVal ScriptName As String) As Boolean
        Dim ErrorFlag As Boolean = False
        If IsNumeric(Field) Then
        Else
            ErrorFlag = True
        End If
        If ErrorFlag Then
            Dim S As String = m_modeller.localFormat(18518, Description)
            LorvilorGlobal.MsgBox(S, MsgBoxStyle.Critical, ScriptName)
        End If
        CheckNumber = Not ErrorFlag
    End Function

    Public Function CheckComboSelection(ByVal Index As Integer, ByVal Description As String, ByVal ScriptName As String) As Boolean
        Dim ErrorFlag As Boolean = False
        ' A negative index fails, since a combo box reports -1 when nothing is selected.
        If Index < 0 Then
            ErrorFlag = True
        End If
        If ErrorFlag Then
            Dim S As String = m_modeller.localFormat(18519, Description)
            LorvilorGlobal.MsgBox(S, MsgBoxStyle.Critical, ScriptName)
        End If
        CheckComboSelection = Not ErrorFlag
    End Function
    Public Function CheckNumberRange(ByVal Field As Object, ByVal Description As String, ByVal Minimum As Object, ByVal Maximum As Object, ByVal ScriptName As String) As Boolean
        Dim ErrorFlag As Boolean = False
        If IsNumeric(Field) Then
            ' Both bounds are inclusive, so Minimum and Maximum themselves pass.
            If CDbl(Field) < Minimum Then
                ErrorFlag = True
            ElseIf CDbl(Field) > Maximum Then
                ErrorFlag = True
            End If
        Else
            ErrorFlag = True
        End If
        If ErrorFlag Then
            Dim S As String = m_modeller.localFormat(18520, Description, Minimum, Maximum)
            LorvilorGlobal.MsgBox(S, MsgBoxStyle.Critical, ScriptName)
        End If
        CheckNumberRange = Not ErrorFlag
    End Function

    'Encode and Decode are meant as a synchronised couple to support data streaming
    'from VB into write-once formats such as Lorvilor CSV files.
    Public Function Encode(ByVal Str1 As String) As String
        Dim Char1 As String ' char view of character read
        Dim Str2 As String  ' result
        Dim Numb1 As Long   ' numeric view of character read
        Dim i As Long
        Dim Len1IQ As Long  ' length of Str1
        Dim Seed As Long
        ' Seed must match the one in Decode, or decoded characters will be shifted.
        Str2 = "" : Seed = 37
        Len1IQ = Len(Str1)
        For i = 1 To Len1IQ
            Char1 = Mid(Str1, i, 1)
            ' Each character becomes its code plus 37, written as three digits. For example, "A"
            ' (65) becomes "102" and a space (32) becomes "069".
            Numb1 = Asc(Char1) + Seed   ' numeric view + seed
            Char1 = CStr(Numb1)
            ' Zero padding keeps every code at exactly three digits, which is what lets Decode
            ' split the string into fixed three-character groups.
            If Len(Char1) < 2 Then
                Char1 = "00" & Char1
            ElseIf Len(Char1) < 3 Then
                Char1 = "0" & Char1
            End If
            Str2 = Str2 & Char1
        Next i
        Encode = Str2
    End Function

    Public Function Decode(ByVal Str1 As String) As String
        Dim Char1 As String
        Dim Str2 As String
        Dim Numb1 As Integer
        Dim i As Long
        Dim Len1IQ As Long
        Dim Seed As Long
        Str2 = "" : Seed = 37
        Len1IQ = Len(Str1)
        ' Input whose length is not a multiple of three decodes to an empty string.
        If Len1IQ Mod 3 = 0 Then
            For i = 1 To Len1IQ Step 3
                Numb1 = Mid(Str1, i, 3)
                If IsNumeric(Numb1) Then
                    Char1 = Chr(Numb1 - Seed)
                Else
                    Char1 = "?"
                End If
                Str2 = Str2 & Char1
            Next i
        End If
        Decode = Str2
    End Function

    Public Sub csvEncodedCheck(ByRef fileName As String, ByRef Code As Boolean)
        ' An encoded .lsv file takes precedence over a .csv file of the same base name. fileName
        ' gains the extension found. If neither file exists, fileName is left unchanged and Code
        ' is False.
        If FileExists(fileName & ".lsv") Then
            Code = True
            fileName = fileName & ".lsv"
        ElseIf FileExists(fileName & ".csv") Then
            Code = False
            fileName = fileName & ".csv"
        Else
            Code = False
        End If
    End Sub

    Public Function RenameFile(ByVal fileSpec1 As String, ByVal fileSpec2 As String) As Boolean
        ' will overwrite dest file without notice
        Try
            ' The True argument overwrites an existing destination file.
            FileIO.FileSystem.MoveFile(fileSpec1, fileSpec2, True)
        Catch e As Exception
            ' The return value is inverted: True means the move failed and False means it
            ' succeeded.
            RenameFile = True ' error
            Exit Function
        End Try
        RenameFile = False
    End Function

    ' Load data held in csv files for BLLibrary Editor
    Public Sub getSections(ByRef nSect As Integer, ByVal fileName As String, ByRef title As Object, ByVal noSectionParameters As Integer, ByRef outParams As Object)
        Dim i As Long, j As Long, k As Long
        Dim dataFile As Object
        Dim thisRecord As String
        Dim Code As Boolean
        ' array sections = sequence of physical entities 
        nSect = 0
        Code = False
        ' Any name without ".csv" is read as encoded and passed through Decode line by line.
        If InStr(1, fileName, ".csv") = 0 Then Code = True
        If FileExists(fileName) Then
            dataFile = getTextFileForReading(fileName)
            ' firstly read no sections in this family
            If Code Then thisRecord = Decode(CStr(dataFile.readLine)) Else thisRecord = CStr(dataFile.readLine)
            ' The first record holds the section count. A count of zero or less leaves title and
            ' outParams untouched, and a missing file leaves nSect at 0.
            nSect = getItem(thisRecord, 1)
            If nSect > 0 Then
                ' array sections >> nSect - 1
                ReDim title(nSect - 1)
                ReDim outParams(noSectionParameters, nSect - 1)
                For i = 0 To nSect - 1
                    ' j is reset to 1 for each record and passed to getItem for the title and for
                    ' every parameter of that record.
                    j = 1
                    ' read section parameters, IF any
                    If Code Then thisRecord = Decode(CStr(dataFile.readLine)) Else thisRecord = CStr(dataFile.readLine)
                    ' move title from record to array title
                    title(i) = getItem(thisRecord, j)
                    For k = 0 To noSectionParameters
                        outParams(k, i) = getItem(thisRecord, j)
                    Next k
                Next i
            End If
            dataFile.Close()
        End If
    End Sub

End Class
