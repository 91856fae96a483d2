' Writes the main geometric-properties section of an RTF report for one composite section, taking
' nearly every printed value from SezF3b. It first loads the localized labels, then turns the
' section's dimensions into text rows. It builds up to five tables: main dimensions, vertical
' stiffeners, lateral panel, flange stiffener layout and the full geometric properties, the last
' filled by FillGeometricProperties from all six phase sections. It then writes them to the stream
' in a fixed order. Every table is built on each call, but three of them, and the flange images,
' are written only when flags on SezF3b allow.
Imports Lorvilor.Utils.RTF
Imports System.Globalization
Partial Module MainRtfReport

#Region "Proprieta principali della sezione"


    ''' <summary>
    ''' Writes straight to the open RTF stream, so the order of the RTFUtils calls at the end is the
    ''' order of the report. SezF1, SezF2a, SezF2b, SezF2c and SezCracked are used only through
    ''' FillGeometricProperties. SezF3b must not be null and must expose its four flange objects,
    ''' because it is read with no checks.
    ''' </summary>
    Public Sub MainProperties(ByVal RTF As IO.StreamWriter,
                           ByVal resCult As System.Globalization.CultureInfo,
                           ByVal SezF1 As CSezioneFase,
                           ByVal SezF2a As CSezioneFase,
                           ByVal SezF2b As CSezioneFase,
                           ByVal SezF2c As CSezioneFase,
                           ByVal SezF3b As CSezioneFase,
                           ByVal SezCracked As CSezioneFase,
                           ByVal RfAppPath As String)

        ' Indices 0 to 51 are all assigned: most come from resources in resCult, while 31-38, 43
        ' and 44 are fixed below. Many indices double as row numbers in the tables, so moving a
        ' label shifts which value it is printed beside.
        Dim TESTO(51) As String
        With My.Resources.ResourceManager
            TESTO(0) = .GetString("RtfMainPropStr_0", resCult)
            TESTO(1) = .GetString("RtfMainPropStr_1", resCult) ' Spessore lastra: 
            TESTO(2) = .GetString("RtfMainPropStr_2", resCult) ' Lamiera superiore (BxT): 
            TESTO(3) = .GetString("RtfMainPropStr_3", resCult) ' Lamiera inferiore (BxT): 
            TESTO(4) = .GetString("RtfMainPropStr_4", resCult) ' Anima (HxT): 
            TESTO(5) = .GetString("RtfMainPropStr_5", resCult) ' Coppie di lembi saldati (BxT): 
            TESTO(6) = .GetString("RtfMainPropStr_6", resCult) ' Coppella (BxH): 
            TESTO(7) = .GetString("RtfMainPropStr_7", resCult) ' Si escludono dal calcolo due fasce di lastra di larghezza 
            TESTO(8) = .GetString("RtfMainPropStr_8", resCult) ' , corrispondenti ad una lunghezza equivalente (superiormente e inferiormente) di: 
            TESTO(9) = .GetString("RtfMainPropStr_9", resCult) ' Ambedue le facce delle lastre terminali con le anime sono saldate per ritegno, su entrambi i lati.
            TESTO(10) = .GetString("RtfMainPropStr_10", resCult) ' Proprietà geometriche minime delle irrigidenzi intermedie delle lamiere
            TESTO(11) = .GetString("RtfMainPropStr_11", resCult) '(0,58 < a/b < 1,45):	i = 
            TESTO(12) = .GetString("RtfMainPropStr_12", resCult) ' Saldature anima-lamiere (2 cordoni per ogni lato): 
            TESTO(13) = .GetString("RtfMainPropStr_13", resCult) ' Saldature anima-irrigidenze (lato connesso alle lamiere): 
            TESTO(14) = .GetString("RtfMainPropStr_14", resCult) ' (senza irrigidenze verticali)
            TESTO(15) = .GetString("RtfMainPropStr_15", resCult) ' Irrigidenze: Piatto superiore: 
            TESTO(16) = .GetString("RtfMainPropStr_16", resCult) ' Piatto inferiore: 
            TESTO(17) = .GetString("RtfMainPropStr_17", resCult) ' Irrigidenze longitudinali delle lamiere (Vedi schema)
            TESTO(18) = .GetString("RtfMainPropStr_18", resCult) ' Saldature irrigidenze-lamiere (2 cordoni): 
            TESTO(19) = .GetString("RtfMainPropStr_19", resCult) 'DESCRIZIONI IRRIGIDENZE VERTICALI
            TESTO(20) = .GetString("RtfMainPropStr_20", resCult) ' Irrigidenze verticali
            TESTO(21) = .GetString("RtfMainPropStr_21", resCult) ' (Previste nella sezione effettivamente resistente)
            TESTO(22) = .GetString("RtfMainPropStr_22", resCult) ' (anima)
            TESTO(23) = .GetString("RtfMainPropStr_23", resCult) ' (anima)
            TESTO(24) = .GetString("RtfMainPropStr_24", resCult) ' c lamiera superiore: 
            TESTO(25) = .GetString("RtfMainPropStr_25", resCult) ' c lamiera inferiore: 
            TESTO(26) = .GetString("RtfMainPropStr_26", resCult) ' passo: 
            TESTO(27) = .GetString("RtfMainPropStr_27", resCult) ' scansamento: 
            TESTO(28) = .GetString("RtfMainPropStr_28", resCult) ' spine di taglio: 
            TESTO(29) = .GetString("RtfMainPropStr_29", resCult) ' a missaggio inferiore: 
            TESTO(30) = .GetString("RtfMainPropStr_30", resCult) '1. PROPRIETA' GEOMETRICHE
            TESTO(39) = .GetString("RtfMainPropStr_39", resCult)
            TESTO(40) = .GetString("RtfMainPropStr_40", resCult)
            TESTO(41) = .GetString("RtfMainPropStr_41", resCult) + SezF3b.Nome
            TESTO(42) = .GetString("RtfMainPropStr_42", resCult)
            TESTO(45) = .GetString("RtfMainPropStr_45", resCult)
            TESTO(46) = .GetString("RtfMainPropStr_46", resCult)
            TESTO(47) = .GetString("RtfMainPropStr_47", resCult)
            TESTO(48) = .GetString("RtfMainPropStr_48", resCult) 'lato unico
            TESTO(49) = .GetString("RtfMainPropStr_49", resCult) 'due lati
            TESTO(50) = .GetString("RtfMainPropStr_50", resCult)
            TESTO(51) = .GetString("RtfMainPropStr_51", resCult)

            ' The indexes are the same as the ones in English
            ' so reuse english versions for these labels
            TESTO(31) = "b \sub I "
            TESTO(32) = "b \sub II "
            TESTO(33) = "b \sub III "
            TESTO(34) = "b \sub IV "
            TESTO(35) = "b \sub V "
            TESTO(36) = "t \sub slIII "
            TESTO(37) = "t \sub slIV "
            TESTO(38) = "b"
            TESTO(43) = "b \sub VI "
            TESTO(44) = "b \sub VII "

        End With

        ' 1'. Tabella Dimensioni sezione
        Dim values(14) As String
        ' System.Math.Round with no mode rounds halves to even, so an hmet of 1250.5 prints as
        ' "1250 mm" and 1251.5 as "1252 mm".
        values(0) = System.Math.Round(SezF3b.hmet, 0) & " mm"
        ' For example, a bsup of 400.4 and a tsup of 20.6 give "400x21 mm".
        values(1) = System.Math.Round(SezF3b.bsup, 0) & "x" & System.Math.Round(SezF3b.tsup, 0) & " mm"
        values(2) = System.Math.Round(SezF3b.binf, 0) & "x" & System.Math.Round(SezF3b.tinf, 0) & " mm"
        ' The web is printed thickness first, then height, followed by label 42 and alfaw, which
        ' is not rounded.
        values(3) = System.Math.Round(SezF3b.twr, 0) & "x" & System.Math.Round(SezF3b.hwr, 0) & " mm, " & TESTO(42) & SezF3b.alfaw
        values(4) = System.Math.Round(SezF3b.bcls, 0) & "x" & System.Math.Round(SezF3b.tcls, 0) & " mm"
        ' IIf evaluates both resource strings and picks label 22 or 23 by IsCalcCoppella.
        values(5) = System.Math.Round(SezF3b.b1, 0) & "x" & System.Math.Round(SezF3b.hcop, 0) & " mm " & IIf(SezF3b.IsCalcCoppella, TESTO(22), TESTO(23))
        ' Rows 6 and 7 use the same three labels for the top and bottom items; only the third
        ' label changes, 24 for the top and 25 for the bottom.
        values(6) = TESTO(26) & System.Math.Round(SezF3b.Fisup, 0) & " mm, " & TESTO(29) & System.Math.Round(SezF3b.pbsup, 0) & " mm, " & TESTO(24) & System.Math.Round(SezF3b.csup, 0) & " mm"
        values(7) = TESTO(26) & System.Math.Round(SezF3b.Fiinf, 0) & " mm, " & TESTO(29) & System.Math.Round(SezF3b.pbinf, 0) & " mm, " & TESTO(25) & System.Math.Round(SezF3b.cinf, 0) & " mm"
        values(8) = TESTO(26) & System.Math.Round(SezF3b.dPioli, 0) & " mm, " & TESTO(27) & System.Math.Round(SezF3b.hPioli, 0) & " mm, " & TESTO(28) & System.Math.Round(SezF3b.NPioliMetro, 0) & "/m"

        ' 2. Pannelli di flangia della sezione
        ' 2a. Punto 9
        values(9) = System.Math.Round(SezF3b.a, 0) & " mm "

        ' 2b. Punto 11
        values(11) = System.Math.Round(SezF3b.h1, 0) & " mm"

        ' 2c. Punto 12
        values(12) = System.Math.Round(SezF3b.h2, 0) & " mm"

        ' 2d. Punto 13
        values(13) = TESTO(15) & System.Math.Round(SezF3b.bslsx, 0) & "x" & System.Math.Round(SezF3b.tbslsx, 0) & " mm, " & TESTO(16) & System.Math.Round(SezF3b.hslsx, 0) & "x" & System.Math.Round(SezF3b.thslsx, 0) & " mm"
        ' Row 13 holds the SX stiffener plates and row 14 the DX ones, each with an upper and a
        ' lower plate given as width x thickness.
        values(14) = TESTO(15) & System.Math.Round(SezF3b.bsldx, 0) & "x" & System.Math.Round(SezF3b.tbsldx, 0) & " mm, " & TESTO(16) & System.Math.Round(SezF3b.hsldx, 0) & "x" & System.Math.Round(SezF3b.thsldx, 0) & " mm"

        ' 2e. Punto 18: Table
        Dim values18(3, 10) As String

        'SF3b topFlange SX    
        With SezF3b.TopFlangeSX
            values18(0, 0) = .TypeDescription
            ' An unstiffened flange shows "--" in every stiffener column, but its type and its b
            ' are still filled. The rounded Doubles are converted to text implicitly.
            If Not .IsNoStiffened Then
                values18(0, 1) = Math.Round(.bI, 0)
                values18(0, 2) = Math.Round(.bII, 0)
                values18(0, 3) = Math.Round(.bIII, 0)
                values18(0, 4) = Math.Round(.bIV, 0)
                values18(0, 5) = Math.Round(.bV, 0)
                values18(0, 6) = Math.Round(.bVI, 0)
                values18(0, 7) = Math.Round(.bVII, 0)
                values18(0, 8) = Math.Round(.tslIII, 0)
                values18(0, 9) = Math.Round(.tslIV, 0)
            Else
                values18(0, 1) = "--" : values18(0, 2) = "--" : values18(0, 3) = "--" : values18(0, 4) = "--" : values18(0, 5) = "--"
                values18(0, 6) = "--" : values18(0, 7) = "--" : values18(0, 8) = "--" : values18(0, 9) = "--"
            End If
            values18(0, 10) = Math.Round(.b, 0)
        End With

        'SF3b topFlange DX    
        With SezF3b.TopFlangeDX
            values18(1, 0) = .TypeDescription
            If Not .IsNoStiffened Then
                values18(1, 1) = Math.Round(.bI, 0)
                values18(1, 2) = Math.Round(.bII, 0)
                values18(1, 3) = Math.Round(.bIII, 0)
                values18(1, 4) = Math.Round(.bIV, 0)
                values18(1, 5) = Math.Round(.bV, 0)
                values18(1, 6) = Math.Round(.bVI, 0)
                values18(1, 7) = Math.Round(.bVII, 0)
                values18(1, 8) = Math.Round(.tslIII, 0)
                values18(1, 9) = Math.Round(.tslIV, 0)
            Else
                values18(1, 1) = "--" : values18(1, 2) = "--" : values18(1, 3) = "--" : values18(1, 4) = "--" : values18(1, 5) = "--"
                values18(1, 6) = "--" : values18(1, 7) = "--" : values18(1, 8) = "--" : values18(1, 9) = "--"
            End If
            values18(1, 10) = Math.Round(.b, 0)
        End With

        'SF3b bottomFlange SX    
        With SezF3b.BottomFlangeSX
            ' The bottom flanges fill rows 2 and 3 with the same column layout as the top ones.
            values18(2, 0) = .TypeDescription
            If Not .IsNoStiffened Then
                values18(2, 1) = Math.Round(.bI, 0)
                values18(2, 2) = Math.Round(.bII, 0)
                values18(2, 3) = Math.Round(.bIII, 0)
                values18(2, 4) = Math.Round(.bIV, 0)
                values18(2, 5) = Math.Round(.bV, 0)
                values18(2, 6) = Math.Round(.bVI, 0)
                values18(2, 7) = Math.Round(.bVII, 0)
                values18(2, 8) = Math.Round(.tslIII, 0)
                values18(2, 9) = Math.Round(.tslIV, 0)
            Else
                values18(2, 1) = "--" : values18(2, 2) = "--" : values18(2, 3) = "--" : values18(2, 4) = "--" : values18(2, 5) = "--"
                values18(2, 6) = "--" : values18(2, 7) = "--" : values18(2, 8) = "--" : values18(2, 9) = "--"
            End If
            values18(2, 10) = Math.Round(.b, 0)
        End With

        'SF3b bottomFlange DX    
        With SezF3b.BottomFlangeDX
            values18(3, 0) = .TypeDescription
            If Not .IsNoStiffened Then
                values18(3, 1) = Math.Round(.bI, 0)
                values18(3, 2) = Math.Round(.bII, 0)
                values18(3, 3) = Math.Round(.bIII, 0)
                values18(3, 4) = Math.Round(.bIV, 0)
                values18(3, 5) = Math.Round(.bV, 0)
                values18(3, 6) = Math.Round(.bVI, 0)
                values18(3, 7) = Math.Round(.bVII, 0)
                values18(3, 8) = Math.Round(.tslIII, 0)
                values18(3, 9) = Math.Round(.tslIV, 0)
            Else
                values18(3, 1) = "--" : values18(3, 2) = "--" : values18(3, 3) = "--" : values18(3, 4) = "--" : values18(3, 5) = "--"
                values18(3, 6) = "--" : values18(3, 7) = "--" : values18(3, 8) = "--" : values18(3, 9) = "--"
            End If
            values18(3, 10) = Math.Round(.b, 0)
        End With

        ' 1'. Dimensioni sezione - Table
        Dim r As Integer = 9               'n° righe
        Dim c As Integer = 2               'n° colonne

        Dim RowContentStr(r - 1, c - 1) As String
        For k As Integer = 0 To r - 1
            RowContentStr(k, 0) = TESTO(k)
            RowContentStr(k, 1) = values(k)
        Next

        ' This array has one more entry per row than the table has columns. The same 2, 1, 2
        ' pattern is handed to RTFUtils.insertTable for every row.
        Dim RowContentObj(r - 1, c) As Object
        For k As Integer = 0 To r - 1
            RowContentObj(k, 0) = 2
            RowContentObj(k, 1) = 1
            RowContentObj(k, 2) = 2
        Next

        Dim FontSTR(r - 1, c - 1), BordersSTR(r - 1, c - 1), ShadingSTR(r - 1, c - 1) As String
        For k As Integer = 0 To r - 1
            For j As Integer = 0 To c - 1
                ' The font spec is "name;size;flags" with the size multiplied by ten, so a body
                ' size of 10 gives "…;100;NoStrikeout;NoUnderline".
                FontSTR(k, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
                BordersSTR(k, j) = "TBLR"
                ShadingSTR(k, j) = ""
            Next
        Next

        ' 2a. Punto 9 - Table
        Dim r9A As Integer = 4                'n° righe
        Dim c9A As Integer = 2                'n° colonne

        Dim RowContentStr9A(r9A - 1, c9A - 1) As String
        RowContentStr9A(0, 0) = TESTO(46)
        RowContentStr9A(1, 0) = TESTO(47)
        RowContentStr9A(2, 0) = TESTO(50)
        RowContentStr9A(3, 0) = TESTO(51)

        ' R is checked before L, and L before T, so only the first true flag is used. If none is
        ' true, StiffType stays empty and the cell starts with a space.
        Dim StiffType As String = ""
        If SezF3b.VertStiff_IsR Then
            StiffType = "R"
        ElseIf SezF3b.VertStiff_IsL Then
            StiffType = "L"
        ElseIf SezF3b.VertStiff_IsT Then
            StiffType = "T"
        End If

        RowContentStr9A(0, 1) = values(9)
        ' For example, an L stiffener with VertStiff_IsDouble set prints "L " followed by label
        ' 49; a single one gets label 48.
        RowContentStr9A(1, 1) = StiffType & " " & IIf(SezF3b.VertStiff_IsDouble, TESTO(49), TESTO(48))
        ' Unlike the other rows, b1 and t1 are printed as stored, without rounding.
        RowContentStr9A(2, 1) = SezF3b.VertStiff_b1 & "x" & SezF3b.VertStiff_t1 & " mm "
        ' A second plate is shown only for L and T stiffeners; R stiffeners show "---".
        If SezF3b.VertStiff_IsL Or SezF3b.VertStiff_IsT Then
            RowContentStr9A(3, 1) = SezF3b.VertStiff_b2 & "x" & SezF3b.VertStiff_t2 & " mm "
        Else
            RowContentStr9A(3, 1) = "---"
        End If

        Dim RowContentObj9A(r9A - 1, c9A) As Object
        For k As Integer = 0 To r9A - 1
            RowContentObj9A(k, 0) = 2
            RowContentObj9A(k, 1) = 1
            RowContentObj9A(k, 2) = 2
        Next

        Dim FontSTR9A(r9A - 1, c9A - 1), BordersSTR9A(r9A - 1, c9A - 1), ShadingSTR9A(r9A - 1, c9A - 1) As String
        For k As Integer = 0 To r9A - 1
            For j As Integer = 0 To c9A - 1
                FontSTR9A(k, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
                BordersSTR9A(k, j) = "TBLR"
                ShadingSTR9A(k, j) = ""
            Next
        Next

        ' 2b, 2c, 2d. Punto 11, Punto 12, Punto 13 - Table
        Dim r11_13 As Integer = 4                'n° righe
        Dim c11_13 As Integer = 2               'n° colonne

        ' Row k takes label k+11 and value k+11, so this table covers labels 11-14 and values
        ' 11-14.
        Dim RowContentStr11_13(r11_13 - 1, c11_13 - 1) As String
        For k As Integer = 0 To r11_13 - 1
            RowContentStr11_13(k, 0) = TESTO(k + 11)
            RowContentStr11_13(k, 1) = values(k + 11)
        Next

        Dim RowContentObj11_13(r11_13 - 1, c11_13) As Object
        For k As Integer = 0 To r11_13 - 1
            RowContentObj11_13(k, 0) = 2
            RowContentObj11_13(k, 1) = 1
            RowContentObj11_13(k, 2) = 2
        Next

        Dim Font11_13(r11_13 - 1, c11_13 - 1), Borders11_13(r11_13 - 1, c11_13 - 1), Shading11_13(r11_13 - 1, c11_13 - 1) As String
        For k As Integer = 0 To r11_13 - 1
            For j As Integer = 0 To c11_13 - 1
                Font11_13(k, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
                Borders11_13(k, j) = "TBLR"
                Shading11_13(k, j) = ""
            Next
        Next

        ' 2e. Punto 18 - Tabella Irrigidenze flange
        Dim r18 As Integer = 5                'n° righe
        Dim c18 As Integer = 12               'n° colonne
        Dim str18(r18 - 1, c18 - 1) As String
        str18(0, 0) = "" : str18(0, 1) = TESTO(30) : str18(0, 2) = TESTO(31) : str18(0, 3) = TESTO(32)
        str18(0, 4) = TESTO(33) : str18(0, 5) = TESTO(34) : str18(0, 6) = TESTO(35) : str18(0, 7) = TESTO(43)
        str18(0, 8) = TESTO(44) : str18(0, 9) = TESTO(36) : str18(0, 10) = TESTO(37)
        str18(0, 11) = TESTO(38)
        str18(1, 0) = ""
        ' Rows 1 to 4 are labeled with TESTO(18) to TESTO(21), in the flange order used in
        ' values18.
        For i As Integer = 1 To r18 - 1 : str18(i, 0) = TESTO(17 + i) : Next
        ' Each str18 cell is shifted one row down and one column right from values18, because
        ' str18 also holds the header row and the label column. For example, values18(2, 0), the
        ' bottom SX type, lands in str18(3, 1).
        For j As Integer = 1 To r18 - 1
            For i As Integer = 1 To c18 - 1
                str18(j, i) = values18(j - 1, i - 1)
            Next
        Next

        ' Indices 0 to c18 give 13 entries per row: 12 first, 3 for the type column, then 1 for
        ' each remaining entry.
        Dim oafieldSize18(r18 - 1, c18) As Object
        For j = 0 To r18 - 1
            oafieldSize18(j, 0) = 12 : oafieldSize18(j, 1) = 3
            For i = 2 To c18 : oafieldSize18(j, i) = 1 : Next
        Next

        Dim Font18(r18 - 1, c18 - 1) As String
        Dim Borders18(r18 - 1, c18 - 1) As String
        Dim Shading18(r18 - 1, c18 - 1) As String
        ' The header row is set first as centered italic. The loop below then changes column 0,
        ' including the corner cell, to left-aligned, so these two loops must stay in this order.
        For i As Integer = 0 To c18 - 1
            Font18(0, i) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
            Borders18(0, i) = "TBLR"
            Shading18(0, i) = ""
        Next

        For i As Integer = 0 To r18 - 1
            Font18(i, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Left;NoStrikeout;NoUnderline"
            Borders18(i, 0) = "TBLR"
            Shading18(i, 0) = ""

        Next

        ' Starting at row 1 and column 1 leaves the header row and the label column as set above.
        For i As Integer = 1 To r18 - 1                ' i valori devono essere allineati a destra 
            For j As Integer = 1 To c18 - 1
                Font18(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Right;NoStrikeout;NoUnderline"
                Borders18(i, j) = "TBLR"
                Shading18(i, j) = ""
            Next
        Next


        ' Flange images

        Dim imageFlangeTopSX, imageFlangeTopDX, imageFlangeBottomSX, imageFlangeBottomDX As String

        ' The file name is built from the flange position, the text GetStiffType returns, INT or
        ' OUT from IsInternal, and the side. For example, an internal top SX flange becomes
        ' RfAppPath & "/Bmp/Flange_TOP" & type & "INT_SX.bmp".
        imageFlangeTopSX = RfAppPath & "/Bmp/Flange_TOP" _
            & GetStiffType(SezF3b.TopFlangeSX) _
            & IIf(SezF3b.TopFlangeSX.IsInternal, "INT", "OUT") _
            & "_SX.bmp"
        imageFlangeTopDX = RfAppPath & "/Bmp/Flange_TOP" _
            & GetStiffType(SezF3b.TopFlangeDX) _
            & IIf(SezF3b.TopFlangeDX.IsInternal, "INT", "OUT") _
            & "_DX.bmp"

        imageFlangeBottomSX = RfAppPath & "/Bmp/Flange_BOTTOM" _
            & GetStiffType(SezF3b.BottomFlangeSX) _
            & IIf(SezF3b.BottomFlangeSX.IsInternal, "INT", "OUT") _
            & "_SX.bmp"
        imageFlangeBottomDX = RfAppPath & "/Bmp/Flange_BOTTOM" _
            & GetStiffType(SezF3b.BottomFlangeDX) _
            & IIf(SezF3b.BottomFlangeDX.IsInternal, "INT", "OUT") _
            & "_DX.bmp"

        '2. Proprietà geometriche
        Dim rt As Integer = 17                       'n° righe
        Dim ct As Integer = 9                        'n° colonne
        ' These arrays are allocated here with 17 rows and 9 columns, plus one extra entry per row
        ' in the size array. FillGeometricProperties is expected to fill them in place.
        Dim OAstr(rt - 1, ct - 1) As String
        Dim OAOAfieldSize(rt - 1, ct) As Object
        Dim OAFont(rt - 1, ct - 1) As String
        Dim OABorders(rt - 1, ct - 1) As String
        Dim OAShading(rt - 1, ct - 1) As String

        ' This is the only place the other phase sections are used. True and 0 are passed as the
        ' last two arguments.
        FillGeometricProperties(OAstr, OAFont, OABorders, OAShading,
                                OAOAfieldSize, resCult, SezF1, SezF2a, SezF2b, SezF2c, SezF3b, SezCracked,
                                True, 0)

        'output RTF
        RTFUtils.writeLine(RTF, TESTO(39), RepSettings.Title2_FontName, RepSettings.Title2_FontSize,
                     RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
        ' The title is written with the Title2 settings and followed by an empty line, before any
        ' table.
        RTFUtils.newLine(RTF)

        'Proprieta geometriche
        RTFUtils.writeLine(RTF, TESTO(45), True, False, False, False, "", True, True)
        ' The main dimensions table is written on every call, under heading 45.
        RTFUtils.insertTable(RTF, RowContentStr, RowContentObj,
                       FontSTR, BordersSTR, ShadingSTR, 100, "LEFT", 0)

        'pannelli di flangia 
        'Pannello fondello superiore (punto 9)
        If SezF3b.IsVertStiffToCheck Then
            ' Only when SezF3b.IsVertStiffToCheck is set are heading 9 and the vertical-stiffener
            ' table written. Otherwise the arrays built above go unused.
            RTFUtils.writeLine(RTF, TESTO(9), True, False, False, False, "", True, True)
            RTFUtils.insertTable(RTF, RowContentStr9A, RowContentObj9A,
                                       FontSTR9A, BordersSTR9A, ShadingSTR9A, 100, "LEFT", 0)
        End If

        'Pannello laterale (punto 11,12,13)
        If SezF3b.h1 > 0 Then
            ' The lateral-panel table appears only when h1 is positive; an h1 of zero or below
            ' skips it.
            RTFUtils.writeLine(RTF, TESTO(10), True, False, False, False, "", True, True)
            RTFUtils.insertTable(RTF, RowContentStr11_13, RowContentObj11_13,
                                       Font11_13, Borders11_13, Shading11_13, 100, "LEFT", 0)
        End If

        ' Stiffeners advanced optimized properties
        If SezF3b.IsApplyAdvOptTopFlange Or SezF3b.IsApplyAdvOptBottomFlange Then
            ' The flange table and its four images are written if either flange flag is set, and
            ' then all four flanges are shown even if only one flag is true.
            RTFUtils.writeLine(RTF, TESTO(17), True, False, False, False, "", True, True)

            RTFUtils.insertTable(RTF, str18, oafieldSize18,
                      Font18, Borders18, Shading18, 100, "LEFT", 0)

            ' Images go top SX, top DX, bottom SX, bottom DX, each with the same 3.2 argument, and
            ' a single new line follows them.
            RTFUtils.appendImage(RTF, imageFlangeTopSX, 3.2)
            RTFUtils.appendImage(RTF, imageFlangeTopDX, 3.2)
            RTFUtils.appendImage(RTF, imageFlangeBottomSX, 3.2)
            RTFUtils.appendImage(RTF, imageFlangeBottomDX, 3.2)
            RTFUtils.newLine(RTF)
        End If

        'Tabella proprieta' geometriche
        RTFUtils.writeLine(RTF, TESTO(40), True, False, False, False, "", True, True)
        ' The geometric-properties table is always written last, under heading 40, whatever the
        ' earlier conditions.
        RTFUtils.insertTable(RTF, OAstr, OAOAfieldSize,
                  OAFont, OABorders, OAShading, 100, "LEFT", 0)


    End Sub

#End Region


End Module
