' Builds RTF tables for a concrete creep and shrinkage report, and supplies RTF markup for the
' engineering symbols used in those and other report texts. Each Write routine fills five parallel
' arrays of the same shape (cell text, per-row format, fonts, cell paragraph settings and cell
' insets) and passes them in a single call to RTFUtils.insertTable, which writes to the stream it
' is given. Tables therefore appear in the stream in the order the routines are called. Labels
' come from the resource manager in the culture resCult, and numbers are read from fields of the
' object passed as RitViscPerm. The symbol helpers return RTF control-word strings: mostly \sub or
' \super runs closed by \nosupersub, plus single characters set in the font that getFontTableID
' returns for "symbol".
Imports System.Globalization
Imports System.IO
Imports QuadeTro
Imports Lorvilor.Utils.RTF

Partial Module MainRtfReport

    ''' <summary>
    ''' Writes a four-row, two-column summary: a title row, then three rows that pair a localized
    ''' label with a value string the caller has already formatted. No number formatting happens in
    ''' this routine.
    ''' </summary>
    Public Sub WriteTablesCreep(ByVal RTFfile As IO.StreamWriter, ByVal resCult As CultureInfo, ByRef RitViscPerm As CCls, _
    ByRef RitViscRit As CCls, ByRef RitViscDefImp As CCls, ByVal title As String, _
    ByVal ValPerm As String, ByVal ValRit As String, ByVal ValDefImp As String)
        '*********************
        '* Variables Summary *
        '*********************

        'Parameters
        Dim numRows As Integer = 4
        ' All five arrays are sized from numRows and numCols, and the loops below run over those
        ' bounds. To add a row, raise numRows and fill the new TabDat index; fonts and formats
        ' then cover it without further changes.
        Dim numCols As Integer = 2

        Dim TabDat(numRows - 1, numCols - 1) As Object
        ' TabFor's second bound is numCols rather than numCols - 1, so it has indices 0 to
        ' numCols. With numCols = 2 that gives exactly the three per-row settings written in the
        ' format loop.
        Dim TabFor(numRows - 1, numCols) As Object
        Dim TabFonts(numRows - 1, numCols - 1) As Object
        Dim TabCellPars(numRows - 1, numCols - 1) As Object
        Dim TabCellIns(numRows - 1, numCols - 1) As Object

        'title
        TabDat(0, 0) = title 'result

        'title row
        TabDat(1, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_32", resCult)
        TabDat(2, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_33", resCult)
        TabDat(3, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_34", resCult)


        TabDat(0, 1) = " "
        TabDat(1, 1) = ValPerm
        TabDat(2, 1) = ValRit
        TabDat(3, 1) = ValDefImp

        'Fonts and other properties
        For m As Integer = 0 To numRows - 1
            For i As Integer = 0 To numCols - 1
                ' The font spec is name, size times ten, alignment, strikeout and underline,
                ' separated by semicolons. A body size of 11 becomes
                ' "name;110;Left;NoStrikeout;NoUnderline". Every cell gets the same spec.
                TabFonts(m, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
                ' Empty strings rather than Nothing, so every cell of the paragraph and inset
                ' arrays holds a value when insertTable reads them.
                TabCellPars(m, i) = ""
                TabCellIns(m, i) = ""
            Next i
        Next m

        'table format
        For i As Integer = 0 To numRows - 1
            'row format
            TabFor(i, 0) = 2 'col merge
            TabFor(i, 1) = 6 'spacing top
            TabFor(i, 2) = 1 'row header
        Next i

        ' The whole table is written by this one call and nothing reaches RTFfile before it, so
        ' all five arrays must be fully filled first.
        RTFUtils.insertTable(RTFfile, TabDat, TabFor, TabFonts, TabCellPars, TabCellIns, 100, "LEFT", 0)
    End Sub

    ''' <summary>
    ''' Writes the creep coefficient table. Column 0 holds a localized label followed by the formula
    ''' as RTF markup, and column 1 holds the matching field of RitViscPerm. Row i of the text must
    ''' stay aligned with row i of the values.
    ''' </summary>
    Public Sub WriteTableMoreData(ByVal RTFfile As IO.StreamWriter, ByVal resCult As CultureInfo, ByRef RitViscPerm As CCls)
        '*********************
        '* Variables Summary *
        '*********************

        'Parameters
        Dim numRows As Integer = 8
        Dim numCols As Integer = 2

        Dim TabDat(numRows - 1, numCols - 1) As Object
        Dim TabFor(numRows - 1, numCols) As Object
        Dim TabFonts(numRows - 1, numCols - 1) As Object
        Dim TabCellPars(numRows - 1, numCols - 1) As Object
        Dim TabCellIns(numRows - 1, numCols - 1) As Object


        'title
        TabDat(0, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_36", resCult)

        'coefficients

        TabDat(1, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_37", resCult) & phiRH() & " = 1 + [(1-RH/100)/(0.1" & h0() & "\super 1/3 \nosupersub )" & alfa1() & "]" & alfa2()
        ' Label, then the two-branch rule as text: (35/fcm)^0.7 above 35 MPa, otherwise 1. The
        ' branch is only displayed; the value column shows the field computed elsewhere. Rows 3
        ' and 7 repeat this pattern with exponents 0.2 and 0.5.
        TabDat(2, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_38", resCult) & alfa1() & "=(35/" & fcm() & ")\super 0.7 \nosupersub" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & ">35 Mpa" & My.Resources.ResourceManager.GetString("RtfReportConcr_41", resCult) & alfa1() & "=1" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & "<=35 Mpa"
        TabDat(3, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_38", resCult) & alfa2() & "=(35/" & fcm() & ")\super 0.2 \nosupersub" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & ">35 Mpa" & My.Resources.ResourceManager.GetString("RtfReportConcr_41", resCult) & alfa2() & "=1" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & "<=35 Mpa"
        TabDat(4, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_38", resCult) & betac() & "(" & fcm() & ") = 16.8/" & fcm() & "\super 0.5 \nosupersub"
        ' This row ends in " =" with no formula, and its value in row 5 is printed with zero
        ' decimals.
        TabDat(5, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_39", resCult) & alfa() & " ="
        ' The formula text shows the upper limit as "<= 1500"; this routine applies no limit, it
        ' only prints the field in row 6.
        TabDat(6, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_37", resCult) & betaH() & " = 1.5 [1+(0.012 RH)\super 18 \nosupersub ] " & h0() & "+ 250 " & alfa3() & "<= 1500 " & alfa3()
        TabDat(7, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_38", resCult) & alfa3() & "=(35/" & fcm() & ")\super 0.5 \nosupersub" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & ">35 Mpa" & My.Resources.ResourceManager.GetString("RtfReportConcr_41", resCult) & alfa3() & "=1" & My.Resources.ResourceManager.GetString("RtfReportConcr_40", resCult) & fcm() & "<=35 Mpa"


        'title row
        TabDat(0, 1) = " "

        ' FormatNumber with 3 decimals rounds, so 1.23456 prints as "1.235". It uses the current
        ' thread culture for separators, not resCult.
        TabDat(1, 1) = FormatNumber(RitViscPerm.fiRH, 3)
        TabDat(2, 1) = FormatNumber(RitViscPerm.alfa1, 3)
        TabDat(3, 1) = FormatNumber(RitViscPerm.alfa2, 3)
        TabDat(4, 1) = FormatNumber(RitViscPerm.betafcm, 3)
        ' Zero decimals round to a whole number, so 876.4 prints as "876".
        TabDat(5, 1) = FormatNumber(RitViscPerm.alfa, 0)
        TabDat(6, 1) = FormatNumber(RitViscPerm.BH, 0)
        TabDat(7, 1) = FormatNumber(RitViscPerm.alfa3, 3)

        'Fonts and other properties
        For m As Integer = 0 To numRows - 1
            For i As Integer = 0 To numCols - 1
                TabFonts(m, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
                TabCellPars(m, i) = ""
                TabCellIns(m, i) = ""
            Next i
        Next m

        'table format
        For i As Integer = 0 To numRows - 1
            'row format
            TabFor(i, 0) = 2 'col merge
            TabFor(i, 1) = 6 'spacing top
            TabFor(i, 2) = 1 'row header
        Next i

        RTFUtils.insertTable(RTFfile, TabDat, TabFor, TabFonts, TabCellPars, TabCellIns, 100, "LEFT", 0)
    End Sub

    ''' <summary>
    ''' Writes the shrinkage strain table: drying shrinkage in rows 0 to 8, then autogenous
    ''' shrinkage in rows 9 to 11. Each formula row is paired with a value in column 1.
    ''' </summary>
    Public Sub WriteTableShrinStr(ByVal RTFfile As IO.StreamWriter, ByVal resCult As CultureInfo, ByRef RitViscPerm As CCls)
        '*********************
        '* Variables Summary *
        '*********************

        'Parameters
        Dim numRows As Integer = 12
        Dim numCols As Integer = 2

        Dim TabDat(numRows - 1, numCols - 1) As Object
        Dim TabFor(numRows - 1, numCols) As Object
        Dim TabFonts(numRows - 1, numCols - 1) As Object
        Dim TabCellPars(numRows - 1, numCols - 1) As Object
        Dim TabCellIns(numRows - 1, numCols - 1) As Object


        'title
        TabDat(0, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_44", resCult) & Epscd() & "(t) = " & betads() & "(t," & _
                ts() & ") " & kh() & Epscd0() & " ="

        ' The formula string continues onto the next line. "\super 3 \nosupersub" and "\super 0.5
        ' \nosupersub" are two separate superscript runs, each closed before the following text.
        TabDat(1, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_45", resCult) & betads() & "(t," & ts() & ") = (t-" & ts() & _
        ")/[(t-" & ts() & ")+0.04(" & h0() & "\super 3 \nosupersub )\super 0.5 \nosupersub ] ="
        TabDat(2, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_46", resCult) & h0() & My.Resources.ResourceManager.GetString("RtfReportConcr_47", resCult) & kh() & " ="

        TabDat(3, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_48", resCult) & Epscd0() & " = 0.85 [(220+110" & alfads1() & ")" & "*exp(-" & alfads2() & _
        "*" & fcm() & "/" & fcm0() & ")] 10 \super -6 \nosupersub" & betaRH() & " ="

        ' Two leading spaces indent the sub-rows that explain terms of the formula in row 3. Rows
        ' 4, 5, 6, 10 and 11 all use this indent.
        TabDat(4, 0) = "  " & betaRH() & " = 1.55 [1-(RH/RH0)\super 3 \nosupersub ] ="

        TabDat(5, 0) = "  " & fcm0() & " ="

        TabDat(6, 0) = "  RH0 ="

        TabDat(7, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_39", resCult) & alfads1()

        TabDat(8, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_39", resCult) & alfads2()

        TabDat(9, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_49", resCult) & Epsca() & "(t) = " & betaas() & "(t) " & Epscaoo() & " ="
        TabDat(10, 0) = "  " & betaas() & "(t) = 1-exp(-0.2t\super 0.5 \nosupersub ) ="
        TabDat(11, 0) = "  " & Epscaoo() & " = 2.5(" & fck() & " -10) 10\super -6 \nosupersub  ="

        'title row
        TabDat(0, 1) = FormatNumber(RitViscPerm.epscdt, 6)
        TabDat(1, 1) = FormatNumber(RitViscPerm.betadstts, 3)
        TabDat(2, 1) = FormatNumber(RitViscPerm.kh, 2)
        TabDat(3, 1) = FormatNumber(RitViscPerm.epscdo, 6)
        TabDat(4, 1) = FormatNumber(RitViscPerm.betaRH, 3)
        ' Rows 5 and 6 hold constant text rather than fields of RitViscPerm, so these cells always
        ' read "10 Mpa" and "100%".
        TabDat(5, 1) = "10 Mpa"
        TabDat(6, 1) = "100%"
        TabDat(7, 1) = FormatNumber(RitViscPerm.alfads1, 0)
        TabDat(8, 1) = FormatNumber(RitViscPerm.alfads2, 2)
        ' Seven decimals keep small strains visible: 0.00004372 prints as "0.0000437", where three
        ' decimals would show "0.000".
        TabDat(9, 1) = FormatNumber(RitViscPerm.epscat, 7)
        TabDat(10, 1) = FormatNumber(RitViscPerm.betaast, 2)
        TabDat(11, 1) = FormatNumber(RitViscPerm.epscaoo, 7)

        'Fonts and other properties
        For m As Integer = 0 To numRows - 1
            For i As Integer = 0 To numCols - 1
                TabFonts(m, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
                TabCellPars(m, i) = ""
                TabCellIns(m, i) = ""
            Next i
        Next m

        'table format
        For i As Integer = 0 To numRows - 1
            'row format
            TabFor(i, 0) = 2 'col merge
            TabFor(i, 1) = 6 'spacing top
            TabFor(i, 2) = 1 'row header
        Next i

        RTFUtils.insertTable(RTFfile, TabDat, TabFor, TabFonts, TabCellPars, TabCellIns, 100, "LEFT", 0)
    End Sub
    ''' <summary>
    ''' Writes a fixed five-row lookup of h0 against kh. Every cell is a literal, so no calculation
    ''' object or culture is involved.
    ''' </summary>
    Public Sub WriteTablekh(ByVal RTFfile As IO.StreamWriter)
        '*********************
        '* Variables Summary *
        '*********************

        'Parameters
        Dim numRows As Integer = 5
        Dim numCols As Integer = 2

        Dim TabDat(numRows - 1, numCols - 1) As Object
        Dim TabFor(numRows - 1, numCols) As Object
        Dim TabFonts(numRows - 1, numCols - 1) As Object
        Dim TabCellPars(numRows - 1, numCols - 1) As Object
        Dim TabCellIns(numRows - 1, numCols - 1) As Object

        'title
        TabDat(0, 0) = h0()
        ' The header row is the two symbol strings themselves, with no localized label.
        TabDat(0, 1) = kh()


        TabDat(1, 0) = "100"
        TabDat(2, 0) = "200"
        TabDat(3, 0) = "300"
        ' The last row covers every h0 of 500 and above with the single value 0.70. Values between
        ' the listed h0 steps are not shown.
        TabDat(4, 0) = ">=500"

        TabDat(1, 1) = "1.00"
        TabDat(2, 1) = "0.85"
        TabDat(3, 1) = "0.75"
        TabDat(4, 1) = "0.70"

        'Fonts and other properties
        For m As Integer = 0 To numRows - 1
            For i As Integer = 0 To numCols - 1
                TabFonts(m, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
                TabCellPars(m, i) = ""
                TabCellIns(m, i) = ""
            Next i
        Next m

        'table format
        For i As Integer = 0 To numRows - 1
            'row format
            TabFor(i, 0) = 2 'col merge
            ' Uses 1 in the spacing slot, where the other tables in this module use 6.
            TabFor(i, 1) = 1 'spacing top
            TabFor(i, 2) = 1 'row header
        Next i

        ' Passes 30 where the other tables pass 100 in the same argument position; the remaining
        ' arguments match.
        RTFUtils.insertTable(RTFfile, TabDat, TabFor, TabFonts, TabCellPars, TabCellIns, 30, "LEFT", 0)
    End Sub

    ''' <summary>
    ''' Maps a combination index to a localized label by its place in a repeating group of four.
    ''' Remainder 0 gives max M, 1 min M, 2 max V and 3 min V, for ids 0 to 19. For example, id 14
    ''' gives 14 mod 4 = 2, the max V label. Any id outside 0 to 19, including negatives, returns an
    ''' empty string.
    ''' </summary>
    Public Function GetStrComb(ByVal id As Integer, ByVal resCult As CultureInfo) As String
        Dim strcom As String

        Select Case id
            Case 0, 4, 8, 12, 16 'caso MAX M
                strcom = My.Resources.ResourceManager.GetString("RtfCombMmax", resCult)
            Case 1, 5, 9, 13, 17 'caso Min M
                strcom = My.Resources.ResourceManager.GetString("RtfCombMmin", resCult)
            Case 2, 6, 10, 14, 18 'caso Max V
                strcom = My.Resources.ResourceManager.GetString("RtfCombVmax", resCult)
            Case 3, 7, 11, 15, 19 'caso Min V
                strcom = My.Resources.ResourceManager.GetString("RtfCombVmin", resCult)
            Case Else
                strcom = ""
        End Select

        Return strcom
    End Function
    ''' <summary>
    ''' The unit helpers return text in parentheses. Powers are wrapped in \super ... \nosupersub,
    ''' and the space after \nosupersub ends the control word so the ")" is read as plain text.
    ''' </summary>
    Public Function mm() As String
        Return "(mm)"
    End Function
    Public Function mm2() As String
        Return "(mm\super 2\nosupersub )"
    End Function
    Public Function mm3() As String
        Return "(mm\super 3\nosupersub )"
    End Function
    Public Function mm4() As String
        Return "(mm\super 4\nosupersub )"
    End Function
    Public Function mm6() As String
        Return "(mm\super 6\nosupersub )"
    End Function
    ''' <summary>
    ''' Nothing follows \nosupersub here, so the caller must append a space or a non-letter. Letters
    ''' appended directly would be read as part of the control word.
    ''' </summary>
    Public Function N_mm2() As String
        Return " N/mm\super 2\nosupersub"
    End Function
    Public Function bN_mm2() As String
        Return " (N/mm\super 2\nosupersub )"
    End Function
    Public Function N_mm() As String
        Return " (N/mm)"
    End Function
    Public Function Invm() As String
        Return "(m\super -1\nosupersub )"
    End Function

    ''' <summary>
    ''' The subscript helpers write the base letter, then \sub, a delimiting space and the index
    ''' text with a trailing space. \nosupersub then returns to the baseline, so the trailing space
    ''' stays inside the subscript.
    ''' </summary>
    Public Function Aeff() As String
        Return "A\sub eff \nosupersub"
    End Function
    Public Function VEd() As String
        Return "V\sub Ed \nosupersub"
    End Function
    Public Function MEd() As String
        Return "M\sub Ed \nosupersub"
    End Function
    Public Function NEd() As String
        Return "N\sub Ed \nosupersub"
    End Function
    Public Function MEdeq() As String
        Return "M\sub Ed,eq \nosupersub"
    End Function

#Region "Simboli"
    Public Function MfRd() As String
        Return "M\sub f,Rd \nosupersub"
    End Function
    Public Function MRd() As String
        Return "M\sub Rd \nosupersub"
    End Function
    Public Function NRd() As String
        Return "N\sub Rd \nosupersub"
    End Function
    Public Function VRd() As String
        Return "V\sub Rd \nosupersub"
    End Function
    Public Function VbRd() As String
        Return "V\sub b,Rd \nosupersub"
    End Function
    Public Function VbwRd() As String
        Return "V\sub bw,Rd \nosupersub"
    End Function
    Public Function VbfRd() As String
        Return "V\sub bf,Rd \nosupersub"
    End Function
    Public Function VplRd() As String
        Return "V\sub pl,Rd \nosupersub"
    End Function
    Public Function hw() As String
        Return "h\sub w \nosupersub"
    End Function
    Public Function tw() As String
        Return "t\sub w \nosupersub"
    End Function
    Public Function zG() As String
        Return "z\sub G \nosupersub"
    End Function
    Public Function zGeff() As String
        Return "z\sub Geff \nosupersub"
    End Function
    ''' <summary>
    ''' The symbol helpers open a group and switch font with \f plus the number from
    ''' getFontTableID("symbol"). The letter that follows ends that numeric parameter, so no space
    ''' is needed, and the closing brace limits the font change to one character. In the Symbol font
    ''' each Latin letter shows as its Greek counterpart, here D as capital delta.
    ''' </summary>
    Public Function DeltaZGeff() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "D} \sub ZGeff \nosupersub"
    End Function
    Public Function EpsW() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e} \sub w \nosupersub"
    End Function
    Public Function chiW() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "c} \sub w \nosupersub"
    End Function
    Public Function taucr() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "t} \sub cr \nosupersub"
    End Function
    ''' <summary>
    ''' The integer id becomes the subscript, so id 2 gives sigma with subscript 2. No space is
    ''' needed before \nosupersub because the backslash starts the next control word.
    ''' </summary>
    Public Function SigmaId(ByVal id As Integer) As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s} \sub " & id & "\nosupersub"
    End Function
    Public Function Sigma() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s} "
    End Function
    ''' <summary>
    ''' Uppercase S gives capital sigma, while Sigma uses lowercase s for the small letter. The
    ''' space after the group separates the symbol from the text that follows.
    ''' </summary>
    Public Function SigmaU() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "S} "
    End Function
    Public Function Teta() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "q} "
    End Function
    Public Function eta() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "h} "
    End Function
    Public Function alfa() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a} "
    End Function
    Public Function pi() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "p} "
    End Function
    Public Function Beta() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b} "
    End Function
    Public Function Jy() As String
        Return "J\sub y \nosupersub"
    End Function
    Public Function Jyeff() As String
        Return "J\sub y,eff \nosupersub"
    End Function
    Public Function bc() As String
        Return "b\sub c \nosupersub"
    End Function
    Public Function bceff() As String
        Return "b\sub ceff \nosupersub"
    End Function
    ''' <summary>
    ''' id sits between "y," and "eff", so id 1 gives W with the subscript "y,1eff".
    ''' </summary>
    Public Function Wyeff(ByVal id As Integer) As String
        Return "W\sub y," & id & "eff \nosupersub"
    End Function
    Public Function Wy(ByVal id As Integer) As String
        Return "W\sub y," & id & " \nosupersub"
    End Function
    Public Function Sy(ByVal id As Integer) As String
        Return "S\sub y," & id & "\nosupersub"
    End Function
    Public Function Syeff(ByVal id As Integer) As String
        Return "S\sub y," & id & "eff \nosupersub"
    End Function
    Public Function PsiId(ByVal id As Integer) As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "y} \sub " & id & "\nosupersub"
    End Function
    ''' <summary>
    ''' Builds the percentage change between consecutive psi terms as text. For example, id 1 gives
    ''' (psi2 - psi1)/psi1*100, each psi carrying its subscript from PsiId.
    ''' </summary>
    Public Function DeltaPsi(ByVal id As Integer) As String
        Return "(" & PsiId(id + 1) & " - " & PsiId(id) & ")/" & PsiId(id) & "*100"
    End Function
    ''' <summary>
    ''' Same symbol pattern, but with a superscript instead of a subscript.
    ''' </summary>
    Public Function Betak() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b} \super k \nosupersub"
    End Function
    Public Function Lambdap() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l} \sub p \nosupersub"
    End Function
    Public Function Lambdac() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l} \sub c \nosupersub"
    End Function
    Public Function rhop() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "r} \sub p \nosupersub"
    End Function
    Public Function chic() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "c} \sub c \nosupersub"
    End Function
    ''' <summary>
    ''' Here \sub is followed directly by the group brace, which ends the control word, so the
    ''' subscript itself is the Greek letter.
    ''' </summary>
    Public Function Ksigma() As String
        Return "K \sub{\f" & RTFUtils.getFontTableID("symbol") & "s} \nosupersub"
    End Function
    Public Function Ktau() As String
        Return "K \sub{\f" & RTFUtils.getFontTableID("symbol") & "t} \nosupersub"
    End Function
    ''' <summary>
    ''' Two subscript runs in a row, the Greek tau and then "sl", both closed by a single
    ''' \nosupersub.
    ''' </summary>
    Public Function Ktausl() As String
        Return "K \sub{\f" & RTFUtils.getFontTableID("symbol") & "t} \sub sl \nosupersub"
    End Function
    Public Function Ac() As String
        Return "A\sub c \nosupersub"
    End Function
    Public Function Aceff() As String
        Return "A\sub c,eff \nosupersub"
    End Function
    Public Function Aceffloc() As String
        Return "A\sub c,eff,loc \nosupersub"
    End Function
    ''' <summary>
    ''' rho, Fi and Psi return the bare group with no trailing space, so appended text sits right
    ''' against the symbol. The braces still keep that text in the surrounding font.
    ''' </summary>
    Public Function rho() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "r}"
    End Function
    Public Function Fi() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "f}"
    End Function
    Public Function Psi() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "y}"
    End Function
    Public Function Asl() As String
        Return "A\sub sl \nosupersub"
    End Function
    Public Function esl() As String
        Return "e\sub sl \nosupersub"
    End Function
    Public Function Isl() As String
        Return "I\sub sl \nosupersub"
    End Function
    Public Function Asleff() As String
        Return "A\sub sl,eff \nosupersub"
    End Function
    Public Function esleff() As String
        Return "e\sub sl,eff \nosupersub"
    End Function
    Public Function Isleff() As String
        Return "I\sub sl,eff \nosupersub"
    End Function
#End Region

End Module
