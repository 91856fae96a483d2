' Writes the stiffener checks of a bridge section into an RTF report as RTF control text built in
' code. WriteLTBStiff collects one table row per stiffener that is flagged for checking, and
' Get_LTBStiffData fills that row from a CStiffenersCheck object. WriteIstminVStiff prints the
' minimum-inertia check for the vertical stiffener. WriteVStiffStrenght prints the strength check
' for one load combination. All three read localized labels from the resource manager with the
' culture passed in, take fonts from RepSettings, and write through RTFUtils in call order, so
' each heading comes before its body.
Imports System.Reflection
Imports QUADETRO.Shapefile

Imports Lorvilor.LinkAlhaCAX.Utility
Imports Lorvilor.Utils.RTF
Imports System.Data.SqlClient
Imports LicenceManager
Imports Lorvilor.LinkAlhaCAX
Imports System.Resources

Partial Module MainRtfReport

	''' <summary>
	''' IsLongStiff picks the set of rows: the six web and flange stiffeners, or only the vertical
	''' stiffener. Row 0 of the table is the header. Data rows follow in a fixed order, and a
	''' stiffener that is not flagged is left out rather than shown as an empty row.
	''' </summary>
	Public Sub WriteLTBStiff(ByVal RTF As IO.StreamWriter, resCult As Globalization.CultureInfo, ByVal RfAppPath As String, ByVal SezF3b As CSezioneFase, ByVal IsLongStiff As Boolean)
		'---------------------------------------------------------------------------------------------------------------
		Dim NumColTable = 17
		' Starts at 1 because the header row is counted. Each flagged stiffener adds one row.
		Dim NumRowTable As Integer = 1
		Dim ColValues(,) As String

		Dim myRM = My.Resources.ResourceManager
		' Index 0 is never used. Indexes 1 to 7 match the resource keys, so each row label lines
		' up with its stiffener.
		Dim strVerifiche(7) As String
		strVerifiche(1) = myRM.GetString("RtfStiffeners_1", resCult)
		strVerifiche(2) = myRM.GetString("RtfStiffeners_2", resCult)
		strVerifiche(3) = myRM.GetString("RtfStiffeners_3", resCult)
		strVerifiche(4) = myRM.GetString("RtfStiffeners_4", resCult)
		strVerifiche(5) = myRM.GetString("RtfStiffeners_5", resCult)
		strVerifiche(6) = myRM.GetString("RtfStiffeners_6", resCult)
		strVerifiche(7) = myRM.GetString("RtfStiffeners_7", resCult)

		With SezF3b
			If IsLongStiff Then
				If .IsWebStiffSXtoCheck Then
					NumRowTable = NumRowTable + 1
					' Only the last dimension of the array grows, which is the only kind of resize
					' ReDim Preserve allows. Row 0 of ColValues is never filled, because the
					' header is written straight into ValTab. If nothing is flagged, ColValues
					' stays unallocated, and the copy loop below then runs zero times.
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.WebStiffSX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(1)
				End If
				If .IsWebStiffDXtoCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.WebStiffDX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(2)
				End If

				If .IsFlangeStiffTopSXtoCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.TopFlangeStiffSX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(3)
				End If
				If .IsFlangeStiffTopDXtoCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.TopFlangeStiffDX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(4)
				End If
				If .IsFlangeStiffBotSXtoCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.BotFlangeStiffSX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(5)
				End If
				If .IsFlangeStiffBotDXtoCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.BotFlangeStiffDX, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(6)
				End If
			Else
				If .IsVertStiffToCheck Then
					NumRowTable = NumRowTable + 1
					ReDim Preserve ColValues(NumColTable - 1, NumRowTable - 1)
					Get_LTBStiffData(.VerticStiff, NumRowTable - 1, ColValues, resCult)
					ColValues(0, NumRowTable - 1) = strVerifiche(7)
				End If
			End If
		End With

		' ValTab holds the header in row 0 and the rows collected in ColValues below it. Header
		' cells use RTF \sub and \nosupersub groups for the subscripts.
		Dim ValTab(NumColTable - 1, NumRowTable - 1) As String
		ValTab(0, 0) = " "
		ValTab(1, 0) = " "
		ValTab(2, 0) = myRM.GetString("RtfStiffeners_12", resCult)
		ValTab(3, 0) = "Type"
		ValTab(4, 0) = Sigma() + "\sub cr \nosupersub (" + N_mm2() + ")"
		ValTab(5, 0) = "6*f\sub y \nosupersub (" + N_mm2() + ")"
		ValTab(6, 0) = "l\sub cr \nosupersub (mm)"
		ValTab(7, 0) = "I\sub w \nosupersub " + mm6()
		ValTab(8, 0) = "I\sub T \nosupersub " + mm4()
		ValTab(9, 0) = "I\sub P \nosupersub " + mm4()
		ValTab(10, 0) = "I\sub T \nosupersub /I\sub P \nosupersub"
		ValTab(11, 0) = "5.3 f\sub y \nosupersub /E"
		ValTab(12, 0) = "c" + Teta() + "(N)"
		ValTab(13, 0) = "E (" + N_mm2() + ")"
		ValTab(14, 0) = "f\sub y \nosupersub (" + N_mm2() + ")"
		ValTab(15, 0) = "G (" + N_mm2() + ")"
		ValTab(16, 0) = "a (mm)"

		For RowId = 1 To NumRowTable - 1
			For ColId = 0 To NumColTable - 1

				ValTab(ColId, RowId) = ColValues(ColId, RowId)

			Next ColId
		Next RowId

		' Gets one more slot than ValTab has rows. Slot 0 of each column holds the row count, and
		' every later slot holds 1.
		Dim RowHead(NumColTable - 1, NumRowTable) As Object
		For ColId = 0 To NumColTable - 1
			RowHead(ColId, 0) = NumRowTable
			For RowId = 1 To NumRowTable
				RowHead(ColId, RowId) = 1
			Next RowId
		Next

		' The width grows with the row count. For example, 3 rows (header plus two stiffeners)
		' give 3 / 6 × 80 = 40.
		Dim ColWidth As Double = NumRowTable / 6.0R * 80
		Dim ValFont(NumColTable - 1, NumRowTable - 1) As String
		Dim ValBord(NumColTable - 1, NumRowTable - 1) As String
		Dim ValShad(NumColTable - 1, NumRowTable - 1) As String

		' Column 0 (row labels) is centred and italic, and column 1 (verdict) is centred, on every
		' row including the header.
		For cc = 0 To NumRowTable - 1        ' y
			ValFont(0, cc) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Center;Italic;NoStrikeout;NoUnderline"
			ValBord(0, cc) = "TBLR"
			ValShad(0, cc) = ""

			ValFont(1, cc) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Center;NoStrikeout;NoUnderline"
			ValBord(1, cc) = "TBLR"
			ValShad(1, cc) = ""
		Next cc
		' This loop runs after the one above, so it sets header cell (1, 0) to Left in place of
		' the Center set there.
		For cc = 1 To NumColTable - 1        ' x
			ValFont(cc, 0) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Left;NoStrikeout;NoUnderline"
			ValBord(cc, 0) = "TBLR"
			ValShad(cc, 0) = ""
		Next cc

		' Value cells from column 2 onwards in the data rows are right-aligned.
		For ii = 2 To NumColTable - 1          ' x
			For jj = 1 To NumRowTable - 1    ' y
				ValFont(ii, jj) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Right;NoStrikeout;NoUnderline"
				ValBord(ii, jj) = "TBLR"
				ValShad(ii, jj) = ""
			Next jj
		Next ii

		Dim strTitle As String
		If IsLongStiff Then
			strTitle = myRM.GetString("RtfStiffeners_8", resCult)
		Else
			strTitle = myRM.GetString("RtfStiffeners_9", resCult)
		End If

		RTFUtils.writeLine(RTF, strTitle, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
		'...add a new line
		RTFUtils.newLine(RTF)

		Call RTFUtils.insertTable(RTF, ValTab, RowHead, ValFont, ValBord, ValShad, ColWidth, "LEFT", 0)
	End Sub

	''' <summary>
	''' idCol is used as the row index into ColValues. Columns 1 to 16 follow the header order built
	''' in WriteLTBStiff, and column 0 is filled by the caller.
	''' </summary>
	Private Sub Get_LTBStiffData(ByVal Component As CStiffenersCheck, ByVal idCol As Integer, ByRef ColValues(,) As String, resCult As Globalization.CultureInfo)
		With Component
			Dim strUR As String
			' A utilisation of 1.0 or less takes the FormOutput_Msg47 text and a higher one takes
			' Msg48. For example, ur = 0.874 gives Msg47 and shows 0.874 in column 2.
			If .ur <= 1.0# Then
				strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg47", resCult)
			Else
				strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg48", resCult)
			End If
			ColValues(1, idCol) = strUR
			ColValues(2, idCol) = Math.Round(.ur, 3)
			ColValues(3, idCol) = .type
			' When IsR is set, the σcr, 6·fy, lcr, Iw and cθ columns show "--". Column 11 works
			' the other way and shows 5.3·fy/E only when IsR is set.
			ColValues(4, idCol) = CStr(IIf(.IsR, "--", Math.Round(.SigcrSl, 2)))
			ColValues(5, idCol) = CStr(IIf(.IsR, "--", Math.Round(6 * .fy, 2)))
			ColValues(6, idCol) = CStr(IIf(.IsR, "--", Math.Round(.lcr, 1)))
			ColValues(7, idCol) = CStr(IIf(.IsR, "--", EngFmt(.IW, 3)))
			ColValues(8, idCol) = EngFmt(.IT, 3)
			ColValues(9, idCol) = EngFmt(.IP, 3)
			' IIf always evaluates both branches, so IT / IP is computed even when IP is not
			' positive. The "--" text is chosen in that case.
			ColValues(10, idCol) = CStr(IIf(.IP > 0, Math.Round(.IT / .IP, 3), "--"))
			' For example, fy = 355 and E = 210000 give 5.3 × 355 / 210000 ≈ 0.009.
			ColValues(11, idCol) = CStr(IIf(.IsR, Math.Round(5.3 * .fy / .E, 3), "--"))
			ColValues(12, idCol) = CStr(IIf(.IsR, "--", Math.Round(.cTeta, 0)))
			ColValues(13, idCol) = Math.Round(.E, 0)
			ColValues(14, idCol) = Math.Round(.fy, 0)
			ColValues(15, idCol) = Math.Round(.G, 0)
			ColValues(16, idCol) = Math.Round(.a, 0)
		End With
	End Sub

	''' <summary>
	''' Output order: title, the Ist versus Ist,min comparison line, the verdict, the data heading,
	''' then a line with tw, bw, Ast and e1, and a line with a, hw and a/hw.
	''' </summary>
	Public Sub WriteIstminVStiff(ByVal RTF As IO.StreamWriter, resCult As Globalization.CultureInfo, ByVal RfAppPath As String, ByVal SezF3b As CSezioneFase)
		Dim Text1 As String
		Dim Text2 As String
		Dim Text3 As String
		Dim Text4 As String
		Dim Text6 As String
		Dim Text12 As String

		With SezF3b.VerticStiff
			' a/hw falls back to 0 when hw is not positive, and that 0 then picks the first
			' formula label.
			Dim Rapporto As Double = CDbl(IIf(.hw > 0, .a / .hw, 0))

			Dim FormulaB As String
			' Only the formula label depends on a/hw. The number shown after it is IvstGmin. For
			' example, a = 1500 and hw = 1200 give a ratio of 1.25, which is below √2 ≈ 1.414, so
			' the 1.5·hw³·tw³/a² label is used.
			If Rapporto < Math.Sqrt(2.0#) Then FormulaB = "I\sub st min \nosupersub = 1.5 h\sub w \super 3 \nosupersub t\sub w \super 3 \nosupersub /a \super 2 \nosupersub = " Else FormulaB = "I\sub st min \nosupersub = 0.75 h\sub w \nosupersub t\sub w \super 3 \nosupersub ="

			' The comparison sign comes from IvstminUr: " > " when it is 1.0 or less, " < "
			' otherwise.
			Text2 = CStr(
				"I\sub st \nosupersub = " + EngFmt(.IvstG, 3) + " mm\super 4 \nosupersub " & IIf(.IvstminUr <= 1.0#, " > ", " < ") & FormulaB & EngFmt(.IvstGmin, 3) & " mm\super 4 \nosupersub ")
			Text3 = "        a = " + CStr(.a) + " mm   h\sub w \nosupersub = " + CStr(.hw) + " mm  a/hw = " + CStr(Math.Round(Rapporto, 3))
			Text4 = "        t\sub w \nosupersub = " + CStr(.tw) + " mm  b\sub w \nosupersub = " + CStr(Math.Round(.bw, 1)) + " mm  A\sub st \nosupersub = " + CStr(Math.Round(.Avst, 1)) + " mm\super 2 \nosupersub   e\sub 1 \nosupersub = " + CStr(Math.Round(.e1, 1)) + " mm \super 2 \nosupersub"

			Dim strUR As String
			' The verdict follows the same ≤ 1.0 rule as the sign in Text2, so the two always
			' agree.
			If .IvstminUr <= 1.0# Then
				strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg47", resCult)
			Else
				strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg48", resCult)
			End If

			Text6 = strUR
		End With

		Text1 = My.Resources.ResourceManager.GetString("RtfStiffeners_10", resCult)
		RTFUtils.writeLine(RTF, Text1, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
		RTFUtils.newLine(RTF)

		RTFUtils.writeLine(RTF, Text2, False, False, False, False, "Center", True, True)
		RTFUtils.newLine(RTF)

		RTFUtils.writeLine(RTF, Text6, False, False, False, False, "Center", True, True)
		RTFUtils.newLine(RTF)

		Text12 = My.Resources.ResourceManager.GetString("RtfShear_04", resCult)
		RTFUtils.write(RTF, Text12, False, False, False, False, False, False)
		RTFUtils.newLine(RTF)

		RTFUtils.write(RTF, Text4, False, False, False, False, False, False)
		RTFUtils.newLine(RTF)

		RTFUtils.writeLine(RTF, Text3, False, False, False, False, "Left", True, True)
		RTFUtils.newLine(RTF)
	End Sub

	''' <summary>
	''' The full check is written only if the vertical stiffener is flagged and the combination is
	''' not fully unloaded. Otherwise just the combination title and the FormOutput_Msg115 message
	''' are written.
	''' </summary>
	Public Sub WriteVStiffStrenght(ByVal RTF As IO.StreamWriter, resCult As Globalization.CultureInfo, ByVal RfAppPath As String, ByVal SezF3b As CSezioneFase, ByVal idComb As Integer)
		With SezF3b
			' "Fully unloaded" means shear-unloaded, flexure-unloaded and NstEd = 0 all at once.
			' Because And does not short-circuit, VerComb(idComb) is read even when
			' IsVertStiffToCheck is False.
			If .IsVertStiffToCheck And Not (.VerComb(idComb).IsSezScaricaShear And .VerComb(idComb).IsSezScaricaFlex And (.VerComb(idComb).NstEd = 0)) Then
				' The deflection w is compared with hwr / 300. For example, hwr = 1500 gives a
				' limit of 5.0 mm, and the sign follows w_ur.
				Dim Text33 As String = "w = " + CStr(Math.Round(.VerComb(idComb).w, 1)) & IIf(.VerComb(idComb).w_ur <= 1.0#, " < ", " > ") & Math.Round(.hwr / 300.0#, 1) & " mm"
				' The stress limit is fyaw / γM1. For example, 355 / 1.1 ≈ 322.7 N/mm², and the
				' sign follows Sig_ur.
				Dim Text34 As String = Sigma() + "\sub max \nosupersub = " + CStr(Math.Round(.VerComb(idComb).Sigvstmax, 1)) & IIf(.VerComb(idComb).Sig_ur <= 1, " < ", " > ") & Math.Round(.fyaw / .AccCarp.gammaM1, 1) & N_mm2()

				Dim strUR As String
				' The verdict is positive only if both the deflection and the stress utilisations
				' are 1.0 or less.
				If (.VerComb(idComb).w_ur <= 1.0#) And (.VerComb(idComb).Sig_ur <= 1.0#) Then
					strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg47", resCult)
				Else
					strUR = My.Resources.ResourceManager.GetString("FormOutput_Msg48", resCult)
				End If

				' Nstex comes from the section, while the other terms of the NstEd sum in Text23
				' come from the combination.
				Dim Nstex As Double = .VertStiff_Nstex

				Dim Text22 As String
				Dim Text23 As String
				Dim Text28 As String
				Dim Text29 As String
				With .VerComb(idComb)
					Text22 = "        " + SigmaU() + "N\sub st,Ed \nosupersub = N\sub st,Ed \nosupersub + " + deltaU() + "N\sub st,Ed \nosupersub = " + EngFmt(.NstEd, 3) + " + " + EngFmt(.DeltaNstEd, 3) + " = " + EngFmt(.SNstEd, 3) + " N"
					Text23 = "        N\sub st,Ed \nosupersub = N\sub st,ten \nosupersub + N\sub st,ex \nosupersub = " + EngFmt(.Nstten, 3) + " + " + EngFmt(Nstex, 3) + " = " + EngFmt(.NstEd, 3) + " N"
					Text28 = "        " + Sigma() + "\sub m \nosupersub = " + CStr(Math.Round(.Sigma_m, 3)) + N_mm2() + "     " + Sigma() + "\sub cr(C) \nosupersub /" + Sigma() + "\sub cr(P) \nosupersub = " + CStr(Math.Round(.SigmacrColumn, 2)) + "/" + CStr(Math.Round(.SigmacrPlate, 2)) + " = " + CStr(Math.Round(.SigmacrColumn / .SigmacrPlate, 3)) + "=> " + CStr(Math.Round(.SigCrCPratio, 3))
					Text29 = "        N\sub Ed \nosupersub = " + EngFmt(.NEdweb, 3) + " N    " + Lambdawsg() + " = " + CStr(Math.Round(.lambdawsg, 3))
				End With

				Dim Text31 As String
				With .VerticStiff
					Text31 = "        N\sub cr,st \nosupersub = " + EngFmt(.Ncrst, 3) + " N  " + vbLf + vbLf + "e\sub 1 \nosupersub = " + CStr(Math.Round(.e1, 1)) + " mm     e\sub max \nosupersub = " + CStr(Math.Round(.emax, 1)) + " mm     w\sub 0 \nosupersub = " + CStr(Math.Round(.W0, 2)) + " mm" + vbLf + vbLf
				End With

				' For a stiffener with IsDouble set, the δm line is written as a single blank.
				Dim Text30 As String = CStr(IIf(.VerticStiff.IsDouble, " ", "        " + delta() + "\sub m \nosupersub = " + CStr(Math.Round(.VerComb(idComb).deltam, 3))))
				' The Ivstmin and u line is filled only when NstEd is 0, and is blank otherwise.
				Dim Text35 As String = CStr(IIf(.VerComb(idComb).NstEd = 0, "( I\sub vstmin \nosupersub = " + EngFmt(.VerComb(idComb).IvstminStrenght, 3) + mm4() + "  u = " + CStr(Math.Round(.VerticStiff.u, 3)) + " )", " "))

				Dim Text10 As String = My.Resources.ResourceManager.GetString("RtfStiffeners_11", resCult) + " " + GetStrComb(idComb, resCult)
				RTFUtils.writeLine(RTF, Text10, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
				RTFUtils.newLine(RTF)

				RTFUtils.writeLine(RTF, Text33, False, False, False, False, "Center", True, True)
				RTFUtils.newLine(RTF)

				RTFUtils.writeLine(RTF, Text34, False, False, False, False, "Center", True, True)
				RTFUtils.newLine(RTF)

				RTFUtils.writeLine(RTF, strUR, False, False, False, False, "Center", True, True)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, My.Resources.ResourceManager.GetString("RtfShear_04", resCult), False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text22, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text23, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)


				RTFUtils.write(RTF, Text28, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text29, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text31, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text30, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)

				RTFUtils.write(RTF, Text35, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)
			Else
				' In this branch a blank line is written before the title. The full-check branch
				' has no such line.
				Dim Text10 As String = My.Resources.ResourceManager.GetString("RtfStiffeners_11", resCult) + " " + GetStrComb(idComb, resCult)
				RTFUtils.newLine(RTF)
				RTFUtils.writeLine(RTF, Text10, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
				RTFUtils.newLine(RTF)

				Dim Text11 As String = My.Resources.ResourceManager.GetString("FormOutput_Msg115", resCult)
				RTFUtils.write(RTF, Text11, False, False, False, False, False, False)
				RTFUtils.newLine(RTF)
			End If
		End With
	End Sub

End Module
