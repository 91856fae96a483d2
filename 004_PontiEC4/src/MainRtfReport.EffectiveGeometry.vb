' Writes the effective-geometry section of the RTF report for one load combination, idComb,
' reading most values from SezF3b.VerComb(idComb) and the bending moments from every phase
' section. EffectiveGeometry first loads all localized captions into msg, then builds each table
' as a set of parallel arrays: cell text, a per-cell format string, a border code, a second text
' array, and a layout array one column wider than the table. Only once every table is built does
' it write headings and tables through RTFUtils, in a fixed order. Several tables are written only
' when SezF3b.VerComb(idComb).Classe is 4, and the shear-lag table also needs SezF3b.h1 above
' zero.
Partial Module MainRtfReport

  ''' <summary>
  ''' The phase sections come in plain and Crkd versions, and both feed the bending-moment table at
  ''' the end. idComb picks the combination in every VerComb and Comb lookup and also picks the
  ''' column set: below 3 the SLU quantities (Betak, betaSLU) are shown, from 3 up the SLE ones
  ''' (Beta, betaSLE). All tables are built whatever the section class, and the class only decides
  ''' which of them are written.
  ''' </summary>
  Public Sub EffectiveGeometry(ByVal RTF As System.IO.StreamWriter, ByVal resCult As System.Globalization.CultureInfo, ByVal idComb As Integer, _
                          ByVal SezF1 As CSezioneFase, _
                          ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, _
                          ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, _
                          ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, ByVal SezF2cCrkd As CSezioneFase, _
                          ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, _
                          ByVal ClsPerm As CCls)

    Dim sStr(,) As String
    Dim sTypeF(,) As String
    Dim iTypeC(,) As Object
    Dim sTypeB(,) As String
    Dim sText(,) As String
    Dim nRows As Integer
    Dim nCols As Integer
    Dim tmpPannello As CPannelliAnima
    Dim PannelWidth As Double

    Dim sStr1(,) As String
    Dim sTypeF1(,) As String
    Dim iTypeC1(,) As Object
    Dim sTypeB1(,) As String
    Dim sText1(,) As String

    Dim sStr2(,) As String

    Dim nRowsSL As Integer
    Dim nColsSL As Integer
    Dim sStrSL(,) As String
    Dim sTypeF2(,) As String
    Dim iTypeC2(,) As Object
    Dim sTypeB2(,) As String
    Dim sText2(,) As String
    Dim AA As Double

    Dim sStr3(,) As String
    Dim sTypeF3(,) As String
    Dim iTypeC3(,) As Object
    Dim sTypeB3(,) As String
    Dim sText3(,) As String

    Dim sStr4(,) As String
    Dim sTypeF4(,) As String
    Dim iTypeC4(,) As Object
    Dim sTypeB4(,) As String
    Dim sText4(,) As String

    Dim sStr5(,) As String
    Dim sTypeF5(,) As String
    Dim iTypeC5(,) As Object
    Dim sTypeB5(,) As String
    Dim sText5(,) As String

    Dim nRowsGeom As Integer
    Dim nColsGeom As Integer
    Dim sTxtGeom(,) As String
    Dim sFmtGeom(,) As String
    Dim iFrmtGeom(,) As Object
    Dim sBrdGeom(,) As String
    Dim sTxtGeom1(,) As String

    Dim nRowsDM As Integer
    Dim nColsDM As Integer
    Dim sTxtDM(,) As String
    Dim sFmtDM(,) As String
    Dim iFrmtDM(,) As Object
    Dim sBrdDM(,) As String
    Dim sTxtDM1(,) As String

    Dim sStr7(,) As String
    Dim sTypeF7(,) As String
    Dim iTypeC7(,) As Object
    Dim sTypeB7(,) As String
    Dim sText7(,) As String

    Dim iMg(,) As Object ' matrice ausiliaria per definire la struttura delle merge cells

    Dim VerPsi As Integer
    Dim nrighe As Integer
    Dim ncolonne As Integer
    Dim sTypeBorder(,) As String
    Dim LD(,) As String
    Dim sFmt(,) As String
    Dim sBordo(,) As String


    ' Every caption is read once, here, with the requested culture, so the table-building code
    ' below only indexes msg.
    Dim resMng As System.Resources.ResourceManager = My.Resources.Resources.ResourceManager

    ' Holds 45 captions, indexes 0 to 44. Entries 1 to 10 are table headings and carry the
    ' combination name from GetStrComb, and entries 14 to 36 label rows and columns.
    Dim msg(44) As String
    msg(0) = resMng.GetString("RtfEffectiveStress_00", resCult)
    msg(1) = resMng.GetString("RtfEffectiveStress_01", resCult) & GetStrComb(idComb, resCult)
    msg(2) = resMng.GetString("RtfEffectiveStress_02", resCult) & GetStrComb(idComb, resCult)
    msg(3) = resMng.GetString("RtfEffectiveStress_03", resCult) & GetStrComb(idComb, resCult)
    msg(4) = resMng.GetString("RtfEffectiveStress_04", resCult) & GetStrComb(idComb, resCult)
    msg(5) = resMng.GetString("RtfEffectiveStress_05", resCult) & GetStrComb(idComb, resCult)
    msg(6) = resMng.GetString("RtfEffectiveStress_06", resCult) & GetStrComb(idComb, resCult)
    msg(7) = resMng.GetString("RtfEffectiveStress_07", resCult) & GetStrComb(idComb, resCult)
    msg(8) = resMng.GetString("RtfEffectiveStress_08", resCult) & GetStrComb(idComb, resCult)
    msg(9) = resMng.GetString("RtfEffectiveStress_09", resCult) & GetStrComb(idComb, resCult)
    msg(10) = resMng.GetString("RtfEffectiveStress_10", resCult) & GetStrComb(idComb, resCult)
    msg(11) = resMng.GetString("RtfEffectiveStress_11", resCult)
    msg(12) = resMng.GetString("RtfEffectiveStress_12", resCult)
    msg(13) = resMng.GetString("RtfEffectiveStress_13", resCult) & GetStrComb(idComb, resCult)  ' no use
    msg(14) = resMng.GetString("RtfEffectiveStress_14", resCult)
    msg(15) = resMng.GetString("RtfEffectiveStress_15", resCult)
    msg(16) = resMng.GetString("RtfEffectiveStress_16", resCult)
    msg(17) = resMng.GetString("RtfEffectiveStress_17", resCult)
    msg(18) = resMng.GetString("RtfEffectiveStress_18", resCult)
    msg(19) = resMng.GetString("RtfEffectiveStress_19", resCult)
    msg(20) = resMng.GetString("RtfEffectiveStress_20", resCult)
    msg(21) = resMng.GetString("RtfEffectiveStress_21", resCult)
    msg(22) = resMng.GetString("RtfEffectiveStress_22", resCult)
    msg(23) = resMng.GetString("RtfEffectiveStress_23", resCult)
    msg(24) = resMng.GetString("RtfEffectiveStress_24", resCult)
    msg(25) = resMng.GetString("RtfEffectiveStress_25", resCult)
    msg(26) = resMng.GetString("RtfEffectiveStress_26", resCult)
    msg(27) = resMng.GetString("RtfEffectiveStress_27", resCult)
    msg(28) = resMng.GetString("RtfEffectiveStress_28", resCult)
    msg(29) = resMng.GetString("RtfEffectiveStress_29", resCult)
    msg(30) = resMng.GetString("RtfEffectiveStress_30", resCult)
    msg(31) = resMng.GetString("RtfEffectiveStress_31", resCult)
    msg(32) = resMng.GetString("RtfEffectiveStress_32", resCult)
    msg(33) = resMng.GetString("RtfEffectiveStress_33", resCult)
    msg(34) = resMng.GetString("RtfEffectiveStress_34", resCult)
    msg(35) = resMng.GetString("RtfEffectiveStress_35", resCult)
    msg(36) = resMng.GetString("RtfEffectiveStress_36", resCult)
    ' Entries 37 and 38 come from another resource group and label the two bending-moment rows.
    ' Entries 39 to 44 head that table's six phase columns.
    msg(37) = resMng.GetString("RtfSectionStress_09", resCult)
    msg(38) = resMng.GetString("RtfSectionStress_10", resCult)
    msg(39) = resMng.GetString("FormGrafici_MsgFase0", resCult)
    msg(40) = resMng.GetString("FormGrafici_MsgFase1", resCult)
    msg(41) = resMng.GetString("FormGrafici_MsgFase2", resCult)
    msg(42) = resMng.GetString("FormGrafici_MsgFase3", resCult)
    msg(43) = resMng.GetString("FormGrafici_MsgFase4", resCult)
    msg(44) = resMng.GetString("FormGrafici_MsgFase5", resCult)
    ' The manager is dropped once all captions are loaded, because nothing below reads resources.
    resMng = Nothing


    '-----------------------------------------------------------------
    ' Caratteristiche geometriche sottopannelli senza effetto shear lag
    '-----------------------------------------------------------------
    nrighe = 5
    ' Flange table: 5 rows by 8 columns. Row 0 holds the headers, rows 1 to 4 hold the four
    ' flanges, and column 0 holds the row labels.
    ncolonne = 8
    ReDim LD(nrighe - 1, ncolonne - 1)
    LD(0, 1) = "b (mm)"
    LD(0, 2) = "t (mm)"
    LD(0, 3) = Lambdap()
    LD(0, 4) = rho()
    LD(0, 5) = Aceff() & mm2()
    ' The last two headers follow the limit state. For example, idComb 2 gives Betak and
    ' Aceff*Betak, and idComb 3 gives Beta and A*Beta, matching the beta values chosen in the loop
    ' below.
    If idComb < 3 Then
      LD(0, 6) = Betak()
      LD(0, 7) = Aceff() & "*" & Betak() & mm2()
    Else
      LD(0, 6) = Beta()
      LD(0, 7) = "A*" & Beta() & mm2()
    End If

    ' Labels come from msg(14) to msg(18), so row 0 (the header row) also gets a label in column
    ' 0.
    For i = 0 To nrighe - 1
      LD(i, 0) = msg(14 + i)
    Next


    ' Rows 1 to 4 take, in order, the top-left, top-right, bottom-left and bottom-right flange of
    ' SezF3b for this combination.
    For i = 0 To 3
      Dim FlangeLoc As CPannelliFlange = SezF3b.VerComb(idComb).TopFlangeSX
      Select Case i
        Case 0
          FlangeLoc = SezF3b.VerComb(idComb).TopFlangeSX
        Case 1
          FlangeLoc = SezF3b.VerComb(idComb).TopFlangeDX
        Case 2
          FlangeLoc = SezF3b.VerComb(idComb).BottomFlangeSX
        Case 3
          FlangeLoc = SezF3b.VerComb(idComb).BottomFlangeDX
      End Select
      ' Width is rounded to whole millimetres and thickness to one decimal.
      LD(i + 1, 1) = CStr(Math.Round(FlangeLoc.b, 0))
      LD(i + 1, 2) = CStr(Math.Round(FlangeLoc.t, 1))
      ' Slenderness and rho are shown only for class 4 flanges without stiffeners. Stiffened class
      ' 4 flanges show only Aceff, and any other class shows dashes in all three columns.
      If FlangeLoc.Classe = 4 Then
        If FlangeLoc.IsNoStiffened Then
          'no stiffeners
          LD(i + 1, 3) = CStr(Math.Round(FlangeLoc.Lambdap, 3))
          LD(i + 1, 4) = CStr(Math.Round(FlangeLoc.rho, 3))
        Else
          'with stiffeners
          LD(i + 1, 3) = "---"
          LD(i + 1, 4) = "---"
        End If
        LD(i + 1, 5) = CStr(Math.Round(FlangeLoc.Aceff, 1))
      Else
        LD(i + 1, 3) = "---"
        LD(i + 1, 4) = "---"
        LD(i + 1, 5) = "---"
      End If

      ' The beta columns are filled for every flange, whatever the class, and column 7 is the
      ' product of Aceff and the chosen beta. For example, Aceff 1200 and beta 0.95 print as 1140.
      If idComb < 3 Then
        LD(i + 1, 6) = CStr(Math.Round(FlangeLoc.betaSLU, 3))
        LD(i + 1, 7) = CStr(Math.Round(FlangeLoc.Aceff * FlangeLoc.betaSLU, 1))
      Else
        LD(i + 1, 6) = CStr(Math.Round(FlangeLoc.betaSLE, 3))
        LD(i + 1, 7) = CStr(Math.Round(FlangeLoc.Aceff * FlangeLoc.betaSLE, 1))
      End If
    Next i

    ' Row 0 is centred italic, column 0 is left-aligned, and all data cells are right-aligned.
    ' Every cell gets all four borders.
    ReDim sFmt(nrighe - 1, ncolonne - 1)
    ReDim sBordo(nrighe - 1, ncolonne - 1)
    ReDim sTypeBorder(nrighe - 1, ncolonne - 1)
    For i = 0 To ncolonne - 1
      ' The font size is multiplied by 10 before it is joined into the semicolon-separated format
      ' string. For example, a size 9 font gives "name;90;Center;Italic;NoStrikeout;NoUnderline".
      sFmt(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sBordo(0, i) = "TBLR"
      sTypeBorder(0, i) = ""
    Next i
    For i = 1 To nrighe - 1
      sFmt(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sBordo(i, 0) = "TBLR"
      sTypeBorder(i, 0) = ""
    Next
    For i = 1 To nrighe - 1
      For j = 1 To ncolonne - 1
        sFmt(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sBordo(i, j) = "TBLR"
        sTypeBorder(i, j) = ""
      Next j
    Next i
    ' Layout array for the flange table: slot 0 of each row holds the column count (8), and slots
    ' 1 to 8 hold one value per column: 4 for the label column, 1 for each of the six middle
    ' columns and 2 for the last. That is why it has one more column than LD.
    ReDim iMg(nrighe - 1, ncolonne)
    For i = 0 To nrighe - 1
      iMg(i, 0) = 8
      iMg(i, 1) = 4
      For j = 2 To 7
        iMg(i, j) = 1
      Next
      iMg(i, 8) = 2
    Next i
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    'SLU: risultati di verifica sottopannello dell'anima
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    nRows = 16
    ' The table width grows by 14 per column. One panel gives 2 columns and 28, two panels give 4
    ' columns and 56, and three panels give 5 columns and 70. Column 0 is always the label column.
    PannelWidth = 70.0#
    tmpPannello = SezF3b.VerComb(idComb).WebPannel
    Select Case SezF3b.NPanel
      Case 1
        nCols = 2
        PannelWidth = 28.0#
      Case 2
        nCols = 4
        PannelWidth = 56.0#
      Case 3
        nCols = 5
        PannelWidth = 70.0#
    End Select


    ' Sixteen rows: a header row and then 15 quantities per web panel, with the labels in column
    ' 0.
    ReDim sStr(nRows - 1, nCols - 1)
    sStr(0, 0) = ""
    sStr(1, 0) = "b (mm)"
    ' The \sub and \nosupersub RTF control words wrap the subscript text, and msg(29) and msg(30)
    ' supply the subscripts for the upper and lower values.
    sStr(2, 0) = Sigma() & "\sub cr0E \nosupersub (" & N_mm2() & ")"
    sStr(3, 0) = Sigma() & "\sub " & msg(29) & " \nosupersub (" & N_mm2() & ")"
    sStr(4, 0) = Sigma() & "\sub " & msg(30) & " \nosupersub (" & N_mm2() & ")"
    sStr(5, 0) = Psi()
    sStr(6, 0) = Ksigma()
    sStr(7, 0) = Lambdap()
    sStr(8, 0) = bc() & " (mm)"
    sStr(9, 0) = bc() & "\sub " & msg(29) & "\nosupersub (mm)"
    sStr(10, 0) = bc() & "\sub " & msg(30) & "\nosupersub (mm)"
    sStr(11, 0) = rho() & "\sub  loc \nosupersub"
    sStr(12, 0) = bceff() & " (mm)"
    sStr(13, 0) = bceff() & "\sub " & msg(29) & "\nosupersub (mm)"
    sStr(14, 0) = bceff() & "\sub " & msg(30) & "\nosupersub (mm)"
    sStr(15, 0) = Fi() & "\sub " & msg(31) & "\nosupersub (mm)"


    ' Each data column picks its panel by index: column 1 is WebPannel, and columns 2 to 4 are
    ' SubPannel1 to SubPannel3. A panel appears only when NPanel is large enough to create its
    ' column, and the column header is written at the same time.
    For i = 1 To nCols - 1
      Select Case SezF3b.NPanel
        Case 1
          If i = 1 Then
            tmpPannello = SezF3b.VerComb(idComb).WebPannel
            sStr(0, 1) = msg(19)
          End If
        Case 2
          If i = 1 Then
            tmpPannello = SezF3b.VerComb(idComb).WebPannel
            sStr(0, 1) = msg(19)
          End If
          If i = 2 Then
            tmpPannello = SezF3b.VerComb(idComb).SubPannel1
            sStr(0, 2) = msg(20)
          End If
          If i = 3 Then
            tmpPannello = SezF3b.VerComb(idComb).SubPannel2
            sStr(0, 3) = msg(21)
          End If
        Case 3
          If i = 1 Then
            tmpPannello = SezF3b.VerComb(idComb).WebPannel
            sStr(0, 1) = msg(19)
          End If
          If i = 2 Then
            tmpPannello = SezF3b.VerComb(idComb).SubPannel1
            sStr(0, 2) = msg(20)
          End If
          If i = 3 Then
            tmpPannello = SezF3b.VerComb(idComb).SubPannel2
            sStr(0, 3) = msg(21)
          End If
          If i = 4 Then
            tmpPannello = SezF3b.VerComb(idComb).SubPannel3
            sStr(0, 4) = msg(22)
          End If
      End Select
      ' All 15 panel quantities are rounded to two decimals, and row i of the table matches the
      ' order of the labels above.
      With tmpPannello
        sStr(1, i) = CStr(Math.Round(.b, 2))
        sStr(2, i) = CStr(Math.Round(.Sigmacr0E, 2))
        sStr(3, i) = CStr(Math.Round(.Sigmasup, 2))
        sStr(4, i) = CStr(Math.Round(.Sigmainf, 2))
        sStr(5, i) = CStr(Math.Round(.psi, 2))
        sStr(6, i) = CStr(Math.Round(.Ksigma, 2))
        sStr(7, i) = CStr(Math.Round(.Lambdap, 2))
        sStr(8, i) = CStr(Math.Round(.bc, 2))
        sStr(9, i) = CStr(Math.Round(.bcsup, 2))
        sStr(10, i) = CStr(Math.Round(.bcinf, 2))
        sStr(11, i) = CStr(Math.Round(.rho, 2))
        sStr(12, i) = CStr(Math.Round(.bceff, 2))
        sStr(13, i) = CStr(Math.Round(.bcsupeff, 2))
        sStr(14, i) = CStr(Math.Round(.bcinfeff, 2))
        sStr(15, i) = CStr(Math.Round(.FiForo, 2))
      End With
    Next i

    ' Same formatting scheme as the flange table (centred italic header, left labels, right data,
    ' full borders), sized to the panel count.
    ReDim sTypeF(nRows - 1, nCols - 1)
    ReDim sTypeB(nRows - 1, nCols - 1)
    ReDim sText(nRows - 1, nCols - 1)

    For i = 0 To nCols - 1
      sTypeF(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB(0, i) = "TBLR"
      sText(0, i) = ""
    Next i
    For i = 1 To nRows - 1
      sTypeF(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB(i, 0) = "TBLR"
      sText(i, 0) = ""
    Next
    For i = 1 To nRows - 1
      For j = 1 To nCols - 1
        sTypeF(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sTypeB(i, j) = "TBLR"
        sText(i, j) = ""
      Next j
    Next i
    ' The layout value in slot 0 is the actual column count, so it follows NPanel, and every
    ' column gets a value of 1.
    ReDim iTypeC(nRows - 1, nCols)
    For i = 0 To nRows - 1
      iTypeC(i, 0) = nCols
      For j = 1 To nCols
        iTypeC(i, j) = 1
      Next
    Next i

    ' Gross compressed-area table, 7 rows by 4 columns: area, centroid zG and inertia Jy for each
    ' part, then a total, then a final row with the area alone.
    nrighe = 7
    ncolonne = 4
    ReDim sStr1(nrighe - 1, ncolonne - 1)
    sStr1(0, 1) = "A" & mm2()
    sStr1(0, 2) = zG() & " (mm)"
    sStr1(0, 3) = Jy() & mm4()
    sStr1(0, 0) = ""
    sStr1(1, 0) = Ac() & "\sub " & msg(24) & "\nosupersub"
    sStr1(2, 0) = Ac() & "\sub 1 \nosupersub"
    sStr1(3, 0) = Ac() & "\sub 2 \nosupersub"
    sStr1(4, 0) = Ac() & "\sub " & msg(25) & "\nosupersub"
    sStr1(5, 0) = Ac() & "\sub tot \nosupersub"
    sStr1(6, 0) = Ac()

    ' Areas and inertias go through EngFmt with 3 as its second argument, and centroids are
    ' rounded to one decimal.
    With SezF3b.VerComb(idComb)

      sStr1(1, 1) = Funzioni.EngFmt(.Acedgesup, 3)
      sStr1(1, 2) = CStr(Math.Round(.zAcedgesup, 1))
      sStr1(1, 3) = Funzioni.EngFmt(.Jcedgesup, 3)
      sStr1(2, 1) = Funzioni.EngFmt(.Ac12, 3)
      sStr1(2, 2) = CStr(Math.Round(.zAc12, 1))
      sStr1(2, 3) = Funzioni.EngFmt(.Jc12, 3)
      sStr1(3, 1) = Funzioni.EngFmt(.Ac23, 3)
      sStr1(3, 2) = CStr(Math.Round(.zAc23, 1))
      sStr1(3, 3) = Funzioni.EngFmt(.Jc23, 3)
      sStr1(4, 1) = Funzioni.EngFmt(.Acedgeinf, 3)
      sStr1(4, 2) = CStr(Math.Round(.zAcedgeinf, 1))
      sStr1(4, 3) = Funzioni.EngFmt(.Jcedgeinf, 3)
      sStr1(5, 1) = Funzioni.EngFmt(.Actot, 3)
      sStr1(5, 2) = CStr(Math.Round(.zActot, 1))
      sStr1(5, 3) = Funzioni.EngFmt(.Jctot, 3)
      sStr1(6, 1) = Funzioni.EngFmt(.Ac, 3)
      ' The last row has no centroid or inertia, so those cells are set to empty strings.
      sStr1(6, 2) = ""
      sStr1(6, 3) = ""

    End With


    ' Effective counterpart of sStr1, with the same 7 by 4 shape and row order. Because the shape
    ' matches, it is written later with sStr1's format, border and layout arrays.
    ReDim sStr2(nrighe - 1, ncolonne - 1)
    sStr2(0, 1) = "A" & mm2()
    sStr2(0, 2) = zG() & mm()
    sStr2(0, 3) = Jy() & mm4()
    sStr2(0, 0) = ""
    sStr2(1, 0) = Aceff() & "\sub " & msg(24) & "\nosupersub"
    sStr2(2, 0) = Aceff() & "\sub 1 \nosupersub"
    sStr2(3, 0) = Aceff() & "\sub 2 \nosupersub"
    sStr2(4, 0) = Aceff() & "\sub " & msg(25) & "\nosupersub"
    sStr2(5, 0) = Aceff() & "\sub tot \nosupersub"
    sStr2(6, 0) = Aceffloc()


    With SezF3b.VerComb(idComb)

      sStr2(1, 1) = Funzioni.EngFmt(.AcEffedgesup, 3)
      sStr2(1, 2) = CStr(Math.Round(.zAcEffedgesup, 1))
      sStr2(1, 3) = Funzioni.EngFmt(.JcEffedgesup, 3)
      sStr2(2, 1) = Funzioni.EngFmt(.AcEff12, 3)
      sStr2(2, 2) = CStr(Math.Round(.zAcEff12, 1))
      sStr2(2, 3) = Funzioni.EngFmt(.JcEff12, 3)
      sStr2(3, 1) = Funzioni.EngFmt(.AcEff23, 3)
      sStr2(3, 2) = CStr(Math.Round(.zAcEff23, 1))
      sStr2(3, 3) = Funzioni.EngFmt(.JcEff23, 3)
      sStr2(4, 1) = Funzioni.EngFmt(.AcEffedgeinf, 3)
      sStr2(4, 2) = CStr(Math.Round(.zAcEffedgeinf, 1))
      sStr2(4, 3) = Funzioni.EngFmt(.JcEffedgeinf, 3)
      sStr2(5, 1) = Funzioni.EngFmt(.AcEfftot, 3)
      sStr2(5, 2) = CStr(Math.Round(.zAcEfftot, 1))
      sStr2(5, 3) = Funzioni.EngFmt(.JcEfftot, 3)
      sStr2(6, 1) = Funzioni.EngFmt(.AcEffloc, 3)
      sStr2(6, 2) = ""
      sStr2(6, 3) = ""

    End With


    ' These format, border and text arrays serve both sStr1 and sStr2, so any change to the shape
    ' of either table must keep the two in step.
    ReDim sTypeF1(nrighe - 1, ncolonne - 1)
    ReDim sTypeB1(nrighe - 1, ncolonne - 1)
    ReDim sText1(nrighe - 1, ncolonne - 1)

    For i = 0 To ncolonne - 1
      sTypeF1(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB1(0, i) = "TBLR"
      sText1(0, i) = ""
    Next i
    For i = 1 To nrighe - 1
      sTypeF1(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB1(i, 0) = "TBLR"
      sText1(i, 0) = ""
    Next
    For i = 1 To nrighe - 1
      For j = 1 To ncolonne - 1
        sTypeF1(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sTypeB1(i, j) = "TBLR"
        sText1(i, j) = ""
      Next j
    Next i
    ' Every row gets 4 as its column count, followed by four values of 1.
    ReDim iTypeC1(nrighe - 1, ncolonne)
    For i = 0 To nrighe - 1
      iTypeC1(i, 0) = 4
      For j = 1 To ncolonne
        iTypeC1(i, j) = 1
      Next
    Next i

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'TENSIONI CRITICHE SHEAR LAG E PUNTI CARATTERISTICI ANIMA
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    nRowsSL = 12
    ' Shear-lag table layout by panel count. One panel leaves only the label column and width 0,
    ' two panels add one data column at width 35, and three panels give four columns at width 70.
    Select Case SezF3b.NPanel
      Case 1
        nColsSL = 1
        AA = 0.0#
      Case 2
        nColsSL = 2
        AA = 35.0#
      Case 3
        nColsSL = 4
        AA = 70.0#
    End Select

    ReDim sStrSL(nRowsSL - 1, nColsSL - 1)

    ' Column headers exist only for columns the panel count creates: msg(32) for column 1, and
    ' msg(33) and msg(34) for columns 2 and 3.
    If nColsSL > 1 Then
      sStrSL(0, 1) = msg(32)
    End If

    If nColsSL > 3 Then
      sStrSL(0, 2) = msg(33)
      sStrSL(0, 3) = msg(34)
    End If

    sStrSL(0, 0) = ""
    sStrSL(1, 0) = Asl() & mm2()
    sStrSL(2, 0) = esl() & mm()
    sStrSL(3, 0) = Isl() & mm4()
    sStrSL(4, 0) = Asleff() & mm2()
    sStrSL(5, 0) = esleff() & mm()
    sStrSL(6, 0) = Isleff() & mm4()
    ' Rows 7 to 10 list four critical stresses, each with a (p) or (c) marker in the label. Row 11
    ' holds alfae, which only column 1 fills.
    sStrSL(7, 0) = Sigma() & "\sub cr,sl,i \nosupersub (p)"
    sStrSL(8, 0) = Sigma() & "\sub cr,p,i \nosupersub (p)"
    sStrSL(9, 0) = Sigma() & "\sub cr,sl \nosupersub (c)"
    sStrSL(10, 0) = Sigma() & "\sub cr,c \nosupersub (c)"
    sStrSL(11, 0) = alfa() & "\sub e \nosupersub"

    With SezF3b.VerComb(idComb)

      'colonna #1
      If nColsSL > 1 Then
        sStrSL(1, 1) = Funzioni.EngFmt(.Aslrib1, 3)
        sStrSL(2, 1) = CStr(Math.Round(.eslrib1, 1))
        sStrSL(3, 1) = Funzioni.EngFmt(.Islrib1, 3)
        sStrSL(4, 1) = Funzioni.EngFmt(.AslEffrib1, 3)
        sStrSL(5, 1) = CStr(Math.Round(.eslEffrib1, 1))
        sStrSL(6, 1) = Funzioni.EngFmt(.IslEffrib1, 3)
        sStrSL(7, 1) = CStr(Math.Round(.SigmacrSlP1, 2))
        sStrSL(8, 1) = CStr(Math.Round(.SigmacrpP1, 2))
        sStrSL(9, 1) = CStr(Math.Round(.SigmacrSlC1, 2))
        sStrSL(10, 1) = CStr(Math.Round(.SigmacrcC1, 2))
        sStrSL(11, 1) = CStr(Math.Round(.alfae, 3))
      End If
      ' Columns 2 and 3 exist only in the four-column layout. Cells with no matching quantity are
      ' set to empty strings (alfae in column 2, and rows 9 to 11 in column 3).
      If nColsSL > 3 Then
        'colonna #2: irrigidimento longitudinale
        sStrSL(1, 2) = Funzioni.EngFmt(.Aslrib2, 3)
        sStrSL(2, 2) = CStr(Math.Round(.eslrib2, 1))
        sStrSL(3, 2) = Funzioni.EngFmt(.Islrib2, 3)
        sStrSL(4, 2) = Funzioni.EngFmt(.AslEffrib2, 3)
        sStrSL(5, 2) = CStr(Math.Round(.eslEffrib2, 1))
        sStrSL(6, 2) = Funzioni.EngFmt(.IslEffrib2, 3)
        sStrSL(7, 2) = CStr(Math.Round(.SigmacrSlP2, 2))
        sStrSL(8, 2) = CStr(Math.Round(.SigmacrpP2, 2))
        sStrSL(9, 2) = CStr(Math.Round(.SigmacrSlC2, 2))
        sStrSL(10, 2) = CStr(Math.Round(.SigmacrcC2, 2))
        sStrSL(11, 2) = ""
        'colonna: Piastra equivalente
        sStrSL(1, 3) = Funzioni.EngFmt(.AslLumped, 3)
        sStrSL(2, 3) = CStr(Math.Round(.eslLumped, 1))
        sStrSL(3, 3) = Funzioni.EngFmt(.IslLumped, 3)
        sStrSL(4, 3) = Funzioni.EngFmt(.AslEffLumped, 3)
        sStrSL(5, 3) = CStr(Math.Round(.eslEffLumped, 1))
        sStrSL(6, 3) = Funzioni.EngFmt(.IslEffLumped, 3)
        sStrSL(7, 3) = CStr(Math.Round(.SigmacrSlLumped, 2))
        sStrSL(8, 3) = CStr(Math.Round(.SigmacrpPLumped, 2))
        sStrSL(9, 3) = ""
        sStrSL(10, 3) = ""
        sStrSL(11, 3) = ""
      End If
    End With

    ' Same formatting scheme as the other tables, sized by nColsSL. With one panel, only the
    ' header cell and the label column get formats.
    ReDim sTypeF2(nRowsSL - 1, nColsSL - 1)
    ReDim sTypeB2(nRowsSL - 1, nColsSL - 1)
    ReDim sText2(nRowsSL - 1, nColsSL - 1)

    For i = 0 To nColsSL - 1
      sTypeF2(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB2(0, i) = "TBLR"
      sText2(0, i) = ""
    Next i
    For i = 1 To nRowsSL - 1
      sTypeF2(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB2(i, 0) = "TBLR"
      sText2(i, 0) = ""
    Next
    For i = 1 To nRowsSL - 1
      For j = 1 To nColsSL - 1
        sTypeF2(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sTypeB2(i, j) = "TBLR"
        sText2(i, j) = ""
      Next j
    Next i

    ' Slot 0 holds nColsSL, so the layout follows the panel count just as the panel table's does.
    ReDim iTypeC2(nRowsSL - 1, nColsSL)
    For i = 0 To nRowsSL - 1
      iTypeC2(i, 0) = nColsSL
      For j = 1 To nColsSL
        iTypeC2(i, j) = 1
      Next j
    Next i

    ' Two label/value pairs sit side by side in one 5 by 4 table. Columns 0 and 1 hold the
    ' quantities marked (p), with header msg(35), and columns 2 and 3 hold those marked (c), with
    ' header msg(36).
    nrighe = 5
    ncolonne = 4
    ReDim sStr3(nrighe - 1, ncolonne - 1)
    sStr3(0, 0) = ""
    sStr3(1, 0) = Sigma() & "\sub cr,p \nosupersub (p)"
    sStr3(2, 0) = Beta() & "\sub ac \nosupersub (p)"
    sStr3(3, 0) = Lambdap()
    sStr3(4, 0) = rhop()
    sStr3(0, 1) = msg(35)
    ' Critical stresses are rounded to two decimals, and the beta, slenderness and reduction
    ' values to three.
    sStr3(1, 1) = CStr(Math.Round(SezF3b.VerComb(idComb).SigmacrPlate, 2))
    sStr3(2, 1) = CStr(Math.Round(SezF3b.VerComb(idComb).betaAcP, 3))
    sStr3(3, 1) = CStr(Math.Round(SezF3b.VerComb(idComb).lambdaP, 3))
    sStr3(4, 1) = CStr(Math.Round(SezF3b.VerComb(idComb).rhoP, 3))
    sStr3(0, 2) = ""
    sStr3(1, 2) = Sigma() & "\sub cr,c \nosupersub (c)"
    sStr3(2, 2) = Beta() & "\sub ac \nosupersub (c)"
    sStr3(3, 2) = Lambdac()
    sStr3(4, 2) = chic()
    sStr3(0, 3) = msg(36)
    sStr3(1, 3) = CStr(Math.Round(SezF3b.VerComb(idComb).SigmacrColumn, 2))
    sStr3(2, 3) = CStr(Math.Round(SezF3b.VerComb(idComb).betaAcC, 3))
    sStr3(3, 3) = CStr(Math.Round(SezF3b.VerComb(idComb).lambdaC, 3))
    sStr3(4, 3) = CStr(Math.Round(SezF3b.VerComb(idComb).chiC, 3))

    ReDim sTypeF3(nrighe - 1, ncolonne - 1)
    ReDim sTypeB3(nrighe - 1, ncolonne - 1)
    ReDim sText3(nrighe - 1, ncolonne - 1)

    For i = 0 To ncolonne - 1
      sTypeF3(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB3(0, i) = "TBLR"
      sText3(0, i) = ""
    Next i
    For i = 1 To nrighe - 1
      sTypeF3(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB3(i, 0) = "TBLR"
      sText3(i, 0) = ""
      ' Column 2 is a label column like column 0, so it is left-aligned, while columns 1 and 3 are
      ' right-aligned.
      sTypeF3(i, 2) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB3(i, 2) = "TBLR"
      sText3(i, 2) = ""
    Next
    For i = 1 To nrighe - 1
      sTypeF3(i, 1) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
      sTypeB3(i, 1) = "TBLR"
      sText3(i, 1) = ""
      sTypeF3(i, 3) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
      sTypeB3(i, 3) = "TBLR"
      sText3(i, 3) = ""
    Next

    ReDim iTypeC3(nrighe - 1, ncolonne)
    For i = 0 To nrighe - 1
      iTypeC3(i, 0) = 4
      For j = 1 To ncolonne
        iTypeC3(i, j) = 1
      Next j
    Next i


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    'Caratteristiche sezione efficace
    nrighe = 6
    ncolonne = 4
    ' Effective-section table, 6 rows by 4 columns: area, zG and Jy for the upper edge, parts 1
    ' and 2, the lower edge, and a final summary row labelled msg(26).
    ReDim sStr4(nrighe - 1, ncolonne - 1)    'matrice accumulo risultati

    sStr4(0, 1) = "A" & mm2()
    sStr4(0, 2) = zG() & mm()
    sStr4(0, 3) = Jy() & mm4()
    sStr4(0, 0) = ""
    sStr4(1, 0) = msg(24)
    sStr4(2, 0) = "1"
    sStr4(3, 0) = "2"
    sStr4(4, 0) = msg(25)
    sStr4(5, 0) = msg(26)

    With SezF3b.VerComb(idComb)
      sStr4(1, 1) = Funzioni.EngFmt(.AcEffedgesup, 3)
      sStr4(1, 2) = CStr(Math.Round(.zAcEffedgesup, 1))
      sStr4(1, 3) = Funzioni.EngFmt(.JcEffedgesup, 3)
      ' The rows for parts 1 and 2 take their area and inertia from the Dep fields, while their
      ' centroid comes from zAcEff12 and zAcEff23.
      sStr4(2, 1) = Funzioni.EngFmt(.AcEff12Dep, 3)
      sStr4(2, 2) = CStr(Math.Round(.zAcEff12, 1))
      sStr4(2, 3) = Funzioni.EngFmt(.JcEff12Dep, 3)
      sStr4(3, 1) = Funzioni.EngFmt(.AcEff23Dep, 3)
      sStr4(3, 2) = CStr(Math.Round(.zAcEff23, 1))
      sStr4(3, 3) = Funzioni.EngFmt(.JcEff23Dep, 3)
      sStr4(4, 1) = Funzioni.EngFmt(.AcEffedgeinf, 3)
      sStr4(4, 2) = CStr(Math.Round(.zAcEffedgeinf, 1))
      sStr4(4, 3) = Funzioni.EngFmt(.JcEffedgeinf, 3)
      ' The last row reports ADep, zADep and JDep.
      sStr4(5, 1) = Funzioni.EngFmt(.ADep, 3)
      sStr4(5, 2) = CStr(Math.Round(.zADep, 1))
      sStr4(5, 3) = Funzioni.EngFmt(.JDep, 3)
    End With

    ReDim sTypeF4(nrighe - 1, ncolonne - 1)   'format testo
    ReDim sTypeB4(nrighe - 1, ncolonne - 1)   'bordi cella
    ReDim sText4(nrighe - 1, ncolonne - 1)    'testo

    For i = 0 To ncolonne - 1
      sTypeF4(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB4(0, i) = "TBLR"
      sText4(0, i) = ""
    Next i
    For i = 1 To nrighe - 1
      sTypeF4(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB4(i, 0) = "TBLR"
      sText4(i, 0) = ""
    Next

    For i = 1 To nrighe - 1
      For j = 1 To ncolonne - 1
        sTypeF4(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sTypeB4(i, j) = "TBLR"
        sText4(i, j) = ""
      Next j
    Next i

    ReDim iTypeC4(nrighe - 1, ncolonne)       'merge tra celle
    For i = 0 To nrighe - 1
      iTypeC4(i, 0) = 4
      For j = 1 To ncolonne
        iTypeC4(i, j) = 1
      Next
    Next i

    'Caratteristiche Riduzione aree efficaci
    nrighe = 4
    ncolonne = 4

    ' Area-reduction table: the change in area, its centroid and the change in inertia for the web
    ' (msg(19)) and for the two rows labelled msg(27) and msg(28).
    ReDim sStr5(nrighe - 1, ncolonne - 1)    'matrice accumulo risultati

    sStr5(0, 1) = DeltaA() & mm2()
    sStr5(0, 2) = zG() & mm()
    sStr5(0, 3) = DeltaJy() & mm4()
    sStr5(0, 0) = ""
    sStr5(1, 0) = msg(19)
    sStr5(2, 0) = msg(27)
    sStr5(3, 0) = msg(28)

    With SezF3b.VerComb(idComb)
      sStr5(1, 1) = Funzioni.EngFmt(.DeltaArea, 3)
      sStr5(1, 2) = CStr(Math.Round(.zDeltaArea, 1))
      sStr5(1, 3) = Funzioni.EngFmt(.JDeltaArea, 3)
      sStr5(2, 1) = Funzioni.EngFmt(.DeltaAreaTf, 3)
      sStr5(2, 2) = CStr(Math.Round(.zDeltaAreaTf, 1))
      sStr5(2, 3) = Funzioni.EngFmt(.JDeltaAreaTf, 3)
      sStr5(3, 1) = Funzioni.EngFmt(.DeltaAreaBf, 3)
      sStr5(3, 2) = CStr(Math.Round(.zDeltaAreaBf, 1))
      sStr5(3, 3) = Funzioni.EngFmt(.JDeltaAreaBf, 3)
    End With

    ReDim sTypeF5(nrighe - 1, ncolonne - 1)     'format testo
    ReDim sTypeB5(nrighe - 1, ncolonne - 1)     'bordi cella
    ReDim sText5(nrighe - 1, ncolonne - 1)      'testo

    For i = 0 To ncolonne - 1
      sTypeF5(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sTypeB5(0, i) = "TBLR"
      sText5(0, i) = ""
    Next
    For i = 1 To nrighe - 1
      sTypeF5(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sTypeB5(i, 0) = "TBLR"
      sText5(i, 0) = ""
    Next

    For i = 1 To nrighe - 1
      For j = 1 To ncolonne - 1
        sTypeF5(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sTypeB5(i, j) = "TBLR"
        sText5(i, j) = ""
      Next j
    Next i

    ' The layout gives the label column 2 and each of the three data columns 1, after the column
    ' count 4 in slot 0.
    ReDim iTypeC5(nrighe - 1, ncolonne)         'merge tra celle
    For i = 0 To nrighe - 1
      iTypeC5(i, 0) = 4
      iTypeC5(i, 1) = 2
      iTypeC5(i, 2) = 1
      iTypeC5(i, 3) = 1
      iTypeC5(i, 4) = 1
    Next i

    'Geometric properties of the panels
    nRowsGeom = 17
    nColsGeom = 9
    ' The geometry arrays are allocated here, 17 by 9 (the layout array 17 by 10), and passed to
    ' FillGeometricProperties to be filled.
    ReDim sTxtGeom(nRowsGeom - 1, nColsGeom - 1)    'matrice accumulo risultati
    ReDim sFmtGeom(nRowsGeom - 1, nColsGeom - 1)      'format testo
    ReDim sBrdGeom(nRowsGeom - 1, nColsGeom - 1)      'format bordo
    ReDim sTxtGeom1(nRowsGeom - 1, nColsGeom - 1)     'testo
    ReDim iFrmtGeom(nRowsGeom - 1, nColsGeom)      'merge tra celle

    ' This call receives the plain phase sections plus SezF3bCrkd, the flag False and idComb. The
    ' five arrays it fills are written unchanged as the msg(9) table.
    FillGeometricProperties(sTxtGeom, sFmtGeom, sBrdGeom, sTxtGeom1, iFrmtGeom, resCult, SezF1, SezF2a, SezF2b, SezF2c, SezF3b, SezF3bCrkd, False, idComb)

    'Carichi principali di verifica
    nRowsDM = 3
    nColsDM = 7
    ReDim sTxtDM(nRowsDM - 1, nColsDM - 1) 'matrice accumulo risultati

    sTxtDM(0, 0) = ""
    sTxtDM(1, 0) = DeltaM() & "\sub " & msg(38) & " \nosupersub (kNm)"
    sTxtDM(2, 0) = DeltaM() & "\sub " & msg(37) & " \nosupersub (kNm)"
    ' Columns 1 to 6 take msg(39) to msg(44), the six FormGrafici phase captions.
    For i = 1 To nColsDM - 1
      sTxtDM(0, i) = msg(38 + i)
    Next i
    ' Each DeltaM is divided by 1000 before EngFmt and shown under the kNm label. For example,
    ' 2500000 becomes 2500. Column 1 uses SezF1 in both rows because no Crkd version of it is
    ' passed in.
    sTxtDM(1, 1) = Funzioni.EngFmt(SezF1.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(1, 2) = Funzioni.EngFmt(SezF2aCrkd.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(1, 3) = Funzioni.EngFmt(SezF2bCrkd.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(1, 4) = Funzioni.EngFmt(SezF2cCrkd.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(1, 5) = Funzioni.EngFmt(SezF3aCrkd.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(1, 6) = Funzioni.EngFmt(SezF3bCrkd.Comb(idComb).DeltaM / 1000, 3)

    ' This row matches the one above column for column but reads the plain sections, so the two
    ' rows compare the cracked and plain results phase by phase.
    sTxtDM(2, 1) = Funzioni.EngFmt(SezF1.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(2, 2) = Funzioni.EngFmt(SezF2a.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(2, 3) = Funzioni.EngFmt(SezF2b.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(2, 4) = Funzioni.EngFmt(SezF2c.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(2, 5) = Funzioni.EngFmt(SezF3a.Comb(idComb).DeltaM / 1000, 3)
    sTxtDM(2, 6) = Funzioni.EngFmt(SezF3b.Comb(idComb).DeltaM / 1000, 3)

    ReDim sFmtDM(nRowsDM - 1, nColsDM - 1)        'format testo
    ReDim sBrdDM(nRowsDM - 1, nColsDM - 1)        'bordi cella
    ReDim sTxtDM1(nRowsDM - 1, nColsDM - 1)       'testo

    For i = 0 To nColsDM - 1
      sFmtDM(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
      sBrdDM(0, i) = "TBLR"
      sTxtDM1(0, i) = ""
    Next

    For i = 1 To nRowsDM - 1
      sFmtDM(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
      sBrdDM(i, 0) = "TBLR"
      sTxtDM1(i, 0) = ""
    Next

    For i = 1 To nRowsDM - 1
      For j = 1 To nColsDM - 1
        sFmtDM(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
        sBrdDM(i, j) = "TBLR"
        sTxtDM1(i, j) = ""
      Next j
    Next i

    ' The label column gets 1.5 and the data columns 1, after the column count 7. The array is
    ' typed Object, so it can hold the fractional value.
    ReDim iFrmtDM(nRowsDM - 1, nColsDM)       'merge tra celle
    For i = 0 To nRowsDM - 1
      iFrmtDM(i, 0) = 7
      iFrmtDM(i, 1) = 1.5
      For j = 2 To nColsDM
        iFrmtDM(i, j) = 1
      Next
    Next i



    'Convergenza algoritmo
    VerPsi = SezF3b.VerComb(idComb).ITConvergenzaTrovata
    nrighe = VerPsi
    ncolonne = 2

    ReDim sStr7(nrighe - 1, ncolonne - 1) 'matrice accumulo risultati
    For i = 0 To VerPsi - 1
      ' Column 0 takes its label from DeltaPsi, called with the 0-based row index.
      sStr7(i, 0) = DeltaPsi(i)
    Next i
    For i = 0 To VerPsi - 1
      ' ErrPsi is read from index 1 upward, so row i shows ErrPsi(i + 1). For example, three
      ' iterations show ErrPsi(1) to ErrPsi(3), rounded to four decimals.
      sStr7(i, 1) = CStr(Math.Round(SezF3b.VerComb(idComb).ErrPsi(i + 1), 4))
    Next i

    ReDim sTypeF7(nrighe - 1, ncolonne - 1)     'format testo
    ReDim sTypeB7(nrighe - 1, ncolonne - 1)    'bordi cella
    ReDim sText7(nrighe - 1, ncolonne - 1)     'testo

    ' This table has no header row: every row's column 0 is centred italic, and column 1 is
    ' right-aligned.
    For i = 0 To nrighe - 1
      sTypeF7(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";center;italic;NoStrikeout;NoUnderline"
      sTypeB7(i, 0) = "TBLR"
      sText7(i, 0) = ""
    Next

    For i = 0 To nrighe - 1
      sTypeF7(i, 1) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";right;NoStrikeout;NoUnderline"
      sTypeB7(i, 1) = "TBLR"
      sText7(i, 1) = ""
    Next

    ' Two columns with layout values 2 and 1, after the column count 2.
    ReDim iTypeC7(nrighe - 1, ncolonne)        'merge tra celle
    For i = 0 To nrighe - 1
      iTypeC7(i, 0) = 2
      iTypeC7(i, 1) = 2
      iTypeC7(i, 2) = 1
    Next

    ' Output starts here, and the order of these calls sets the order of the tables in the report.
    ' The flange table is always written, at width 90.
    RTFUtils.writeLine(RTF, msg(1), True, False, False, False, "", True, True)
    RTFUtils.insertTable(RTF, LD, iMg, sFmt, sBordo, sTypeBorder, 90.0#, "LEFT", 0)
    ' The web-panel, area, plate/column and effective-section tables are written only for a class
    ' 4 section, even though their arrays were built in every case.
    If SezF3b.VerComb(idComb).Classe = 4 Then
      RTFUtils.writeLine(RTF, msg(2), True, False, False, False, "", True, True)
      RTFUtils.insertTable(RTF, sStr, iTypeC, sTypeF, sTypeB, sText, PannelWidth, "LEFT", 0)

      RTFUtils.writeLine(RTF, msg(3), True, False, False, False, "", True, True)
      RTFUtils.insertTable(RTF, sStr1, iTypeC1, sTypeF1, sTypeB1, sText1, 70.0#, "LEFT", 0)

      RTFUtils.writeLine(RTF, msg(4), True, False, False, False, "", True, True)
      ' The effective-area table reuses sStr1's formatting arrays, which is possible only because
      ' both tables are 7 by 4.
      RTFUtils.insertTable(RTF, sStr2, iTypeC1, sTypeF1, sTypeB1, sText1, 70.0#, "LEFT", 0)

      ' The shear-lag table appears only when h1 is positive, at the width AA chosen from the
      ' panel count.
      If SezF3b.h1 > 0.0# Then
        RTFUtils.writeLine(RTF, msg(5), True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, sStrSL, iTypeC2, sTypeF2, sTypeB2, sText2, AA, "LEFT", 0)
      End If

      RTFUtils.writeLine(RTF, msg(6), True, False, False, False, "", True, True)
      RTFUtils.insertTable(RTF, sStr3, iTypeC3, sTypeF3, sTypeB3, sText3, 50.0#, "LEFT", 0)

      RTFUtils.writeLine(RTF, msg(7), True, False, False, False, "", True, True)
      RTFUtils.insertTable(RTF, sStr4, iTypeC4, sTypeF4, sTypeB4, sText4, 50.0#, "LEFT", 0)

    End If

    ' The area-reduction and geometry tables are written for every class.
    RTFUtils.writeLine(RTF, msg(8), True, False, False, False, "", True, True)
    RTFUtils.insertTable(RTF, sStr5, iTypeC5, sTypeF5, sTypeB5, sText5, 50.0#, "LEFT", 0)

    RTFUtils.writeLine(RTF, msg(9), True, False, False, False, "", True, True)
    RTFUtils.insertTable(RTF, sTxtGeom, iFrmtGeom, sFmtGeom, sBrdGeom, sTxtGeom1, 100.0#, "LEFT", 0)

    ' For class 4 sections, a line built from msg(11), the iteration count, msg(12) and the Psi
    ' symbol comes before the centred convergence table.
    If SezF3b.VerComb(idComb).Classe = 4 Then
      RTFUtils.write(RTF, msg(11) & CStr(VerPsi) & msg(12) & Psi(), False, False, False, False, False, False)
      RTFUtils.newLine(RTF)
      RTFUtils.insertTable(RTF, sStr7, iTypeC7, sTypeF7, sTypeB7, sText7, 30.0#, "CENTER", 0)
    End If
    ' The bending-moment table is always written last, at full width 100.
    RTFUtils.writeLine(RTF, msg(10), True, False, False, False, "", True, True)
    RTFUtils.insertTable(RTF, sTxtDM, iFrmtDM, sFmtDM, sBrdDM, sTxtDM1, 100.0#, "LEFT", 0)

  End Sub

End Module
