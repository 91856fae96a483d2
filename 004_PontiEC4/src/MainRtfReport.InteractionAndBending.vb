' Writes report sections for a cross-section into an RTF stream: a table of points on the
' axial-force/bending-moment plastic interaction curve, the section-class and resistance tables
' for one load combination, and the stress sections that hand off to SectionStress. Each table is
' built as parallel two-dimensional arrays (cell text, font/alignment string, border letters,
' stroke) plus a per-row layout array, and is then passed to RTFUtils.insertTable. Headings are
' localised through My.Resources with the given culture, and fonts come from the shared
' RepSettings. All resistance values are read from CSezioneFase objects or computed through
' CalcMpl before anything is written, so each section's headings and tables come out in a fixed
' order.
Imports Lorvilor.Utils.RTF

Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Math
Imports System.IO
Imports System.Globalization
Imports System.Data

Partial Module MainRtfReport


#Region "Sub Report Resistenza Travi"
	''' <summary>
	''' Samples the plastic interaction curve of SezF3b at eleven equally spaced axial forces from
	''' zero to each of four plastic axial resistances (Nplneg, Nplpos, Nplfneg, Nplfpos), each for
	''' positive and negative moment, and prints the results as a two-sided table. The left half
	''' holds the points computed with CalcMpl's last argument True, and the right half those
	''' computed with False.
	''' </summary>
	Public Sub InteractionDiagram(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal SezF3b As CSezioneFase)
		Dim StrTitles(5) As String
		With My.Resources.ResourceManager
			StrTitles(0) = .GetString("RtfInteracDiagram_00", resCult) '"Interaction diagram P-M"
			StrTitles(1) = .GetString("RtfInteracDiagram_01", resCult) '"Graphic data"
			StrTitles(2) = .GetString("RtfInteracDiagram_02", resCult) '"Plastic neutral axis"
		End With

		' 88 slots in eight blocks of 11: 0-10 Nplneg/Mpos, 11-21 Nplneg/MNeg, 22-32 Nplpos/Mpos,
		' 33-43 Nplpos/MNeg, and the same four blocks again from 44 with the False flag; untyped,
		' so the arrays hold Object values filled by the CalcMpl calls below.
		Dim Mpfneg(87)
		Dim Msfneg(87)
		Dim Nij(87)

		' Example: i = 5 gives N = Nplneg / 2 in slots 5 and 16, the first evaluated for positive
		' and the second for negative moment; i = 0 always gives N = 0.
		For i = 0 To 10
			Nij(i) = SezF3b.Nplneg / 10 * i
			Nij(i + 11) = Nij(i)
			CalcMpl(Mpfneg(i), Msfneg(i), Nij(i), SezF3b, "Mpos", True)
			CalcMpl(Mpfneg(i + 11), Msfneg(i + 11), Nij(i + 11), SezF3b, "MNeg", True)
		Next
		For i = 0 To 10
			Nij(i + 22) = SezF3b.Nplpos / 10 * i
			Nij(i + 33) = Nij(i + 22)
			CalcMpl(Mpfneg(i + 22), Msfneg(i + 22), Nij(i + 22), SezF3b, "Mpos", True)
			CalcMpl(Mpfneg(i + 33), Msfneg(i + 33), Nij(i + 33), SezF3b, "MNeg", True)
		Next

		' Same sampling as the first two loops but with the False flag, so slots 44-87 mirror
		' slots 0-43 one for one.
		For i = 0 To 10
			Nij(i + 44) = SezF3b.Nplfneg / 10 * i
			Nij(i + 55) = Nij(i + 44)
			CalcMpl(Mpfneg(i + 44), Msfneg(i + 44), Nij(i + 44), SezF3b, "Mpos", False)
			CalcMpl(Mpfneg(i + 55), Msfneg(i + 55), Nij(i + 55), SezF3b, "MNeg", False)
		Next
		For i = 0 To 10
			Nij(i + 66) = SezF3b.Nplfpos / 10 * i
			Nij(i + 77) = Nij(i + 66)
			CalcMpl(Mpfneg(i + 66), Msfneg(i + 66), Nij(i + 66), SezF3b, "Mpos", False)
			CalcMpl(Mpfneg(i + 77), Msfneg(i + 77), Nij(i + 77), SezF3b, "MNeg", False)
		Next

		' 2 header rows plus 44 data rows, so each half of the table shows exactly one 44-slot
		' group.
		Dim r1 As Integer = 11 + 11 + 11 + 11 + 2
		Dim c1 As Integer = 4 + 3	   '1.67

		Dim str(r1 - 1, c1 - 1) As String

		str(0, 0) = StrTitles(1) '"Graphic data"
		str(0, 1) = ""
		str(0, 2) = StrTitles(2) '"Plastic neutral axis"
		str(1, 0) = "N (kN)"
		str(1, 1) = "M (kNm)"
		str(1, 2) = "z \sub pl \nosupersub (mm)"
		str(1, 3) = ""
		str(1, 4) = "N (kN)"
		str(1, 5) = "M (kNm)"
		str(1, 6) = "z \sub pl \nosupersub (mm)"

		' Row i shows slot i-2 on the left and slot i+42 on the right: row 2 shows slots 0 and 44,
		' row 45 shows slots 43 and 87. N is divided by 1000 and M by 1,000,000 to match the kN
		' and kNm headers, so the arrays hold N and N·mm.
		For i = 2 To r1 - 1
			str(i, 0) = EngFmt(Nij(i - 2) / 1000, 3)
			str(i, 1) = EngFmt(Mpfneg(i - 2) / 1000000, 3)
			' The second CalcMpl output goes in the z_pl column in mm, rounded to two decimals
			' rather than passed through EngFmt.
			str(i, 2) = CStr(Round(Msfneg(i - 2), 2))
			str(i, 3) = ""
			str(i, 4) = EngFmt(Nij(i - 2 + 44) / 1000, 3)
			str(i, 5) = EngFmt(Mpfneg(i - 2 + 44) / 1000000, 3)
			str(i, 6) = CStr(Round(Msfneg(i - 2 + 44), 2))
		Next

		'format style table
		Dim pstr(r1 - 1, c1 - 1) As String            'auto loz
		Dim belowBorderStr(r1 - 1, c1 - 1) As String  'auto loz
		Dim stroke(r1 - 1, c1 - 1) As String          'auto loz

		'intestazione
		For jr = 0 To 2
			' Row 0 has only three cells (title, spacer, title), so only its columns 0-2 get a
			' format; columns 3-6 of row 0 are left as Nothing.
			pstr(0, jr) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
			belowBorderStr(0, jr) = "TBLR"
			stroke(0, jr) = ""
		Next

		For jr = 0 To c1 - 1
			' Row 1 carries the seven unit headers, so every column is formatted, centred and
			' italic like row 0.
			pstr(1, jr) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
			belowBorderStr(1, jr) = "TBLR"
			stroke(1, jr) = ""
		Next

		For i = 2 To r1 - 1
			For K = 0 To c1 - 1
				' Data cells are left-aligned and have no Italic token, unlike the two header
				' rows.
				pstr(i, K) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Left;NoStrikeout;NoUnderline"
				belowBorderStr(i, K) = "TBLR"
				stroke(i, K) = ""
			Next
		Next

		' The blank spacer cell in the header and column 3 in every later row lose their top and
		' bottom border letters, so a vertical gap runs between the two halves.
		belowBorderStr(0, 1) = "LR"
		For i = 1 To r1 - 1
			belowBorderStr(i, 3) = "LR"
		Next

		' Each row's first entry equals the number of cells used in that row, and the following
		' entries add up to 7 in every row: the header's 3,1,3 sits over the seven single-width
		' data columns.
		Dim columns0(r1 - 1, c1) As Object			'103.75%
		columns0(0, 0) = 3    '0.52
		columns0(0, 1) = 3    '0.52
		columns0(0, 2) = 1    '0.17
		columns0(0, 3) = 3

		For i = 1 To r1 - 1
			columns0(i, 0) = 7    '1.21
			For K = 1 To c1
				columns0(i, K) = 1          '0.17
			Next
		Next

		'WRITE TITLE
		RTFUtils.writeLine(RTF, StrTitles(0), RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
		RTFUtils.newLine(RTF)
		'END WRITE TITLE

		'WRITE TABLE LORVILOR MATERIAL DESCRIPTION
		RTFUtils.insertTable(RTF, str, columns0, pstr, belowBorderStr, stroke, 80, "LEFT", 0)
		'END WRITE TABLE LORVILOR MATERIAL DESCRIPTION

	End Sub
#End Region
#Region "Sub Report Resistenza Travi"
    ''' <summary>
    ''' Writes the response of SezF3b under combination idComb: the force/moment table, then a table
    ''' of width-to-thickness ratios and element classes, then a table comparing design forces with
    ''' plastic resistances that ends with a verdict line.
    ''' </summary>
    Public Sub SLUClassFlex(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                    ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3aCr As CSezioneFase, ByVal SezF3b As CSezioneFase)
        Dim StrTitles(29) As String
        With My.Resources.ResourceManager
            ' Headings 0, 28 and 29 get the combination description from GetStrComb appended.
            StrTitles(0) = .GetString("RtfSLUClassFlexStr_00", resCult) & GetStrComb(idComb, resCult) '"Response under combination"
            StrTitles(1) = .GetString("RtfSLUClassFlexStr_01", resCult) '"Compression verification"
            StrTitles(17) = .GetString("RtfSLUClassFlexStr_17", resCult) '"Web"
            StrTitles(18) = .GetString("RtfSLUClassFlexStr_18", resCult) '"Top flange"
            StrTitles(19) = .GetString("RtfSLUClassFlexStr_19", resCult) '"Bottom flange"
            StrTitles(20) = .GetString("RtfSLUClassFlexStr_20", resCult) '"Class of the section"
            StrTitles(21) = .GetString("RtfSLUClassFlexStr_21", resCult) '"Class of the "
            StrTitles(22) = .GetString("RtfSLUClassFlexStr_22", resCult)
            StrTitles(23) = .GetString("RtfSLUClassFlexStr_23", resCult)
            StrTitles(24) = .GetString("RtfSLUClassFlexStr_24", resCult) '"Descrizione"
            StrTitles(25) = .GetString("RtfSLUClassFlexStr_25", resCult) '"Variabile"
            StrTitles(26) = .GetString("RtfSLUClassFlexStr_26", resCult) '"Valore"
            StrTitles(27) = .GetString("RtfSLUClassFlexStr_27", resCult)
            StrTitles(28) = .GetString("RtfSLUClassFlexStr_28", resCult) & GetStrComb(idComb, resCult)
            StrTitles(29) = .GetString("RtfSLUClassFlexStr_29", resCult) & GetStrComb(idComb, resCult)
        End With

        '	- RESPONSE UNDER COMBINATION
        '		- COMPRESSION VERIFICATION
        '			web
        '			f. sup. 
        '			f. inf. 

        Dim r4 As Integer = 4 + 2  '7.5
        Dim c4 As Integer = 5 + 1  '4.17

        ' Six rows (header, web, top flange, bottom flange, section class, closing line) by six
        ' columns (label, c/t, z_pl, alpha, psi, class).
        Dim str(r4 - 1, c4 - 1) As String

        str(0, 0) = ""
        str(1, 0) = StrTitles(17)
        str(2, 0) = StrTitles(18)
        str(3, 0) = StrTitles(19)
        str(4, 0) = StrTitles(20)
        ' Class above 2 appends string 23, classes 1 and 2 both append string 22; IIf evaluates
        ' both arguments, which is harmless here because both are plain strings.
        str(5, 0) = StrTitles(21) & IIf(SezF3b.VerComb(idComb).Classe > 2, StrTitles(23), StrTitles(22))
        str(0, 1) = "c/t"
        str(0, 2) = "z \sub pl \nosupersub (mm)"
        ' The Symbol font is switched on only inside an RTF group, so the rest of the header cell
        ' keeps the body font.
        str(0, 3) = "{\f" & CStr(RTFUtils.getFontTableID("symbol")) & "a}" 'alfa
        str(0, 4) = "{\f" & CStr(RTFUtils.getFontTableID("symbol")) & "y}" 'psi
        str(0, 5) = StrTitles(27) 'Class of the section
        str(1, 1) = CStr(Round(SezF3b.ctrW, 2))
        str(2, 1) = CStr(Round(SezF3b.ctrTfMax, 2))
        str(3, 1) = CStr(Round(SezF3b.ctrBfMax, 2))
        str(4, 1) = ""

        ' z_pl, alpha and psi are reported only on the web row; the loop below blanks those
        ' columns for rows 2-4.
        str(1, 2) = CStr(Round(SezF3b.VerComb(idComb).zpl, 2))

        str(1, 3) = CStr(Round(SezF3b.VerComb(idComb).alfa, 2))
        str(1, 4) = CStr(Round(SezF3b.VerComb(idComb).psi, 2))
        str(1, 5) = CStr(SezF3b.VerComb(idComb).ClasseW)
        str(2, 5) = CStr(SezF3b.VerComb(idComb).ClasseTfSX)
        str(3, 5) = CStr(SezF3b.VerComb(idComb).ClasseBfSX)
        str(4, 5) = CStr(SezF3b.VerComb(idComb).Classe)
        ' Runs for rows 2 to 4; row 5 is a single merged cell, so its columns 1-5 stay Nothing.
        For i = 2 To r4 - 2
            For K = 2 To 4
                str(i, K) = ""
            Next
        Next

        'format style table
        Dim pstr(r4 - 1, c4 - 1) As String				'auto loz
        Dim belowBorderStr(r4 - 1, c4 - 1) As String	'auto loz
        Dim stroke(r4 - 1, c4 - 1) As String			'auto loz

        'intestazione
        For jr = 0 To c4 - 1
            pstr(0, jr) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
            belowBorderStr(0, jr) = "TBLR"
            stroke(0, jr) = ""
        Next
        For i = 1 To 3
            pstr(i, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Left;NoStrikeout;NoUnderline"
            belowBorderStr(i, 0) = "TBLR"
            stroke(i, 0) = ""
        Next
        ' The "Class of the section" label in row 4 is right-aligned so it reads against the
        ' overall class in column 5.
        pstr(4, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Right;NoStrikeout;NoUnderline"
        belowBorderStr(4, 0) = "TBLR"
        stroke(4, 0) = ""
        'classi
        For i = 1 To r4 - 1
            For K = 1 To c4 - 1
                pstr(i, K) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Right;NoStrikeout;NoUnderline"
                belowBorderStr(i, K) = "TBLR"
                stroke(i, K) = ""
            Next
        Next
        pstr(5, 0) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;NoStrikeout;NoUnderline"
        belowBorderStr(5, 0) = "TBLR"
        stroke(5, 0) = ""

        ' Rows 0-4 have six cells of widths 2,1,1,1,1,1 (total 7), and row 5 is one cell of width
        ' 7 spanning the table.
        Dim columns0(r4 - 1, c4) As Object			'100%
        For i = 0 To r4 - 2
            columns0(i, 0) = 6    '1.25
            columns0(i, 1) = 2    '0.42
            For K = 2 To c4
                columns0(i, K) = 1    '0.42
            Next
        Next
        columns0(5, 0) = 1
        columns0(5, 1) = 7

        'compressione
        Dim ncol As Integer = 6
        Dim nrow As Integer = 6

        ' Three pairs of columns: axial check (label, value) in 0-1, bending check in 2-3, and
        ' combined check in 4-5; rows 1-4 hold design value, resistance, a blank row and the
        ' ratio, and row 5 holds the verdict.
        Dim str1(nrow - 1, ncol - 1) As String
        str1(0, 0) = StrTitles(24) '"Descrizione"	classe 4, volume 3
        str1(0, 1) = StrTitles(25) '"Variabile"
        str1(0, 2) = StrTitles(26) '"Valore"

        str1(1, 0) = NEd() & " (N)"
        str1(2, 0) = NRd() & " (N)"
        str1(3, 0) = ""
        str1(4, 0) = NEd() & "/" & NRd()
        str1(1, 2) = MEd() & " (Nm)"
        str1(2, 2) = MRd() & " (Nm)"
        str1(3, 2) = ""
        str1(4, 2) = MEd() & "/" & MRd()
        str1(1, 4) = NEd() & " (N)"
        str1(2, 4) = MEd() & " (Nm)"
        str1(3, 4) = MRd() & " (Nm)"
        str1(4, 4) = MEd() & "/" & MRd()

        'flessione e  presso - flessione
        Dim RatioM As Double
        Dim NplRd As Double
        Dim R As Double
        ' The sign of NEdtot chooses the resistance: zero or negative uses Nplneg, positive uses
        ' Nplpos. Example: NEdtot = -300000 and Nplneg = -1200000 give R = 0.25.
        If SezF3b.VerComb(idComb).NEdtot <= 0 Then
            NplRd = SezF3b.Nplneg
            R = SezF3b.VerComb(idComb).NEdtot / SezF3b.Nplneg
        Else
            NplRd = SezF3b.Nplpos
            R = SezF3b.VerComb(idComb).NEdtot / SezF3b.Nplpos
        End If
        Dim Mplneg As Double 'verificato con VB-div.xls Riduzione85510.prj caso72-73-74-75-76
        Dim Msfneg As Double
        ' Despite its name, Mplneg holds the pure-bending (N = 0) plastic moment for the sign of
        ' MEdtot, in N·mm; zero moment is treated as negative.
        If SezF3b.VerComb(idComb).MEdtot <= 0 Then
            CalcMpl(Mplneg, Msfneg, 0, SezF3b, "MNeg", True)
        Else
            CalcMpl(Mplneg, Msfneg, 0, SezF3b, "MPos", True)
        End If

        'Sect. resist.
        RatioM = SezF3b.VerComb(idComb).MEdtot / (Mplneg / 1000)
        ' Unlike RatioM, this ratio uses the Mpl stored on the combination result instead of the
        ' value recomputed above; the class test below repeats the same quotient as CldR1.
        Dim R1 As Double = SezF3b.VerComb(idComb).MEdtot / (SezF3b.VerComb(idComb).Mpl / 1000)

        str1(1, 1) = EngFmt(SezF3b.VerComb(idComb).NEdtot, 3)
        str1(2, 1) = EngFmt(NplRd, 3)
        str1(3, 1) = ""
        str1(4, 1) = CStr(Round(R, 3))
        str1(1, 3) = EngFmt(SezF3b.VerComb(idComb).MEdtot, 3)
        str1(2, 3) = EngFmt(Mplneg / 1000, 3)
        str1(3, 3) = ""
        str1(4, 3) = CStr(Round(RatioM, 3))

        'verifiche stabilita'
        str1(1, 5) = EngFmt(SezF3b.VerComb(idComb).NEdtot, 3)
        str1(2, 5) = EngFmt(SezF3b.VerComb(idComb).MEdtot, 3)
        str1(3, 5) = EngFmt(SezF3b.VerComb(idComb).Mpl / 1000, 3)
        str1(4, 5) = CStr(Round(R1, 3))

        'classi
        If SezF3b.VerComb(idComb).Classe > 2 Then
            str1(5, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_30", resCult)
        Else
            Dim CldR1 As Double = SezF3b.VerComb(idComb).MEdtot / (SezF3b.VerComb(idComb).Mpl / 1000)
            Dim CldR2 As Double = SezF3b.VerComb(idComb).MEdtot / (SezF3b.VerComb(idComb).MplN0 / 1000)
            Dim Rn As Double
            If SezF3b.VerComb(idComb).NEdtot <= 0 Then
                Rn = SezF3b.VerComb(idComb).NEdtot / SezF3b.Nplneg
            Else
                Rn = SezF3b.VerComb(idComb).NEdtot / SezF3b.Nplpos
            End If
            ' Passes only if all three ratios are strictly below 1, so a ratio of exactly 1.0
            ' selects the failing message. Example: 0.8, 0.9 and 0.4 pass; 0.8, 0.9 and 1.0 do
            ' not.
            If CldR1 < 1.0 And CldR2 < 1.0 And Rn < 1.0 Then
                str1(5, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_28", resCult)
            Else
                str1(5, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_29", resCult)
            End If
        End If


        'format style table
        Dim pstr1(nrow - 1, ncol - 1) As String					'auto loz
        Dim belowBorderStr1(nrow - 1, ncol - 1) As String		'auto loz
        Dim stroke1(nrow - 1, ncol - 1) As String				'auto loz

        'intestazione
        For jr = 0 To 2
            pstr1(0, jr) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
            belowBorderStr1(0, jr) = "TBLR"
            stroke1(0, jr) = ""
        Next
        ' Every body cell, including the verdict row, is centred; only the three header cells of
        ' row 0 get the italic style.
        For i = 1 To nrow - 1
            For K = 0 To ncol - 1
                pstr1(i, K) = RepSettings.Body_FontName & ";" & CStr(RepSettings.Body_FontSize * 10) & ";Center;NoStrikeout;NoUnderline"
                belowBorderStr1(i, K) = "TBLR"
                stroke1(i, K) = ""
            Next
        Next

        ' Row 0 has three header cells of width 2, each over a label/value pair; rows 1-4 have six
        ' cells of width 1; row 5 is one cell of width 6.
        Dim columns(nrow - 1, ncol) As Object
        columns(0, 0) = 3
        columns(0, 1) = 2
        columns(0, 2) = 2
        columns(0, 3) = 2
        For i = 1 To nrow - 2
            columns(i, 0) = 6 'parametri
            For K = 1 To ncol
                columns(i, K) = 1
            Next
        Next
        columns(5, 0) = 1
        columns(5, 1) = 6

        'WRITE TITLE
        RTFUtils.writeLine(RTF, StrTitles(0), RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
        RTFUtils.newLine(RTF)
        'END WRITE TITLE

        'WRITE TABLE VERIFICA FORZE E MOMENTI
        WriteForceMoments(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCr, SezF3b, False, "")
        'TABELLA PARAMETRI CLASSE DELLA SEZIONE
        RTFUtils.writeLine(RTF, StrTitles(1), RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True) 'StrTitles(1)
        RTFUtils.newLine(RTF)
        'Completamento Tabella Verfica alla Compressione
        RTFUtils.writeLine(RTF, StrTitles(28), True, False, False, False, "", True, True) 'StrTitles(28)
        RTFUtils.insertTable(RTF, str, columns0, pstr, belowBorderStr, stroke, 80, "LEFT", 0)
        'Completamento Tabella Verifica di Resistenza & Stabilita'
        RTFUtils.writeLine(RTF, StrTitles(29), True, False, False, False, "", True, True) 'StrTitles(29)
        RTFUtils.insertTable(RTF, str1, columns, pstr1, belowBorderStr1, stroke1, 80, "LEFT", 0)
    End Sub
#End Region
#Region "Sub Report Tensioni"
    ''' <summary>
    ''' Writes a level-3 heading and delegates the gross-section stress output to SectionStress,
    ''' passing True as the first flag after ClsPerm.
    ''' </summary>
    Public Sub SLUGrossSectionStress(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                                    ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, _
                                    ByVal SezF2cCrkd As CSezioneFase, ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, ByVal ClsPerm As CCls)

		Dim TitSLUGrossStress As String = My.Resources.ResourceManager.GetString("RtfSectionStress_00", resCult)

		'WRITE TITLE
		RTFUtils.writeLine(RTF, TitSLUGrossStress, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
		RTFUtils.newLine(RTF)
        'END WRITE TITLE

        SectionStress(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, _
                      SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm, True, False, False, "", True, False)

    End Sub
    ''' <summary>
    ''' Makes the same SectionStress call as SLUGrossSectionStress but with no heading and False in
    ''' that first flag position.
    ''' </summary>
    Public Sub SLUEffectiveSectionStress(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                    ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, _
                    ByVal SezF2cCrkd As CSezioneFase, ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, ByVal ClsPerm As CCls)
        Dim SLUEffectSect As Boolean = False
        SectionStress(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, _
                      SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm, SLUEffectSect, False, False, "", True, False)
    End Sub
    ''' <summary>
    ''' Writes the serviceability stress section for combination idComb: the heading with the
    ''' combination text, the force/moment table, and then the stresses through SectionStress with
    ''' the second flag after ClsPerm set to True and IsAddTensionStiffening passed through (False
    ''' when omitted).
    ''' </summary>
    Public Sub SLESectionStress(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                    ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, _
                    ByVal SezF2cCrkd As CSezioneFase, ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, ByVal ClsPerm As CCls, Optional ByVal IsAddTensionStiffening As Boolean = False)

        Dim StrSLEStr As String = My.Resources.ResourceManager.GetString("RtfSectionStress_26", resCult) & GetStrComb(idComb, resCult)
        '	- RESPONSE UNDER COMBINATION
        '		- BENDING, COMPRESSION AND TENSION STRESSES VERIFICATION
        'WRITE TITLE
        RTFUtils.writeLine(RTF, StrSLEStr, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
        RTFUtils.newLine(RTF)
        'END WRITE TITLE

        'SLE
        'WRITE TABLE VERIFICA FORZE E MOMENTI
		WriteForceMoments(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCrkd, SezF3b, False, "")
        Dim SLEEffectSect As Boolean = True
        ' When SezF3b is flagged for shear lag, the effective geometry is written first and
        ' SectionStress gets False as its first flag; otherwise no geometry table is written and
        ' that flag is True.
        If SezF3b.IsShearLag_SLE = True Then
            'WRITE EFFECTIVE GEOMETRY FOLDED SLE
            EffectiveGeometry(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm)
            'Write SLE Stress
            SectionStress(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, _
                                  SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm, False, SLEEffectSect, False, "", _
                                  True, IsAddTensionStiffening)
        Else
            SectionStress(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, _
                                  SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm, True, SLEEffectSect, False, "", _
                                  True, IsAddTensionStiffening)
        End If
    End Sub
#End Region
End Module
