Imports PontiEC4.Funzioni
Imports Lorvilor.Utils.RTF


Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Plate and bolt layout of connection idCon, in the three groups top flange, web and bottom
    ''' flange (label, SX value, DX value) of the other connection tables.
    ''' </summary>
    Sub WriteTable2GeneralData(ByVal File, ByVal idCon, ByVal FontSize)

        ' The three parts are fetched once, and every row then reads the same field from each of
        ' them. The columns go top flange, web, bottom flange, in the order of the heading written
        ' by AddHeaderRows.
        Dim T As CConnection = ConnectTopFl(idCon)
        Dim W As CConnection = ConnectWeb(idCon)
        Dim B As CConnection = ConnectBotFl(idCon)
        ' Each entry is either a one-element title or a nine-element data row.
        ' InsertConnectionTable chooses the layout by that length alone, so a data row with any
        ' other count would not get the 2,1,1 widths.
        Dim Rows As New List(Of Object())

        ' A one-element array, so InsertConnectionTable draws it as a bold title merged across the
        ' full width.
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg16a})
        ' Adds the spacer row and the heading row whose first cell is the Msg167 text. That text
        ' is what marks the heading for bold italic styling later.
        AddHeaderRows(Rows)
        ' Diameters are rounded to whole millimetres. The DX column stays blank because each part
        ' has a single value here.
        Rows.Add(New Object() {"d (mm)", Math.Round(T.d, 0), "", "d (mm)", Math.Round(W.d, 0), "", "d (mm)", Math.Round(B.d, 0), ""})
        Rows.Add(New Object() {d0() & " (mm)", Math.Round(T.d0, 0), "", d0() & " (mm)", Math.Round(W.d0, 0), "", d0() & " (mm)", Math.Round(B.d0, 0), ""})
        ' The bolts-per-row text is passed through unrounded; InsertConnectionTable turns it into
        ' cell text with CStr.
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg18, T.StrArrayNbxFila, "", My.Resources.FormBoltedConnectionsOut_Msg18, W.StrArrayNbxFila, "", My.Resources.FormBoltedConnectionsOut_Msg18, B.StrArrayNbxFila, ""})
        ' This is one of the rows that fills both SX and DX, rounded to one decimal. For example,
        ' a timbSX of 12.46 appears as 12.5.
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg21, Math.Round(T.timbSX, 1), Math.Round(T.timbDX, 1), My.Resources.FormBoltedConnectionsOut_Msg21, Math.Round(W.timbSX, 1), Math.Round(W.timbDX, 1), My.Resources.FormBoltedConnectionsOut_Msg21, Math.Round(B.timbSX, 1), Math.Round(B.timbDX, 1)})
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg22, Math.Round(T.tc, 1), "", My.Resources.FormBoltedConnectionsOut_Msg22, Math.Round(W.tc, 1), "", My.Resources.FormBoltedConnectionsOut_Msg22, Math.Round(B.tc, 1), ""})
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg173, Math.Round(T.AlSX, 0), Math.Round(T.AlDX, 0), My.Resources.FormBoltedConnectionsOut_Msg173, Math.Round(W.AlSX, 0), Math.Round(W.AlDX, 0), My.Resources.FormBoltedConnectionsOut_Msg173, Math.Round(B.AlSX, 0), Math.Round(B.AlDX, 0)})
        Rows.Add(New Object() {Anet() & mm2(), Math.Round(T.AnetSXMin, 0), Math.Round(T.AnetDXMin, 0), Anet() & mm2(), Math.Round(W.AnetSXMin, 0), Math.Round(W.AnetDXMin, 0), Anet() & mm2(), Math.Round(B.AnetSXMin, 0), Math.Round(B.AnetDXMin, 0)})
        ' Only the web has a Jnet value, so the flange groups get empty labels and values. The two
        ' web values are formatted by EngFmt with 3 rather than rounded.
        Rows.Add(New Object() {"", "", "", Jnet() & mm4(), EngFmt(W.JnetSXMin, 3), EngFmt(W.JnetDXMin, 3), "", "", ""})
        ' On the web the SX and DX columns hold e1I and e1II rather than the two sides. The
        ' flanges show only e1I, under the plain e1 label.
        Rows.Add(New Object() {e1() & " (mm)", Math.Round(T.e1I, 1), "", e1I() & ", " & e1II() & " (mm)", Math.Round(W.e1I, 1), Math.Round(W.e1II, 1), e1() & " (mm)", Math.Round(B.e1I, 1), ""})
        Rows.Add(New Object() {p1() & " (mm)", Math.Round(T.p1, 1), "", p1() & " (mm)", Math.Round(W.p1, 1), "", p1() & " (mm)", Math.Round(B.p1, 1), ""})
        ' This row mirrors the e1 row: the flanges show e2I and e2II in the two columns, and the
        ' web shows only e2I.
        Rows.Add(New Object() {e2I() & ", " & e2II() & " (mm)", Math.Round(T.e2I, 1), Math.Round(T.e2II, 1), e2() & " (mm)", Math.Round(W.e2I, 1), "", e2I() & ", " & e2II() & " (mm)", Math.Round(B.e2I, 1), Math.Round(B.e2II, 1)})
        Rows.Add(New Object() {p2() & " (mm)", Math.Round(T.p2, 1), "", p2() & " (mm)", Math.Round(W.p2, 1), "", p2() & " (mm)", Math.Round(B.p2, 1), ""})
        ' This web-only row is built inline, and its flange cells are empty strings rather than
        ' the two-space padding that AddWebRow writes.
        Rows.Add(New Object() {"", "", "", "w (mm)", Math.Round(W.w, 1), "", "", "", ""})

        InsertConnectionTable(File, Rows, FontSize)

    End Sub

    ''' <summary>
    ''' Bearing resistance of connection idCnct for combination idComb, as the detail sheet shows
    ''' it: the cover plates, then the connected profiles; longitudinal rows for all three parts,
    ''' transverse rows for the web only.
    ''' </summary>
    Public Sub WriteTableResDetailBearingRes(ByVal File, ByVal idCnct, ByVal idComb, ByVal FontSize)

        ' Same part order as in WriteTable2GeneralData, so both tables line up column for column.
        Dim T As CConnection = ConnectTopFl(idCnct)
        Dim W As CConnection = ConnectWeb(idCnct)
        Dim B As CConnection = ConnectBotFl(idCnct)
        Dim Rows As New List(Of Object())

        'Piatti coprigiunto
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg44})
        ' The heading rows are written once, under the cover-plate title. The connected-profile
        ' section further down has its title but no second heading.
        AddHeaderRows(Rows)
        ' Cover-plate factors have one value per part, so DX is blank. The connected-profile rows
        ' below fill both SX and DX.
        AddRow(Rows, Alphabed_long(), Math.Round(T.AlfabPiattoBordoLong, 3), "", Math.Round(W.AlfabPiattoBordoLong, 3), "", Math.Round(B.AlfabPiattoBordoLong, 3), "")
        AddRow(Rows, Alphabin_long(), Math.Round(T.AlfabPiattoInternoLong, 3), "", Math.Round(W.AlfabPiattoInternoLong, 3), "", Math.Round(B.AlfabPiattoInternoLong, 3), "")
        AddRow(Rows, k1ed_long(), Math.Round(T.kbBordoLong, 3), "", Math.Round(W.kbBordoLong, 3), "", Math.Round(B.kbBordoLong, 3), "")
        AddRow(Rows, k1in_long(), Math.Round(T.kbPiattoInternoLong, 3), "", Math.Round(W.kbPiattoInternoLong, 3), "", Math.Round(B.kbPiattoInternoLong, 3), "")
        ' Transverse rows exist only for the web. AddWebRow pads the six flange cells, so the
        ' nine-column shape is kept.
        AddWebRow(Rows, Alphabed_transv(), Math.Round(W.AlfabPiattoBordoTrasv, 3), "")
        AddWebRow(Rows, Alphabin_transv(), Math.Round(W.AlfabPiattoInternoTrasv, 3), "")
        AddWebRow(Rows, k1ed_transv(), Math.Round(W.kbBordoTrasv, 3), "")
        AddWebRow(Rows, k1in_transv(), Math.Round(W.kbInternoTrasv, 3), "")
        ' Bearing resistances go through EngFmt with 3, while factors and ratios are rounded with
        ' Math.Round to three decimals.
        AddRow(Rows, FbRd_Alphabed_k1ed_long() & " (N)", EngFmt(T.FbRdPiattoLongAlfaBkB, 3), "", EngFmt(W.FbRdPiattoLongAlfaBkB, 3), "", EngFmt(B.FbRdPiattoLongAlfaBkB, 3), "")
        AddRow(Rows, FbRd_Alphabed_k1in_long() & " (N)", EngFmt(T.FbRdPiattoLongAlfaBkI, 3), "", EngFmt(W.FbRdPiattoLongAlfaBkI, 3), "", EngFmt(B.FbRdPiattoLongAlfaBkI, 3), "")
        AddRow(Rows, FbRd_Alphabin_k1ed_long() & " (N)", EngFmt(T.FbRdPiattoLongAlfaIkB, 3), "", EngFmt(W.FbRdPiattoLongAlfaIkB, 3), "", EngFmt(B.FbRdPiattoLongAlfaIkB, 3), "")
        AddRow(Rows, FbRd_Alphabin_k1in_long() & " (N)", EngFmt(T.FbRdPiattoLongAlfaIkI, 3), "", EngFmt(W.FbRdPiattoLongAlfaIkI, 3), "", EngFmt(B.FbRdPiattoLongAlfaIkI, 3), "")
        ' The min, max and total resistances read fields with no combination index. Only FbEd,
        ' cuFb and the transverse counterparts below take idComb, so they are the only rows that
        ' change when idComb changes.
        AddRow(Rows, FbRd_min_long() & " (N)", EngFmt(T.FbRdPiattoLong, 3), "", EngFmt(W.FbRdPiattoLong, 3), "", EngFmt(B.FbRdPiattoLong, 3), "")
        AddRow(Rows, FbRd_max_long() & " (N)", EngFmt(T.FbRdPiattoLongMax, 3), "", EngFmt(W.FbRdPiattoLongMax, 3), "", EngFmt(B.FbRdPiattoLongMax, 3), "")
        AddRow(Rows, FbRd_tot_long() & " (N)", EngFmt(T.FbRdPiattoLongTot, 3), "", EngFmt(W.FbRdPiattoLongTot, 3), "", EngFmt(B.FbRdPiattoLongTot, 3), "")
        ' The design force is read per combination, separately for the SX and DX side of each
        ' part's plate.
        AddRow(Rows, FbEd_1b_long() & " (N)", EngFmt(T.FbEdPiattoSXLong(idComb), 3), EngFmt(T.FbEdPiattoDXLong(idComb), 3), EngFmt(W.FbEdPiattoSXLong(idComb), 3), EngFmt(W.FbEdPiattoDXLong(idComb), 3), EngFmt(B.FbEdPiattoSXLong(idComb), 3), EngFmt(B.FbEdPiattoDXLong(idComb), 3))
        ' The check flag is passed unconverted; its cell text is whatever CStr makes of the stored
        ' value.
        AddRow(Rows, My.Resources.FormBoltedConnectionsOut_Msg48, T.IsVerPlastRifPiattoLong, "", W.IsVerPlastRifPiattoLong, "", B.IsVerPlastRifPiattoLong, "")
        ' Ratios per combination, rounded to three decimals, SX and DX for each part.
        AddRow(Rows, cuFbLong(), Math.Round(T.cuFbPiattoSXLong(idComb), 3), Math.Round(T.cuFbPiattoDXLong(idComb), 3), Math.Round(W.cuFbPiattoSXLong(idComb), 3), Math.Round(W.cuFbPiattoDXLong(idComb), 3), Math.Round(B.cuFbPiattoSXLong(idComb), 3), Math.Round(B.cuFbPiattoDXLong(idComb), 3))
        ' The web plate's transverse resistance block comes after all longitudinal rows, in the
        ' same order: four factor combinations, then min, max and total.
        AddWebRow(Rows, FbRd_Alphabed_k1ed_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvAlfaBkB, 3), "")
        AddWebRow(Rows, FbRd_Alphabed_k1in_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvAlfaBkI, 3), "")
        AddWebRow(Rows, FbRd_Alphabin_k1ed_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvAlfaIkB, 3), "")
        AddWebRow(Rows, FbRd_Alphabin_k1in_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvAlfaIkI, 3), "")
        AddWebRow(Rows, FbRd_min_transv() & " (N)", EngFmt(W.FbRdPiattoTrasv, 3), "")
        AddWebRow(Rows, FbRd_max_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvMax, 3), "")
        AddWebRow(Rows, FbRd_tot_transv() & " (N)", EngFmt(W.FbRdPiattoTrasvTot, 3), "")
        ' The transverse design force for the web plate, SX and DX, for combination idComb.
        AddWebRow(Rows, FbEd_1b_transv() & " (N)", EngFmt(W.FbEdPiattoSXTrasv(idComb), 3), EngFmt(W.FbEdPiattoDXTrasv(idComb), 3))
        AddWebRow(Rows, My.Resources.FormBoltedConnectionsOut_Msg48, W.IsVerPlastRifPiattoTrasv, "")
        AddWebRow(Rows, cuFbTransv(), Math.Round(W.cuFbPiattoSXTrasv(idComb), 3), Math.Round(W.cuFbPiattoDXTrasv(idComb), 3))

        'Profili collegati
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg49})
        ' This row follows the section title directly, with no heading rows of its own.
        AddRow(Rows, Alphabed_long(), Math.Round(T.AlfabProfiloSXBordoLong, 3), Math.Round(T.AlfabProfiloDXBordoLong, 3), Math.Round(W.AlfabProfiloSXBordoLong, 3), Math.Round(W.AlfabProfiloDXBordoLong, 3), Math.Round(B.AlfabProfiloSXBordoLong, 3), Math.Round(B.AlfabProfiloDXBordoLong, 3))
        AddRow(Rows, Alphabin_long(), Math.Round(T.AlfabProfiloSXInternoLong, 3), Math.Round(T.AlfabProfiloDXInternoLong, 3), Math.Round(W.AlfabProfiloSXInternoLong, 3), Math.Round(W.AlfabProfiloDXInternoLong, 3), Math.Round(B.AlfabProfiloSXInternoLong, 3), Math.Round(B.AlfabProfiloDXInternoLong, 3))
        ' The edge k1 row reads the same kbBordoLong field as the cover-plate section. The
        ' interior row on the next line reads the profile-specific kbProfiloInternoLong.
        AddRow(Rows, k1ed_long(), Math.Round(T.kbBordoLong, 3), "", Math.Round(W.kbBordoLong, 3), "", Math.Round(B.kbBordoLong, 3), "")
        AddRow(Rows, k1in_long(), Math.Round(T.kbProfiloInternoLong, 3), "", Math.Round(W.kbProfiloInternoLong, 3), "", Math.Round(B.kbProfiloInternoLong, 3), "")
        AddWebRow(Rows, Alphabed_transv(), Math.Round(W.AlfabProfiloSXBordoTrasv, 3), Math.Round(W.AlfabProfiloDXBordoTrasv, 3))
        AddWebRow(Rows, Alphabin_transv(), Math.Round(W.AlfabProfiloSXInternoTrasv, 3), Math.Round(W.AlfabProfiloDXInternoTrasv, 3))
        ' Both transverse k1 rows read the same web fields as the cover-plate section
        ' (kbBordoTrasv, kbInternoTrasv), so they show identical values there.
        AddWebRow(Rows, k1ed_transv(), Math.Round(W.kbBordoTrasv, 3), "")
        AddWebRow(Rows, k1in_transv(), Math.Round(W.kbInternoTrasv, 3), "")
        ' Profile resistances carry separate SX and DX values for every part, so all six value
        ' cells are filled.
        AddRow(Rows, FbRd_Alphabed_k1ed_long() & " (N)", EngFmt(T.FbRdProfiloSXLongAlfaBkB, 3), EngFmt(T.FbRdProfiloDXLongAlfaBkB, 3), EngFmt(W.FbRdProfiloSXLongAlfaBkB, 3), EngFmt(W.FbRdProfiloDXLongAlfaBkB, 3), EngFmt(B.FbRdProfiloSXLongAlfaBkB, 3), EngFmt(B.FbRdProfiloDXLongAlfaBkB, 3))
        AddRow(Rows, FbRd_Alphabed_k1in_long() & " (N)", EngFmt(T.FbRdProfiloSXLongAlfaBkI, 3), EngFmt(T.FbRdProfiloDXLongAlfaBkI, 3), EngFmt(W.FbRdProfiloSXLongAlfaBkI, 3), EngFmt(W.FbRdProfiloDXLongAlfaBkI, 3), EngFmt(B.FbRdProfiloSXLongAlfaBkI, 3), EngFmt(B.FbRdProfiloDXLongAlfaBkI, 3))
        AddRow(Rows, FbRd_Alphabin_k1ed_long() & " (N)", EngFmt(T.FbRdProfiloSXLongAlfaIkB, 3), EngFmt(T.FbRdProfiloDXLongAlfaIkB, 3), EngFmt(W.FbRdProfiloSXLongAlfaIkB, 3), EngFmt(W.FbRdProfiloDXLongAlfaIkB, 3), EngFmt(B.FbRdProfiloSXLongAlfaIkB, 3), EngFmt(B.FbRdProfiloDXLongAlfaIkB, 3))
        AddRow(Rows, FbRd_Alphabin_k1in_long() & " (N)", EngFmt(T.FbRdProfiloSXLongAlfaIkI, 3), EngFmt(T.FbRdProfiloDXLongAlfaIkI, 3), EngFmt(W.FbRdProfiloSXLongAlfaIkI, 3), EngFmt(W.FbRdProfiloDXLongAlfaIkI, 3), EngFmt(B.FbRdProfiloSXLongAlfaIkI, 3), EngFmt(B.FbRdProfiloDXLongAlfaIkI, 3))
        AddRow(Rows, FbRd_min_long() & " (N)", EngFmt(T.FbRdProfiloSXLong, 3), EngFmt(T.FbRdProfiloDXLong, 3), EngFmt(W.FbRdProfiloSXLong, 3), EngFmt(W.FbRdProfiloDXLong, 3), EngFmt(B.FbRdProfiloSXLong, 3), EngFmt(B.FbRdProfiloDXLong, 3))
        AddRow(Rows, FbRd_max_long() & " (N)", EngFmt(T.FbRdProfiloSXLongMax, 3), EngFmt(T.FbRdProfiloDXLongMax, 3), EngFmt(W.FbRdProfiloSXLongMax, 3), EngFmt(W.FbRdProfiloDXLongMax, 3), EngFmt(B.FbRdProfiloSXLongMax, 3), EngFmt(B.FbRdProfiloDXLongMax, 3))
        AddRow(Rows, FbRd_tot_long() & " (N)", EngFmt(T.FbRdProfiloSXLongTot, 3), EngFmt(T.FbRdProfiloDXLongTot, 3), EngFmt(W.FbRdProfiloSXLongTot, 3), EngFmt(W.FbRdProfiloDXLongTot, 3), EngFmt(B.FbRdProfiloSXLongTot, 3), EngFmt(B.FbRdProfiloDXLongTot, 3))
        ' The profile design force per combination, taken from the FbEdProfilo fields rather than
        ' the plate ones.
        AddRow(Rows, FbEd_1b_long() & " (N)", EngFmt(T.FbEdProfiloSXLong(idComb), 3), EngFmt(T.FbEdProfiloDXLong(idComb), 3), EngFmt(W.FbEdProfiloSXLong(idComb), 3), EngFmt(W.FbEdProfiloDXLong(idComb), 3), EngFmt(B.FbEdProfiloSXLong(idComb), 3), EngFmt(B.FbEdProfiloDXLong(idComb), 3))
        AddRow(Rows, My.Resources.FormBoltedConnectionsOut_Msg48, T.IsVerPlastRifProfiloSXLong, T.IsVerPlastRifProfiloDXLong, W.IsVerPlastRifProfiloSXLong, W.IsVerPlastRifProfiloDXLong, B.IsVerPlastRifProfiloSXLong, B.IsVerPlastRifProfiloDXLong)
        AddRow(Rows, cuFbLong(), Math.Round(T.cuFbProfiloSXLong(idComb), 3), Math.Round(T.cuFbProfiloDXLong(idComb), 3), Math.Round(W.cuFbProfiloSXLong(idComb), 3), Math.Round(W.cuFbProfiloDXLong(idComb), 3), Math.Round(B.cuFbProfiloSXLong(idComb), 3), Math.Round(B.cuFbProfiloDXLong(idComb), 3))
        ' The web-only transverse block for the profiles, laid out like the plate block but with
        ' SX and DX both filled.
        AddWebRow(Rows, FbRd_Alphabed_k1ed_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvAlfaBkB, 3), EngFmt(W.FbRdProfiloDXTrasvAlfaBkB, 3))
        AddWebRow(Rows, FbRd_Alphabed_k1in_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvAlfaBkI, 3), EngFmt(W.FbRdProfiloDXTrasvAlfaBkI, 3))
        AddWebRow(Rows, FbRd_Alphabin_k1ed_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvAlfaIkB, 3), EngFmt(W.FbRdProfiloDXTrasvAlfaIkB, 3))
        AddWebRow(Rows, FbRd_Alphabin_k1in_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvAlfaIkI, 3), EngFmt(W.FbRdProfiloDXTrasvAlfaIkI, 3))
        AddWebRow(Rows, FbRd_min_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasv, 3), EngFmt(W.FbRdProfiloDXTrasv, 3))
        AddWebRow(Rows, FbRd_max_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvMax, 3), EngFmt(W.FbRdProfiloDXTrasvMax, 3))
        AddWebRow(Rows, FbRd_tot_transv() & " (N)", EngFmt(W.FbRdProfiloSXTrasvTot, 3), EngFmt(W.FbRdProfiloDXTrasvTot, 3))
        AddWebRow(Rows, FbEd_1b_transv() & " (N)", EngFmt(W.FbEdProfiloSXTrasv(idComb), 3), EngFmt(W.FbEdProfiloDXTrasv(idComb), 3))
        AddWebRow(Rows, My.Resources.FormBoltedConnectionsOut_Msg48, W.IsVerPlastRifProfiloSXTrasv, W.IsVerPlastRifProfiloDXTrasv)
        AddWebRow(Rows, cuFbTransv(), Math.Round(W.cuFbProfiloSXTrasv(idComb), 3), Math.Round(W.cuFbProfiloDXTrasv(idComb), 3))

        InsertConnectionTable(File, Rows, FontSize)

    End Sub

    ''' <summary>
    ''' The blank spacer row and the part/SX/DX heading row of the nine-column tables.
    ''' </summary>
    Private Sub AddHeaderRows(ByVal Rows As List(Of Object()))
        ' Nine cells, so the spacer gets the nine-cell 2,1,1 layout rather than the one-cell title
        ' layout.
        Rows.Add(New Object() {"  ", "  ", "  ", "  ", "  ", "  ", "  ", "  ", "  "})
        ' The first cell must stay exactly the Msg167 text. InsertConnectionTable compares row
        ' labels to it to give this row bold italic styling, and any data row with that same label
        ' would be styled the same way.
        Rows.Add(New Object() {My.Resources.FormBoltedConnectionsOut_Msg167, My.Resources.FormBoltedConnectionsOut_Msg170, My.Resources.FormBoltedConnectionsOut_Msg171, _
                               My.Resources.FormBoltedConnectionsOut_Msg168, My.Resources.FormBoltedConnectionsOut_Msg170, My.Resources.FormBoltedConnectionsOut_Msg171, _
                               My.Resources.FormBoltedConnectionsOut_Msg169, My.Resources.FormBoltedConnectionsOut_Msg170, My.Resources.FormBoltedConnectionsOut_Msg171})
    End Sub

    ''' <summary>
    ''' A row with the same label in the three groups.
    ''' </summary>
    Private Sub AddRow(ByVal Rows As List(Of Object()), ByVal Label As String, ByVal TopSX As Object, ByVal TopDX As Object, ByVal WebSX As Object, ByVal WebDX As Object, ByVal BotSX As Object, ByVal BotDX As Object)
        ' The label is repeated at the head of each group, so each of the three groups reads as
        ' its own label/SX/DX block.
        Rows.Add(New Object() {Label, TopSX, TopDX, Label, WebSX, WebDX, Label, BotSX, BotDX})
    End Sub

    ''' <summary>
    ''' A row of the web group only.
    ''' </summary>
    Private Sub AddWebRow(ByVal Rows As List(Of Object()), ByVal Label As String, ByVal WebSX As Object, ByVal WebDX As Object)
        ' The flange groups get two-space cells instead of values. The row keeps nine elements, so
        ' it is laid out like every other data row.
        Rows.Add(New Object() {"  ", "  ", "  ", Label, WebSX, WebDX, "  ", "  ", "  "})
    End Sub

    ''' <summary>
    ''' Writes rows of one cell (a bold title over the full width of 12) or of nine cells (widths
    ''' 2,1,1 three times), as WriteTableResDetailShearRes lays them out.
    ''' </summary>
    Private Sub InsertConnectionTable(ByVal File As Object, ByVal Rows As List(Of Object()), ByVal FontSize As Object)
        ' The size is scaled by ten before it goes into the style string. For example, a FontSize
        ' of 8 gives the style "Arial;80".
        FontSize = FontSize * 10

        ' The text, style, content and symbol arrays are all sized rows by nine columns. Merge has
        ' ten columns: index 0 holds the cell count and indices 1 to 9 hold the widths.
        Dim iRow As Integer = Rows.Count
        Dim strTabTxt(iRow - 1, 8) As Object
        Dim Merge(iRow - 1, 9) As Object
        Dim TabStyle(iRow - 1, 8) As Object
        Dim TabContent(iRow - 1, 8) As Object
        Dim TabSymbol(iRow - 1, 8) As Object

        For ii As Integer = 0 To iRow - 1
            For jj As Integer = 0 To 8
                TabStyle(ii, jj) = "Arial" & ";" & FontSize
                TabContent(ii, jj) = ""
                TabSymbol(ii, jj) = ""
                ' For a one-element title row only column 0 is filled, and the other text cells
                ' stay Nothing. CStr formats numbers with the current culture, so decimal
                ' separators follow the machine's settings.
                If jj <= UBound(Rows(ii)) Then strTabTxt(ii, jj) = CStr(Rows(ii)(jj))
            Next
            ' The heading row is found by its label text. Its style is replaced entirely with
            ' "Bold;Italic", so those cells no longer carry the "Arial;size" string.
            If CStr(Rows(ii)(0)) = My.Resources.FormBoltedConnectionsOut_Msg167 Then
                For jj As Integer = 0 To 8
                    TabStyle(ii, jj) = "Bold;Italic"
                Next
            End If
            ' A one-element row becomes a single bold cell of width 12, and Merge entries 2 to 9
            ' stay unset. Its style likewise replaces the font and size string.
            If UBound(Rows(ii)) = 0 Then
                TabStyle(ii, 0) = "Bold"
                Merge(ii, 0) = 1
                Merge(ii, 1) = 12
            Else
                ' Nine cells whose widths add up to 3 × (2 + 1 + 1) = 12, the same total as a
                ' title row. This lets titles and data rows share one table width.
                Merge(ii, 0) = 9
                Merge(ii, 1) = 2 : Merge(ii, 2) = 1 : Merge(ii, 3) = 1
                Merge(ii, 4) = 2 : Merge(ii, 5) = 1 : Merge(ii, 6) = 1
                Merge(ii, 7) = 2 : Merge(ii, 8) = 1 : Merge(ii, 9) = 1
            End If
        Next

        ' The parallel arrays are handed over together, so they must stay aligned by row and
        ' column index.
        RTF_Utils.insertTable(File, strTabTxt, Merge, TabStyle, TabContent, TabSymbol, 100, "LEFT", 0)

    End Sub

End Module
