' Builds the pre-classification section of an RTF report for one section and stress case. It loads
' 26 localized strings for the requested culture and fills three string grids from the
' CSezioneFase values. Beside each grid it builds matching format, justify and underline grids. It
' then writes a chapter heading and an intro paragraph, followed by the three tables in fixed
' order through RTFUtils.insertTable, each after its own caption line. Output goes straight to the
' StreamWriter passed in; the routine neither opens nor closes it.
Imports System.IO
Imports System.Globalization
Imports Lorvilor.Utils.RTF


Partial Module MainRtfReport

#Region "Pre-Classificazione"

    ' -------------------------------------------------------------------------------------------------------------------
    ' ------------------------------------  P R E    C L A S S I F I C A Z I O N E        ------------------------------
    ' -------------------------------------------------------------------------------------------------------------------
    '   Routine that writes the Pre-Classification section
    '   * IN INPUT:
    '       RTF     : RTF file
    '       resCult :  Return Specific language
    '       SezF3b : Section and stress type
    Public Sub PreClassification(ByVal RTF As StreamWriter,
                                 ByVal resCult As CultureInfo,
                                 ByVal SezF3b As CSezioneFase)

        ' Holds indices 0 to 25, one per resource key RtfPreClass_00 to RtfPreClass_25; the same
        ' index is used as row label, column header or caption below, so renumbering a resource
        ' key moves text across all three tables.
        Dim str(25) As String
        Dim idx As Integer

        'stream
        Dim rm As System.Resources.ResourceManager
        ' Every lookup passes resCult, so the text follows the report language rather than the UI
        ' culture; a key missing from the resources leaves Nothing in that slot of str.
        rm = My.Resources.ResourceManager

        'Descrive la tabella N,z,cf
        str(0) = rm.GetString("RtfPreClass_00", resCult)
        'definisco una tabella dalle N e da z
        'Descrive la tabella delle informazioni sulla classe

        str(1) = rm.GetString("RtfPreClass_01", resCult)
        str(2) = rm.GetString("RtfPreClass_02", resCult)
        str(3) = rm.GetString("RtfPreClass_03", resCult)
        str(4) = rm.GetString("RtfPreClass_04", resCult)
        str(5) = rm.GetString("RtfPreClass_05", resCult)
        str(6) = rm.GetString("RtfPreClass_06", resCult)
        str(7) = rm.GetString("RtfPreClass_07", resCult)
        str(8) = rm.GetString("RtfPreClass_08", resCult)
        str(9) = rm.GetString("RtfPreClass_09", resCult)
        str(10) = rm.GetString("RtfPreClass_10", resCult)
        str(11) = rm.GetString("RtfPreClass_11", resCult)
        str(12) = rm.GetString("RtfPreClass_12", resCult)
        str(13) = rm.GetString("RtfPreClass_13", resCult)
        str(14) = rm.GetString("RtfPreClass_14", resCult)
        str(15) = rm.GetString("RtfPreClass_15", resCult)
        str(16) = rm.GetString("RtfPreClass_16", resCult)
        str(17) = rm.GetString("RtfPreClass_17", resCult)
        str(18) = rm.GetString("RtfPreClass_18", resCult)
        str(19) = rm.GetString("RtfPreClass_19", resCult)
        str(20) = rm.GetString("RtfPreClass_20", resCult)
        str(21) = rm.GetString("RtfPreClass_21", resCult)
        str(22) = rm.GetString("RtfPreClass_22", resCult)
        str(23) = rm.GetString("RtfPreClass_23", resCult)
        str(24) = rm.GetString("RtfPreClass_24", resCult)
        str(25) = rm.GetString("RtfPreClass_25", resCult)
        ' Released once all 26 strings are read; nothing below uses the resource manager again.
        rm = Nothing


        ' ************************************
        ' Tabella delle sollecitazioni e degli sforzi N+z
        ' ************************************

        ' 3. Definizione delle dimensioni della tabella
        Dim nRow As Integer = 14
        ' Column 0 holds the row labels and the other four hold N, z_N, z_max and z_min, matching
        ' the header cells set below.
        Dim nCol As Integer = 4 + 1

        ' 4. Definisco la stringa dei dati da scrivere
        Dim TableData(,) As String
        ' ReDim takes upper bounds, hence nRow - 1 and nCol - 1: this gives a 14 by 5 grid with
        ' indices 0..13 and 0..4.
        ReDim TableData(nRow - 1, nCol - 1)

        ' Copies str(0) to str(13) into the label column; str(0) lands in the top-left header
        ' cell, so the 13 data rows are labelled by str(1) to str(13).
        For idx = 0 To nRow - 1
            TableData(idx, 0) = str(idx)
        Next

        ' Header cells carry raw RTF control words: \sub starts subscript and \nosupersub ends it,
        ' so this cell prints N with subscript pl, then the unit in brackets.
        TableData(0, 1) = "N \sub pl \nosupersub (N)"
        TableData(0, 2) = "z \sub N \nosupersub (mm)"
        TableData(0, 3) = "z \sub max \nosupersub (mm)"
        TableData(0, 4) = "z \sub min \nosupersub (mm)"
        ' Axial forces go through EngFmt with argument 3, while the z columns use Math.Round; all
        ' 13 data rows get an N value.
        TableData(1, 1) = EngFmt(SezF3b.Ncur, 3)
        TableData(2, 1) = EngFmt(SezF3b.Nclur, 3)
        TableData(3, 1) = EngFmt(SezF3b.Nclr, 3)
        TableData(4, 1) = EngFmt(SezF3b.Nst, 3)
        TableData(5, 1) = EngFmt(SezF3b.Nsb, 3)
        TableData(6, 1) = EngFmt(SezF3b.Ncop, 3)
        TableData(7, 1) = EngFmt(SezF3b.Natf, 3)
        TableData(8, 1) = EngFmt(SezF3b.Naw, 3)
        TableData(9, 1) = EngFmt(SezF3b.Nabf, 3)
        TableData(10, 1) = EngFmt(SezF3b.Nplneg, 3)
        TableData(11, 1) = EngFmt(SezF3b.Nplpos, 3)
        TableData(12, 1) = EngFmt(SezF3b.Nplfneg, 3)
        TableData(13, 1) = EngFmt(SezF3b.Nplfpos, 3)

        ' z values are rounded to 2 decimals with the default to-even rule of Math.Round, then
        ' turned into text by CStr, which uses the thread's current culture, not resCult; 123.4567
        ' becomes 123.46, shown as '123.46' or '123,46' depending on that culture.
        TableData(1, 2) = CStr(Math.Round(SezF3b.zNcur, 2))
        TableData(2, 2) = CStr(Math.Round(SezF3b.zNclur, 2))
        TableData(3, 2) = CStr(Math.Round(SezF3b.zNclr, 2))
        TableData(4, 2) = CStr(Math.Round(SezF3b.zNst, 2))
        TableData(5, 2) = CStr(Math.Round(SezF3b.zNsb, 2))
        TableData(6, 2) = CStr(Math.Round(SezF3b.zNcop, 2))
        TableData(7, 2) = CStr(Math.Round(SezF3b.zNatf, 2))
        TableData(8, 2) = CStr(Math.Round(SezF3b.zNaw, 2))
        TableData(9, 2) = CStr(Math.Round(SezF3b.zNabf, 2))
        ' Rows 10 to 13 carry only an N value, so their cells in all three z columns are empty
        ' strings.
        TableData(10, 2) = ""
        TableData(11, 2) = ""
        TableData(12, 2) = ""
        TableData(13, 2) = ""
        TableData(1, 3) = CStr(Math.Round(SezF3b.zcurmax, 2))
        TableData(2, 3) = CStr(Math.Round(SezF3b.zclurmax, 2))
        TableData(3, 3) = CStr(Math.Round(SezF3b.zclrmax, 2))
        TableData(4, 3) = CStr(Math.Round(SezF3b.zcurmin, 2))
        TableData(5, 3) = CStr(Math.Round(SezF3b.zclurmin, 2))
        TableData(6, 3) = CStr(Math.Round(SezF3b.zclrmin, 2))
        TableData(7, 3) = CStr(Math.Round(SezF3b.zatfmax, 2))
        TableData(8, 3) = CStr(Math.Round(SezF3b.zatfmin, 2))
        TableData(9, 3) = CStr(Math.Round(SezF3b.zabfmax, 2))
        TableData(10, 3) = ""
        TableData(11, 3) = ""
        TableData(12, 3) = ""
        TableData(13, 3) = ""
        TableData(1, 4) = CStr(Math.Round(SezF3b.zcurmin, 2))
        TableData(2, 4) = CStr(Math.Round(SezF3b.zclurmin, 2))
        TableData(3, 4) = CStr(Math.Round(SezF3b.zclrmin, 2))
        TableData(4, 4) = CStr(Math.Round(SezF3b.zclurmax, 2))
        TableData(5, 4) = CStr(Math.Round(SezF3b.zclrmax, 2))
        TableData(6, 4) = CStr(Math.Round(SezF3b.zatfmax, 2))
        TableData(7, 4) = CStr(Math.Round(SezF3b.zatfmin, 2))
        TableData(8, 4) = CStr(Math.Round(SezF3b.zabfmax, 2))
        TableData(9, 4) = CStr(Math.Round(SezF3b.zabfmin, 2))
        TableData(10, 4) = ""
        TableData(11, 4) = ""
        TableData(12, 4) = ""
        TableData(13, 4) = ""

        ' 5. Definition of the array to check the number of written decimal place
        Dim tableDecSt(,) As Object
        ' Unlike the data grid, this is ReDim'd with nCol rather than nCol - 1, so it has six
        ' columns (0..5) against five data columns; each row gets 5, 5 and then 1. It is typed
        ' Object and handed to insertTable with the data.
        ReDim tableDecSt(nRow - 1, nCol)
        For idx = 0 To nRow - 1
            tableDecSt(idx, 0) = 5
            tableDecSt(idx, 1) = 5
            tableDecSt(idx, 2) = 1
            tableDecSt(idx, 3) = 1
            tableDecSt(idx, 4) = 1
            tableDecSt(idx, 5) = 1
        Next

        ' 6. Definition of the formatting tables HEAD
        Dim tableHeadFormat(,) As String
        ' The three formatting grids are sized exactly like TableData, so insertTable finds the
        ' spec for a cell at the same (row, col) in each of them.
        ReDim tableHeadFormat(nRow - 1, nCol - 1)

        Dim tableHeadJustify(,) As String
        ReDim tableHeadJustify(nRow - 1, nCol - 1)

        Dim tableHeadUnderline(,) As String
        ReDim tableHeadUnderline(nRow - 1, nCol - 1)

        For icol = 0 To nCol - 1
            ' Each spec is a semicolon-separated string: font name, size times ten, alignment,
            ' optional style, then strike-out and underline flags; with a 10-point body font the
            ' size field reads '100'. Row 0 is the header row, centred and italic.
            tableHeadFormat(0, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                       ";Center;Italic" & _
                       ";NoStrikeout" & ";NoUnderline"
            ' Every cell of all three tables gets the same justify code TBLR and an empty
            ' underline entry.
            tableHeadJustify(0, icol) = "TBLR"
            tableHeadUnderline(0, icol) = ""
        Next

        ' Rows 1 to 9 are the rows that also have z values; their labels are left-aligned and not
        ' italic.
        For irow = 1 To 9
            tableHeadFormat(irow, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                  ";Left" & _
                  ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify(irow, 0) = "TBLR"
            tableHeadUnderline(irow, 0) = ""
        Next

        ' Rows 10 to 13, whose z cells are empty, get right-aligned italic labels, which sets them
        ' apart from the block above.
        For irow = 10 To nRow - 1
            tableHeadFormat(irow, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Right" & _
                  ";Italic" & _
                  ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify(irow, 0) = "TBLR"
            tableHeadUnderline(irow, 0) = ""
        Next

        ' 7. Definition of the table format
        For irow = 1 To nRow - 1
            ' Starting at row 1 and column 1 keeps this loop from overwriting the header row and
            ' label column set above, and together the loops give every cell a spec; value cells
            ' are right-aligned.
            For icol = 1 To nCol - 1
                tableHeadFormat(irow, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Right" & _
                 ";NoStrikeout" & ";NoUnderline"
                tableHeadJustify(irow, icol) = "TBLR"
                tableHeadUnderline(irow, icol) = ""
            Next
        Next

        ' ************************************
        ' Tabella 2: Calcolo di c/t, eps
        ' ************************************
        Dim nRow_2 As Integer = 3
        ' Second table: a header row plus two rows, one per flange, each holding c/t, epsilon and
        ' two classes.
        Dim nCol_2 As Integer = 5

        Dim TableData_2(,) As String
        ReDim TableData_2(nRow_2 - 1, nCol_2 - 1)
        ' The top-left cell is blank; rows 1 and 2 are labelled by str(16) and str(17).
        TableData_2(0, 0) = ""
        TableData_2(1, 0) = str(16)
        TableData_2(2, 0) = str(17)

        TableData_2(0, 1) = "c/t"
        ' \f followed by the font-table number from RTFUtils.getFontTableID switches to the Symbol
        ' font, where the letter e prints as the Greek epsilon; the braces keep the font change
        ' inside this cell.
        TableData_2(0, 2) = "{\f" & RTFUtils.getFontTableID("symbol") & "e}"
        ' str(18) and str(19) head the two class columns here and are used again as row labels in
        ' the third table.
        TableData_2(0, 3) = str(18)
        TableData_2(0, 4) = str(19)

        ' c/t ratios and epsilon are rounded to 3 decimals; the class values in columns 3 and 4 go
        ' through CStr without rounding.
        TableData_2(1, 1) = CStr(Math.Round(SezF3b.ctrTfMax, 3))
        TableData_2(2, 1) = CStr(Math.Round(SezF3b.ctrBfMax, 3))

        TableData_2(1, 2) = CStr(Math.Round(SezF3b.Epsatf, 3))
        TableData_2(2, 2) = CStr(Math.Round(SezF3b.Epsabf, 3))

        ' Column 3 takes the classes for positive moment and column 4 those for negative moment,
        ' with the top flange in row 1 and the bottom flange in row 2.
        TableData_2(1, 3) = CStr(SezF3b.preClassTFMpos)
        TableData_2(2, 3) = CStr(SezF3b.preClassBFMpos)

        TableData_2(1, 4) = CStr(SezF3b.preClassTFMneg)
        TableData_2(2, 4) = CStr(SezF3b.preClassBFMneg)

        ' 6. Definizione delle tavole di formato della seconda tabella
        Dim tableHeadFormat_2(,) As String
        ReDim tableHeadFormat_2(nRow_2 - 1, nCol_2 - 1)

        Dim tableHeadJustify_2(,) As String
        ReDim tableHeadJustify_2(nRow_2 - 1, nCol_2 - 1)

        Dim tableHeadUnderline_2(,) As String
        ReDim tableHeadUnderline_2(nRow_2 - 1, nCol_2 - 1)

        For icol = 0 To nCol_2 - 1
            tableHeadFormat_2(0, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                       ";Center" & _
                       ";Italic" & _
                       ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify_2(0, icol) = "TBLR"
            tableHeadUnderline_2(0, icol) = ""
        Next

        For irow = 1 To nRow_2 - 1
            tableHeadFormat_2(irow, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Left" & _
                 ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify_2(irow, 0) = "TBLR"
            tableHeadUnderline_2(irow, 0) = ""
        Next

        ' 7. Definizione del formato della seconda tabella
        For irow = 1 To nRow_2 - 1
            ' Unlike the first table, the value cells of the second and third tables are centred.
            For icol = 1 To nCol_2 - 1
                tableHeadFormat_2(irow, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Center" & _
                 ";NoStrikeout" & ";NoUnderline"
                tableHeadJustify_2(irow, icol) = "TBLR"
                tableHeadUnderline_2(irow, icol) = ""
            Next
        Next

        ' 5. Definizione dell'array per il controllo delle cifre significative della seconda tabella
        Dim tableDec_2(,) As Object
        ' Sized with nCol_2, one column wider than TableData_2, as in the first table; each row
        ' gets 5, 3, 1, 1, 5, 5.
        ReDim tableDec_2(nRow_2 - 1, nCol_2)

        For idx = 0 To nRow_2 - 1
            tableDec_2(idx, 0) = 5
            tableDec_2(idx, 1) = 3
            tableDec_2(idx, 2) = 1
            tableDec_2(idx, 3) = 1
            tableDec_2(idx, 4) = 5
            tableDec_2(idx, 5) = 5
        Next


        ' ************************************
        ' Tabella 3: Valori di CTR per tutto il profilato e No dimensions
        ' ************************************
        Dim nRow_3 As Integer = 4
        ' Third table: a header row plus three rows for the web, for positive moment, negative
        ' moment and the row reported through preClassWNpl.
        Dim nCol_3 As Integer = 6

        Dim TableData_3(,) As String
        ReDim TableData_3(nRow_3 - 1, nCol_3 - 1)

        TableData_3(0, 0) = ""
        ' The row labels str(18) and str(19) are the texts used as column headers in the second
        ' table; str(20) labels the third row.
        TableData_3(1, 0) = str(18)
        TableData_3(2, 0) = str(19)
        TableData_3(3, 0) = str(20)

        TableData_3(0, 1) = "c/t"
        TableData_3(0, 2) = "{\f" & RTFUtils.getFontTableID("symbol") & "e}"

        ' In the Symbol font a prints as alpha and y as psi, giving the headers of columns 3 and
        ' 4; column 5 is headed by str(21).
        TableData_3(0, 3) = "{\f" & RTFUtils.getFontTableID("symbol") & "a}"
        TableData_3(0, 4) = "{\f" & RTFUtils.getFontTableID("symbol") & "y}"
        TableData_3(0, 5) = str(21)

        ' The web has a single c/t and epsilon, so the same rounded value is repeated down columns
        ' 1 and 2 in all three rows.
        TableData_3(1, 1) = CStr(Math.Round(SezF3b.ctrW, 3))
        TableData_3(2, 1) = CStr(Math.Round(SezF3b.ctrW, 3))
        TableData_3(3, 1) = CStr(Math.Round(SezF3b.ctrW, 3))

        TableData_3(1, 2) = CStr(Math.Round(SezF3b.Epsaw, 3))
        TableData_3(2, 2) = CStr(Math.Round(SezF3b.Epsaw, 3))
        TableData_3(3, 2) = CStr(Math.Round(SezF3b.Epsaw, 3))

        ' Alpha and psi differ between positive and negative moment; the third row shows a fixed
        ' '1' in both columns instead of a computed value.
        TableData_3(1, 3) = CStr(Math.Round(SezF3b.preAlfaWMpos, 3))
        TableData_3(2, 3) = CStr(Math.Round(SezF3b.preAlfaWMneg, 3))
        TableData_3(3, 3) = "1"

        TableData_3(1, 4) = CStr(Math.Round(SezF3b.prePsiWMpos, 3))
        TableData_3(2, 4) = CStr(Math.Round(SezF3b.prePsiWMneg, 3))
        TableData_3(3, 4) = "1"

        ' Column 5 holds the web class for each of the three rows, converted with CStr unrounded.
        TableData_3(1, 5) = CStr(SezF3b.preClassWMpos)
        TableData_3(2, 5) = CStr(SezF3b.preClassWMneg)
        TableData_3(3, 5) = CStr(SezF3b.preClassWNpl)

        ' 5. Definizione dell'array per il controllo delle cifre significative
        Dim tableDecSb(,) As Object
        ' Seven columns against six data columns, following the same pattern as the other two
        ' decimal grids; each row gets 6, 5 and then 1.
        ReDim tableDecSb(nRow_3 - 1, nCol_3)

        For idx = 0 To nRow_3 - 1
            tableDecSb(idx, 0) = 6
            tableDecSb(idx, 1) = 5
            tableDecSb(idx, 2) = 1
            tableDecSb(idx, 3) = 1
            tableDecSb(idx, 4) = 1
            tableDecSb(idx, 5) = 1
            tableDecSb(idx, 6) = 1
        Next

        ' 6. Definizione delle tavole di formato di testata
        Dim tableHeadFormat_3(,) As String
        ReDim tableHeadFormat_3(nRow_3 - 1, nCol_3 - 1)

        Dim tableHeadJustify_3(,) As String
        ReDim tableHeadJustify_3(nRow_3 - 1, nCol_3 - 1)

        Dim tableHeadUnderline_3(,) As String
        ReDim tableHeadUnderline_3(nRow_3 - 1, nCol_3 - 1)

        ' Definisce il formato di tutte le colonne appartenenti alla numerazione
        For icol = 0 To nCol_3 - 1
            tableHeadFormat_3(0, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                       ";Center" & _
                       ";Italic" & _
                       ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify_3(0, icol) = "TBLR"
            tableHeadUnderline_3(0, icol) = ""
        Next

        ' Definisce il formato di tutto le righe appartenenti alla numerazione
        For irow = 1 To nRow_3 - 1
            tableHeadFormat_3(irow, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Left" & _
                 ";NoStrikeout" & ";NoUnderline"
            tableHeadJustify_3(irow, 0) = "TBLR"
            tableHeadUnderline_3(irow, 0) = ""
        Next

        ' 7. Definizione del formato delle tabelle
        For irow = 1 To nRow_3 - 1
            For icol = 1 To nCol_3 - 1
                ' Value cells are centred, as in the second table, and row 0 and column 0 keep the
                ' specs set in the two loops above.
                tableHeadFormat_3(irow, icol) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & _
                 ";Center" & _
                 ";NoStrikeout" & ";NoUnderline"
                tableHeadJustify_3(irow, icol) = "TBLR"
                tableHeadUnderline_3(irow, icol) = ""
            Next
        Next
        ' ************************************
        ' 9. Scrittura dell'intestazione Capitolo
        ' ************************************
        RTFUtils.writeLine(RTF, str(23), RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)

        ' 10. Scrive la Tabella 1 N_2 ad un o due numeri
        RTFUtils.newLine(RTF)
        ' After the chapter heading str(23) in the Title2 style, str(25) is written as an intro
        ' paragraph, set off by the surrounding newLine calls.
        RTFUtils.write(RTF, str(25), False, False, False, False, False, False)
        RTFUtils.newLine(RTF)
        RTFUtils.newLine(RTF)
        ' Each table is preceded by its own caption line: str(14) for the first, str(15) for the
        ' second and str(24) for the third.
        RTFUtils.writeLine(RTF, str(14), True, False, False, False, "", True, True)
        ' The width argument is 100 for the first table and 80 for the other two; all three are
        ' left-aligned with the same trailing 0, and each grid passed must keep the dimensions set
        ' up above.
        RTFUtils.insertTable(RTF, TableData,
                                      tableDecSt,
                                      tableHeadFormat,
                                      tableHeadJustify,
                                      tableHeadUnderline,
                                      100, "LEFT", 0)

        ' 11. Scrive il Titolo della Seconda tabella 
        RTFUtils.writeLine(RTF, str(15), True, False, False, False, "", True, True)

        ' 12. Scrive la Tabella 2 N_2 ad un o due numeri
        RTFUtils.insertTable(RTF, TableData_2,
                                      tableDec_2,
                                      tableHeadFormat_2,
                                      tableHeadJustify_2,
                                      tableHeadUnderline_2,
                                      80, "LEFT", 0)

        ' 11. Scrive il Titolo della terza tabella 
        RTFUtils.writeLine(RTF, str(24), True, False, False, False, "", True, True)

        ' 12. Scrive la Tabella 3 N_3 ad un o due numeri
        RTFUtils.insertTable(RTF, TableData_3,
                                      tableDecSb,
                                      tableHeadFormat_3,
                                      tableHeadJustify_3,
                                      tableHeadUnderline_3,
                                      80, "LEFT", 0)
    End Sub 'PreClassification
#End Region

End Module
