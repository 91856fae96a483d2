' Writes the concrete section of an RTF report: the concrete class, the E and G homogenisation
' coefficients, the time and environment data, the creep coefficients and the shrinkage strains.
' ReportConcrete is the entry point. It stores the settings in the module-level RepSettings, picks
' a resource culture, then alternates localized headings with tables built by the WriteTable
' helpers. Those helpers read RepSettings for their fonts, so it must be assigned before they run.
' Each table helper fills parallel 2D arrays of cell text, widths, formats and borders and hands
' them to RTFUtils.insertTable, taking its values from the three CCls objects.
Imports PontiEC4.CReportSettings
Imports Lorvilor.Utils
Imports Microsoft.Win32
Imports System.Globalization

Partial Module MainRtfReport

    Public Sub ReportConcrete(ByVal RTFfile As System.IO.StreamWriter, ByVal inpLanguage As Integer,
                              ByRef RitViscPerm As CCls, ByRef RitViscRit As CCls, ByRef RitViscDefImp As CCls,
                              RefAppPath As String, ByVal PBar As ToolStripProgressBar, InpRepSettings As CReportSettings)

        ' RepSettings is shared module state that every helper below reads for font name and size,
        ' so it must be assigned before any table is written.
        RepSettings = InpRepSettings

        ' en-GB is the fallback: an inpLanguage outside 0, 1 and 2 (for example 5) matches no Case
        ' and keeps this culture.
        Dim resCult As CultureInfo = CultureInfo.GetCultureInfo("en-GB")

        Select Case inpLanguage
            Case 0
                resCult = CultureInfo.GetCultureInfo("it-IT")
            Case 1
                resCult = CultureInfo.GetCultureInfo("fr-FR")
            Case 2
                resCult = CultureInfo.GetCultureInfo("en-GB")
        End Select

        'Introduzione
        '------------
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_00", resCult),
                           RepSettings.Title1_FontName, RepSettings.Title1_FontSize, RepSettings.Title1_FontStyle, "Center")
        ' The standard citation is literal text and is the same in every language.
        RTFUtils.writeLine(RTFfile, "(EN 1992-1-1, EN 1994)",
                           RepSettings.Body_FontName, RepSettings.Body_FontSize, "", "Center")
        RTFUtils.newLine(RTFfile)
        RTFUtils.newLine(RTFfile)

        'Classe calcestruzzo
        '-------------------
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_01", resCult),
                           RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title1_Justify)

        RTFUtils.newLine(RTFfile)
        ' The class table draws all its values from RitViscPerm only; the other two objects are
        ' not consulted for material data.
        WriteTableClsT0(RTFfile, resCult, RitViscPerm)
        RTFUtils.newLine(RTFfile)

        'Viscosita'
        '----------
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_08", resCult),
                           RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title1_Justify)
        RTFUtils.newLine(RTFfile)
        ' Row order in this table follows the argument order: RitViscPerm, then RitViscRit, then
        ' RitViscDefImp.
        WriteTableCoeffOmog(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp)
        RTFUtils.newLine(RTFfile)

        'Dati ambientali, date del getto, periodi di applicazione dei carichi
        '--------------------------------------------------------------------
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_15", resCult),
                           RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title1_Justify)
        RTFUtils.newLine(RTFfile)
        WriteTableTimeEnv(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp)
        RTFUtils.newLine(RTFfile)

        'Coefficiente finale di viscosita'
        '---------------------------------
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_25", resCult) + phitt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_26", resCult) +
                           Ecm() + My.Resources.ResourceManager.GetString("RtfReportConcr_27", resCult),
                           RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title1_Justify)
        RTFUtils.newLine(RTFfile)

        ' Each WriteTablesCreep call passes one formula label and three preformatted values,
        ' always in the order RitViscPerm, RitViscRit, RitViscDefImp. Resource 25 is reused here
        ' as the label prefix after serving in the heading above.
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_25", resCult) + phitt0() + " = " & phi0() & betac() & "(t," & t0() & ") =",
                         FormatNumber(RitViscPerm.fitt0, 3), FormatNumber(RitViscRit.fitt0, 3), FormatNumber(RitViscDefImp.fitt0, 3))

        ' The decimal places differ per quantity: 3 for the dimensionless coefficients, 2 for
        ' t0mod and 0 for Ecmtt0 further down.
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_28", resCult) & phi0() & "=" & phiRH() & betac() & "(" & fcm() & ")" & betac() & "(" & t0() & ") =",
                         FormatNumber(RitViscPerm.fi0, 3), FormatNumber(RitViscRit.fi0, 3), FormatNumber(RitViscDefImp.fi0, 3))
        ' \super and \nosupersub are RTF control words that raise the exponent text. The space
        ' after a control word only delimits it and is not printed.
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_29", resCult) & betac() & "(" & t0() & ") = 1/(0.1+" & t0() & "\super 0.20\nosupersub" & " )",
                         FormatNumber(RitViscPerm.betat0, 3), FormatNumber(RitViscRit.betat0, 3), FormatNumber(RitViscDefImp.betat0, 3))
        ' The double space after \nosupersub is intentional: the first space ends the control word
        ' and the second appears before ">=0.5".
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_30", resCult) + t0() + " = " + t0() + "[9/(2+" + t0() + "\super 1.2\nosupersub )+1]\super " + alfa() + "\nosupersub  >=0.5",
                         FormatNumber(RitViscPerm.t0mod, 2), FormatNumber(RitViscRit.t0mod, 2), FormatNumber(RitViscDefImp.t0mod, 2))
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_31", resCult) & betac() & "(t," & t0() & ") = [(t-" & t0() & ")/(" & betaH() & "+t-" & t0() & ")]\super 0.30\nosupersub",
                         FormatNumber(RitViscPerm.betatt0, 3), FormatNumber(RitViscRit.betatt0, 3), FormatNumber(RitViscDefImp.betatt0, 3))
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, My.Resources.ResourceManager.GetString("RtfReportConcr_35", resCult) + Ecm() + "(t," + t0() + ") = " + Ecm() + "/[1+" + Psi() + "*" + phitt0() + "]",
                         FormatNumber(RitViscPerm.Ecmtt0, 0), FormatNumber(RitViscRit.Ecmtt0, 0), FormatNumber(RitViscDefImp.Ecmtt0, 0))
        WriteTablesCreep(RTFfile, resCult, RitViscPerm, RitViscRit, RitViscDefImp, Psi() + " =",
                         FormatNumber(RitViscPerm.psi, 3), FormatNumber(RitViscRit.psi, 3), FormatNumber(RitViscDefImp.psi, 3))
        ' Only RitViscPerm is passed here, so this closing table shows data for that object alone.
        WriteTableMoreData(RTFfile, resCult, RitViscPerm)


        'Deformazioni dovute a carichi applicati
        '---------------------------------------
        RTFUtils.newLine(RTFfile)
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_42", resCult) + Epss() + "(t," + t0() + ")",
                           RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title1_Justify)
        RTFUtils.newLine(RTFfile)

        ' The strain is printed with 6 decimals and is taken from RitViscPerm alone.
        RTFUtils.writeLine(RTFfile, Epss() + "(t," + t0() + ") = " + Epscd() + "(t) + " + Epsca() + "(t) = " + FormatNumber(RitViscPerm.epstto, 6),
                           RepSettings.Body_FontName, RepSettings.Body_FontSize, "", , True, True)

        'Deformazione visc.
        RTFUtils.newLine(RTFfile)
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_43", resCult),
                           RepSettings.Body_FontName, RepSettings.Body_FontSize, "", , , True)


        'Tabella valori deformazioni ritiro
        RTFUtils.newLine(RTFfile)
        ' The shrinkage strain table also reads only RitViscPerm.
        WriteTableShrinStr(RTFfile, resCult, RitViscPerm)

        RTFUtils.newLine(RTFfile)
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfReportConcr_50", resCult) & kh(),
                           RepSettings.Body_FontName, RepSettings.Body_FontSize, "", , , True)
        RTFUtils.newLine(RTFfile)

        ' WriteTablekh receives no CCls object, so its content cannot vary with the objects passed
        ' to ReportConcrete.
        WriteTablekh(RTFfile)

    End Sub


    ''' <summary>
    ''' Builds a six-row, two-column label/value table of concrete properties, all read from
    ''' RitViscPerm.
    ''' </summary>
    Public Sub WriteTableClsT0(ByVal RTFfile As System.IO.StreamWriter,
                               ByVal resCult As System.Globalization.CultureInfo,
                               ByRef RitViscPerm As CCls)

        Dim NRighe As Integer = 6
        Dim NColonne As Integer = 2
        Dim Value As Object(,)
        Dim CellSize As Object(,)
        Dim CellFormat As Object(,)
        Dim vBorder As Object(,)
        Dim hBorder As Object(,)
        Dim i As Integer, j As Integer

        ReDim Value(NRighe - 1, NColonne - 1)
        ' CellSize gets one more column slot than Value (upper bound NColonne rather than NColonne
        ' - 1), and the loop below fills that extra index 2 as well.
        ReDim CellSize(NRighe - 1, NColonne)
        ReDim CellFormat(NRighe - 1, NColonne - 1)
        ReDim vBorder(NRighe - 1, NColonne - 1)
        ReDim hBorder(NRighe - 1, NColonne - 1)

        Value(0, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_02", resCult) + fck() + " (" + N_mm2() + ")"
        Value(1, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_03", resCult) + fcm() + " = " + fck() + "+8 (" + N_mm2() + ")"
        ' The label only displays the Ecm formula. The number beside it is read from
        ' RitViscPerm.Ecm and is not computed here. The same holds for fcm = fck + 8: for fck 30
        ' the label implies 38, but the cell shows whatever the object holds.
        Value(2, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_04", resCult) + Ecm() + " = 22000 (" + fcm() + "/10)\super 0.3 \nosupersub  k (" + N_mm2() + ")"

        Value(3, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_05", resCult)
        Value(4, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_06", resCult)
        Value(5, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_07", resCult)

        ' FormatNumber follows the thread's current culture, not resCult, so decimal separators
        ' match the machine while the labels follow the chosen report language.
        Value(0, 1) = FormatNumber(RitViscPerm.fck, 2)
        Value(1, 1) = FormatNumber(RitViscPerm.fcm, 2)
        Value(2, 1) = FormatNumber(RitViscPerm.Ecm, 2)

        Value(3, 1) = FormatNumber(RitViscPerm.coefcor, 2)
        ' These two cells are stored as they are, without numeric formatting.
        Value(4, 1) = RitViscPerm.tipoInerti
        Value(5, 1) = RitViscPerm.tipo

        For i = 0 To NRighe - 1
            For j = 0 To NColonne - 1
                ' The format string is semicolon-separated: font name, font size times 10 (a size
                ' of 10 becomes "100"), alignment, strikeout and underline. Empty border strings
                ' are set on every cell.
                CellFormat(i, j) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Left;NoStrikeout;NoUnderline"
                hBorder(i, j) = ""
                vBorder(i, j) = ""
            Next
        Next
        For i = 0 To NRighe - 1
            CellSize(i, 0) = 2 'colonna sinistra
            CellSize(i, 1) = 2 'colonna centrale
            CellSize(i, 2) = 1
        Next

        RTFUtils.insertTable(RTFfile, Value, CellSize, CellFormat, hBorder, vBorder, 100, , 0)

    End Sub
    ''' <summary>
    ''' Builds a 5x4 table that holds two label/value pairs side by side: columns 0-1 for nE and
    ''' columns 2-3 for nG. Row 1 shows nE0/nG0 from RitViscPerm, and rows 2-4 show nEtt0/nGtt0 from
    ''' RitViscPerm, RitViscRit and RitViscDefImp in that order.
    ''' </summary>
    Public Sub WriteTableCoeffOmog(ByVal RTFfile As System.IO.StreamWriter,
                                   ByVal resCult As System.Globalization.CultureInfo,
                                   ByRef RitViscPerm As CCls,
                                   ByRef RitViscRit As CCls,
                                   ByRef RitViscDefImp As CCls)

        Dim NRighe As Integer = 5
        Dim NColonne As Integer = 4
        Dim Value As Object(,)
        Dim CellSize As Object(,)
        Dim CellFormat As Object(,)
        Dim vBorder As Object(,)
        Dim hBorder As Object(,)
        Dim i As Integer, j As Integer

        ReDim Value(NRighe - 1, NColonne - 1)
        ReDim CellSize(NRighe - 1, NColonne)
        ReDim CellFormat(NRighe - 1, NColonne - 1)
        ReDim vBorder(NRighe - 1, NColonne - 1)
        ReDim hBorder(NRighe - 1, NColonne - 1)

        ' Row 0 fills only columns 0 and 1; cells (0, 2) and (0, 3) keep their default Nothing
        ' value.
        Value(0, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_09", resCult)
        Value(0, 1) = My.Resources.ResourceManager.GetString("RtfReportConcr_10", resCult)
        Value(1, 0) = "nE " + My.Resources.ResourceManager.GetString("RtfReportConcr_11", resCult)
        Value(2, 0) = nEtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_12", resCult)
        Value(3, 0) = nEtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_13", resCult)
        Value(4, 0) = nEtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_14", resCult)
        Value(1, 1) = FormatNumber(RitViscPerm.nE0, 3)
        Value(2, 1) = FormatNumber(RitViscPerm.nEtt0, 3)
        Value(3, 1) = FormatNumber(RitViscRit.nEtt0, 3)
        Value(4, 1) = FormatNumber(RitViscDefImp.nEtt0, 3)
        ' The resource strings 11 to 14 are shared by both pairs, so one translation change
        ' affects the nE and the nG labels alike.
        Value(1, 2) = "nG " + My.Resources.ResourceManager.GetString("RtfReportConcr_11", resCult)
        Value(2, 2) = nGtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_12", resCult)
        Value(3, 2) = nGtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_13", resCult)
        Value(4, 2) = nGtt0() + My.Resources.ResourceManager.GetString("RtfReportConcr_14", resCult)
        Value(1, 3) = FormatNumber(RitViscPerm.nG0, 3)
        Value(2, 3) = FormatNumber(RitViscPerm.nGtt0, 3)
        Value(3, 3) = FormatNumber(RitViscRit.nGtt0, 3)
        Value(4, 3) = FormatNumber(RitViscDefImp.nGtt0, 3)
        For i = 0 To NRighe - 1
            For j = 0 To NColonne - 1
                CellFormat(i, j) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Left;NoStrikeout;NoUnderline"
                hBorder(i, j) = ""
                vBorder(i, j) = ""
            Next
        Next


        ' Row 0 receives three width entries (2, 1, 1), while the data rows below receive five (4,
        ' 1, 1, 1, 1). The header row's pattern therefore differs from the body rows.
        CellSize(0, 0) = 2 'colonna sinistra
        CellSize(0, 1) = 1
        CellSize(0, 2) = 1

        For i = 1 To NRighe - 1
            CellSize(i, 0) = 4 'colonna sinistra
            CellSize(i, 1) = 1
            CellSize(i, 2) = 1
            CellSize(i, 3) = 1
            CellSize(i, 4) = 1
        Next

        RTFUtils.insertTable(RTFfile, Value, CellSize, CellFormat, hBorder, vBorder, 100, , 0)

    End Sub
    ''' <summary>
    ''' Builds a nine-row label/value table of times and environment data. Rows 1-3 show t0 from
    ''' RitViscPerm, RitViscRit and RitViscDefImp in turn, and every other row reads RitViscPerm.
    ''' </summary>
    Public Sub WriteTableTimeEnv(ByVal RTFfile As System.IO.StreamWriter,
                                 ByVal resCult As System.Globalization.CultureInfo,
                                 ByRef RitViscPerm As CCls,
                                 ByRef RitViscRit As CCls,
                                 ByRef RitViscDefImp As CCls)

        Dim NRighe As Integer = 9
        Dim NColonne As Integer = 2
        Dim Value As Object(,)
        Dim CellSize As Object(,)
        Dim CellFormat As Object(,)
        Dim vBorder As Object(,)
        Dim hBorder As Object(,)
        Dim i As Integer, j As Integer

        ReDim Value(NRighe - 1, NColonne - 1)
        ReDim CellSize(NRighe - 1, NColonne)
        ReDim CellFormat(NRighe - 1, NColonne - 1)
        ReDim vBorder(NRighe - 1, NColonne - 1)
        ReDim hBorder(NRighe - 1, NColonne - 1)

        Value(0, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_16", resCult) + ts()
        Value(1, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_17", resCult) + t0()
        Value(2, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_18", resCult) + t0()
        Value(3, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_19", resCult) + t0()
        Value(4, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_20", resCult) + "t"
        ' The label states h0 = 2Ac/u; for example, Ac = 100000 mm² and u = 1000 mm give h0 = 200
        ' mm. The cell shows RitViscPerm.h0 as stored, not a value computed from rows 6 and 7.
        Value(5, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_21", resCult) + h0() + " = 2" + Ac() + "/u (mm)"
        Value(6, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_22", resCult) + Ac() + " " + mm2()
        Value(7, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_23", resCult) + "u (mm)"
        Value(8, 0) = My.Resources.ResourceManager.GetString("RtfReportConcr_24", resCult) + "RH (%)"

        ' Times, h0 and RH are shown with no decimals, while area and perimeter keep 2.
        Value(0, 1) = FormatNumber(RitViscPerm.ts, 0)
        Value(1, 1) = FormatNumber(RitViscPerm.t0, 0)
        Value(2, 1) = FormatNumber(RitViscRit.t0, 0)
        Value(3, 1) = FormatNumber(RitViscDefImp.t0, 0)
        Value(4, 1) = FormatNumber(RitViscPerm.t, 0)
        Value(5, 1) = FormatNumber(RitViscPerm.h0, 0)
        Value(6, 1) = FormatNumber(RitViscPerm.Aesposta, 2)
        Value(7, 1) = FormatNumber(RitViscPerm.Uesposto, 2)
        Value(8, 1) = FormatNumber(RitViscPerm.RH, 0)

        For i = 0 To NRighe - 1
            For j = 0 To NColonne - 1
                CellFormat(i, j) = RepSettings.Body_FontName + ";" + CStr(RepSettings.Body_FontSize * 10) + ";Left;NoStrikeout;NoUnderline"
                hBorder(i, j) = ""
                vBorder(i, j) = ""
            Next
        Next
        For i = 0 To NRighe - 1
            CellSize(i, 0) = 2 'colonna sinistra
            ' The value column is given width 6 here, against 2 in WriteTableClsT0, so these
            ' tables differ in proportions even though both have two columns.
            CellSize(i, 1) = 6
            CellSize(i, 2) = 1
        Next

        ' The call is made with the same trailing arguments (100, omitted, 0) as the other table
        ' helpers, so all tables are inserted the same way.
        RTFUtils.insertTable(RTFfile, Value, CellSize, CellFormat, hBorder, vBorder, 100, , 0)

    End Sub

End Module
