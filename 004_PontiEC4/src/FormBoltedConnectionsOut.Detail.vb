' Fills the DGVDetail grid with the full calculation report for one bolted splice, reading the
' entries at index idCnct of ConnectTopFl, ConnectBotFl and ConnectWeb. FillDetail first works out
' how many rows each report section needs, from the distribution types, Materials.IdCategory and
' the bolt preload condition, and adds all the rows. It then writes labels into the three columns
' named in Cmp and values into the L and R value columns, with SX results going to L and DX
' results to R. Checks are colored green when the ratio is at most 1 and red otherwise. Fatigue
' factors come from the FormPrincipale MDI parent.
Partial Public Class FormBoltedConnectionsOut
    Inherits System.Windows.Forms.Form


#Region "Module-level objects"

    ''' <summary>
    ''' Rebuilds the grid in one pass for the connection idCnct and the force reference FMRef, and
    ''' keeps nothing between calls, so calling it again is how the view switches to another
    ''' connection or reference. The three connection arrays must already hold computed results at
    ''' idCnct, because every value is read straight from their members. The grid is cleared before
    ''' ConnectTopFl(idCnct) is first read, so an idCnct outside those arrays throws with the grid
    ''' left empty.
    ''' </summary>
    Friend Sub FillDetail(idCnct As Integer, FMRef As ForceMomentsRefType)

        ' Every section title below shares this font, and titles differ from plain labels only by
        ' this bold style, so a new title should reuse it. The size is fixed at 8 points, whatever
        ' size the default cell font has.
        Dim BoldFont As New System.Drawing.Font(DGVDetail.DefaultCellStyle.Font.FontFamily, 8, FontStyle.Bold)

        ' FMRef picks the combination set, and the same reference yields three indices into the
        ' per-combination arrays, offset by 0, 4 and 12. In this method iNEd feeds the SLU rows,
        ' iMEd feeds the rows under 'SLE Frequenti' and the category 1 slip check, and iVEd feeds
        ' every fatigue row. For example, if FMRef converts to 1, the arrays are read at 1, 5 and
        ' 13.
        Dim iNEd As Integer = CInt(FMRef)            'indice comb. NEd
        Dim iMEd As Integer = CInt(FMRef) + 4        'indice comb. MEd
        Dim iVEd As Integer = CInt(FMRef) + 12       'indice comb. VEd

        ' The label columns have a fixed order: 0 is the top flange, 1 the bottom flange and 2 the
        ' web. A loop For c = 0 To 2 labels all three, For c = 0 To 1 labels only the flanges, and
        ' a write to Cmp(2) alone is web-only. Value columns are addressed by literal name
        ' instead: ValTopFlL/R, ValBotFlL/R and ValWebL/R.
        Dim Cmp() As String = {"PropTopFl", "PropBotFl", "PropWeb"}

        ' The CType to FormPrincipale means the form must be open as an MDI child of that form;
        ' with no parent, or a parent of another type, this line throws. gammaFf multiplies every
        ' fatigue stress range below and gammaMf divides every fatigue detail category.
        Dim Ffg As Double = CType(MdiParent, FormPrincipale).Acciaio.gammaFf
        Dim Fmg As Double = CType(MdiParent, FormPrincipale).Acciaio.gammaMf

        Dim N As Integer            'Numero di righe
        ' Nf rows starting at row 29 hold the net-section areas. Every row from the title at 29 +
        ' Nf onwards moves down by Nf, so Nf must cover the longer of the two flanges' lists.
        Dim Nf As Integer           'Numero di file minime per DGVDetail
        Dim NfTF As Integer
        Dim NfBF As Integer

        ' Removing the rows also drops the values and the per-cell colors and fonts of the
        ' previous report, so nothing set for an earlier connection carries over into this one.
        DGVDetail.Rows.Clear()  'Cancella i contenuti precedenti del foglio di calcolo

        'determinazione file TopFlange
        Select Case ConnectTopFl(idCnct).DistrType
            ' Trapezoidal layouts show one net area per bolt row, so they reserve Nfile rows.
            ' Rectangular layouts write only row 29 but are still counted as 2.
            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                NfTF = ConnectTopFl(idCnct).Nfile
            Case Else
                NfTF = 2    'Visualizza almeno 2 file
        End Select

        'determinazione file BotFlange
        Select Case ConnectBotFl(idCnct).DistrType
            ' The web is not counted here. Whatever its layout, it writes one net area at row 29
            ' and JnetSXMin/JnetDXMin at row 30, and both rows stay inside the reserved range when
            ' Nf is 2 or more.
            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                NfBF = ConnectBotFl(idCnct).Nfile
            Case Else
                NfBF = 2    'Visualizza almeno 2 file
        End Select

        ' Example: a trapezoidal top flange with Nfile = 4 and a rectangular bottom flange give
        ' NfTF = 4 and NfBF = 2, so Nf = 4 and the title after the net areas lands on row 29 + 4 =
        ' 33 for all three components. CInt keeps the row arithmetic in Integer.
        Nf = CInt(Max(NfTF, NfBF))

        Dim cuFcw As Integer = 0
        ' Only the staggered web writes an extra 'L (mm)' row at 36 + Nf, which is where the
        ' slip-factor title would otherwise sit. cuFcw = 1 pushes that title, and every later row
        ' of the top region, down by one.
        If (ConnectWeb(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_1) Then
            cuFcw = 1
        End If

        'determina se visualizzare presollecitazione delle viti
        Dim NpreSer As Integer = 8

        ' This test (IdCategory 0 or 1, no shear on the threaded part, and class 5.6, 8.8 or 10.9)
        ' decides whether the bolt fatigue rows and the Δτc row are shown. It appears six times in
        ' the method, and it also sizes NpreSer and Nf_Ser, so all copies must change together. Or
        ' and And do not short-circuit, so every operand is evaluated.
        If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
           Materials.IsTaglioParteFilet = False And _
           (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then
            ' With the extra Δτc row at 47 + Nf + cuFcw, the preload block has to start one row
            ' later. Its title sits at 39 + Nf + cuFcw + NpreSer, which is 47 (plus the offsets)
            ' for NpreSer 8 but 48 for 9, so the two rows never coincide.
            NpreSer = 9
        End If

        'numero di righe totali del foglio
        N = 51 + Nf + cuFcw + NpreSer + 6

        ' N, set just above, is the first row after the top region; the last label row of that
        ' region is 55 + Nf + cuFcw + NpreSer, which is N - 2. Example: Nf = 2, cuFcw = 0 and
        ' NpreSer = 9 give N = 51 + 2 + 0 + 9 + 6 = 68. NTF is the height of the geometric limit
        ' checks starting at row N.
        Dim NTF As Integer = 14     'Righe per la topflange
        ' cuFsF and cuFsW are the heights needed by the top and bottom flange net-section checks;
        ' cuFsW is filled from ConnectBotFl. Both start at 0 and stay 0 for any IdCategory other
        ' than 0, 1 or 2.
        Dim cuFsF As Integer        'Numero di righe per la verifica allo SLU del singolo file (CNR)
        Dim cuFsW As Integer
        ' These are the heights of the SLU bolt shear block at n_n01, the slip block at n_n04, the
        ' net-section block at n_n05 and the fatigue block at n_n06. A section that is hidden for
        ' the current category gets height 0, so the next section starts where it would have been.
        Dim Nf_Bp As Integer
        Dim Nf_B As Integer
        Dim Nf_S As Integer
        Dim Nf_Ser As Integer

        'determina righe aggiuntive per TF
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' Staggered flange layouts write 'L min' and 'Check L' at N + 13 and N + 14, so
                ' they need 16 rows instead of rows N to N + 12 plus one spare. The three Select
                ' blocks only ever raise NTF and never lower it, so one staggered component is
                ' enough to give 16 rows for all three.
                NTF = 16
        End Select


        'determina righe aggiuntive per W
        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1
                ' The web writes those L rows only for RectangularStaggered_1, the single web
                ' layout tested wherever web rows depend on layout.
                NTF = 16    'specie fisse per il web
        End Select

        'determina righe aggiuntive per BF
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                NTF = 16
        End Select

        ' NW covers the plate and profile bearing sections, which use rows n_n02 to n_n02 + 58 (59
        ' rows), so one spare row follows. NBF covers the yield section, which fills rows n_n03 to
        ' n_n03 + 9.
        Dim NW As Integer = 60      'Righe per la web
        Dim NBF As Integer = 11    'Righe per la botflange

        ' IdCategory decides which optional sections appear. The SLU bolt shear block (rows n_n01
        ' to n_n01 + 13 plus a spare) is shown only for categories 0 and 1. The slip block (rows
        ' n_n04 to n_n04 + 12 plus a spare) is shown only for 1 and 2. Any other value leaves both
        ' heights at 0.
        Select Case Materials.IdCategory
            Case 0
                Nf_Bp = 15
                Nf_B = 0
            Case 1
                Nf_Bp = 15
                Nf_B = 14
            Case 2
                Nf_Bp = 0
                Nf_B = 14
        End Select

        'determina numero di righe in piu' per lo SLU (CNR)
        Select Case Materials.IdCategory
            ' For category 2, each trapezoidal bolt row in tension needs 5 rows: title, NEd,
            ' Nu,Rd, Nnet,Rd and ratio. Categories 0 and 1 below need 4, because Nnet,Rd is not
            ' shown. Two more rows hold the section title and Npl,Rd. A flange in compression is
            ' given 9.
            Case 2
                Select Case ConnectTopFl(idCnct).DistrType
                    Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                        ' This tension test uses the flange's own NEdSX and NEdDX at iNEd. It must
                        ' stay identical to the test that later picks the tension labels,
                        ' otherwise the reserved rows and the written rows disagree.
                        If ((ConnectTopFl(idCnct).NEdSX(iNEd) > 0 Or ConnectTopFl(idCnct).NEdDX(iNEd) > 0)) Then
                            ' Example: Nfile = 3 gives 2 + 5 * 3 = 17 rows, covering n_n05 up to
                            ' the last ratio at n_n05 + 6 + 2 * 5 = n_n05 + 16.
                            cuFsF = 2 + 5 * ConnectTopFl(idCnct).Nfile
                        Else
                            cuFsF = 9
                        End If
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                        ' Rectangular flanges write at most rows n_n05 to n_n05 + 5, so 9 rows is
                        ' enough for either sign of NEd.
                        cuFsF = 9
                End Select

                Select Case ConnectBotFl(idCnct).DistrType
                    Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                        If ((ConnectBotFl(idCnct).NEdSX(iNEd) > 0 Or ConnectBotFl(idCnct).NEdDX(iNEd) > 0)) Then
                            cuFsW = 2 + 5 * ConnectBotFl(idCnct).Nfile
                        Else
                            cuFsW = 9
                        End If
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                        cuFsW = 9
                End Select

                ' The floor of 9 comes from the web net-section block, which always fills n_n05 to
                ' n_n05 + 8. The + 1 leaves a blank row before the fatigue title. Example: cuFsF =
                ' 17 and cuFsW = 9 give Nf_S = 18.
                Nf_S = CInt(Max(9, cuFsF, cuFsW) + 1)

            Case 0, 1
                Select Case ConnectTopFl(idCnct).DistrType
                    Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                        If ((ConnectTopFl(idCnct).NEdSX(iNEd) > 0 Or ConnectTopFl(idCnct).NEdDX(iNEd) > 0)) Then
                            ' Example: Nfile = 3 gives 2 + 4 * 3 = 14 rows, with the last ratio at
                            ' n_n05 + 5 + 2 * 4 = n_n05 + 13, so Nf_S becomes 15.
                            cuFsF = 2 + 4 * ConnectTopFl(idCnct).Nfile
                        Else
                            cuFsF = 9
                        End If
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                        cuFsF = 9
                End Select

                Select Case ConnectBotFl(idCnct).DistrType
                    Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                        If ((ConnectBotFl(idCnct).NEdSX(iNEd) > 0 Or ConnectBotFl(idCnct).NEdDX(iNEd) > 0)) Then
                            cuFsW = 2 + 4 * ConnectBotFl(idCnct).Nfile
                        Else
                            cuFsW = 9
                        End If
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                        cuFsW = 9
                End Select

                ' Categories 0 and 1 share the same floor and spare row. For any other IdCategory,
                ' Nf_S stays 0 and n_n06 equals n_n05.
                Nf_S = CInt(Max(9, cuFsF, cuFsW) + 1)

        End Select

        'determina righe aggiuntive per preserraggio viti
        If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
           Materials.IsTaglioParteFilet = False And _
           (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then
            ' The fatigue block uses rows n_n06 to n_n06 + 8 for the section and plate checks.
            ' When the bolt condition holds it adds n_n06 + 9 to n_n06 + 12 for the bolt check.
            ' Both 14 and 10 include one spare row.
            Nf_Ser = 14
        Else
            Nf_Ser = 10
        End If

        '----------------------------------------------------------------------------------------------------------------------------
        'Determinazione dei limiti delle righe
        '----------------------------------------------------------------------------------------------------------------------------

        'TopFlange
        Dim n_n01A As Integer = N
        ' Each boundary is the running sum of the heights above it, which fixes the section order:
        ' geometric limits at n_n01A, SLU bolt shear at n_n01, bearing at n_n02, yield at n_n03,
        ' slip at n_n04, net section at n_n05 and fatigue at n_n06. Continuing the example (N =
        ' 68, rectangular layouts, category 1) gives 82, 97, 157, 168, 182 and 192.
        Dim n_n01 As Integer = N + NTF
        Dim n_n02 As Integer = N + NTF + Nf_Bp
        Dim n_n03 As Integer = N + NTF + Nf_Bp + NW
        Dim n_n04 As Integer = N + NTF + Nf_Bp + NW + NBF
        Dim n_n05 As Integer = N + NTF + Nf_Bp + NW + NBF + Nf_B
        Dim n_n06 As Integer = N + NTF + Nf_Bp + NW + NBF + Nf_B + Nf_S

        'Crea numero di file
        For [iF] As Integer = 0 To N + NTF + Nf_Bp + NW + NBF + Nf_B + Nf_S + Nf_Ser - 1
            ' All rows are added before any cell is written, because DGVDetail(column, row)
            ' reaches only existing rows and a higher index throws. In the running example the
            ' count is 192 + 14 = 206. Any new row written below must be counted in one of the
            ' heights above.
            DGVDetail.Rows.Add()
        Next

        '----------------------------------------------------------------------------------------------------------------------------
        'LABELS
        '----------------------------------------------------------------------------------------------------------------------------

        For c As Integer = 0 To 2

            'colonna TopFlange L
            DGVDetail(Cmp(c), 0).Value = My.Resources.FormBoltedConnectionsOut_Msg11 '"Bolt and washers type"
            ' Rows 0 to 28 have the same labels for every layout and are written for all three
            ' components. Bold marks the section titles.
            DGVDetail(Cmp(c), 0).Style.Font = BoldFont
            DGVDetail(Cmp(c), 1).Value = My.Resources.FormBoltedConnectionsOut_Msg12 '"Bolt connection type"
            DGVDetail(Cmp(c), 1).Style.Font = BoldFont
            DGVDetail(Cmp(c), 2).Value = My.Resources.FormBoltedConnectionsOut_Msg13 '"Category"
            DGVDetail(Cmp(c), 3).Value = My.Resources.FormBoltedConnectionsOut_Msg14   '"Bolts number along direction"
            DGVDetail(Cmp(c), 4).Value = My.Resources.FormBoltedConnectionsOut_Msg15 '"Bolt data"
            DGVDetail(Cmp(c), 4).Style.Font = BoldFont
            DGVDetail(Cmp(c), 5).Value = My.Resources.FormBoltedConnectionsOut_Msg16a  '"Bolt class according to"
            DGVDetail(Cmp(c), 6).Value = My.Resources.FormBoltedConnectionsOut_Msg16 '"Bolts class"
            DGVDetail(Cmp(c), 7).Value = My.Resources.FormBoltedConnectionsOut_Msg17 '"Shear plane"
            DGVDetail(Cmp(c), 8).Value = My.Resources.FormBoltedConnectionsOut_Msg18 '"Nominal threshold"
            DGVDetail(Cmp(c), 9).Value = My.Resources.FormBoltedConnectionsOut_Msg19 '"Tensile stress area"
            ' Symbols and units are literal strings that read the same in every language.
            ' Descriptive labels come from My.Resources and follow its culture.
            DGVDetail(Cmp(c), 10).Value = "d (mm)"   'diametro gambo
            DGVDetail(Cmp(c), 11).Value = "d0 (mm)"  'foro del tassello
            DGVDetail(Cmp(c), 12).Value = "Anomb (mm^2)" 'area nominale bullone
            DGVDetail(Cmp(c), 13).Value = "Aresb (mm^2)" 'area resistente bullone
            DGVDetail(Cmp(c), 14).Value = "AVb (mm^2)"   'area di taglio bullone
            DGVDetail(Cmp(c), 15).Value = "fyb (N/mm^2)" 'resistenza di snervamento bullone
            DGVDetail(Cmp(c), 16).Value = "fub (N/mm^2)" 'resistenza unitaria bullone

            'Washer
            DGVDetail(Cmp(c), 17).Value = My.Resources.FormBoltedConnectionsOut_Msg20 '"Washer"
            DGVDetail(Cmp(c), 17).Style.Font = BoldFont
            DGVDetail(Cmp(c), 18).Value = "fu  (N/mm^2)" 'resistenza unitaria rondella
            DGVDetail(Cmp(c), 19).Value = "fy  (N/mm^2)" 'resistenza di snervamento rondella
            ' Rows 20 and 21 get '---' in both the label and value columns for all three
            ' components; nothing is computed for them.
            DGVDetail(Cmp(c), 20).Value = "---"
            DGVDetail(Cmp(c), 21).Value = "---"
            DGVDetail(Cmp(c), 22).Value = My.Resources.FormBoltedConnectionsOut_Msg21 '"Washer Thickness" 
            DGVDetail(Cmp(c), 23).Value = My.Resources.FormBoltedConnectionsOut_Msg22 '"Effective thickness"
            DGVDetail(Cmp(c), 24).Value = My.Resources.FormBoltedConnectionsOut_Msg23  'Angolo di inclinazione del piatto deformato

            'Plate
            DGVDetail(Cmp(c), 25).Value = My.Resources.FormBoltedConnectionsOut_Msg24 '"Plate"
            ' Row 26 is left empty for the flanges. The web's row 26 is filled later with
            ' FormBoltedConnectionsOut_Msg35 and JcWeb.
            DGVDetail(Cmp(c), 27).Value = My.Resources.FormBoltedConnectionsOut_Msg25 '"Instertion distance from edge"
            DGVDetail(Cmp(c), 27).Style.Font = BoldFont
            DGVDetail(Cmp(c), 28).Value = My.Resources.FormBoltedConnectionsOut_Msg173 '"Plate"

            'Inserimento area netta terzo gruppo
            DGVDetail(Cmp(c), 29 + Nf).Value = My.Resources.FormBoltedConnectionsOut_Msg27
            ' Row 29 + Nf is the first row after the reserved net-section rows, so this title
            ' moves with Nf. The geometry rows 30 + Nf to 35 + Nf follow it.
            DGVDetail(Cmp(c), 29 + Nf).Style.Font = BoldFont

            'Coefficiente riduttivo area netta
            DGVDetail(Cmp(c), 36 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg28 '"Reduction factor for plate slip"
            ' From here on the rows also carry cuFcw, so the staggered web's 'L (mm)' row at 36 +
            ' Nf never lands on this title.
            DGVDetail(Cmp(c), 36 + Nf + cuFcw).Style.Font = BoldFont
            DGVDetail(Cmp(c), 37 + Nf + cuFcw).Value = "ks"
            ' The c suffix makes μ a Char rather than a String; the cell still displays it as
            ' text.
            DGVDetail(Cmp(c), 38 + Nf + cuFcw).Value = "μ"c
            DGVDetail(Cmp(c), 39 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg28a '"Slip factor"
            DGVDetail(Cmp(c), 39 + Nf + cuFcw).Style.Font = BoldFont

            'Combinazioni SLU --> GW foglio Regole Combinazione
            DGVDetail(Cmp(c), 40 + Nf + cuFcw).Value = "λ = λ1*λ2*λ3*λ4"    'Coefficiente dell'opera di collegamento
            ' The γFf and γMf labels sit at 41 and 42 plus Nf + cuFcw, next to the rounded Ffg and
            ' Fmg values read from the parent form.
            DGVDetail(Cmp(c), 41 + Nf + cuFcw).Value = "γFf" '"γFf"
            DGVDetail(Cmp(c), 42 + Nf + cuFcw).Value = "γMf" '"γMf"
            ' Rows 43 and 45 (plus Nf + cuFcw) label the detail categories of the section and the
            ' plate. Each is followed by a row whose text is chosen by IsGrossSection or
            ' IsGrossPlate.
            DGVDetail(Cmp(c), 43 + Nf + cuFcw).Value = "Δσc " & My.Resources.FormBoltedConnectionsOut_Msg25 & " (N/mm^2)"      '"Detail category"
            DGVDetail(Cmp(c), 44 + Nf + cuFcw).Value = "Δσ" & My.Resources.FormBoltedConnectionsOut_Msg28b                      'Stress amplitude
            DGVDetail(Cmp(c), 45 + Nf + cuFcw).Value = "Δσc " & My.Resources.FormBoltedConnectionsOut_Msg20 & " (N/mm^2)"       '"Detail category"
            DGVDetail(Cmp(c), 46 + Nf + cuFcw).Value = "Δσ" & My.Resources.FormBoltedConnectionsOut_Msg28c                       'Stress amplitude
            If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
               Materials.IsTaglioParteFilet = False And _
               (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then
                ' This label exists only under the bolt fatigue condition; NpreSer = 9 in that
                ' case keeps the preload block below it.
                DGVDetail(Cmp(c), 47 + Nf + cuFcw).Value = "Δτc " & My.Resources.FormBoltedConnectionsOut_Msg15 & " (N/mm^2)"   '"Detail category"
            End If

            'Preserraggio viti
            DGVDetail(Cmp(c), 39 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg29
            ' The preload block runs from 39 to 55 plus Nf + cuFcw + NpreSer. Rows 44, 47, 50 and
            ' 53 head four load groups: SLU (iNEd), the frequent service set (iMEd), the fatigue
            ' maximum and the fatigue minimum (both iVEd). In each group the flanges show only N,
            ' while the web also fills the next two rows with M and V.
            DGVDetail(Cmp(c), 39 + Nf + cuFcw + NpreSer).Style.Font = BoldFont
            DGVDetail(Cmp(c), 40 + Nf + cuFcw + NpreSer).Value = "γM2"
            DGVDetail(Cmp(c), 41 + Nf + cuFcw + NpreSer).Value = "γ" & My.Resources.FormBoltedConnectionsOut_Msg30
            DGVDetail(Cmp(c), 42 + Nf + cuFcw + NpreSer).Value = "γ" & My.Resources.FormBoltedConnectionsOut_Msg31
            DGVDetail(Cmp(c), 43 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg32
            DGVDetail(Cmp(c), 43 + Nf + cuFcw + NpreSer).Style.Font = BoldFont
            DGVDetail(Cmp(c), 44 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg33 '"Maximum load applied on bolts by the 1.15 Fp,CD"
            ' Each of these group titles at 47, 50 and 53 is followed by the same N, M, V pattern
            ' as the SLU group at 44. So the web's rows 48 and 49, 51 and 52, and 54 and 55 hold M
            ' and V for the service, fatigue maximum and fatigue minimum sets.
            DGVDetail(Cmp(c), 47 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg34 '"Shear resistant friction FsRd,ser"
            DGVDetail(Cmp(c), 50 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg34a '"Slip resistance at ULS FsRd,ULS"
            DGVDetail(Cmp(c), 53 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg34b '"FvEd/FsRd,ser Check"

        Next

        '----------------------------------------------------------------------------------------------------------------------------
        'TOP FLANGE
        '----------------------------------------------------------------------------------------------------------------------------

        If (ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalAligned Or
            ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
            ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2) Then
            ' Trapezoidal top flanges get one net-area label per bolt row, numbered from 1, at
            ' rows 29 to 28 + Nfile. Nf was sized to hold the longer of the two flanges' lists.
            For [iF] As Integer = 0 To ConnectTopFl(idCnct).Nfile - 1
                'colonna TopFlange L
                DGVDetail(Cmp(0), 29 + [iF]).Value = My.Resources.FormBoltedConnectionsOut_Msg26 & "," & CStr([iF] + 1) & " (mm^2)"    '"Net plate section"
            Next
        Else
            ' A rectangular layout shows only the minimum net area, so a single label at row 29.
            DGVDetail(Cmp(0), 29).Value = My.Resources.FormBoltedConnectionsOut_Msg26 & " (mm^2)"  '"Net plate section"
        End If

        '----------------------------------------------------------------------------------------------------------------------------
        'BOT FLANGE
        '----------------------------------------------------------------------------------------------------------------------------

        If (ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalAligned Or
            ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
            ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2) Then
            For [iF] As Integer = 0 To ConnectBotFl(idCnct).Nfile - 1
                'colonna BotFlange L
                DGVDetail(Cmp(1), 29 + [iF]).Value = My.Resources.FormBoltedConnectionsOut_Msg26 & "," & CStr([iF] + 1) & " (mm^2)"  '"Net plate section"
            Next
        Else
            ' The bottom flange follows the same pattern in column Cmp(1). The web below always
            ' uses the single label at row 29.
            DGVDetail(Cmp(1), 29).Value = My.Resources.FormBoltedConnectionsOut_Msg26 & " (mm^2)"  '"Net plate section"
        End If

        'Web
        DGVDetail(Cmp(2), 29).Value = My.Resources.FormBoltedConnectionsOut_Msg26 & " (mm^2)"  '"Net plate section"

        '----------------------------------------------------------------------------------------------------------------------------
        'geometria connessione
        '----------------------------------------------------------------------------------------------------------------------------
        For iP As Integer = 0 To 1
            ' The flange geometry order is e1, p1, e2I, e2II and p2 at rows 30 to 34 plus Nf, and
            ' row 35 + Nf is used only by staggered flanges. The statements here are not in row
            ' order, so read the offsets rather than the sequence.
            DGVDetail(Cmp(iP), 31 + Nf).Value = "p1 (mm)"   'interasse file (long)
            DGVDetail(Cmp(iP), 34 + Nf).Value = "p2 (mm)"   'interasse bulloni (trasv)
            DGVDetail(Cmp(iP), 30 + Nf).Value = "e1 (mm)"   'Prima colonna di bulloni (long)
            DGVDetail(Cmp(iP), 32 + Nf).Value = "e2I (mm)"   'Prima colonna di bulloni (trasv)
            DGVDetail(Cmp(iP), 33 + Nf).Value = "e2II (mm)"   'Prima colonna di bulloni (trasv)
        Next


        'Pressioni sul piatto
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' Staggered top flanges add 'L (mm)' at 35 + Nf. The value written later comes
                ' from ConnectTopFl.L and appears only for these same four layouts.
                DGVDetail(Cmp(0), 35 + Nf).Value = "L (mm)" 'Pressioni sul piatto
        End Select

        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail(Cmp(1), 35 + Nf).Value = "L (mm)" 'Pressioni sul piatto
        End Select

        'Web
        DGVDetail(Cmp(2), 30).Value = My.Resources.FormBoltedConnectionsOut_Msg174  'Geometria della connessione
        ' The web has its own order: e1I at 30 + Nf, e1II at 31 + Nf, then p1, e2, p2 and w. So
        ' web p1 and e2 sit one row lower than the flange p1 and e2I, while p2 shares row 34 + Nf.
        ' Row 30 of the web label column carries Msg174.
        DGVDetail(Cmp(2), 32 + Nf).Value = "p1 (mm)" 'interasse file (long)
        DGVDetail(Cmp(2), 34 + Nf).Value = "p2 (mm)" 'interasse bulloni (trasv)
        DGVDetail(Cmp(2), 30 + Nf).Value = "e1I (mm)" 'piatto 1, prima colonna di bulloni (long)
        DGVDetail(Cmp(2), 31 + Nf).Value = "e1II (mm)" 'piatto 2, prima colonna di bulloni (long)
        DGVDetail(Cmp(2), 33 + Nf).Value = "e2 (mm)" 'prima colonna di bulloni (trasv)
        DGVDetail(Cmp(2), 35 + Nf).Value = "w (mm)" 'distanza fra i piatti

        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1
                ' Only the staggered web writes row 36 + Nf, the row that cuFcw keeps the
                ' following titles away from.
                DGVDetail(Cmp(2), 36 + Nf).Value = "L (mm)" 'Pressioni sul piatto
        End Select

        '----------------------------------------------------------------------------------------------------------------------------
        'Verifiche
        '----------------------------------------------------------------------------------------------------------------------------

        DGVDetail(Cmp(2), 26).Value = My.Resources.FormBoltedConnectionsOut_Msg35

        ' The web label column carries four check labels inside the preload block, at 45, 46, 48
        ' and 49 plus Nf + cuFcw + NpreSer. They sit beside the web's M and V values for the SLU
        ' and service groups.
        DGVDetail(Cmp(2), 45 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg36 '"Shear CheckV = VEd/Vb  <= 1"
        DGVDetail(Cmp(2), 46 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg37 '"Bending CheckM = MEd/Mb <= 1"
        DGVDetail(Cmp(2), 48 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg38 '"Horizontal force CheckH = HEd/Hb  <= 1"
        DGVDetail(Cmp(2), 49 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg39

        ' The second set, at 51, 52, 54 and 55, labels the web's M and V rows for the fatigue
        ' maximum and minimum.
        DGVDetail(Cmp(2), 51 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg36a '"Shear CheckV = VEd / Vb  <= 1"
        DGVDetail(Cmp(2), 52 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg37a '"Bending CheckM = MEd / Mb <= 1"
        DGVDetail(Cmp(2), 54 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg38a '"Horizontal force CheckH = HEd / Hb  <= 1"
        DGVDetail(Cmp(2), 55 + Nf + cuFcw + NpreSer).Value = My.Resources.FormBoltedConnectionsOut_Msg39a

        '----------------------------------------------------------------------------------------------------------------------------
        'VALORI
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Category
        DGVDetail("ValTopFlL", 2).Value = Materials.Category
        ' Materials.Category is global, so all three L columns show the same text and the R
        ' columns stay empty on this row.
        DGVDetail("ValWebL", 2).Value = Materials.Category
        DGVDetail("ValBotFlL", 2).Value = Materials.Category
        ' Row 3 shows the section names for each side: NameSzL in the L column and NameSzR in the
        ' R column, each followed by a resource suffix.
        DGVDetail("ValTopFlL", 3).Value = ConnectTopFl(idCnct).NameSzL & My.Resources.FormBoltedConnectionsOut_Msg162
        DGVDetail("ValWebL", 3).Value = ConnectWeb(idCnct).NameSzL & My.Resources.FormBoltedConnectionsOut_Msg162
        DGVDetail("ValBotFlL", 3).Value = ConnectBotFl(idCnct).NameSzL & My.Resources.FormBoltedConnectionsOut_Msg162
        DGVDetail("ValTopFlR", 3).Value = ConnectTopFl(idCnct).NameSzR & My.Resources.FormBoltedConnectionsOut_Msg163
        DGVDetail("ValWebR", 3).Value = ConnectWeb(idCnct).NameSzR & My.Resources.FormBoltedConnectionsOut_Msg163
        DGVDetail("ValBotFlR", 3).Value = ConnectBotFl(idCnct).NameSzR & My.Resources.FormBoltedConnectionsOut_Msg163
        ' Row 5 shows the resource text for the layout, from RectangularAligned as
        ' BoltConnectType0 through TrapezoidalStaggered_2 as BoltConnectType5. A value matching no
        ' case leaves the cell empty.
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType0 '"Double cover plates and friction grip bolts"
            Case CConnection.DistributionType.RectangularStaggered_1
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType1
            Case CConnection.DistributionType.RectangularStaggered_2
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType2
            Case CConnection.DistributionType.TrapezoidalAligned
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType3
            Case CConnection.DistributionType.TrapezoidalStaggered_1
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType4
            Case CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail("ValTopFlL", 5).Value = My.Resources.BoltConnectType5
        End Select
        ' The web has cases only for RectangularAligned and RectangularStaggered_1; any other web
        ' layout leaves row 5 empty.
        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned
                DGVDetail("ValWebL", 5).Value = My.Resources.BoltConnectType0
            Case CConnection.DistributionType.RectangularStaggered_1
                DGVDetail("ValWebL", 5).Value = My.Resources.BoltConnectType1
        End Select

        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType0
            Case CConnection.DistributionType.RectangularStaggered_1
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType1
            Case CConnection.DistributionType.RectangularStaggered_2
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType2
            Case CConnection.DistributionType.TrapezoidalAligned
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType3
            Case CConnection.DistributionType.TrapezoidalStaggered_1
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType4
            Case CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail("ValBotFlL", 5).Value = My.Resources.BoltConnectType5
        End Select

        '----------------------------------------------------------------------------------------------------------------------------
        'Valore TopFlange Materials.Classe e taglio sulla parte filettata
        DGVDetail("ValTopFlL", 6).Value = Materials.Classe
        ' Classe is compared elsewhere against the exact strings 5.6, 8.8 and 10.9, so the stored
        ' text must take that form for the bolt fatigue condition to hold.
        DGVDetail("ValWebL", 6).Value = Materials.Classe
        DGVDetail("ValBotFlL", 6).Value = Materials.Classe
        ' The text on row 7 depends only on IsTaglioParteFilet from the shared Materials, so all
        ' three components always show the same choice.
        If (Materials.IsTaglioParteFilet) Then
            DGVDetail("ValTopFlL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg40
            DGVDetail("ValWebL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg40
            DGVDetail("ValBotFlL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg40
        Else
            DGVDetail("ValTopFlL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg41
            DGVDetail("ValWebL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg41
            DGVDetail("ValBotFlL", 7).Value = My.Resources.FormBoltedConnectionsOut_Msg41
        End If

        'array numerazione file bulloni
        DGVDetail("ValTopFlL", 8).Value = ConnectTopFl(idCnct).StrArrayNbxFila
        ' StrArrayNbxFila is already text and is shown unchanged.
        DGVDetail("ValWebL", 8).Value = ConnectWeb(idCnct).StrArrayNbxFila
        DGVDetail("ValBotFlL", 8).Value = ConnectBotFl(idCnct).StrArrayNbxFila

        'Numero di file di bulloni
        DGVDetail("ValTopFlL", 9).Value = Math.Round(ConnectTopFl(idCnct).Nfile, 0)
        ' Math.Round with a digit count uses banker's rounding by default, so a midpoint goes to
        ' the even digit: 2.5 shows as 2 and 3.5 as 4. This applies to every Math.Round in the
        ' method.
        DGVDetail("ValWebL", 9).Value = Math.Round(ConnectWeb(idCnct).Nfile, 0)
        DGVDetail("ValBotFlL", 9).Value = Math.Round(ConnectBotFl(idCnct).Nfile, 0)

        'Valore TopFlange Nominal diameter
        DGVDetail("ValTopFlL", 10).Value = Math.Round(ConnectTopFl(idCnct).d, 0)
        DGVDetail("ValWebL", 10).Value = Math.Round(ConnectWeb(idCnct).d, 0)
        DGVDetail("ValBotFlL", 10).Value = Math.Round(ConnectBotFl(idCnct).d, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange foro del tassello
        DGVDetail("ValTopFlL", 11).Value = Math.Round(ConnectTopFl(idCnct).d0, 0)
        DGVDetail("ValWebL", 11).Value = Math.Round(ConnectWeb(idCnct).d0, 0)
        DGVDetail("ValBotFlL", 11).Value = Math.Round(ConnectBotFl(idCnct).d0, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange area nominale bullone
        DGVDetail("ValTopFlL", 12).Value = Math.Round(ConnectTopFl(idCnct).Anom, 0)
        DGVDetail("ValWebL", 12).Value = Math.Round(ConnectWeb(idCnct).Anom, 0)
        DGVDetail("ValBotFlL", 12).Value = Math.Round(ConnectBotFl(idCnct).Anom, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange area resistente bullone
        DGVDetail("ValTopFlL", 13).Value = Math.Round(ConnectTopFl(idCnct).Ares, 0)
        DGVDetail("ValWebL", 13).Value = Math.Round(ConnectWeb(idCnct).Ares, 0)
        DGVDetail("ValBotFlL", 13).Value = Math.Round(ConnectBotFl(idCnct).Ares, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange area di taglio bullone
        DGVDetail("ValTopFlL", 14).Value = Math.Round(ConnectTopFl(idCnct).AV, 0)
        DGVDetail("ValWebL", 14).Value = Math.Round(ConnectWeb(idCnct).AV, 0)
        DGVDetail("ValBotFlL", 14).Value = Math.Round(ConnectBotFl(idCnct).AV, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Snervamento Bolt
        DGVDetail("ValTopFlL", 15).Value = Math.Round(ConnectTopFl(idCnct).Materials.fyb, 0)
        ' The bolt strengths are read from each component's own Materials, while most other shared
        ' rows read the global Materials object.
        DGVDetail("ValWebL", 15).Value = Math.Round(ConnectWeb(idCnct).Materials.fyb, 0)
        DGVDetail("ValBotFlL", 15).Value = Math.Round(ConnectBotFl(idCnct).Materials.fyb, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Ultimate resistance Bolt
        DGVDetail("ValTopFlL", 16).Value = Math.Round(ConnectTopFl(idCnct).Materials.ftb, 0)
        DGVDetail("ValWebL", 16).Value = Math.Round(ConnectWeb(idCnct).Materials.ftb, 0)
        DGVDetail("ValBotFlL", 16).Value = Math.Round(ConnectBotFl(idCnct).Materials.ftb, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Ultimate resistance Washer
        DGVDetail("ValTopFlL", 18).Value = Math.Round(ConnectTopFl(idCnct).ftp, 0)
        ' The washer rows put fu on row 18 and fy on row 19, the reverse of the bolt rows, where
        ' fyb is on 15 and fub on 16. The values are each component's ftp and fyp.
        DGVDetail("ValWebL", 18).Value = Math.Round(ConnectWeb(idCnct).ftp, 0)
        DGVDetail("ValBotFlL", 18).Value = Math.Round(ConnectBotFl(idCnct).ftp, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Yielding Washer
        DGVDetail("ValTopFlL", 19).Value = Math.Round(ConnectTopFl(idCnct).fyp, 0)
        DGVDetail("ValWebL", 19).Value = Math.Round(ConnectWeb(idCnct).fyp, 0)
        DGVDetail("ValBotFlL", 19).Value = Math.Round(ConnectBotFl(idCnct).fyp, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Minimum value of the inner diametre of washer
        DGVDetail("ValTopFlL", 20).Value = "---"
        DGVDetail("ValWebL", 20).Value = "---"
        DGVDetail("ValBotFlL", 20).Value = "---"
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Maximum value of the inner diametre of washer
        DGVDetail("ValTopFlL", 21).Value = "---"
        DGVDetail("ValWebL", 21).Value = "---"
        DGVDetail("ValBotFlL", 21).Value = "---"
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Washer Thickness
        DGVDetail("ValTopFlL", 22).Value = Math.Round(ConnectTopFl(idCnct).timbSX, 1)
        ' Washer thickness is shown per side, timbSX in L and timbDX in R. The same two values
        ' later feed Betap for the SX and DX βp rows.
        DGVDetail("ValWebL", 22).Value = Math.Round(ConnectWeb(idCnct).timbSX, 1)
        DGVDetail("ValBotFlL", 22).Value = Math.Round(ConnectBotFl(idCnct).timbSX, 1)
        DGVDetail("ValTopFlR", 22).Value = Math.Round(ConnectTopFl(idCnct).timbDX, 1)
        DGVDetail("ValWebR", 22).Value = Math.Round(ConnectWeb(idCnct).timbDX, 1)
        DGVDetail("ValBotFlR", 22).Value = Math.Round(ConnectBotFl(idCnct).timbDX, 1)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Effective thickness of connected part
        DGVDetail("ValTopFlL", 23).Value = Math.Round(ConnectTopFl(idCnct).tc, 1)
        DGVDetail("ValWebL", 23).Value = Math.Round(ConnectWeb(idCnct).tc, 1)
        DGVDetail("ValBotFlL", 23).Value = Math.Round(ConnectBotFl(idCnct).tc, 1)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Angolo di inclinazione del piatto deformato
        DGVDetail("ValTopFlL", 24).Value = Math.Round(ConnectTopFl(idCnct).Alp, 0)
        DGVDetail("ValWebL", 24).Value = Math.Round(ConnectWeb(idCnct).Alp, 0)
        DGVDetail("ValBotFlL", 24).Value = Math.Round(ConnectBotFl(idCnct).Alp, 0)
        '----------------------------------------------------------------------------------------------------------------------------

        'Valore TopFlange Rotazione rispetto all'asse debole della lamiera ANP
        DGVDetail("ValTopFlL", 25).Value = Math.Round(ConnectTopFl(idCnct).Anp, 0)
        ' Row 25 sits under the 'Plate' label and shows each component's Anp, rounded to a whole
        ' number.
        DGVDetail("ValWebL", 25).Value = Math.Round(ConnectWeb(idCnct).Anp, 0)
        DGVDetail("ValBotFlL", 25).Value = Math.Round(ConnectBotFl(idCnct).Anp, 0)

        'Valore rigidezza vincolo Web --> ConnectWeb(idCnct).JcWeb
        DGVDetail("ValWebL", 26).Value = EngFmt(ConnectWeb(idCnct).JcWeb, 3)

        '----------------------------------------------------------------------------------------------------------------------------
        'geometria connessione
        '----------------------------------------------------------------------------------------------------------------------------

        DGVDetail("ValTopFlL", 28).Value = Math.Round(ConnectTopFl(idCnct).AlSX, 0)
        ' Row 28 shows AlSX in L and AlDX in R for every component.
        DGVDetail("ValWebL", 28).Value = Math.Round(ConnectWeb(idCnct).AlSX, 0)
        DGVDetail("ValBotFlL", 28).Value = Math.Round(ConnectBotFl(idCnct).AlSX, 0)
        DGVDetail("ValTopFlR", 28).Value = Math.Round(ConnectTopFl(idCnct).AlDX, 0)
        DGVDetail("ValWebR", 28).Value = Math.Round(ConnectWeb(idCnct).AlDX, 0)
        DGVDetail("ValBotFlR", 28).Value = Math.Round(ConnectBotFl(idCnct).AlDX, 0)

        ' The web always shows its minimum net areas at row 29, whatever its layout.
        DGVDetail("ValWebL", 29).Value = Math.Round(ConnectWeb(idCnct).AnetSXMin, 0)
        DGVDetail("ValWebR", 29).Value = Math.Round(ConnectWeb(idCnct).AnetDXMin, 0)

        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' Trapezoidal flanges show each bolt row's net area at row 29 + iF, matching the
                ' labels written earlier. AnetSX and AnetDX must therefore have at least Nfile
                ' entries.
                For [iF] As Integer = 0 To ConnectTopFl(idCnct).Nfile - 1
                    DGVDetail("ValTopFlL", 29 + [iF]).Value = Math.Round(ConnectTopFl(idCnct).AnetSX([iF]), 0)
                    DGVDetail("ValTopFlR", 29 + [iF]).Value = Math.Round(ConnectTopFl(idCnct).AnetDX([iF]), 0)
                Next
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                ' Rectangular flanges write only the two minima at row 29, next to the single
                ' label.
                DGVDetail("ValTopFlL", 29).Value = Math.Round(ConnectTopFl(idCnct).AnetSXMin, 0)
                DGVDetail("ValTopFlR", 29).Value = Math.Round(ConnectTopFl(idCnct).AnetDXMin, 0)
        End Select

        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                For [iF] As Integer = 0 To ConnectBotFl(idCnct).Nfile - 1
                    DGVDetail("ValBotFlL", 29 + [iF]).Value = Math.Round(ConnectBotFl(idCnct).AnetSX([iF]), 0)
                    DGVDetail("ValBotFlR", 29 + [iF]).Value = Math.Round(ConnectBotFl(idCnct).AnetDX([iF]), 0)
                Next
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                DGVDetail("ValBotFlL", 29).Value = Math.Round(ConnectBotFl(idCnct).AnetSXMin, 0)
                DGVDetail("ValBotFlR", 29).Value = Math.Round(ConnectBotFl(idCnct).AnetDXMin, 0)
        End Select

        'Verifiche
        DGVDetail("ValWebL", 30).Value = EngFmt(ConnectWeb(idCnct).JnetSXMin, 0)
        ' Row 30 of the web holds JnetSXMin and JnetDXMin. It stays clear of the geometry rows
        ' only while Nf is at least 2.
        DGVDetail("ValWebR", 30).Value = EngFmt(ConnectWeb(idCnct).JnetDXMin, 0)

        'TopFlange first rows
        DGVDetail("ValTopFlL", 30 + Nf).Value = Math.Round(ConnectTopFl(idCnct).e1I, 1)
        ' Geometry values follow the label offsets set earlier: the flanges at 30 to 34 plus Nf,
        ' and the web one row lower from p1 on. Values keep one decimal.
        DGVDetail("ValWebL", 30 + Nf).Value = Math.Round(ConnectWeb(idCnct).e1I, 1)
        DGVDetail("ValBotFlL", 30 + Nf).Value = Math.Round(ConnectBotFl(idCnct).e1I, 1)

        'Web
        DGVDetail("ValWebL", 31 + Nf).Value = Math.Round(ConnectWeb(idCnct).e1II, 1)

        'TopFlange interasse minimo L
        DGVDetail("ValTopFlL", 31 + Nf).Value = Math.Round(ConnectTopFl(idCnct).p1, 1)
        ' The web's p1 goes to 32 + Nf, one row below the flanges' 31 + Nf, matching its label.
        DGVDetail("ValWebL", 32 + Nf).Value = Math.Round(ConnectWeb(idCnct).p1, 1)
        DGVDetail("ValBotFlL", 31 + Nf).Value = Math.Round(ConnectBotFl(idCnct).p1, 1)

        'TopFlange first rows
        DGVDetail("ValTopFlL", 32 + Nf).Value = Math.Round(ConnectTopFl(idCnct).e2I, 1)
        DGVDetail("ValWebL", 33 + Nf).Value = Math.Round(ConnectWeb(idCnct).e2I, 1)
        DGVDetail("ValBotFlL", 32 + Nf).Value = Math.Round(ConnectBotFl(idCnct).e2I, 1)

        'TopFlange interasse minimo L
        DGVDetail("ValTopFlL", 33 + Nf).Value = Math.Round(ConnectTopFl(idCnct).e2II, 1)
        ' Only the flanges have an e2II row; the web's row 33 + Nf holds its e2I under the 'e2
        ' (mm)' label.
        DGVDetail("ValBotFlL", 33 + Nf).Value = Math.Round(ConnectBotFl(idCnct).e2II, 1)

        'TopFlange interasse minimo L
        DGVDetail("ValTopFlL", 34 + Nf).Value = Math.Round(ConnectTopFl(idCnct).p2, 1)
        DGVDetail("ValWebL", 34 + Nf).Value = Math.Round(ConnectWeb(idCnct).p2, 1)
        DGVDetail("ValBotFlL", 34 + Nf).Value = Math.Round(ConnectBotFl(idCnct).p2, 1)

        'Valore passo file bulloni
        DGVDetail("ValWebL", 35 + Nf).Value = Math.Round(ConnectWeb(idCnct).w, 1)

        'Valore passo file bulloni
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' This value is written only for the staggered layouts that also got the 'L (mm)'
                ' label; other layouts leave the row blank.
                DGVDetail("ValTopFlL", 35 + Nf).Value = Math.Round(ConnectTopFl(idCnct).L, 1)
        End Select

        'Valore passo file bulloni
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail("ValBotFlL", 35 + Nf).Value = Math.Round(ConnectBotFl(idCnct).L, 1)
        End Select

        'Valore passo file bulloni
        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1
                ' The web writes L at 36 + Nf only for RectangularStaggered_1, the row that cuFcw
                ' made room for.
                DGVDetail("ValWebL", 36 + Nf).Value = Math.Round(ConnectWeb(idCnct).L, 1)
        End Select


        'Coefficiente riduttivo area netta
        DGVDetail("ValTopFlL", 37 + Nf + cuFcw).Value = Math.Round(Materials.ks, 2)
        ' ks and mu are shared Materials values repeated in the three L columns; the R columns
        ' stay blank because there is no separate right-side value.
        DGVDetail("ValWebL", 37 + Nf + cuFcw).Value = Math.Round(Materials.ks, 2)
        DGVDetail("ValBotFlL", 37 + Nf + cuFcw).Value = Math.Round(Materials.ks, 2)

        DGVDetail("ValTopFlL", 38 + Nf + cuFcw).Value = Math.Round(Materials.mu, 2)
        DGVDetail("ValWebL", 38 + Nf + cuFcw).Value = Math.Round(Materials.mu, 2)
        DGVDetail("ValBotFlL", 38 + Nf + cuFcw).Value = Math.Round(Materials.mu, 2)

        'Combinazioni SLU --> GW foglio Regole Combinazione
        DGVDetail("ValTopFlL", 40 + Nf + cuFcw).Value = Math.Round(ConnectTopFl(idCnct).SezL.LambdaCarpMom, 2)
        ' λ is taken from the left section of each component only (SezL.LambdaCarpMom), so no R
        ' value is written on this row.
        DGVDetail("ValWebL", 40 + Nf + cuFcw).Value = Math.Round(ConnectWeb(idCnct).SezL.LambdaCarpMom, 2)
        DGVDetail("ValBotFlL", 40 + Nf + cuFcw).Value = Math.Round(ConnectBotFl(idCnct).SezL.LambdaCarpMom, 2)

        ' Ffg and Fmg are rounded to two decimals for display only. The fatigue section uses the
        ' unrounded values, so 1.3456 shows as 1.35 but is applied as 1.3456.
        DGVDetail("ValTopFlL", 41 + Nf + cuFcw).Value = Math.Round(Ffg, 2)
        DGVDetail("ValWebL", 41 + Nf + cuFcw).Value = Math.Round(Ffg, 2)
        DGVDetail("ValBotFlL", 41 + Nf + cuFcw).Value = Math.Round(Ffg, 2)

        DGVDetail("ValTopFlL", 42 + Nf + cuFcw).Value = Math.Round(Fmg, 2)
        DGVDetail("ValWebL", 42 + Nf + cuFcw).Value = Math.Round(Fmg, 2)
        DGVDetail("ValBotFlL", 42 + Nf + cuFcw).Value = Math.Round(Fmg, 2)

        ' DSigmaSec and DSigmaPlate are shown as they are here, and the fatigue section divides
        ' them by Fmg to get ΔσRd. Example: DSigmaSec = 71 with Fmg = 1.35 gives 52.6 at n_n06 +
        ' 3.
        DGVDetail("ValTopFlL", 43 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaSec, 0)
        DGVDetail("ValWebL", 43 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaSec, 0)
        DGVDetail("ValBotFlL", 43 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaSec, 0)

        ' The row after each detail category shows Msg40a or Msg41a. For the section the choice
        ' comes from IsGrossSection, and for the plate, two rows lower, from IsGrossPlate.
        If Materials.IsGrossSection Then
            DGVDetail("ValTopFlL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
            DGVDetail("ValWebL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
            DGVDetail("ValBotFlL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
        Else
            DGVDetail("ValTopFlL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
            DGVDetail("ValWebL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
            DGVDetail("ValBotFlL", 44 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
        End If

        DGVDetail("ValTopFlL", 45 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaPlate, 0)
        DGVDetail("ValWebL", 45 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaPlate, 0)
        DGVDetail("ValBotFlL", 45 + Nf + cuFcw).Value = Math.Round(Materials.DSigmaPlate, 0)

        If Materials.IsGrossPlate Then
            DGVDetail("ValTopFlL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
            DGVDetail("ValWebL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
            DGVDetail("ValBotFlL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg40a
        Else
            DGVDetail("ValTopFlL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
            DGVDetail("ValWebL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
            DGVDetail("ValBotFlL", 46 + Nf + cuFcw).Value = My.Resources.FormBoltedConnectionsOut_Msg41a
        End If
        If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
            Materials.IsTaglioParteFilet = False And _
            (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then
            ' This is written only under the bolt fatigue condition, matching the label on the
            ' same row. Otherwise NpreSer is 8 and this row is the preload block title.
            DGVDetail("ValTopFlL", 47 + Nf + cuFcw).Value = Math.Round(Materials.DtauBolt, 0)
            DGVDetail("ValWebL", 47 + Nf + cuFcw).Value = Math.Round(Materials.DtauBolt, 0)
            DGVDetail("ValBotFlL", 47 + Nf + cuFcw).Value = Math.Round(Materials.DtauBolt, 0)
        End If

        'Combinazione SLU per lo S.S.
        DGVDetail("ValTopFlL", 40 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM2, 2)     '<-- GW: GammaM2
        ' The three partial factors land on rows 40 to 42 of the preload block, rounded to two
        ' decimals, in the L columns only.
        DGVDetail("ValWebL", 40 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM2, 2)      '<-- GW: GammaM2
        DGVDetail("ValBotFlL", 40 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM2, 2)     '<-- GW: GammaM2

        'Combinazione SLE
        DGVDetail("ValTopFlL", 41 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLU, 2)    '<-- GW: GammaM3,SLU
        DGVDetail("ValWebL", 41 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLU, 2)     '<-- GW: GammaM3,SLU
        DGVDetail("ValBotFlL", 41 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLU, 2)    '<-- GW: GammaM3,SLU

        'Combinazione SLE
        DGVDetail("ValTopFlL", 42 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLE, 2)    '<-- GW: GammaM3,SLE
        DGVDetail("ValWebL", 42 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLE, 2)     '<-- GW: GammaM3,SLE
        DGVDetail("ValBotFlL", 42 + Nf + cuFcw + NpreSer).Value = Math.Round(Materials.GammaM3SLE, 2)    '<-- GW: GammaM3,SLE

        'SLU statiche
        DGVDetail("ValTopFlL", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).NEdSX(iNEd), 3)   'NEdSX
        ' SLU group: each component shows NEd on both sides at iNEd. For the web, the next two
        ' rows add MEd and VEd.
        DGVDetail("ValWebL", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).NEdSX(iNEd), 3)     'NEdSX
        DGVDetail("ValBotFlL", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).NEdSX(iNEd), 3)   'NEdSX
        DGVDetail("ValTopFlR", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).NEdDX(iNEd), 3)   'NEdDX
        DGVDetail("ValWebR", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).NEdDX(iNEd), 3)     'NEdDX
        DGVDetail("ValBotFlR", 44 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).NEdDX(iNEd), 3)   'NEdDX

        'SLE Frequenti
        DGVDetail("ValTopFlL", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).NEdSX(iMEd), 3)   'NEdSX
        ' The service group reads the same NEdSX/NEdDX arrays, but at iMEd instead of iNEd.
        DGVDetail("ValWebL", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).NEdSX(iMEd), 3)     'NEdSX
        DGVDetail("ValBotFlL", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).NEdSX(iMEd), 3)   'NEdSX
        DGVDetail("ValTopFlR", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).NEdDX(iMEd), 3)   'NEdDX
        DGVDetail("ValWebR", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).NEdDX(iMEd), 3)     'NEdDX
        DGVDetail("ValBotFlR", 47 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).NEdDX(iMEd), 3)   'NEdDX

        'Web
        DGVDetail("ValWebL", 45 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).MEdSX(iNEd) / 1000, 3)     'MEdSX
        ' Web moments are divided by 1000 before display, matching the N*m unit in the web moment
        ' labels. MEdSX and MEdDX are read at iNEd here and at iMEd three rows lower.
        DGVDetail("ValWebR", 45 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).MEdDX(iNEd) / 1000, 3)     'MEdDX

        'Web
        DGVDetail("ValWebL", 48 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).MEdSX(iMEd) / 1000, 3)     'MEdSX
        DGVDetail("ValWebR", 48 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).MEdDX(iMEd) / 1000, 3)     'MEdDX

        'Carichi verticali
        DGVDetail("ValWebL", 46 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).absVEdSX(iNEd), 3)     'VedSX
        ' VEd for the SLU and service rows comes from absVEdSX and absVEdDX at the matching index.
        DGVDetail("ValWebR", 46 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).absVEdDX(iNEd), 3)     'VedDX

        DGVDetail("ValWebL", 49 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).absVEdSX(iMEd), 3)     'VedSX
        DGVDetail("ValWebR", 49 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).absVEdDX(iMEd), 3)     'VedDX

        'SLU per il fattore di fatica

        'NEdmax
        DGVDetail("ValTopFlL", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).Fat_NEdSXmax(iVEd), 3)   'NEdSX
        ' The fatigue rows read separate Fat_ arrays at iVEd: the maximum N on row 50 and the
        ' minimum N on row 53, per side.
        DGVDetail("ValWebL", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_NEdSXmax(iVEd), 3)     'NEdSX
        DGVDetail("ValBotFlL", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).Fat_NEdSXmax(iVEd), 3)   'NEdSX
        DGVDetail("ValTopFlR", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).Fat_NEdDXmax(iVEd), 3)   'NEdDX
        DGVDetail("ValWebR", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_NEdDXmax(iVEd), 3)     'NEdDX
        DGVDetail("ValBotFlR", 50 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).Fat_NEdDXmax(iVEd), 3)   'NEdDX

        'NEdmin
        DGVDetail("ValTopFlL", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).Fat_NEdSXmin(iVEd), 3)   'NEdSX
        DGVDetail("ValWebL", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_NEdSXmin(iVEd), 3)     'NEdSX
        DGVDetail("ValBotFlL", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).Fat_NEdSXmin(iVEd), 3)   'NEdSX
        DGVDetail("ValTopFlR", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectTopFl(idCnct).Fat_NEdDXmin(iVEd), 3)   'NEdDX
        DGVDetail("ValWebR", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_NEdDXmin(iVEd), 3)     'NEdDX
        DGVDetail("ValBotFlR", 53 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectBotFl(idCnct).Fat_NEdDXmin(iVEd), 3)   'NEdDX

        'MEdmax
        DGVDetail("ValWebL", 51 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_MEdSXmax(iVEd) / 1000, 3)     'MEdSX
        DGVDetail("ValWebR", 51 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_MEdDXmax(iVEd) / 1000, 3)     'MEdDX

        'MEdmin
        DGVDetail("ValWebL", 54 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_MEdSXmin(iVEd) / 1000, 3)     'MEdSX
        DGVDetail("ValWebR", 54 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).Fat_MEdDXmin(iVEd) / 1000, 3)     'MEdDX

        'VEdmax
        DGVDetail("ValWebL", 52 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).SezL.Comb(iVEd).V_max, 3)     'VEdSX
        ' Unlike the fatigue N and M rows, the web's V maximum and minimum come straight from the
        ' per-section combination records SezL.Comb(iVEd) and SezR.Comb(iVEd), left section to L
        ' and right section to R.
        DGVDetail("ValWebR", 52 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).SezR.Comb(iVEd).V_max, 3)     'VEdDX

        'VEdmin
        DGVDetail("ValWebL", 55 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).SezL.Comb(iVEd).V_min, 3)     'VEdSX
        DGVDetail("ValWebR", 55 + Nf + cuFcw + NpreSer).Value = EngFmt(ConnectWeb(idCnct).SezR.Comb(iVEd).V_min, 3)     'VEdDX

        '-----------------------------------------------------------------------------------------------------------------------------
        'Verifiche lamiera bullonata
        '-----------------------------------------------------------------------------------------------------------------------------

        'Dati
        For c As Integer = 0 To 2

            ' The geometric limit checks start at n_n01A = N. The labels are the same for all
            ' three components, except the p1 min, p2 min and L rows, which depend on layout and
            ' are written after this loop.
            DGVDetail(Cmp(c), n_n01A).Value = My.Resources.FormBoltedConnectionsOut_Msg42
            DGVDetail(Cmp(c), n_n01A).Style.Font = BoldFont

            '1° FILA
            DGVDetail(Cmp(c), n_n01A + 1).Value = "e1 min = 1.2d0 (mm)"    'condizione minima e1
            ' Row layout: e1 min, e1 max and check at + 1 to + 3; e2 at + 4 to + 6; p1 min, max
            ' and check at + 7 to + 9; p2 at + 10 to + 12; L min and check at + 13 and + 14.
            DGVDetail(Cmp(c), n_n01A + 2).Value = "e1 max = 4t+40 (mm)" 'condizioni limiti
            DGVDetail(Cmp(c), n_n01A + 3).Value = "Check e1" 'Check per la condizione e1

            '2° COLONNA
            DGVDetail(Cmp(c), n_n01A + 4).Value = "e2 min = 1.2d0 (mm)"    'condizione minima e2
            DGVDetail(Cmp(c), n_n01A + 5).Value = "e2 max = 4t+40 (mm)" 'condizioni limiti 
            DGVDetail(Cmp(c), n_n01A + 6).Value = "Check e2" 'Check per la condizione e2

            '2° FILA
            DGVDetail(Cmp(c), n_n01A + 8).Value = "p1 max = min(14t;200) (mm)" 'condizione interasse fila
            DGVDetail(Cmp(c), n_n01A + 9).Value = "Check p1" 'Check per la condizione p1
            '2° COLONNA
            DGVDetail(Cmp(c), n_n01A + 11).Value = "p2 max = min(14t;200) (mm)" 'condizione interasse colonna
            DGVDetail(Cmp(c), n_n01A + 12).Value = "Check p2" 'Check per la condizione p2


        Next

        'Interasse trasversale delle file
        Select Case ConnectTopFl(idCnct).DistrType
            ' Aligned flanges get the 2.4d0 label for p2 min and staggered ones the 1.2d0 label.
            ' The label is text only; the number beside it is p2LimMin, so the two can disagree if
            ' one changes alone.
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                DGVDetail(Cmp(0), n_n01A + 10).Value = "p2 min = 2.4d0 (mm)"
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail(Cmp(0), n_n01A + 10).Value = "p2 min = 1.2d0 (mm)"
        End Select
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                DGVDetail(Cmp(1), n_n01A + 10).Value = "p2 min = 2.4d0 (mm)"
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail(Cmp(1), n_n01A + 10).Value = "p2 min = 1.2d0 (mm)"
        End Select
        ' The web's p2 min label is the same for both web layouts.
        DGVDetail(Cmp(2), n_n01A + 10).Value = "p2 min = 2.4d0 (mm)"

        For c As Integer = 0 To 1
            ' Both flanges get the 2.2d0 label for p1 min whatever their layout. The web's label
            ' depends on its layout, set just below.
            DGVDetail(Cmp(c), n_n01A + 7).Value = "p1 min = 2.2d0 (mm)"    'condizione minima interasse fila
        Next
        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned
                ' A web layout outside these two cases leaves its p1 min label empty.
                DGVDetail(Cmp(2), n_n01A + 7).Value = "p1 min = 2.4d0 (mm)"    'condizione minima interasse fila
            Case CConnection.DistributionType.RectangularStaggered_1
                DGVDetail(Cmp(2), n_n01A + 7).Value = "p1 min = 1.2d0 (mm)"    'condizione minima interasse fila
        End Select

        'check ultime file
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' Only staggered layouts fill N + 13 and N + 14, the two extra rows that raised
                ' NTF to 16.
                DGVDetail(Cmp(0), n_n01A + 13).Value = "L min = 2.4d0 (mm)"    'condizione minima passo L
                DGVDetail(Cmp(0), n_n01A + 14).Value = "Check L"    'Check minima passo L
        End Select
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail(Cmp(1), n_n01A + 13).Value = "L min = 2.4d0 (mm)"    'condizione minima passo L
                DGVDetail(Cmp(1), n_n01A + 14).Value = "Check L"    'Check minima passo L
        End Select
        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1
                ' For the web only RectangularStaggered_1 gets the L rows, consistent with NTF and
                ' cuFcw.
                DGVDetail(Cmp(2), n_n01A + 13).Value = "L min = 2.4d0 (mm)"    'condizione minima passo L
                DGVDetail(Cmp(2), n_n01A + 14).Value = "Check L"    'Check minima passo L
        End Select

        '-----------------------------------------------------------------------------------------------------------------------------
        'valori e conclusioni
        '-----------------------------------------------------------------------------------------------------------------------------
        'TopFlange
        'e1 min
        DGVDetail("ValTopFlL", n_n01A + 1).Value = Math.Round(ConnectTopFl(idCnct).e1LimMin, 0)
        ' Limits are rounded to whole millimetres, while the geometry values above keep one
        ' decimal, so an e1 of 24.6 can appear next to a limit shown as 24.
        DGVDetail("ValWebL", n_n01A + 1).Value = Math.Round(ConnectWeb(idCnct).e1LimMin, 0)
        DGVDetail("ValBotFlL", n_n01A + 1).Value = Math.Round(ConnectBotFl(idCnct).e1LimMin, 0)

        'e1 max
        DGVDetail("ValTopFlL", n_n01A + 2).Value = Math.Round(ConnectTopFl(idCnct).e1LimMax, 0)
        DGVDetail("ValWebL", n_n01A + 2).Value = Math.Round(ConnectWeb(idCnct).e1LimMax, 0)
        DGVDetail("ValBotFlL", n_n01A + 2).Value = Math.Round(ConnectBotFl(idCnct).e1LimMax, 0)

        'Check e1
        DGVDetail("ValTopFlL", n_n01A + 3).Value = ConnectTopFl(idCnct).IsCheckDimLime1
        ' Check cells hold the Boolean itself, so the grid shows True or False, and the color
        ' repeats the same result.
        DGVDetail("ValWebL", n_n01A + 3).Value = ConnectWeb(idCnct).IsCheckDimLime1
        DGVDetail("ValBotFlL", n_n01A + 3).Value = ConnectBotFl(idCnct).IsCheckDimLime1

        ' Each component is colored from its own flag, and only in the L column, because the
        ' geometric checks have no per-side value.
        If (ConnectTopFl(idCnct).IsCheckDimLime1) Then
            DGVDetail("ValTopFlL", n_n01A + 3).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n01A + 3).Style.ForeColor = Color.Red
        End If
        If (ConnectWeb(idCnct).IsCheckDimLime1) Then
            DGVDetail("ValWebL", n_n01A + 3).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n01A + 3).Style.ForeColor = Color.Red
        End If
        If (ConnectBotFl(idCnct).IsCheckDimLime1) Then
            DGVDetail("ValBotFlL", n_n01A + 3).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n01A + 3).Style.ForeColor = Color.Red
        End If

        'e2 min
        DGVDetail("ValTopFlL", n_n01A + 4).Value = Math.Round(ConnectTopFl(idCnct).e2LimMin, 0)
        DGVDetail("ValWebL", n_n01A + 4).Value = Math.Round(ConnectWeb(idCnct).e2LimMin, 0)
        DGVDetail("ValBotFlL", n_n01A + 4).Value = Math.Round(ConnectBotFl(idCnct).e2LimMin, 0)

        'e2 max
        DGVDetail("ValTopFlL", n_n01A + 5).Value = Math.Round(ConnectTopFl(idCnct).e2LimMax, 0)
        DGVDetail("ValWebL", n_n01A + 5).Value = Math.Round(ConnectWeb(idCnct).e2LimMax, 0)
        DGVDetail("ValBotFlL", n_n01A + 5).Value = Math.Round(ConnectBotFl(idCnct).e2LimMax, 0)

        'Check e2
        DGVDetail("ValTopFlL", n_n01A + 6).Value = ConnectTopFl(idCnct).IsCheckDimLime2
        DGVDetail("ValWebL", n_n01A + 6).Value = ConnectWeb(idCnct).IsCheckDimLime2
        DGVDetail("ValBotFlL", n_n01A + 6).Value = ConnectBotFl(idCnct).IsCheckDimLime2

        If (ConnectTopFl(idCnct).IsCheckDimLime2) Then
            DGVDetail("ValTopFlL", n_n01A + 6).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n01A + 6).Style.ForeColor = Color.Red
        End If
        If (ConnectWeb(idCnct).IsCheckDimLime2) Then
            DGVDetail("ValWebL", n_n01A + 6).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n01A + 6).Style.ForeColor = Color.Red
        End If
        If (ConnectBotFl(idCnct).IsCheckDimLime2) Then
            DGVDetail("ValBotFlL", n_n01A + 6).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n01A + 6).Style.ForeColor = Color.Red
        End If
        '--------------------------------------------------------------------------------------------------------
        'p1 min
        DGVDetail("ValTopFlL", n_n01A + 7).Value = Math.Round(ConnectTopFl(idCnct).p1LimMin, 0)
        DGVDetail("ValWebL", n_n01A + 7).Value = Math.Round(ConnectWeb(idCnct).p1LimMin, 0)
        DGVDetail("ValBotFlL", n_n01A + 7).Value = Math.Round(ConnectBotFl(idCnct).p1LimMin, 0)

        'p1 max
        DGVDetail("ValTopFlL", n_n01A + 8).Value = Math.Round(ConnectTopFl(idCnct).p1LimMax, 0)
        DGVDetail("ValWebL", n_n01A + 8).Value = Math.Round(ConnectWeb(idCnct).p1LimMax, 0)
        DGVDetail("ValBotFlL", n_n01A + 8).Value = Math.Round(ConnectBotFl(idCnct).p1LimMax, 0)

        'Check p1 
        DGVDetail("ValTopFlL", n_n01A + 9).Value = IIf(ConnectTopFl(idCnct).p1 > 0, ConnectTopFl(idCnct).IsCheckDimLimp1, "NA")
        ' IIf evaluates both arguments before choosing and returns an Object: the Boolean when p1
        ' > 0, otherwise the text NA. The color below is still taken from IsCheckDimLimp1 alone,
        ' so an NA cell is colored as well.
        DGVDetail("ValWebL", n_n01A + 9).Value = IIf(ConnectWeb(idCnct).p1 > 0, ConnectWeb(idCnct).IsCheckDimLimp1, "NA")
        DGVDetail("ValBotFlL", n_n01A + 9).Value = IIf(ConnectBotFl(idCnct).p1 > 0, ConnectBotFl(idCnct).IsCheckDimLimp1, "NA")
        If (ConnectTopFl(idCnct).IsCheckDimLimp1) Then
            DGVDetail("ValTopFlL", n_n01A + 9).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n01A + 9).Style.ForeColor = Color.Red
        End If
        If (ConnectWeb(idCnct).IsCheckDimLimp1) Then
            DGVDetail("ValWebL", n_n01A + 9).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n01A + 9).Style.ForeColor = Color.Red
        End If
        If (ConnectBotFl(idCnct).IsCheckDimLimp1) Then
            DGVDetail("ValBotFlL", n_n01A + 9).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n01A + 9).Style.ForeColor = Color.Red
        End If

        '----------------------------------------------------------------------------------------------------------
        'p2 min
        DGVDetail("ValTopFlL", n_n01A + 10).Value = Math.Round(ConnectTopFl(idCnct).p2LimMin, 0)
        DGVDetail("ValWebL", n_n01A + 10).Value = Math.Round(ConnectWeb(idCnct).p2LimMin, 0)
        DGVDetail("ValBotFlL", n_n01A + 10).Value = Math.Round(ConnectBotFl(idCnct).p2LimMin, 0)

        'p2 max
        DGVDetail("ValTopFlL", n_n01A + 11).Value = Math.Round(ConnectTopFl(idCnct).p2LimMax, 0)
        DGVDetail("ValWebL", n_n01A + 11).Value = Math.Round(ConnectWeb(idCnct).p2LimMax, 0)
        DGVDetail("ValBotFlL", n_n01A + 11).Value = Math.Round(ConnectBotFl(idCnct).p2LimMax, 0)

        'Check p2
        DGVDetail("ValTopFlL", n_n01A + 12).Value = IIf(ConnectTopFl(idCnct).p2 > 0, ConnectTopFl(idCnct).IsCheckDimLimp2, "NA")
        ' The same pattern applies to p2, with NA shown when p2 is not positive.
        DGVDetail("ValWebL", n_n01A + 12).Value = IIf(ConnectWeb(idCnct).p2 > 0, ConnectWeb(idCnct).IsCheckDimLimp2, "NA")
        DGVDetail("ValBotFlL", n_n01A + 12).Value = IIf(ConnectBotFl(idCnct).p2 > 0, ConnectBotFl(idCnct).IsCheckDimLimp2, "NA")
        If (ConnectTopFl(idCnct).IsCheckDimLimp2) Then
            DGVDetail("ValTopFlL", n_n01A + 12).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n01A + 12).Style.ForeColor = Color.Red
        End If
        If (ConnectWeb(idCnct).IsCheckDimLimp2) Then
            DGVDetail("ValWebL", n_n01A + 12).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n01A + 12).Style.ForeColor = Color.Red
        End If
        If (ConnectBotFl(idCnct).IsCheckDimLimp2) Then
            DGVDetail("ValBotFlL", n_n01A + 12).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n01A + 12).Style.ForeColor = Color.Red
        End If

        '----------------------------------------------------------------------------------------------------------
        'L min
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' L limits keep one decimal, unlike the whole-number limits earlier in this block.
                DGVDetail("ValTopFlL", n_n01A + 13).Value = Math.Round(ConnectTopFl(idCnct).LLimMin, 1)
                'Check passo L
                DGVDetail("ValTopFlL", n_n01A + 14).Value = ConnectTopFl(idCnct).IsCheckDimLimL
                If (ConnectTopFl(idCnct).IsCheckDimLimL) Then
                    DGVDetail("ValTopFlL", n_n01A + 14).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValTopFlL", n_n01A + 14).Style.ForeColor = Color.Red
                End If
        End Select
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                DGVDetail("ValBotFlL", n_n01A + 13).Value = Math.Round(ConnectBotFl(idCnct).LLimMin, 1)
                'Check passo L
                DGVDetail("ValBotFlL", n_n01A + 14).Value = ConnectBotFl(idCnct).IsCheckDimLimL
                If (ConnectBotFl(idCnct).IsCheckDimLimL) Then
                    DGVDetail("ValBotFlL", n_n01A + 14).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValBotFlL", n_n01A + 14).Style.ForeColor = Color.Red
                End If
        End Select

        Select Case ConnectWeb(idCnct).DistrType
            Case CConnection.DistributionType.RectangularStaggered_1
                ' The web fills these rows only for RectangularStaggered_1, the same case that
                ' added its L label.
                DGVDetail("ValWebL", n_n01A + 13).Value = Math.Round(ConnectWeb(idCnct).LLimMin, 1)
                'Check passo L
                DGVDetail("ValWebL", n_n01A + 14).Value = ConnectWeb(idCnct).IsCheckDimLimL
                If (ConnectWeb(idCnct).IsCheckDimLimL) Then
                    DGVDetail("ValWebL", n_n01A + 14).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValWebL", n_n01A + 14).Style.ForeColor = Color.Red
                End If
        End Select

        '-----------------------------------------------------------------------------------------------------------------------------
        'Verifiche SLU solo per CNR e EN1993
        '-----------------------------------------------------------------------------------------------------------------------------

        Select Case Materials.IdCategory
            ' Category 2 shows no SLU bolt shear block, and Nf_Bp is 0 for it, so n_n02 equals
            ' n_n01 and the bearing section starts here instead.
            Case 2
            Case 0, 1
                ' Rows + 1, + 2, + 12 and + 13 have the same labels for all components. Row + 11
                ' is FvEd for all, with different formulas for the flanges and the web. Rows + 3
                ' to + 10 are web only.
                For c As Integer = 0 To 2

                    DGVDetail(Cmp(c), n_n01).Value = My.Resources.FormBoltedConnectionsOut_Msg43
                    DGVDetail(Cmp(c), n_n01).Style.Font = BoldFont
                    'Verifiche al taglio SLU
                    DGVDetail(Cmp(c), n_n01 + 1).Value = "αv"
                    ' By the formula in this label, d = 20 and tp = 10 give 9*20/(8*20+30) =
                    ' 180/190 ≈ 0.947, below the cap of 1.
                    DGVDetail(Cmp(c), n_n01 + 2).Value = "βp = 9*d/(8*d+3*tp) (<=1)"

                    'FvRD
                    DGVDetail(Cmp(c), n_n01 + 12).Value = "FvRd = βp*αV*fub*AVb/γM2 (N)"
                    DGVDetail(Cmp(c), n_n01 + 13).Value = "cuFv = FvEd/FvRd"

                Next

                ' The flanges carry pure axial force, so their FvEd label splits |NEd| over the
                ' bolts and the two shear planes, as the formula states.
                For c As Integer = 0 To 1
                    'FvEd
                    DGVDetail(Cmp(c), n_n01 + 11).Value = "FvEd = |NEd|/2/Nb (N)"
                Next

                'Sforzo normale
                DGVDetail(Cmp(2), n_n01 + 3).Value = "Mb = |MEd|+|VEd|*u (N*m)"
                ' The web chain builds the bolt force step by step: Mb, then the polar term Jb,
                ' then the vertical parts V1b and V2b and their sum Vb, then the horizontal parts
                ' H1b, H2b and Hb, and finally FvEd on row + 11.
                DGVDetail(Cmp(2), n_n01 + 4).Value = "Jb (mm^2)"
                DGVDetail(Cmp(2), n_n01 + 5).Value = "V1b = |VEd|/Nb (N)"
                DGVDetail(Cmp(2), n_n01 + 6).Value = "V2b = Mb/Jb*xmaxb (N)"
                DGVDetail(Cmp(2), n_n01 + 7).Value = "Vb=V1b+V2b (N)"
                DGVDetail(Cmp(2), n_n01 + 8).Value = "H1b = |NEd|/Nb (N)"
                DGVDetail(Cmp(2), n_n01 + 9).Value = "H2b = Mb/Jb*ymaxb (N)"
                DGVDetail(Cmp(2), n_n01 + 10).Value = "Hb=H1b+H2b (N)"
                ' By this label, Vb = 3000 N and Hb = 4000 N give FvEd = √(9e6 + 16e6)/2 = 5000/2
                ' = 2500 N.
                DGVDetail(Cmp(2), n_n01 + 11).Value = "FvEd = ((Vb^2+Hb^2)^0.5)/2 (N)"

                'TopFlange
                'alfav
                DGVDetail("ValTopFlL", n_n01 + 1).Value = Math.Round(ConnectTopFl(idCnct).Materials.AlfaV, 3)
                ' αv comes from each component's own Materials and is a single value per
                ' component, so only the L column is filled.
                DGVDetail("ValWebL", n_n01 + 1).Value = Math.Round(ConnectWeb(idCnct).Materials.AlfaV, 3)
                DGVDetail("ValBotFlL", n_n01 + 1).Value = Math.Round(ConnectBotFl(idCnct).Materials.AlfaV, 3)

                'TopFlange - bPr
                DGVDetail("ValTopFlL", n_n01 + 2).Value = Math.Round(ConnectTopFl(idCnct).Betap(ConnectTopFl(idCnct).d, ConnectTopFl(idCnct).timbSX), 3)
                ' Betap is called once per side with the shared d and that side's thickness:
                ' timbSX for L and timbDX for R.
                DGVDetail("ValWebL", n_n01 + 2).Value = Math.Round(ConnectWeb(idCnct).Betap(ConnectWeb(idCnct).d, ConnectWeb(idCnct).timbSX), 3)
                DGVDetail("ValBotFlL", n_n01 + 2).Value = Math.Round(ConnectBotFl(idCnct).Betap(ConnectBotFl(idCnct).d, ConnectBotFl(idCnct).timbSX), 3)
                DGVDetail("ValTopFlR", n_n01 + 2).Value = Math.Round(ConnectTopFl(idCnct).Betap(ConnectTopFl(idCnct).d, ConnectTopFl(idCnct).timbDX), 3)
                DGVDetail("ValWebR", n_n01 + 2).Value = Math.Round(ConnectWeb(idCnct).Betap(ConnectWeb(idCnct).d, ConnectWeb(idCnct).timbDX), 3)
                DGVDetail("ValBotFlR", n_n01 + 2).Value = Math.Round(ConnectBotFl(idCnct).Betap(ConnectBotFl(idCnct).d, ConnectBotFl(idCnct).timbDX), 3)

                'Carichi per lo SLU
                DGVDetail("ValTopFlL", n_n01 + 11).Value = EngFmt(ConnectTopFl(idCnct).FvEdSX(iNEd), 3)
                DGVDetail("ValWebL", n_n01 + 11).Value = EngFmt(ConnectWeb(idCnct).FvEdSX(iNEd), 3)
                DGVDetail("ValBotFlL", n_n01 + 11).Value = EngFmt(ConnectBotFl(idCnct).FvEdSX(iNEd), 3)
                DGVDetail("ValTopFlR", n_n01 + 11).Value = EngFmt(ConnectTopFl(idCnct).FvEdDX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 11).Value = EngFmt(ConnectWeb(idCnct).FvEdDX(iNEd), 3)
                DGVDetail("ValBotFlR", n_n01 + 11).Value = EngFmt(ConnectBotFl(idCnct).FvEdDX(iNEd), 3)

                ' FvRd is one value per side and does not depend on the combination index, while
                ' FvEd and the ratio are indexed by iNEd.
                DGVDetail("ValTopFlL", n_n01 + 12).Value = EngFmt(ConnectTopFl(idCnct).FvRdSX, 3)
                DGVDetail("ValWebL", n_n01 + 12).Value = EngFmt(ConnectWeb(idCnct).FvRdSX, 3)
                DGVDetail("ValBotFlL", n_n01 + 12).Value = EngFmt(ConnectBotFl(idCnct).FvRdSX, 3)
                DGVDetail("ValTopFlR", n_n01 + 12).Value = EngFmt(ConnectTopFl(idCnct).FvRdDX, 3)
                DGVDetail("ValWebR", n_n01 + 12).Value = EngFmt(ConnectWeb(idCnct).FvRdDX, 3)
                DGVDetail("ValBotFlR", n_n01 + 12).Value = EngFmt(ConnectBotFl(idCnct).FvRdDX, 3)

                ' The ratio cells are colored by cuFv <= 1: exactly 1 is green and 1.001 is red. A
                ' NaN ratio fails the test and shows red.
                DGVDetail("ValTopFlL", n_n01 + 13).Value = Math.Round(ConnectTopFl(idCnct).cuFvSX(iNEd), 3)
                DGVDetail("ValWebL", n_n01 + 13).Value = Math.Round(ConnectWeb(idCnct).cuFvSX(iNEd), 3)
                DGVDetail("ValBotFlL", n_n01 + 13).Value = Math.Round(ConnectBotFl(idCnct).cuFvSX(iNEd), 3)
                DGVDetail("ValTopFlR", n_n01 + 13).Value = Math.Round(ConnectTopFl(idCnct).cuFvDX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 13).Value = Math.Round(ConnectWeb(idCnct).cuFvDX(iNEd), 3)
                DGVDetail("ValBotFlR", n_n01 + 13).Value = Math.Round(ConnectBotFl(idCnct).cuFvDX(iNEd), 3)

                'Verifica
                If (ConnectTopFl(idCnct).cuFvSX(iNEd) <= 1) Then
                    DGVDetail("ValTopFlL", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValTopFlL", n_n01 + 13).Style.ForeColor = Color.Red
                End If
                'Verifica
                If (ConnectWeb(idCnct).cuFvSX(iNEd) <= 1) Then
                    DGVDetail("ValWebL", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValWebL", n_n01 + 13).Style.ForeColor = Color.Red
                End If
                'Verifica
                If (ConnectBotFl(idCnct).cuFvSX(iNEd) <= 1) Then
                    DGVDetail("ValBotFlL", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValBotFlL", n_n01 + 13).Style.ForeColor = Color.Red
                End If
                'Verifica
                If (ConnectTopFl(idCnct).cuFvDX(iNEd) <= 1) Then
                    DGVDetail("ValTopFlR", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValTopFlR", n_n01 + 13).Style.ForeColor = Color.Red
                End If
                'Verifica
                If (ConnectWeb(idCnct).cuFvDX(iNEd) <= 1) Then
                    DGVDetail("ValWebR", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValWebR", n_n01 + 13).Style.ForeColor = Color.Red
                End If
                'Verifica
                If (ConnectBotFl(idCnct).cuFvDX(iNEd) <= 1) Then
                    DGVDetail("ValBotFlR", n_n01 + 13).Style.ForeColor = Color.Green
                Else
                    DGVDetail("ValBotFlR", n_n01 + 13).Style.ForeColor = Color.Red
                End If

                'Verifiche
                'Shear resistance
                'mBws
                DGVDetail("ValWebL", n_n01 + 3).Value = EngFmt(ConnectWeb(idCnct).MbWebSX(iNEd) / 1000, 3)
                ' Web moments are divided by 1000 here as well, so this row matches the 'Mb ...
                ' (N*m)' label.
                DGVDetail("ValWebR", n_n01 + 3).Value = EngFmt(ConnectWeb(idCnct).MbWebDX(iNEd) / 1000, 3)

                'jp
                DGVDetail("ValWebL", n_n01 + 4).Value = EngFmt(ConnectWeb(idCnct).Jp, 3)

                'V1bws
                DGVDetail("ValWebL", n_n01 + 5).Value = EngFmt(ConnectWeb(idCnct).V1bSX(iNEd), 3)
                ' The V and H parts are written per side at iNEd. With the sums on + 7 and + 10, a
                ' reader can recompute FvEd on row + 11 by hand.
                DGVDetail("ValWebR", n_n01 + 5).Value = EngFmt(ConnectWeb(idCnct).V1bDX(iNEd), 3)

                'V2bws
                DGVDetail("ValWebL", n_n01 + 6).Value = EngFmt(ConnectWeb(idCnct).V2bSX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 6).Value = EngFmt(ConnectWeb(idCnct).V2bDX(iNEd), 3)

                'Vbws
                DGVDetail("ValWebL", n_n01 + 7).Value = EngFmt(ConnectWeb(idCnct).VbSX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 7).Value = EngFmt(ConnectWeb(idCnct).VbDX(iNEd), 3)

                'H1bws
                DGVDetail("ValWebL", n_n01 + 8).Value = EngFmt(ConnectWeb(idCnct).H1bSX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 8).Value = EngFmt(ConnectWeb(idCnct).H1bDX(iNEd), 3)

                'H2bws
                DGVDetail("ValWebL", n_n01 + 9).Value = EngFmt(ConnectWeb(idCnct).H2bSX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 9).Value = EngFmt(ConnectWeb(idCnct).H2bDX(iNEd), 3)

                'Hb
                DGVDetail("ValWebL", n_n01 + 10).Value = EngFmt(ConnectWeb(idCnct).HbSX(iNEd), 3)
                DGVDetail("ValWebR", n_n01 + 10).Value = EngFmt(ConnectWeb(idCnct).HbDX(iNEd), 3)

        End Select

        '-----------------------------------------------------------------------------------------------------------------------------
        'Verifiche Piatto bullonato
        '-----------------------------------------------------------------------------------------------------------------------------

        'Formulazione tensionale
        For c As Integer = 0 To 2

            ' The bearing section starts at n_n02, with the plate block at + 0 to + 29 and the
            ' profile block at + 30 to + 58.
            DGVDetail(Cmp(c), n_n02).Value = My.Resources.FormBoltedConnectionsOut_Msg44
            DGVDetail(Cmp(c), n_n02).Style.Font = BoldFont

        Next

        'Principio longitudinale
        For c As Integer = 0 To 2

            'Prestampa longitudinale
            DGVDetail(Cmp(c), n_n02 + 1).Value = My.Resources.FormBoltedConnectionsOut_Msg20
            DGVDetail(Cmp(c), n_n02 + 1).Style.Font = BoldFont

            'Prestampa longitudinale
            DGVDetail(Cmp(c), n_n02 + 2).Value = "αb,ed long. "
            ' Rows + 2 to + 5 hold the ed and in variants of αb and k1 in the longitudinal
            ' direction for all three components. The web alone gets the transverse set at + 6 to
            ' + 9.
            DGVDetail(Cmp(c), n_n02 + 3).Value = "αb,in long. "
            DGVDetail(Cmp(c), n_n02 + 4).Value = "k1,ed long. "
            DGVDetail(Cmp(c), n_n02 + 5).Value = "k1,in long. "

        Next

        'Principio trasversale
        DGVDetail(Cmp(2), n_n02 + 6).Value = "αb,ed transv. "
        DGVDetail(Cmp(2), n_n02 + 7).Value = "αb,in transv. "
        DGVDetail(Cmp(2), n_n02 + 8).Value = "k1,ed transv. "
        DGVDetail(Cmp(2), n_n02 + 9).Value = "k1,in transv. "

        'Prestampa longitudinale
        For c As Integer = 0 To 2

            ' Rows + 10 to + 13 are FbRd for the four pairings of the ed and in αb and k1. They
            ' are followed by the min, max and total, the applied FbEd per bolt, a verification
            ' flag and the ratio at + 19.
            DGVDetail(Cmp(c), n_n02 + 10).Value = "FbRd(αbed,k1ed) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 11).Value = "FbRd(αbed,k1in) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 12).Value = "FbRd(αbin,k1ed) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 13).Value = "FbRd(αbin,k1in) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 14).Value = "FbRd,min long. (N)"
            DGVDetail(Cmp(c), n_n02 + 15).Value = "FbRd,max long. (N)"
            DGVDetail(Cmp(c), n_n02 + 16).Value = "FbRd,tot long. (N)"
            DGVDetail(Cmp(c), n_n02 + 17).Value = "FbEd,1b long. (N)"
            DGVDetail(Cmp(c), n_n02 + 18).Value = My.Resources.FormBoltedConnectionsOut_Msg48 'Verifica
            DGVDetail(Cmp(c), n_n02 + 19).Value = "cuFb = FbEd/FbRd long."

        Next

        ' The web repeats that ten-row pattern for the transverse direction at + 20 to + 29.
        DGVDetail(Cmp(2), n_n02 + 20).Value = "FbRd(αbed,k1ed) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 21).Value = "FbRd(αbed,k1in) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 22).Value = "FbRd(αbin,k1ed) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 23).Value = "FbRd(αbin,k1in) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 24).Value = "FbRd,min transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 25).Value = "FbRd,max transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 26).Value = "FbRd,tot transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 27).Value = "FbEd,1b transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 28).Value = My.Resources.FormBoltedConnectionsOut_Msg48 'Verifica
        DGVDetail(Cmp(2), n_n02 + 29).Value = "cuFb = FbEd/FbRd transv."

        'valori
        'TopFlange
        'alfav
        DGVDetail("ValTopFlL", n_n02 + 2).Value = Math.Round(ConnectTopFl(idCnct).AlfabPiattoBordoLong, 3)
        ' The plate coefficients and resistances go only to the L columns, one value per
        ' component, while FbEd and the ratios further down are written per side.
        DGVDetail("ValWebL", n_n02 + 2).Value = Math.Round(ConnectWeb(idCnct).AlfabPiattoBordoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 2).Value = Math.Round(ConnectBotFl(idCnct).AlfabPiattoBordoLong, 3)
        DGVDetail("ValTopFlL", n_n02 + 3).Value = Math.Round(ConnectTopFl(idCnct).AlfabPiattoInternoLong, 3)
        DGVDetail("ValWebL", n_n02 + 3).Value = Math.Round(ConnectWeb(idCnct).AlfabPiattoInternoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 3).Value = Math.Round(ConnectBotFl(idCnct).AlfabPiattoInternoLong, 3)

        'TopFlange - kbTF
        DGVDetail("ValTopFlL", n_n02 + 4).Value = Math.Round(ConnectTopFl(idCnct).kbBordoLong, 3)
        ' kbBordoLong is written again on the profile block's row + 33, so the edge k1 is the same
        ' for plate and profile.
        DGVDetail("ValWebL", n_n02 + 4).Value = Math.Round(ConnectWeb(idCnct).kbBordoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 4).Value = Math.Round(ConnectBotFl(idCnct).kbBordoLong, 3)

        'TopFlange - kbTF
        DGVDetail("ValTopFlL", n_n02 + 5).Value = Math.Round(ConnectTopFl(idCnct).kbPiattoInternoLong, 3)
        DGVDetail("ValWebL", n_n02 + 5).Value = Math.Round(ConnectWeb(idCnct).kbPiattoInternoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 5).Value = Math.Round(ConnectBotFl(idCnct).kbPiattoInternoLong, 3)

        'Principio trasversale
        DGVDetail("ValWebL", n_n02 + 6).Value = Math.Round(ConnectWeb(idCnct).AlfabPiattoBordoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 7).Value = Math.Round(ConnectWeb(idCnct).AlfabPiattoInternoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 8).Value = Math.Round(ConnectWeb(idCnct).kbBordoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 9).Value = Math.Round(ConnectWeb(idCnct).kbInternoTrasv, 3)

        'Prestampa longitudinale
        DGVDetail("ValTopFlL", n_n02 + 10).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongAlfaBkB, 3)
        DGVDetail("ValWebL", n_n02 + 10).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongAlfaBkB, 3)
        DGVDetail("ValBotFlL", n_n02 + 10).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongAlfaBkB, 3)
        DGVDetail("ValTopFlL", n_n02 + 11).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongAlfaBkI, 3)
        DGVDetail("ValWebL", n_n02 + 11).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongAlfaBkI, 3)
        DGVDetail("ValBotFlL", n_n02 + 11).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongAlfaBkI, 3)
        DGVDetail("ValTopFlL", n_n02 + 12).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongAlfaIkB, 3)
        DGVDetail("ValWebL", n_n02 + 12).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongAlfaIkB, 3)
        DGVDetail("ValBotFlL", n_n02 + 12).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongAlfaIkB, 3)
        DGVDetail("ValTopFlL", n_n02 + 13).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongAlfaIkI, 3)
        DGVDetail("ValWebL", n_n02 + 13).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongAlfaIkI, 3)
        DGVDetail("ValBotFlL", n_n02 + 13).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongAlfaIkI, 3)
        ' The row labeled 'FbRd,min' is filled from FbRdPiattoLong, while 'FbRd,max' and
        ' 'FbRd,tot' come from the Max and Tot members.
        DGVDetail("ValTopFlL", n_n02 + 14).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLong, 3)
        DGVDetail("ValWebL", n_n02 + 14).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 14).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLong, 3)
        DGVDetail("ValTopFlL", n_n02 + 15).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongMax, 3)
        DGVDetail("ValWebL", n_n02 + 15).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongMax, 3)
        DGVDetail("ValBotFlL", n_n02 + 15).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongMax, 3)
        DGVDetail("ValTopFlL", n_n02 + 16).Value = EngFmt(ConnectTopFl(idCnct).FbRdPiattoLongTot, 3)
        DGVDetail("ValWebL", n_n02 + 16).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoLongTot, 3)
        DGVDetail("ValBotFlL", n_n02 + 16).Value = EngFmt(ConnectBotFl(idCnct).FbRdPiattoLongTot, 3)

        'Verifica
        DGVDetail("ValTopFlL", n_n02 + 17).Value = EngFmt(ConnectTopFl(idCnct).FbEdPiattoSXLong(iNEd), 3)
        ' The applied bearing force is per side and uses the SLU index iNEd.
        DGVDetail("ValWebL", n_n02 + 17).Value = EngFmt(ConnectWeb(idCnct).FbEdPiattoSXLong(iNEd), 3)
        DGVDetail("ValBotFlL", n_n02 + 17).Value = EngFmt(ConnectBotFl(idCnct).FbEdPiattoSXLong(iNEd), 3)
        DGVDetail("ValTopFlR", n_n02 + 17).Value = EngFmt(ConnectTopFl(idCnct).FbEdPiattoDXLong(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 17).Value = EngFmt(ConnectWeb(idCnct).FbEdPiattoDXLong(iNEd), 3)
        DGVDetail("ValBotFlR", n_n02 + 17).Value = EngFmt(ConnectBotFl(idCnct).FbEdPiattoDXLong(iNEd), 3)

        ' The flag cell shows the Boolean IsVerPlastRifPiattoLong as True or False and is not
        ' colored.
        DGVDetail("ValTopFlL", n_n02 + 18).Value = ConnectTopFl(idCnct).IsVerPlastRifPiattoLong
        DGVDetail("ValWebL", n_n02 + 18).Value = ConnectWeb(idCnct).IsVerPlastRifPiattoLong
        DGVDetail("ValBotFlL", n_n02 + 18).Value = ConnectBotFl(idCnct).IsVerPlastRifPiattoLong

        'Verifica
        DGVDetail("ValTopFlL", n_n02 + 19).Value = Math.Round(ConnectTopFl(idCnct).cuFbPiattoSXLong(iNEd), 3)
        ' Ratios keep three decimals and are colored by the <= 1 test on the unrounded value, so
        ' 1.0004 shows as 1 but is red.
        DGVDetail("ValWebL", n_n02 + 19).Value = Math.Round(ConnectWeb(idCnct).cuFbPiattoSXLong(iNEd), 3)
        DGVDetail("ValBotFlL", n_n02 + 19).Value = Math.Round(ConnectBotFl(idCnct).cuFbPiattoSXLong(iNEd), 3)
        DGVDetail("ValTopFlR", n_n02 + 19).Value = Math.Round(ConnectTopFl(idCnct).cuFbPiattoDXLong(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 19).Value = Math.Round(ConnectWeb(idCnct).cuFbPiattoDXLong(iNEd), 3)
        DGVDetail("ValBotFlR", n_n02 + 19).Value = Math.Round(ConnectBotFl(idCnct).cuFbPiattoDXLong(iNEd), 3)

        'Verifica
        If (ConnectTopFl(idCnct).cuFbPiattoSXLong(iNEd) <= 1) Then
            DGVDetail("ValTopFlL", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n02 + 19).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbPiattoSXLong(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n02 + 19).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectBotFl(idCnct).cuFbPiattoSXLong(iNEd) <= 1) Then
            DGVDetail("ValBotFlL", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n02 + 19).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectTopFl(idCnct).cuFbPiattoDXLong(iNEd) <= 1) Then
            DGVDetail("ValTopFlR", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlR", n_n02 + 19).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbPiattoDXLong(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n02 + 19).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectBotFl(idCnct).cuFbPiattoDXLong(iNEd) <= 1) Then
            DGVDetail("ValBotFlR", n_n02 + 19).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlR", n_n02 + 19).Style.ForeColor = Color.Red
        End If

        'Principio trasversale
        '--------------------------------------------------------------------------------------------------
        DGVDetail("ValWebL", n_n02 + 20).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvAlfaBkB, 3)
        ' Transverse plate resistances are web-only single values in the L column, while FbEd and
        ' the ratio below are per side.
        DGVDetail("ValWebL", n_n02 + 21).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvAlfaBkI, 3)
        DGVDetail("ValWebL", n_n02 + 22).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvAlfaIkB, 3)
        DGVDetail("ValWebL", n_n02 + 23).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvAlfaIkI, 3)
        DGVDetail("ValWebL", n_n02 + 24).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 25).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvMax, 3)
        DGVDetail("ValWebL", n_n02 + 26).Value = EngFmt(ConnectWeb(idCnct).FbRdPiattoTrasvTot, 3)

        'Verifica
        DGVDetail("ValWebL", n_n02 + 27).Value = EngFmt(ConnectWeb(idCnct).FbEdPiattoSXTrasv(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 27).Value = EngFmt(ConnectWeb(idCnct).FbEdPiattoDXTrasv(iNEd), 3)
        ' The transverse flag is also a single uncolored Boolean in the L column.
        DGVDetail("ValWebL", n_n02 + 28).Value = ConnectWeb(idCnct).IsVerPlastRifPiattoTrasv
        'Verifica
        DGVDetail("ValWebL", n_n02 + 29).Value = Math.Round(ConnectWeb(idCnct).cuFbPiattoSXTrasv(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 29).Value = Math.Round(ConnectWeb(idCnct).cuFbPiattoDXTrasv(iNEd), 3)

        'Verifica
        If (ConnectWeb(idCnct).cuFbPiattoSXTrasv(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n02 + 29).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n02 + 29).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbPiattoDXTrasv(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n02 + 29).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n02 + 29).Style.ForeColor = Color.Red
        End If

        '-----------------------------------------------------------------------------------------------------------------------------
        'Verifiche Profilo bullonato
        '-----------------------------------------------------------------------------------------------------------------------------

        'Formulazione tensionale - Principio longitudinale
        For c As Integer = 0 To 2

            ' The profile block mirrors the plate block 29 rows lower. Here αb, resistances, flags
            ' and ratios have their own SX and DX values.
            DGVDetail(Cmp(c), n_n02 + 30).Value = My.Resources.FormBoltedConnectionsOut_Msg49
            DGVDetail(Cmp(c), n_n02 + 30).Style.Font = BoldFont

            'Prestampa longitudinale
            DGVDetail(Cmp(c), n_n02 + 31).Value = "αb,ed long. "
            DGVDetail(Cmp(c), n_n02 + 32).Value = "αb,in long. "
            DGVDetail(Cmp(c), n_n02 + 33).Value = "k1,ed long. "
            DGVDetail(Cmp(c), n_n02 + 34).Value = "k1,in long. "

        Next

        'Principio trasversale
        DGVDetail(Cmp(2), n_n02 + 35).Value = "αb,ed transv. "
        DGVDetail(Cmp(2), n_n02 + 36).Value = "αb,in transv. "
        DGVDetail(Cmp(2), n_n02 + 37).Value = "k1,ed transv. "
        DGVDetail(Cmp(2), n_n02 + 38).Value = "k1,in transv. "

        'Prestampa longitudinale
        For c As Integer = 0 To 2

            DGVDetail(Cmp(c), n_n02 + 39).Value = "FbRd(αbed,k1ed) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 40).Value = "FbRd(αbed,k1in) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 41).Value = "FbRd(αbin,k1ed) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 42).Value = "FbRd(αbin,k1in) long. (N)"
            DGVDetail(Cmp(c), n_n02 + 43).Value = "FbRd,min long. (N)"
            DGVDetail(Cmp(c), n_n02 + 44).Value = "FbRd,max long. (N)"
            DGVDetail(Cmp(c), n_n02 + 45).Value = "FbRd,tot long. (N)"
            DGVDetail(Cmp(c), n_n02 + 46).Value = "FbEd,1b long. (N)"
            DGVDetail(Cmp(c), n_n02 + 47).Value = My.Resources.FormBoltedConnectionsOut_Msg48 'Verifica
            DGVDetail(Cmp(c), n_n02 + 48).Value = "cuFb = FbEd/FbRd long."

        Next

        DGVDetail(Cmp(2), n_n02 + 49).Value = "FbRd(αbed,k1ed) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 50).Value = "FbRd(αbed,k1in) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 51).Value = "FbRd(αbin,k1ed) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 52).Value = "FbRd(αbin,k1in) transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 53).Value = "FbRd,min transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 54).Value = "FbRd,max transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 55).Value = "FbRd,tot transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 56).Value = "FbEd,1b transv. (N)"
        DGVDetail(Cmp(2), n_n02 + 57).Value = My.Resources.FormBoltedConnectionsOut_Msg48 'Verifica
        DGVDetail(Cmp(2), n_n02 + 58).Value = "cuFb = FbEd/FbRd transv."

        'valori
        'TopFlange
        'alfav
        DGVDetail("ValTopFlL", n_n02 + 31).Value = Math.Round(ConnectTopFl(idCnct).AlfabProfiloSXBordoLong, 3)
        ' Profile αb values are per side: the ProfiloSX members go to L and the ProfiloDX members
        ' to R.
        DGVDetail("ValWebL", n_n02 + 31).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloSXBordoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 31).Value = Math.Round(ConnectBotFl(idCnct).AlfabProfiloSXBordoLong, 3)
        DGVDetail("ValTopFlR", n_n02 + 31).Value = Math.Round(ConnectTopFl(idCnct).AlfabProfiloDXBordoLong, 3)
        DGVDetail("ValWebR", n_n02 + 31).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloDXBordoLong, 3)
        DGVDetail("ValBotFlR", n_n02 + 31).Value = Math.Round(ConnectBotFl(idCnct).AlfabProfiloDXBordoLong, 3)
        DGVDetail("ValTopFlL", n_n02 + 32).Value = Math.Round(ConnectTopFl(idCnct).AlfabProfiloSXInternoLong, 3)
        DGVDetail("ValWebL", n_n02 + 32).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloSXInternoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 32).Value = Math.Round(ConnectBotFl(idCnct).AlfabProfiloSXInternoLong, 3)
        DGVDetail("ValTopFlR", n_n02 + 32).Value = Math.Round(ConnectTopFl(idCnct).AlfabProfiloDXInternoLong, 3)
        DGVDetail("ValWebR", n_n02 + 32).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloDXInternoLong, 3)
        DGVDetail("ValBotFlR", n_n02 + 32).Value = Math.Round(ConnectBotFl(idCnct).AlfabProfiloDXInternoLong, 3)

        'TopFlange - kbTF
        DGVDetail("ValTopFlL", n_n02 + 33).Value = Math.Round(ConnectTopFl(idCnct).kbBordoLong, 3)
        ' The edge k1 repeats the plate's kbBordoLong; only the inner k1 changes to
        ' kbProfiloInternoLong.
        DGVDetail("ValWebL", n_n02 + 33).Value = Math.Round(ConnectWeb(idCnct).kbBordoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 33).Value = Math.Round(ConnectBotFl(idCnct).kbBordoLong, 3)

        'TopFlange - kbTF
        DGVDetail("ValTopFlL", n_n02 + 34).Value = Math.Round(ConnectTopFl(idCnct).kbProfiloInternoLong, 3)
        DGVDetail("ValWebL", n_n02 + 34).Value = Math.Round(ConnectWeb(idCnct).kbProfiloInternoLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 34).Value = Math.Round(ConnectBotFl(idCnct).kbProfiloInternoLong, 3)

        'Principio trasversale
        DGVDetail("ValWebL", n_n02 + 35).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloSXBordoTrasv, 3)
        ' The web's transverse αb values are per side, while the transverse k1 rows reuse the
        ' plate's single values.
        DGVDetail("ValWebR", n_n02 + 35).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloDXBordoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 36).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloSXInternoTrasv, 3)
        DGVDetail("ValWebR", n_n02 + 36).Value = Math.Round(ConnectWeb(idCnct).AlfabProfiloDXInternoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 37).Value = Math.Round(ConnectWeb(idCnct).kbBordoTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 38).Value = Math.Round(ConnectWeb(idCnct).kbInternoTrasv, 3)

        'Prestampa longitudinale
        DGVDetail("ValTopFlL", n_n02 + 39).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongAlfaBkB, 3)
        DGVDetail("ValWebL", n_n02 + 39).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongAlfaBkB, 3)
        DGVDetail("ValBotFlL", n_n02 + 39).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongAlfaBkB, 3)
        DGVDetail("ValTopFlR", n_n02 + 39).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongAlfaBkB, 3)
        DGVDetail("ValWebR", n_n02 + 39).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongAlfaBkB, 3)
        DGVDetail("ValBotFlR", n_n02 + 39).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongAlfaBkB, 3)
        DGVDetail("ValTopFlL", n_n02 + 40).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongAlfaBkI, 3)
        DGVDetail("ValWebL", n_n02 + 40).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongAlfaBkI, 3)
        DGVDetail("ValBotFlL", n_n02 + 40).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongAlfaBkI, 3)
        DGVDetail("ValTopFlR", n_n02 + 40).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongAlfaBkI, 3)
        DGVDetail("ValWebR", n_n02 + 40).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongAlfaBkI, 3)
        DGVDetail("ValBotFlR", n_n02 + 40).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongAlfaBkI, 3)

        DGVDetail("ValTopFlL", n_n02 + 41).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongAlfaIkB, 3)
        DGVDetail("ValWebL", n_n02 + 41).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongAlfaIkB, 3)
        DGVDetail("ValBotFlL", n_n02 + 41).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongAlfaIkB, 3)
        DGVDetail("ValTopFlR", n_n02 + 41).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongAlfaIkB, 3)
        DGVDetail("ValWebR", n_n02 + 41).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongAlfaIkB, 3)
        DGVDetail("ValBotFlR", n_n02 + 41).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongAlfaIkB, 3)
        DGVDetail("ValTopFlL", n_n02 + 42).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongAlfaIkI, 3)
        DGVDetail("ValWebL", n_n02 + 42).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongAlfaIkI, 3)
        DGVDetail("ValBotFlL", n_n02 + 42).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongAlfaIkI, 3)
        DGVDetail("ValTopFlR", n_n02 + 42).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongAlfaIkI, 3)
        DGVDetail("ValWebR", n_n02 + 42).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongAlfaIkI, 3)
        DGVDetail("ValBotFlR", n_n02 + 42).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongAlfaIkI, 3)
        ' These are the same min, max and total rows as for the plate, but each side of the
        ' profile has its own values.
        DGVDetail("ValTopFlL", n_n02 + 43).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLong, 3)
        DGVDetail("ValWebL", n_n02 + 43).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLong, 3)
        DGVDetail("ValBotFlL", n_n02 + 43).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLong, 3)
        DGVDetail("ValTopFlR", n_n02 + 43).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLong, 3)
        DGVDetail("ValWebR", n_n02 + 43).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLong, 3)
        DGVDetail("ValBotFlR", n_n02 + 43).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLong, 3)
        DGVDetail("ValTopFlL", n_n02 + 44).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongMax, 3)
        DGVDetail("ValWebL", n_n02 + 44).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongMax, 3)
        DGVDetail("ValBotFlL", n_n02 + 44).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongMax, 3)
        DGVDetail("ValTopFlR", n_n02 + 44).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongMax, 3)
        DGVDetail("ValWebR", n_n02 + 44).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongMax, 3)
        DGVDetail("ValBotFlR", n_n02 + 44).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongMax, 3)
        DGVDetail("ValTopFlL", n_n02 + 45).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloSXLongTot, 3)
        DGVDetail("ValWebL", n_n02 + 45).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXLongTot, 3)
        DGVDetail("ValBotFlL", n_n02 + 45).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloSXLongTot, 3)
        DGVDetail("ValTopFlR", n_n02 + 45).Value = EngFmt(ConnectTopFl(idCnct).FbRdProfiloDXLongTot, 3)
        DGVDetail("ValWebR", n_n02 + 45).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXLongTot, 3)
        DGVDetail("ValBotFlR", n_n02 + 45).Value = EngFmt(ConnectBotFl(idCnct).FbRdProfiloDXLongTot, 3)

        'Verifica
        DGVDetail("ValTopFlL", n_n02 + 46).Value = EngFmt(ConnectTopFl(idCnct).FbEdProfiloSXLong(iNEd), 3)
        DGVDetail("ValWebL", n_n02 + 46).Value = EngFmt(ConnectWeb(idCnct).FbEdProfiloSXLong(iNEd), 3)
        DGVDetail("ValBotFlL", n_n02 + 46).Value = EngFmt(ConnectBotFl(idCnct).FbEdProfiloSXLong(iNEd), 3)
        DGVDetail("ValTopFlR", n_n02 + 46).Value = EngFmt(ConnectTopFl(idCnct).FbEdProfiloDXLong(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 46).Value = EngFmt(ConnectWeb(idCnct).FbEdProfiloDXLong(iNEd), 3)
        DGVDetail("ValBotFlR", n_n02 + 46).Value = EngFmt(ConnectBotFl(idCnct).FbEdProfiloDXLong(iNEd), 3)

        ' The profile flags are per side: IsVerPlastRifProfiloSXLong in L and the DX member in R.
        DGVDetail("ValTopFlL", n_n02 + 47).Value = ConnectTopFl(idCnct).IsVerPlastRifProfiloSXLong
        DGVDetail("ValWebL", n_n02 + 47).Value = ConnectWeb(idCnct).IsVerPlastRifProfiloSXLong
        DGVDetail("ValBotFlL", n_n02 + 47).Value = ConnectBotFl(idCnct).IsVerPlastRifProfiloSXLong
        DGVDetail("ValTopFlR", n_n02 + 47).Value = ConnectTopFl(idCnct).IsVerPlastRifProfiloDXLong
        DGVDetail("ValWebR", n_n02 + 47).Value = ConnectWeb(idCnct).IsVerPlastRifProfiloDXLong
        DGVDetail("ValBotFlR", n_n02 + 47).Value = ConnectBotFl(idCnct).IsVerPlastRifProfiloDXLong

        'Verifica
        DGVDetail("ValTopFlL", n_n02 + 48).Value = Math.Round(ConnectTopFl(idCnct).cuFbProfiloSXLong(iNEd), 3)
        DGVDetail("ValWebL", n_n02 + 48).Value = Math.Round(ConnectWeb(idCnct).cuFbProfiloSXLong(iNEd), 3)
        DGVDetail("ValBotFlL", n_n02 + 48).Value = Math.Round(ConnectBotFl(idCnct).cuFbProfiloSXLong(iNEd), 3)
        DGVDetail("ValTopFlR", n_n02 + 48).Value = Math.Round(ConnectTopFl(idCnct).cuFbProfiloDXLong(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 48).Value = Math.Round(ConnectWeb(idCnct).cuFbProfiloDXLong(iNEd), 3)
        DGVDetail("ValBotFlR", n_n02 + 48).Value = Math.Round(ConnectBotFl(idCnct).cuFbProfiloDXLong(iNEd), 3)

        'Verifica
        If (ConnectTopFl(idCnct).cuFbProfiloSXLong(iNEd) <= 1) Then
            DGVDetail("ValTopFlL", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n02 + 48).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbProfiloSXLong(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n02 + 48).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectBotFl(idCnct).cuFbProfiloSXLong(iNEd) <= 1) Then
            DGVDetail("ValBotFlL", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n02 + 48).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectTopFl(idCnct).cuFbProfiloDXLong(iNEd) <= 1) Then
            DGVDetail("ValTopFlR", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlR", n_n02 + 48).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbProfiloDXLong(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n02 + 48).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectBotFl(idCnct).cuFbProfiloDXLong(iNEd) <= 1) Then
            DGVDetail("ValBotFlR", n_n02 + 48).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlR", n_n02 + 48).Style.ForeColor = Color.Red
        End If

        'Principio trasversale
        '-------------------------------------------------------------------------------------------------------

        DGVDetail("ValWebL", n_n02 + 49).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvAlfaBkB, 3)
        ' The web's transverse profile resistances are per side, unlike the plate's single
        ' transverse values.
        DGVDetail("ValWebR", n_n02 + 49).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvAlfaBkB, 3)
        DGVDetail("ValWebL", n_n02 + 50).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvAlfaBkI, 3)
        DGVDetail("ValWebR", n_n02 + 50).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvAlfaBkI, 3)
        DGVDetail("ValWebL", n_n02 + 51).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvAlfaIkB, 3)
        DGVDetail("ValWebR", n_n02 + 51).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvAlfaIkB, 3)
        DGVDetail("ValWebL", n_n02 + 52).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvAlfaIkI, 3)
        DGVDetail("ValWebR", n_n02 + 52).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvAlfaIkI, 3)
        DGVDetail("ValWebL", n_n02 + 53).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasv, 3)
        DGVDetail("ValWebR", n_n02 + 53).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasv, 3)
        DGVDetail("ValWebL", n_n02 + 54).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvMax, 3)
        DGVDetail("ValWebR", n_n02 + 54).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvMax, 3)
        DGVDetail("ValWebL", n_n02 + 55).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloSXTrasvTot, 3)
        DGVDetail("ValWebR", n_n02 + 55).Value = EngFmt(ConnectWeb(idCnct).FbRdProfiloDXTrasvTot, 3)

        'Verifica
        DGVDetail("ValWebL", n_n02 + 56).Value = EngFmt(ConnectWeb(idCnct).FbEdProfiloSXTrasv(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 56).Value = EngFmt(ConnectWeb(idCnct).FbEdProfiloDXTrasv(iNEd), 3)
        ' Per-side transverse flags, shown as True or False without color.
        DGVDetail("ValWebL", n_n02 + 57).Value = ConnectWeb(idCnct).IsVerPlastRifProfiloSXTrasv
        DGVDetail("ValWebR", n_n02 + 57).Value = ConnectWeb(idCnct).IsVerPlastRifProfiloDXTrasv
        'Verifica
        DGVDetail("ValWebL", n_n02 + 58).Value = Math.Round(ConnectWeb(idCnct).cuFbProfiloSXTrasv(iNEd), 3)
        DGVDetail("ValWebR", n_n02 + 58).Value = Math.Round(ConnectWeb(idCnct).cuFbProfiloDXTrasv(iNEd), 3)

        'Verifica
        If (ConnectWeb(idCnct).cuFbProfiloSXTrasv(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n02 + 58).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n02 + 58).Style.ForeColor = Color.Red
        End If
        'Verifica
        If (ConnectWeb(idCnct).cuFbProfiloDXTrasv(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n02 + 58).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n02 + 58).Style.ForeColor = Color.Red
        End If

        '-----------------------------------------------------------------------------------------------------------------------------
        'Verifiche Profili bullonati a snervamento
        '-----------------------------------------------------------------------------------------------------------------------------

        'Formulazione tensionale
        For c As Integer = 0 To 2

            ' The yield section starts at n_n03. Flanges use rows + 1 to + 5, and the web uses + 1
            ' to + 9.
            DGVDetail(Cmp(c), n_n03).Value = My.Resources.FormBoltedConnectionsOut_Msg50
            DGVDetail(Cmp(c), n_n03).Style.Font = BoldFont

        Next

        'Principio longitudinale
        For c As Integer = 0 To 1

            'Prestampa longitudinale
            DGVDetail(Cmp(c), n_n03 + 1).Value = "NpyRd = Ap*fyp/γM0 (N)"
            ' The flange rows are NpyRd at + 1, NpuRd at + 2, optional NpNetRd at + 3 and the
            ' ratio at + 5.
            DGVDetail(Cmp(c), n_n03 + 2).Value = "NpuRd = 0.9*Anp*fup/γM2 (N)"

            ' Only category 2 labels NpNetRd at + 3, and only category 2 writes a value there; row
            ' + 4 stays empty for the flanges.
            If (Materials.IdCategory = 2) Then
                DGVDetail(Cmp(c), n_n03 + 3).Value = "NpNetRd = Anp*fyk/γM0 (N)"
            End If


        Next

        ' The compression label is chosen only when both sides are negative; any side at zero or
        ' above gets a tension label.
        If (ConnectTopFl(idCnct).NEdSX(iNEd) < 0 And _
            ConnectTopFl(idCnct).NEdDX(iNEd) < 0) Then

            DGVDetail(Cmp(0), n_n03 + 5).Value = "cuNp = |NEd|/NpyRd"
        Else
            ' IdCategory 0, 1 and 2 stand for E116, EN1993 and EN14399_3. Every category
            ' whose value is below EN14399_3 gets the two-term label, and the rest get the
            ' three-term one.
            If (Materials.IdCategory < 2) Then
                ' This only changes the label text; the ratio shown next to it is always cuNcSX or
                ' cuNcDX, whatever the category.
                DGVDetail(Cmp(0), n_n03 + 5).Value = "cuNp = max(NEd/NpyRd,NEd/NpuRd)"
            Else
                DGVDetail(Cmp(0), n_n03 + 5).Value = "cuNp = max(NEd/NpyRd,NEd/NpuRd,NEd/NpNetRd)"
            End If
        End If

        ' The bottom flange uses the same label choice, based on its own NEdSX and NEdDX.
        If (ConnectBotFl(idCnct).NEdSX(iNEd) < 0 And _
            ConnectBotFl(idCnct).NEdDX(iNEd) < 0) Then

            DGVDetail(Cmp(1), n_n03 + 5).Value = "cuNp = |NEd|/NpyRd"
        Else
            If (Materials.IdCategory < 2) Then
                DGVDetail(Cmp(1), n_n03 + 5).Value = "cuNp = max(NEd/NpyRd,NEd/NpuRd)"
            Else
                DGVDetail(Cmp(1), n_n03 + 5).Value = "cuNp = max(NEd/NpyRd,NEd/NpuRd,NEd/NpNetRd)"
            End If
        End If

        'Web
        DGVDetail(Cmp(2), n_n03 + 1).Value = "NpyRd = Anp*fyp/γM0 (N)"
        ' The web chain goes from NpyRd and Wnp to MpyRd, a reduced yield strength when shear is
        ' high, the axial and bending ratios and their sum, and last the shear resistance and its
        ' ratio.
        DGVDetail(Cmp(2), n_n03 + 2).Value = "Wnp = Jnp/(hp/2) (mm^3)"
        DGVDetail(Cmp(2), n_n03 + 3).Value = "MpyRd = Wnp*fyp/γM0 (N*m)"
        DGVDetail(Cmp(2), n_n03 + 4).Value = "fypRed (|VEd|/VpyRd>0.5) (N/mm^2)"
        ' The fypRed label states the 0.5 shear-ratio threshold; the cells below decide display
        ' and color from cuVc.
        DGVDetail(Cmp(2), n_n03 + 5).Value = "cuNp = |NEd|/NpyRd*(fyp/fypRed)"
        DGVDetail(Cmp(2), n_n03 + 6).Value = "cuMp = |MEd|/MpyRd*(fyp/fypRed)"
        DGVDetail(Cmp(2), n_n03 + 7).Value = "cuNMp = cuNp+cuMp"
        DGVDetail(Cmp(2), n_n03 + 8).Value = "VpyRd=Anp*fyp/(γM0 √3 )  (N)"
        DGVDetail(Cmp(2), n_n03 + 9).Value = "cuVp = |VEd|/VpyRd"

        'valori
        'TopFlange
        'NpyRd
        DGVDetail("ValTopFlL", n_n03 + 1).Value = EngFmt(ConnectTopFl(idCnct).NpyRd, 3)
        DGVDetail("ValWebL", n_n03 + 1).Value = EngFmt(ConnectWeb(idCnct).NpnetRd, 3)
        DGVDetail("ValBotFlL", n_n03 + 1).Value = EngFmt(ConnectBotFl(idCnct).NpyRd, 3)

        'NpuRd
        DGVDetail("ValTopFlL", n_n03 + 2).Value = EngFmt(ConnectTopFl(idCnct).NpuRd, 3)
        ' NpuRd is written only for the flanges; the web's row + 2 holds Wnp instead.
        DGVDetail("ValBotFlL", n_n03 + 2).Value = EngFmt(ConnectBotFl(idCnct).NpuRd, 3)

        ' Category 2 fills NpnetRd at + 3, matching the label written only for that category.
        If (Materials.IdCategory = 2) Then
            DGVDetail("ValTopFlL", n_n03 + 3).Value = EngFmt(ConnectTopFl(idCnct).NpnetRd, 3)
            DGVDetail("ValBotFlL", n_n03 + 3).Value = EngFmt(ConnectBotFl(idCnct).NpnetRd, 3)
        End If

        'Web
        DGVDetail("ValWebL", n_n03 + 2).Value = EngFmt(ConnectWeb(idCnct).JcWeb / (ConnectWeb(idCnct).hpWeb / 2), 3)
        ' The row above computes Wnp inline as JcWeb / (hpWeb / 2); for example, 2.0e8 and 800
        ' give 2.0e8 / 400 = 5.0e5. MpnetRd is divided by 1000 to match the N*m unit in its label.
        DGVDetail("ValWebL", n_n03 + 3).Value = EngFmt(ConnectWeb(idCnct).MpnetRd / 1000, 3)

        ' Each web yield value from + 4 to + 7 depends on the shear ratio cuVc on the same side.
        ' Below 1 the number is shown; at 1 or more the cell shows FormBoltedConnectionsOut_Msg85
        ' and is colored red. The two sides are decided independently.
        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            DGVDetail("ValWebL", n_n03 + 4).Value = Math.Round(ConnectWeb(idCnct).fypRedSX(iNEd), 0)
        Else
            DGVDetail("ValWebL", n_n03 + 4).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            DGVDetail("ValWebR", n_n03 + 4).Value = Math.Round(ConnectWeb(idCnct).fypRedDX(iNEd), 0)
        Else
            DGVDetail("ValWebR", n_n03 + 4).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        ' Flange ratios are always numeric and colored by the usual <= 1 test; only the web is
        ' gated by shear.
        DGVDetail("ValTopFlL", n_n03 + 5).Value = Math.Round(ConnectTopFl(idCnct).cuNcSX(iNEd), 3)

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            DGVDetail("ValWebL", n_n03 + 5).Value = Math.Round(ConnectWeb(idCnct).cuNcSX(iNEd), 3)
        Else
            DGVDetail("ValWebL", n_n03 + 5).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        DGVDetail("ValBotFlL", n_n03 + 5).Value = Math.Round(ConnectBotFl(idCnct).cuNcSX(iNEd), 3)

        DGVDetail("ValTopFlR", n_n03 + 5).Value = Math.Round(ConnectTopFl(idCnct).cuNcDX(iNEd), 3)

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            DGVDetail("ValWebR", n_n03 + 5).Value = Math.Round(ConnectWeb(idCnct).cuNcDX(iNEd), 3)
        Else
            DGVDetail("ValWebR", n_n03 + 5).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        DGVDetail("ValBotFlR", n_n03 + 5).Value = Math.Round(ConnectBotFl(idCnct).cuNcDX(iNEd), 3)

        'Verifiche
        If (ConnectTopFl(idCnct).cuNcSX(iNEd) <= 1) Then
            DGVDetail("ValTopFlL", n_n03 + 5).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n03 + 5).Style.ForeColor = Color.Red
        End If
        'Verifiche

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            If (ConnectWeb(idCnct).cuNcSX(iNEd) <= 1) Then
                DGVDetail("ValWebL", n_n03 + 5).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebL", n_n03 + 5).Style.ForeColor = Color.Red
            End If
        Else
            ' When shear is at or above capacity the web cell is forced red, so a red web yield
            ' cell can mean a failed ratio or a shear ratio of 1 or more.
            DGVDetail("ValWebL", n_n03 + 5).Style.ForeColor = Color.Red
        End If

        'Verifiche
        If (ConnectBotFl(idCnct).cuNcSX(iNEd) <= 1) Then
            DGVDetail("ValBotFlL", n_n03 + 5).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n03 + 5).Style.ForeColor = Color.Red
        End If
        'Verifiche
        If (ConnectTopFl(idCnct).cuNcDX(iNEd) <= 1) Then
            DGVDetail("ValTopFlR", n_n03 + 5).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlR", n_n03 + 5).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            'Verifiche
            If (ConnectWeb(idCnct).cuNcDX(iNEd) <= 1) Then
                DGVDetail("ValWebR", n_n03 + 5).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebR", n_n03 + 5).Style.ForeColor = Color.Red
            End If
        Else
            DGVDetail("ValWebR", n_n03 + 5).Style.ForeColor = Color.Red
        End If
        'Verifiche
        If (ConnectBotFl(idCnct).cuNcDX(iNEd) <= 1) Then
            DGVDetail("ValBotFlR", n_n03 + 5).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlR", n_n03 + 5).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            DGVDetail("ValWebL", n_n03 + 6).Value = Math.Round(ConnectWeb(idCnct).cuMcSX(iNEd), 3)
        Else
            DGVDetail("ValWebL", n_n03 + 6).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            DGVDetail("ValWebR", n_n03 + 6).Value = Math.Round(ConnectWeb(idCnct).cuMcDX(iNEd), 3)
        Else
            DGVDetail("ValWebR", n_n03 + 6).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            'Verifiche
            If (ConnectWeb(idCnct).cuMcSX(iNEd) <= 1) Then
                DGVDetail("ValWebL", n_n03 + 6).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebL", n_n03 + 6).Style.ForeColor = Color.Red
            End If
        Else
            DGVDetail("ValWebL", n_n03 + 6).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            'Verifiche
            If (ConnectWeb(idCnct).cuMcDX(iNEd) <= 1) Then
                DGVDetail("ValWebR", n_n03 + 6).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebR", n_n03 + 6).Style.ForeColor = Color.Red
            End If
        Else
            DGVDetail("ValWebR", n_n03 + 6).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            DGVDetail("ValWebL", n_n03 + 7).Value = Math.Round(ConnectWeb(idCnct).cuNMcSX(iNEd), 3)
        Else
            DGVDetail("ValWebL", n_n03 + 7).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            DGVDetail("ValWebR", n_n03 + 7).Value = Math.Round(ConnectWeb(idCnct).cuNMcDX(iNEd), 3)
        Else
            DGVDetail("ValWebR", n_n03 + 7).Value = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 1) Then
            'Verifiche
            If (ConnectWeb(idCnct).cuNMcSX(iNEd) <= 1) Then
                DGVDetail("ValWebL", n_n03 + 7).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebL", n_n03 + 7).Style.ForeColor = Color.Red
            End If
        Else
            DGVDetail("ValWebL", n_n03 + 7).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 1) Then
            'Verifiche
            If (ConnectWeb(idCnct).cuNMcDX(iNEd) <= 1) Then
                DGVDetail("ValWebR", n_n03 + 7).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebR", n_n03 + 7).Style.ForeColor = Color.Red
            End If
        Else
            DGVDetail("ValWebR", n_n03 + 7).Style.ForeColor = Color.Red
        End If


        ' VpyRd is one value in the L column, while cuVc is per side.
        DGVDetail("ValWebL", n_n03 + 8).Value = EngFmt(ConnectWeb(idCnct).VpyRd, 3)
        DGVDetail("ValWebL", n_n03 + 9).Value = Math.Round(ConnectWeb(idCnct).cuVcSX(iNEd), 3)
        DGVDetail("ValWebR", n_n03 + 9).Value = Math.Round(ConnectWeb(idCnct).cuVcDX(iNEd), 3)

        'Verifiche
        If (ConnectWeb(idCnct).cuVcSX(iNEd) < 0.5) Then
            ' Three colors apply here: below 0.5 green, 0.5 to 1 orange, above 1 red, matching the
            ' threshold in the fypRed label. For example, 0.62 is orange. A NaN matches none of
            ' the tests and keeps the default color.
            DGVDetail("ValWebL", n_n03 + 9).Style.ForeColor = Color.Green
        ElseIf (ConnectWeb(idCnct).cuVcSX(iNEd) >= 0.5 And ConnectWeb(idCnct).cuVcSX(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n03 + 9).Style.ForeColor = Color.Orange
        ElseIf (ConnectWeb(idCnct).cuVcSX(iNEd) > 1) Then
            DGVDetail("ValWebL", n_n03 + 9).Style.ForeColor = Color.Red
        End If

        If (ConnectWeb(idCnct).cuVcDX(iNEd) < 0.5) Then
            DGVDetail("ValWebR", n_n03 + 9).Style.ForeColor = Color.Green
        ElseIf (ConnectWeb(idCnct).cuVcDX(iNEd) >= 0.5 And ConnectWeb(idCnct).cuVcDX(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n03 + 9).Style.ForeColor = Color.Orange
        ElseIf (ConnectWeb(idCnct).cuVcDX(iNEd) > 1) Then
            DGVDetail("ValWebR", n_n03 + 9).Style.ForeColor = Color.Red
        End If

        '-----------------------------------------------------------------------------------------------------------------------------
        'VERIFICHE SLE RARE ESECUZIONE A COTROLLO DI SLIP
        '-----------------------------------------------------------------------------------------------------------------------------

        Select Case Materials.IdCategory
            ' Category 0 shows no slip block and Nf_B is 0 for it, so the net-section title at
            ' n_n05 directly follows the yield section.
            Case 0
            Case 1, 2

                ' The title text depends on the category (Msg51 for 1, Msg52 for 2); everything
                ' else in the block is shared.
                For c As Integer = 0 To 2

                    If (Materials.IdCategory = 1) Then
                        DGVDetail(Cmp(c), n_n04).Value = My.Resources.FormBoltedConnectionsOut_Msg51
                    ElseIf (Materials.IdCategory = 2) Then
                        DGVDetail(Cmp(c), n_n04).Value = My.Resources.FormBoltedConnectionsOut_Msg52
                    End If
                    DGVDetail(Cmp(c), n_n04).Style.Font = BoldFont

                Next

                'Valori
                DGVDetail(Cmp(2), n_n04 + 1).Value = "Mb = |MEd|+|VEd|*u (N*m)"
                ' The web rows + 1 to + 9 repeat the chain of the SLU bolt shear block, eight rows
                ' earlier relative to their own title.
                DGVDetail(Cmp(2), n_n04 + 2).Value = "Jb (mm^2)"
                DGVDetail(Cmp(2), n_n04 + 3).Value = "V1b = |VEd|/Nb (N)"
                DGVDetail(Cmp(2), n_n04 + 4).Value = "V2b = Mb/Jb*xmaxb (N)"
                DGVDetail(Cmp(2), n_n04 + 5).Value = "Vb=V1b+V2b (N)"
                DGVDetail(Cmp(2), n_n04 + 6).Value = "H1b = |NEd|/Nb (N)"
                DGVDetail(Cmp(2), n_n04 + 7).Value = "H2b = Mb/Jb*ymaxb (N)"
                DGVDetail(Cmp(2), n_n04 + 8).Value = "Hb=H1b+H2b (N)"
                DGVDetail(Cmp(2), n_n04 + 9).Value = "FvEd = ((Vb^2+Hb^2)^0.5)/2 (N)"
                ' Flanges have only FvEd at + 9, with the same axial formula as in the SLU block.
                DGVDetail(Cmp(0), n_n04 + 9).Value = "FvEd = |NEd|/2/Nb (N)"
                DGVDetail(Cmp(1), n_n04 + 9).Value = "FvEd = |NEd|/2/Nb (N)"
                'Verifica
                For c As Integer = 0 To 2

                    'Verifica
                    DGVDetail(Cmp(c), n_n04 + 10).Value = "FpCd = 0.7*fub*Aresb (N)"
                    ' By the FpCd label, fub = 800 and Aresb = 245 give 0.7 * 800 * 245 = 137200
                    ' N, which FsRd then scales by ks, μ and γM3.
                    DGVDetail(Cmp(c), n_n04 + 11).Value = "FsRd = ks*μ*FpCd/γM3 (N)"
                    DGVDetail(Cmp(c), n_n04 + 12).Value = "cuFs = FvEd/FsRd"

                Next

                'W
                DGVDetail("ValWebL", n_n04 + 2).Value = EngFmt(ConnectWeb(idCnct).Jp, 3)
                ' FpCd is a single value per component, in the L column only.
                DGVDetail("ValTopFlL", n_n04 + 10).Value = EngFmt(ConnectTopFl(idCnct).FpCd, 3)
                DGVDetail("ValWebL", n_n04 + 10).Value = EngFmt(ConnectWeb(idCnct).FpCd, 3)
                DGVDetail("ValBotFlL", n_n04 + 10).Value = EngFmt(ConnectBotFl(idCnct).FpCd, 3)

                ' Category 1 fills this block with the service set (iMEd) and FsRdSLE, while
                ' category 2 uses the SLU set (iNEd) and FsRdSLU; the rows are the same in both.
                If (Materials.IdCategory = 1) Then

                    'Carichi per le verifiche allo SLE
                    DGVDetail("ValWebL", n_n04 + 1).Value = EngFmt(ConnectWeb(idCnct).MbWebSX(iMEd) / 1000, 3)
                    DGVDetail("ValWebR", n_n04 + 1).Value = EngFmt(ConnectWeb(idCnct).MbWebDX(iMEd) / 1000, 3)
                    DGVDetail("ValWebL", n_n04 + 3).Value = EngFmt(ConnectWeb(idCnct).V1bSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 3).Value = EngFmt(ConnectWeb(idCnct).V1bDX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 4).Value = EngFmt(ConnectWeb(idCnct).V2bSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 4).Value = EngFmt(ConnectWeb(idCnct).V2bDX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 5).Value = EngFmt(ConnectWeb(idCnct).VbSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 5).Value = EngFmt(ConnectWeb(idCnct).VbDX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 6).Value = EngFmt(ConnectWeb(idCnct).H1bSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 6).Value = EngFmt(ConnectWeb(idCnct).H1bDX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 7).Value = EngFmt(ConnectWeb(idCnct).H2bSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 7).Value = EngFmt(ConnectWeb(idCnct).H2bDX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 8).Value = EngFmt(ConnectWeb(idCnct).HbSX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 8).Value = EngFmt(ConnectWeb(idCnct).HbDX(iMEd), 3)

                    ' FvEd per side for the service set, the same rows category 2 fills from iNEd.
                    DGVDetail("ValTopFlL", n_n04 + 9).Value = EngFmt(ConnectTopFl(idCnct).FvEdSX(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 9).Value = EngFmt(ConnectWeb(idCnct).FvEdSX(iMEd), 3)
                    DGVDetail("ValBotFlL", n_n04 + 9).Value = EngFmt(ConnectBotFl(idCnct).FvEdSX(iMEd), 3)
                    DGVDetail("ValTopFlR", n_n04 + 9).Value = EngFmt(ConnectTopFl(idCnct).FvEdDX(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 9).Value = EngFmt(ConnectWeb(idCnct).FvEdDX(iMEd), 3)
                    DGVDetail("ValBotFlR", n_n04 + 9).Value = EngFmt(ConnectBotFl(idCnct).FvEdDX(iMEd), 3)

                    ' FsRdSLE is one value per component, so only the L column is filled.
                    DGVDetail("ValTopFlL", n_n04 + 11).Value = EngFmt(ConnectTopFl(idCnct).FsRdSLE, 3)
                    DGVDetail("ValWebL", n_n04 + 11).Value = EngFmt(ConnectWeb(idCnct).FsRdSLE, 3)
                    DGVDetail("ValBotFlL", n_n04 + 11).Value = EngFmt(ConnectBotFl(idCnct).FsRdSLE, 3)

                ElseIf (Materials.IdCategory = 2) Then

                    ' Category 2 reads the SLU index here, so its slip check uses the same forces
                    ' as the SLU bolt shear rows.
                    DGVDetail("ValWebL", n_n04 + 1).Value = EngFmt(ConnectWeb(idCnct).MbWebSX(iNEd) / 1000, 3)
                    DGVDetail("ValWebR", n_n04 + 1).Value = EngFmt(ConnectWeb(idCnct).MbWebDX(iNEd) / 1000, 3)
                    DGVDetail("ValWebL", n_n04 + 3).Value = EngFmt(ConnectWeb(idCnct).V1bSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 3).Value = EngFmt(ConnectWeb(idCnct).V1bDX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 4).Value = EngFmt(ConnectWeb(idCnct).V2bSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 4).Value = EngFmt(ConnectWeb(idCnct).V2bDX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 5).Value = EngFmt(ConnectWeb(idCnct).VbSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 5).Value = EngFmt(ConnectWeb(idCnct).VbDX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 6).Value = EngFmt(ConnectWeb(idCnct).H1bSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 6).Value = EngFmt(ConnectWeb(idCnct).H1bDX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 7).Value = EngFmt(ConnectWeb(idCnct).H2bSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 7).Value = EngFmt(ConnectWeb(idCnct).H2bDX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 8).Value = EngFmt(ConnectWeb(idCnct).HbSX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 8).Value = EngFmt(ConnectWeb(idCnct).HbDX(iNEd), 3)

                    DGVDetail("ValTopFlL", n_n04 + 9).Value = EngFmt(ConnectTopFl(idCnct).FvEdSX(iNEd), 3)
                    DGVDetail("ValWebL", n_n04 + 9).Value = EngFmt(ConnectWeb(idCnct).FvEdSX(iNEd), 3)
                    DGVDetail("ValBotFlL", n_n04 + 9).Value = EngFmt(ConnectBotFl(idCnct).FvEdSX(iNEd), 3)
                    DGVDetail("ValTopFlR", n_n04 + 9).Value = EngFmt(ConnectTopFl(idCnct).FvEdDX(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 9).Value = EngFmt(ConnectWeb(idCnct).FvEdDX(iNEd), 3)
                    DGVDetail("ValBotFlR", n_n04 + 9).Value = EngFmt(ConnectBotFl(idCnct).FvEdDX(iNEd), 3)

                    'Verifica
                    DGVDetail("ValTopFlL", n_n04 + 11).Value = EngFmt(ConnectTopFl(idCnct).FsRdSLU, 3)
                    ' FsRdSLU takes the resistance row for category 2, again only in the L column.
                    DGVDetail("ValWebL", n_n04 + 11).Value = EngFmt(ConnectWeb(idCnct).FsRdSLU, 3)
                    DGVDetail("ValBotFlL", n_n04 + 11).Value = EngFmt(ConnectBotFl(idCnct).FsRdSLU, 3)

                End If

                ' The ratio arrays follow the same split: cuFsSxSLE/cuFsDxSLE at iMEd for category
                ' 1, cuFsSxSLU/cuFsDxSLU at iNEd for category 2. Colors use <= 1.
                If (Materials.IdCategory = 1) Then
                    'Verifica
                    DGVDetail("ValTopFlL", n_n04 + 12).Value = Math.Round(ConnectTopFl(idCnct).cuFsSxSLE(iMEd), 3)
                    DGVDetail("ValWebL", n_n04 + 12).Value = Math.Round(ConnectWeb(idCnct).cuFsSxSLE(iMEd), 3)
                    DGVDetail("ValBotFlL", n_n04 + 12).Value = Math.Round(ConnectBotFl(idCnct).cuFsSxSLE(iMEd), 3)
                    DGVDetail("ValTopFlR", n_n04 + 12).Value = Math.Round(ConnectTopFl(idCnct).cuFsDxSLE(iMEd), 3)
                    DGVDetail("ValWebR", n_n04 + 12).Value = Math.Round(ConnectWeb(idCnct).cuFsDxSLE(iMEd), 3)
                    DGVDetail("ValBotFlR", n_n04 + 12).Value = Math.Round(ConnectBotFl(idCnct).cuFsDxSLE(iMEd), 3)

                    If (ConnectTopFl(idCnct).cuFsSxSLE(iMEd) <= 1) Then
                        DGVDetail("ValTopFlL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectWeb(idCnct).cuFsSxSLE(iMEd) <= 1) Then
                        DGVDetail("ValWebL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValWebL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectBotFl(idCnct).cuFsSxSLE(iMEd) <= 1) Then
                        DGVDetail("ValBotFlL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If

                    If (ConnectTopFl(idCnct).cuFsDxSLE(iMEd) <= 1) Then
                        DGVDetail("ValTopFlR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectWeb(idCnct).cuFsDxSLE(iMEd) <= 1) Then
                        DGVDetail("ValWebR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValWebR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectBotFl(idCnct).cuFsDxSLE(iMEd) <= 1) Then
                        DGVDetail("ValBotFlR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If

                ElseIf (Materials.IdCategory = 2) Then
                    'Verifica
                    DGVDetail("ValTopFlL", n_n04 + 12).Value = Math.Round(ConnectTopFl(idCnct).cuFsSxSLU(iNEd), 3)
                    ' The SLU ratios are per side and colored by the same <= 1 test.
                    DGVDetail("ValWebL", n_n04 + 12).Value = Math.Round(ConnectWeb(idCnct).cuFsSxSLU(iNEd), 3)
                    DGVDetail("ValBotFlL", n_n04 + 12).Value = Math.Round(ConnectBotFl(idCnct).cuFsSxSLU(iNEd), 3)
                    DGVDetail("ValTopFlR", n_n04 + 12).Value = Math.Round(ConnectTopFl(idCnct).cuFsDxSLU(iNEd), 3)
                    DGVDetail("ValWebR", n_n04 + 12).Value = Math.Round(ConnectWeb(idCnct).cuFsDxSLU(iNEd), 3)
                    DGVDetail("ValBotFlR", n_n04 + 12).Value = Math.Round(ConnectBotFl(idCnct).cuFsDxSLU(iNEd), 3)

                    If (ConnectTopFl(idCnct).cuFsSxSLU(iNEd) <= 1) Then
                        DGVDetail("ValTopFlL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectWeb(idCnct).cuFsSxSLU(iNEd) <= 1) Then
                        DGVDetail("ValWebL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValWebL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectBotFl(idCnct).cuFsSxSLU(iNEd) <= 1) Then
                        DGVDetail("ValBotFlL", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlL", n_n04 + 12).Style.ForeColor = Color.Red
                    End If

                    If (ConnectTopFl(idCnct).cuFsDxSLU(iNEd) <= 1) Then
                        DGVDetail("ValTopFlR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectWeb(idCnct).cuFsDxSLU(iNEd) <= 1) Then
                        DGVDetail("ValWebR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValWebR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                    If (ConnectBotFl(idCnct).cuFsDxSLU(iNEd) <= 1) Then
                        DGVDetail("ValBotFlR", n_n04 + 12).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlR", n_n04 + 12).Style.ForeColor = Color.Red
                    End If
                End If
        End Select

        '-----------------------------------------------------------------------------------------------------------------------------
        'VERIFICHE SLU CNR
        '-----------------------------------------------------------------------------------------------------------------------------

        For c As Integer = 0 To 1

            ' Both flanges get the net-section title and Npl,Rd label at + 0 and + 1; the web
            ' block is labeled separately after the flanges.
            DGVDetail(Cmp(c), n_n05).Value = My.Resources.FormBoltedConnectionsOut_Msg53 '"Verifiche SLU CNR"
            DGVDetail(Cmp(c), n_n05).Style.Font = BoldFont

            'Prestampa longitudinale
            DGVDetail(Cmp(c), n_n05 + 1).Value = "Npl,Rd = A*fyk/γM0 (N)"

        Next

        ' str_fyk is the row stride per trapezoidal bolt row: 4 for categories 0 and 1, and 5 for
        ' category 2, which adds Nnet,Rd. Any other category leaves it at 0. It must match the 4
        ' and 5 used when cuFsF and cuFsW were sized.
        Dim str_fyk As Integer

        Select Case Materials.IdCategory
            Case 0, 1
                str_fyk = 4
            Case 2
                str_fyk = 5
        End Select

        Select Case ConnectTopFl(idCnct).DistrType
            ' A rectangular flange shows one set of rows for the minimum net section.
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2

                ' The tension labels are used when either side has NEd > 0, the same test that
                ' sized cuFsF.
                If ((ConnectTopFl(idCnct).NEdSX(iNEd) > 0 Or ConnectTopFl(idCnct).NEdDX(iNEd) > 0)) Then

                    ' The title embeds NbxfilaMax between resource texts, and bold marks it as a
                    ' sub-title.
                    DGVDetail(Cmp(0), n_n05 + 2).Value = My.Resources.FormBoltedConnectionsOut_Msg200 & My.Resources.FormBoltedConnectionsOut_Msg201 & CStr(ConnectTopFl(idCnct).NbxfilaMax) & My.Resources.FormBoltedConnectionsOut_Msg202
                    DGVDetail(Cmp(0), n_n05 + 2).Style.Font = BoldFont
                    DGVDetail(Cmp(0), n_n05 + 3).Value = "Nu,Rd = 0.9*Anet*fuk/γM2 (N)"

                    ' Category 2 adds Nnet,Rd at + 4 and moves the ratio to + 5; the other
                    ' categories put the ratio at + 4.
                    If (Materials.IdCategory = 2) Then
                        DGVDetail(Cmp(0), n_n05 + 4).Value = "Nnet,Rd = Anet*fyk/γM0 (N)"
                        DGVDetail(Cmp(0), n_n05 + 5).Value = "cuNnet = NEd/min{Npl,Rd;Nu,Rd;Nnet,Rd} (NEd>0)"
                    Else
                        DGVDetail(Cmp(0), n_n05 + 4).Value = "cuNnet = NEd/min{Npl,Rd;Nu,Rd} (NEd>0)"
                    End If
                Else
                    ' With neither side in tension, the single compression ratio label goes at +
                    ' 2.
                    DGVDetail(Cmp(0), n_n05 + 2).Value = "cuN = NEd/Npl,Rd (NEd<0)"    'NEd ≤ 0

                End If

            ' A trapezoidal flange repeats its label group once per bolt row.
            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2

                If ((ConnectTopFl(idCnct).NEdSX(iNEd) > 0 Or ConnectTopFl(idCnct).NEdDX(iNEd) > 0)) Then

                    ' Row + 2 + iF * str_fyk starts each group. For category 1 and Nfile = 3 the
                    ' titles land at + 2, + 6 and + 10, and the ratios at + 5, + 9 and + 13.
                    For [iF] As Integer = 0 To ConnectTopFl(idCnct).Nfile - 1

                        DGVDetail(Cmp(0), n_n05 + 2 + [iF] * str_fyk).Value = My.Resources.FormBoltedConnectionsOut_Msg200 & _
                                                                           " n. " & CStr([iF] + 1) & _
                                                                           My.Resources.FormBoltedConnectionsOut_Msg201 & _
                                                                           CStr(ConnectTopFl(idCnct).NbxFila([iF])) & _
                                                                           My.Resources.FormBoltedConnectionsOut_Msg202
                        DGVDetail(Cmp(0), n_n05 + 2 + [iF] * str_fyk).Style.Font = BoldFont

                        ' Each group shows the bolt row's own NEd before its resistances, numbered
                        ' from 1.
                        DGVDetail(Cmp(0), n_n05 + 3 + [iF] * str_fyk).Value = "NEd," & CStr([iF] + 1) & " (N)"

                        ' Nu,Rd is labeled per bolt row because each row has its own net area,
                        ' written at row 29 + iF earlier.
                        DGVDetail(Cmp(0), n_n05 + 4 + [iF] * str_fyk).Value = "Nu,Rd," & CStr([iF] + 1) & " = 0.9*Anet," & CStr([iF] + 1) & "*fuk/γM2 (N)"

                        If (Materials.IdCategory = 2) Then
                            DGVDetail(Cmp(0), n_n05 + 5 + [iF] * str_fyk).Value = "Nnet,Rd," & CStr([iF] + 1) & " = Anet," & CStr([iF] + 1) & "*fyk/γM0 (N)"
                            ' For category 2 the ratio label lists three terms and sits at + 6 of
                            ' the group; otherwise it lists two terms and sits at + 5.
                            DGVDetail(Cmp(0), n_n05 + 6 + [iF] * str_fyk).Value = "cuNnet," & CStr([iF] + 1) & " = max{NEd/Npl,Rd;NEd," & CStr([iF] + 1) & "/Nu,Rd," & CStr([iF] + 1) & ";NEd," & CStr([iF] + 1) & "/Nnet,Rd," & CStr([iF] + 1) & "} (NEd>0)"
                        Else
                            DGVDetail(Cmp(0), n_n05 + 5 + [iF] * str_fyk).Value = "cuNnet," & CStr([iF] + 1) & " = max{NEd/Npl,Rd;NEd," & CStr([iF] + 1) & "/Nu,Rd," & CStr([iF] + 1) & "} (NEd>0)"
                        End If

                    Next
                Else
                    ' A compressed trapezoidal flange shows only the single compression ratio,
                    ' like a rectangular one.
                    DGVDetail(Cmp(0), n_n05 + 2).Value = "cuN = NEd/Npl,Rd (NEd<0)"    'NEd ≤ 0
                End If

        End Select

        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2

                If ((ConnectBotFl(idCnct).NEdSX(iNEd) > 0 Or ConnectBotFl(idCnct).NEdDX(iNEd) > 0)) Then

                    ' The bottom flange follows the same layout rules in column Cmp(1), using its
                    ' own forces and bolt counts.
                    DGVDetail(Cmp(1), n_n05 + 2).Value = My.Resources.FormBoltedConnectionsOut_Msg200 & My.Resources.FormBoltedConnectionsOut_Msg201 & CStr(ConnectBotFl(idCnct).NbxfilaMax) & My.Resources.FormBoltedConnectionsOut_Msg202
                    DGVDetail(Cmp(1), n_n05 + 2).Style.Font = BoldFont
                    DGVDetail(Cmp(1), n_n05 + 3).Value = "Nu,Rd = 0.9*Anet*fuk/γM2 (N)"

                    If (Materials.IdCategory = 2) Then
                        DGVDetail(Cmp(1), n_n05 + 4).Value = "Nnet,Rd = Anet*fyk/γM0 (N)"
                        DGVDetail(Cmp(1), n_n05 + 5).Value = "cuNnet = NEd/min{Npl,Rd;Nu,Rd;Nnet,Rd} (NEd>0)"
                    Else
                        DGVDetail(Cmp(1), n_n05 + 4).Value = "cuNnet = NEd/min{Npl,Rd;Nu,Rd} (NEd>0)"
                    End If
                Else
                    DGVDetail(Cmp(1), n_n05 + 2).Value = "cuN = NEd/Npl,Rd (NEd<0)"    'NEd ≤ 0
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2

                If ((ConnectBotFl(idCnct).NEdSX(iNEd) > 0 Or ConnectBotFl(idCnct).NEdDX(iNEd) > 0)) Then

                    For [iF] As Integer = 0 To ConnectBotFl(idCnct).Nfile - 1

                        DGVDetail(Cmp(1), n_n05 + 2 + [iF] * str_fyk).Value = My.Resources.FormBoltedConnectionsOut_Msg200 & _
                                                                           " n. " & CStr([iF] + 1) & _
                                                                           My.Resources.FormBoltedConnectionsOut_Msg201 & _
                                                                           CStr(ConnectBotFl(idCnct).NbxFila([iF])) & _
                                                                           My.Resources.FormBoltedConnectionsOut_Msg202
                        DGVDetail(Cmp(1), n_n05 + 2 + [iF] * str_fyk).Style.Font = BoldFont

                        DGVDetail(Cmp(1), n_n05 + 3 + [iF] * str_fyk).Value = "NEd," & CStr([iF] + 1) & " (N)"

                        DGVDetail(Cmp(1), n_n05 + 4 + [iF] * str_fyk).Value = "Nu,Rd," & CStr([iF] + 1) & " = 0.9*Anet," & CStr([iF] + 1) & "*fuk/γM2 (N)"

                        If (Materials.IdCategory = 2) Then
                            DGVDetail(Cmp(1), n_n05 + 5 + [iF] * str_fyk).Value = "Nnet,Rd," & CStr([iF] + 1) & " = Anet," & CStr([iF] + 1) & "*fyk/γM0 (N)"
                            DGVDetail(Cmp(1), n_n05 + 6 + [iF] * str_fyk).Value = "cuNnet," & CStr([iF] + 1) & " = max{NEd/Npl,Rd;NEd," & CStr([iF] + 1) & "/Nu,Rd," & CStr([iF] + 1) & ";NEd," & CStr([iF] + 1) & "/Nnet,Rd," & CStr([iF] + 1) & "} (NEd>0)"
                        Else
                            DGVDetail(Cmp(1), n_n05 + 5 + [iF] * str_fyk).Value = "cuNnet," & CStr([iF] + 1) & " = max{NEd/Npl,Rd;NEd," & CStr([iF] + 1) & "/Nu,Rd," & CStr([iF] + 1) & "} (NEd>0)"
                        End If

                    Next
                Else
                    DGVDetail(Cmp(1), n_n05 + 2).Value = "cuN = NEd/Npl,Rd (NEd<0)"    'NEd ≤ 0
                End If

        End Select

        'Verifiche SLU Web
        DGVDetail(Cmp(2), n_n05).Value = My.Resources.FormBoltedConnectionsOut_Msg53
        DGVDetail(Cmp(2), n_n05).Style.Font = BoldFont
        ' The web block always uses rows n_n05 to n_n05 + 8, the nine rows that set the floor of
        ' Nf_S.
        DGVDetail(Cmp(2), n_n05 + 1).Value = My.Resources.FormBoltedConnectionsOut_Msg200 & My.Resources.FormBoltedConnectionsOut_Msg201 & CStr(ConnectWeb(idCnct).NbxfilaMax) & My.Resources.FormBoltedConnectionsOut_Msg202
        DGVDetail(Cmp(2), n_n05 + 1).Style.Font = BoldFont
        ' The web labels run from NnetRd to the bending resistance with reduced strength, the
        ' section modulus, the reduced strength, the combined ratio, and last the shear resistance
        ' and its ratio.
        DGVDetail(Cmp(2), n_n05 + 2).Value = "NnetRd = Anet*fyk/γM0 (N)"
        DGVDetail(Cmp(2), n_n05 + 3).Value = "MnetRd = Wnet*fykRed/γM0 (Nm)"
        DGVDetail(Cmp(2), n_n05 + 4).Value = "Wnet = Jnet/(hw/2) (mm^3)"
        DGVDetail(Cmp(2), n_n05 + 5).Value = "fykRed/γM0 (N/mm^2)"
        ' By this label, NEd/NnetRd = 0.4 and MEd/MnetRd = 0.5 give cuNMnet = 0.9, which would
        ' show green.
        DGVDetail(Cmp(2), n_n05 + 6).Value = "cuNMnet = NEd/NnetRd+MEd/MnetRd"
        DGVDetail(Cmp(2), n_n05 + 7).Value = "VplnetRd=Anet*fyk/(γM0 √3 ) (N)"
        DGVDetail(Cmp(2), n_n05 + 8).Value = "cuVnet=VEd/VnetRd"

        'TopFlange
        'NyRd
        DGVDetail("ValTopFlL", n_n05 + 1).Value = EngFmt(ConnectTopFl(idCnct).NyRdSX, 3)
        ' Npl,Rd is written per side for the flanges only, from NyRdSX and NyRdDX.
        DGVDetail("ValBotFlL", n_n05 + 1).Value = EngFmt(ConnectBotFl(idCnct).NyRdSX, 3)
        DGVDetail("ValTopFlR", n_n05 + 1).Value = EngFmt(ConnectTopFl(idCnct).NyRdDX, 3)
        DGVDetail("ValBotFlR", n_n05 + 1).Value = EngFmt(ConnectBotFl(idCnct).NyRdDX, 3)

        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                ' Values are placed per side: each side checks its own NEd sign, independently of
                ' the label choice, which tested either side.
                If (ConnectTopFl(idCnct).NEdSX(iNEd) > 0) Then
                    DGVDetail("ValTopFlL", n_n05 + 3).Value = EngFmt(ConnectTopFl(idCnct).NuRdSXMin, 3)
                    If (Materials.IdCategory = 2) Then
                        DGVDetail("ValTopFlL", n_n05 + 4).Value = EngFmt(ConnectTopFl(idCnct).NnetRdSXMin, 3)
                        ' For category 2 the ratio goes to + 5, after the Nnet,Rd value at + 4.
                        DGVDetail("ValTopFlL", n_n05 + 5).Value = Math.Round(ConnectTopFl(idCnct).cuNSXMax(iNEd), 3)
                        If (ConnectTopFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                            DGVDetail("ValTopFlL", n_n05 + 5).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValTopFlL", n_n05 + 5).Style.ForeColor = Color.Red
                        End If
                    Else
                        ' For the other categories the ratio takes + 4, where no Nnet,Rd row
                        ' exists.
                        DGVDetail("ValTopFlL", n_n05 + 4).Value = Math.Round(ConnectTopFl(idCnct).cuNSXMax(iNEd), 3)
                        If (ConnectTopFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                            DGVDetail("ValTopFlL", n_n05 + 4).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValTopFlL", n_n05 + 4).Style.ForeColor = Color.Red
                        End If
                    End If

                Else
                    ' A side with NEd of zero or less writes only cuNSXMax, at + 2, the row that
                    ' holds the compression label when neither side is in tension.
                    DGVDetail("ValTopFlL", n_n05 + 2).Value = Math.Round(ConnectTopFl(idCnct).cuNSXMax(iNEd), 3)
                    If (ConnectTopFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                        DGVDetail("ValTopFlL", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlL", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If

                ' The DX side repeats the same logic in the R column with the DX members.
                If (ConnectTopFl(idCnct).NEdDX(iNEd) > 0) Then
                    DGVDetail("ValTopFlR", n_n05 + 3).Value = EngFmt(ConnectTopFl(idCnct).NuRdDXMin, 3)
                    If (Materials.IdCategory = 2) Then
                        DGVDetail("ValTopFlR", n_n05 + 4).Value = EngFmt(ConnectTopFl(idCnct).NnetRdDXMin, 3)
                        DGVDetail("ValTopFlR", n_n05 + 5).Value = Math.Round(ConnectTopFl(idCnct).cuNDXMax(iNEd), 3)
                        If (ConnectTopFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                            DGVDetail("ValTopFlR", n_n05 + 5).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValTopFlR", n_n05 + 5).Style.ForeColor = Color.Red
                        End If
                    Else
                        DGVDetail("ValTopFlR", n_n05 + 4).Value = Math.Round(ConnectTopFl(idCnct).cuNDXMax(iNEd), 3)
                        If (ConnectTopFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                            DGVDetail("ValTopFlR", n_n05 + 4).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValTopFlR", n_n05 + 4).Style.ForeColor = Color.Red
                        End If
                    End If
                Else
                    DGVDetail("ValTopFlR", n_n05 + 2).Value = Math.Round(ConnectTopFl(idCnct).cuNDXMax(iNEd), 3)
                    If (ConnectTopFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                        DGVDetail("ValTopFlR", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlR", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2

                ' For a trapezoidal flange with the SX side in tension, each bolt row writes NEd,
                ' Nu,Rd, an optional Nnet,Rd and the ratio at stride str_fyk.
                If (ConnectTopFl(idCnct).NEdSX(iNEd) > 0) Then
                    For [iF] As Integer = 0 To ConnectTopFl(idCnct).Nfile - 1
                        ' NEdFlSXLine and cuNSX are indexed by combination and bolt row, so both
                        ' dimensions must cover iNEd and Nfile - 1.
                        DGVDetail("ValTopFlL", n_n05 + 3 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NEdFlSXLine(iNEd, [iF]), 3)      'NEdmax
                        DGVDetail("ValTopFlL", n_n05 + 4 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NuRdSX([iF]), 3)      'NuRd
                        If (Materials.IdCategory = 2) Then
                            DGVDetail("ValTopFlL", n_n05 + 5 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NnetRdSX([iF]), 3)     'NnetRd
                            ' The category 2 ratio sits at + 6 of the group and is colored by the
                            ' <= 1 test on the unrounded value.
                            DGVDetail("ValTopFlL", n_n05 + 6 + [iF] * str_fyk).Value = Math.Round(ConnectTopFl(idCnct).cuNSX(iNEd, [iF]), 3)
                            If (ConnectTopFl(idCnct).cuNSX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValTopFlL", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValTopFlL", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        Else
                            DGVDetail("ValTopFlL", n_n05 + 5 + [iF] * str_fyk).Value = Math.Round(ConnectTopFl(idCnct).cuNSX(iNEd, [iF]), 3)
                            If (ConnectTopFl(idCnct).cuNSX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValTopFlL", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValTopFlL", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        End If

                    Next
                Else
                    ' A side that is not in tension falls back to the single ratio at + 2, even
                    ' for trapezoidal layouts.
                    DGVDetail("ValTopFlL", n_n05 + 2).Value = Math.Round(ConnectTopFl(idCnct).cuNSXMax(iNEd), 3)
                    If (ConnectTopFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                        DGVDetail("ValTopFlL", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlL", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If


                ' The DX side of the trapezoidal top flange mirrors the SX loop in the R column.
                If (ConnectTopFl(idCnct).NEdDX(iNEd) > 0) Then
                    For [iF] As Integer = 0 To ConnectTopFl(idCnct).Nfile - 1
                        DGVDetail("ValTopFlR", n_n05 + 3 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NEdFlDXLine(iNEd, [iF]), 3)      'NEdmax
                        DGVDetail("ValTopFlR", n_n05 + 4 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NuRdDX([iF]), 3)      'NuRd
                        If (Materials.IdCategory = 2) Then
                            DGVDetail("ValTopFlR", n_n05 + 5 + [iF] * str_fyk).Value = EngFmt(ConnectTopFl(idCnct).NnetRdDX([iF]), 3)     'NnetRd
                            DGVDetail("ValTopFlR", n_n05 + 6 + [iF] * str_fyk).Value = Math.Round(ConnectTopFl(idCnct).cuNDX(iNEd, [iF]), 3)
                            If (ConnectTopFl(idCnct).cuNDX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValTopFlR", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValTopFlR", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        Else
                            DGVDetail("ValTopFlR", n_n05 + 5 + [iF] * str_fyk).Value = Math.Round(ConnectTopFl(idCnct).cuNDX(iNEd, [iF]), 3)
                            If (ConnectTopFl(idCnct).cuNDX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValTopFlR", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValTopFlR", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        End If

                    Next
                Else
                    DGVDetail("ValTopFlR", n_n05 + 2).Value = Math.Round(ConnectTopFl(idCnct).cuNDXMax(iNEd), 3)
                    If (ConnectTopFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                        DGVDetail("ValTopFlR", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValTopFlR", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If


        End Select

        ' The bottom flange repeats the top flange logic with ConnectBotFl, in ValBotFlL and
        ' ValBotFlR.
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2
                If (ConnectBotFl(idCnct).NEdSX(iNEd) > 0) Then
                    DGVDetail("ValBotFlL", n_n05 + 3).Value = EngFmt(ConnectBotFl(idCnct).NuRdSXMin, 3)
                    If (Materials.IdCategory = 2) Then
                        DGVDetail("ValBotFlL", n_n05 + 4).Value = EngFmt(ConnectBotFl(idCnct).NnetRdSXMin, 3)
                        DGVDetail("ValBotFlL", n_n05 + 5).Value = Math.Round(ConnectBotFl(idCnct).cuNSXMax(iNEd), 3)
                        If (ConnectBotFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                            DGVDetail("ValBotFlL", n_n05 + 5).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValBotFlL", n_n05 + 5).Style.ForeColor = Color.Red
                        End If
                    Else
                        DGVDetail("ValBotFlL", n_n05 + 4).Value = Math.Round(ConnectBotFl(idCnct).cuNSXMax(iNEd), 3)
                        If (ConnectBotFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                            DGVDetail("ValBotFlL", n_n05 + 4).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValBotFlL", n_n05 + 4).Style.ForeColor = Color.Red
                        End If
                    End If
                Else
                    DGVDetail("ValBotFlL", n_n05 + 2).Value = Math.Round(ConnectBotFl(idCnct).cuNSXMax(iNEd), 3)
                    If (ConnectBotFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                        DGVDetail("ValBotFlL", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlL", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If

                If (ConnectBotFl(idCnct).NEdDX(iNEd) > 0) Then
                    DGVDetail("ValBotFlR", n_n05 + 3).Value = EngFmt(ConnectBotFl(idCnct).NuRdDXMin, 3)
                    If (Materials.IdCategory = 2) Then
                        DGVDetail("ValBotFlR", n_n05 + 4).Value = EngFmt(ConnectBotFl(idCnct).NnetRdDXMin, 3)
                        DGVDetail("ValBotFlR", n_n05 + 5).Value = Math.Round(ConnectBotFl(idCnct).cuNDXMax(iNEd), 3)
                        If (ConnectBotFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                            DGVDetail("ValBotFlR", n_n05 + 5).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValBotFlR", n_n05 + 5).Style.ForeColor = Color.Red
                        End If
                    Else
                        DGVDetail("ValBotFlR", n_n05 + 4).Value = Math.Round(ConnectBotFl(idCnct).cuNDXMax(iNEd), 3)
                        If (ConnectBotFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                            DGVDetail("ValBotFlR", n_n05 + 4).Style.ForeColor = Color.Green
                        Else
                            DGVDetail("ValBotFlR", n_n05 + 4).Style.ForeColor = Color.Red
                        End If
                    End If
                Else
                    DGVDetail("ValBotFlR", n_n05 + 2).Value = Math.Round(ConnectBotFl(idCnct).cuNDXMax(iNEd), 3)
                    If (ConnectBotFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                        DGVDetail("ValBotFlR", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlR", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                ' The SX loop for a trapezoidal bottom flange uses the same stride and offsets as
                ' the top flange.
                If (ConnectBotFl(idCnct).NEdSX(iNEd) > 0) Then
                    For [iF] As Integer = 0 To ConnectBotFl(idCnct).Nfile - 1
                        DGVDetail("ValBotFlL", n_n05 + 3 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NEdFlSXLine(iNEd, [iF]), 3)      'NEdmax
                        DGVDetail("ValBotFlL", n_n05 + 4 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NuRdSX([iF]), 3)      'NuRd
                        If (Materials.IdCategory = 2) Then
                            DGVDetail("ValBotFlL", n_n05 + 5 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NnetRdSX([iF]), 3)     'NnetRd
                            DGVDetail("ValBotFlL", n_n05 + 6 + [iF] * str_fyk).Value = Math.Round(ConnectBotFl(idCnct).cuNSX(iNEd, [iF]), 3)
                            If (ConnectBotFl(idCnct).cuNSX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValBotFlL", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValBotFlL", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        Else
                            DGVDetail("ValBotFlL", n_n05 + 5 + [iF] * str_fyk).Value = Math.Round(ConnectBotFl(idCnct).cuNSX(iNEd, [iF]), 3)
                            If (ConnectBotFl(idCnct).cuNSX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValBotFlL", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValBotFlL", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        End If
                    Next
                Else
                    DGVDetail("ValBotFlL", n_n05 + 2).Value = Math.Round(ConnectBotFl(idCnct).cuNSXMax(iNEd), 3)
                    If (ConnectBotFl(idCnct).cuNSXMax(iNEd) <= 1) Then
                        DGVDetail("ValBotFlL", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlL", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If


                If (ConnectBotFl(idCnct).NEdDX(iNEd) > 0) Then
                    For [iF] As Integer = 0 To ConnectBotFl(idCnct).Nfile - 1
                        DGVDetail("ValBotFlR", n_n05 + 3 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NEdFlDXLine(iNEd, [iF]), 3)      'NEdmax
                        DGVDetail("ValBotFlR", n_n05 + 4 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NuRdDX([iF]), 3)      'NuRd
                        If (Materials.IdCategory = 2) Then
                            DGVDetail("ValBotFlR", n_n05 + 5 + [iF] * str_fyk).Value = EngFmt(ConnectBotFl(idCnct).NnetRdDX([iF]), 3)     'NnetRd
                            DGVDetail("ValBotFlR", n_n05 + 6 + [iF] * str_fyk).Value = Math.Round(ConnectBotFl(idCnct).cuNDX(iNEd, [iF]), 3)
                            If (ConnectBotFl(idCnct).cuNDX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValBotFlR", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValBotFlR", n_n05 + 6 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        Else
                            DGVDetail("ValBotFlR", n_n05 + 5 + [iF] * str_fyk).Value = Math.Round(ConnectBotFl(idCnct).cuNDX(iNEd, [iF]), 3)
                            If (ConnectBotFl(idCnct).cuNDX(iNEd, [iF]) <= 1) Then
                                DGVDetail("ValBotFlR", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Green
                            Else
                                DGVDetail("ValBotFlR", n_n05 + 5 + [iF] * str_fyk).Style.ForeColor = Color.Red
                            End If
                        End If
                    Next
                Else
                    DGVDetail("ValBotFlR", n_n05 + 2).Value = Math.Round(ConnectBotFl(idCnct).cuNDXMax(iNEd), 3)
                    If (ConnectBotFl(idCnct).cuNDXMax(iNEd) <= 1) Then
                        DGVDetail("ValBotFlR", n_n05 + 2).Style.ForeColor = Color.Green
                    Else
                        DGVDetail("ValBotFlR", n_n05 + 2).Style.ForeColor = Color.Red
                    End If
                End If

        End Select

        'Web
        DGVDetail("ValWebL", n_n05 + 2).Value = EngFmt(ConnectWeb(idCnct).NnetRdSXMin, 3)
        ' The web net-section values are always written per side, with no layout or sign test.
        DGVDetail("ValWebR", n_n05 + 2).Value = EngFmt(ConnectWeb(idCnct).NnetRdDXMin, 3)

        ' MnetRdSXMin is indexed by combination, because it uses the reduced strength of that
        ' combination, and is divided by 1000 for display in Nm.
        DGVDetail("ValWebL", n_n05 + 3).Value = EngFmt(ConnectWeb(idCnct).MnetRdSXMin(iNEd) / 1000, 3)
        DGVDetail("ValWebR", n_n05 + 3).Value = EngFmt(ConnectWeb(idCnct).MnetRdDXMin(iNEd) / 1000, 3)

        DGVDetail("ValWebL", n_n05 + 4).Value = EngFmt(ConnectWeb(idCnct).WnetSXMin, 3)
        DGVDetail("ValWebR", n_n05 + 4).Value = EngFmt(ConnectWeb(idCnct).WnetDXMin, 3)

        ' The reduced strength keeps one decimal, as 'fykRed/γM0' in the label.
        DGVDetail("ValWebL", n_n05 + 5).Value = Math.Round(ConnectWeb(idCnct).fyRedSXMin(iNEd), 1)
        DGVDetail("ValWebR", n_n05 + 5).Value = Math.Round(ConnectWeb(idCnct).fyRedDXMin(iNEd), 1)

        ' The combined web ratio is colored by <= 1 on each side.
        DGVDetail("ValWebL", n_n05 + 6).Value = Math.Round(ConnectWeb(idCnct).cuNMSXMax(iNEd), 3)
        If (ConnectWeb(idCnct).cuNMSXMax(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n05 + 6).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n05 + 6).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebR", n_n05 + 6).Value = Math.Round(ConnectWeb(idCnct).cuNMDXMax(iNEd), 3)
        If (ConnectWeb(idCnct).cuNMDXMax(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n05 + 6).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n05 + 6).Style.ForeColor = Color.Red
        End If

        ' The shear resistances are per side, followed by their ratios.
        DGVDetail("ValWebL", n_n05 + 7).Value = EngFmt(ConnectWeb(idCnct).VyRdSXMin, 3)
        DGVDetail("ValWebR", n_n05 + 7).Value = EngFmt(ConnectWeb(idCnct).VyRdDXMin, 3)

        ' The shear ratio here uses the <= 1 green/red rule, unlike the three-color shear ratio in
        ' the yield section.
        DGVDetail("ValWebL", n_n05 + 8).Value = Math.Round(ConnectWeb(idCnct).cuVSXMax(iNEd), 3)
        If (ConnectWeb(idCnct).cuVSXMax(iNEd) <= 1) Then
            DGVDetail("ValWebL", n_n05 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n05 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebR", n_n05 + 8).Value = Math.Round(ConnectWeb(idCnct).cuVDXMax(iNEd), 3)
        If (ConnectWeb(idCnct).cuVDXMax(iNEd) <= 1) Then
            DGVDetail("ValWebR", n_n05 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n05 + 8).Style.ForeColor = Color.Red
        End If
        '-----------------------------------------------------------------------------------------------------------------------------
        'VERIFICHE A FATICA
        '-----------------------------------------------------------------------------------------------------------------------------

        For c As Integer = 0 To 2

            ' The fatigue section starts at n_n06. Section detail rows are + 1 to + 4 and plate
            ' rows + 5 to + 8, with bolt rows + 9 to + 12 under the bolt condition.
            DGVDetail(Cmp(c), n_n06).Value = My.Resources.FormBoltedConnectionsOut_Msg53a '"Verifiche a fatica"
            DGVDetail(Cmp(c), n_n06).Style.Font = BoldFont

            'Detail category
            DGVDetail(Cmp(c), n_n06 + 1).Value = My.Resources.FormBoltedConnectionsOut_Msg25
            ' Rows + 1 and + 5 are bold titles; the values start on the row after each title.
            DGVDetail(Cmp(c), n_n06 + 1).Style.Font = BoldFont

            'Stress amplitude
            DGVDetail(Cmp(c), n_n06 + 2).Value = "ΔσEd = γFf*λ*Δσf (N/mm^2)"

            'Verifica
            DGVDetail(Cmp(c), n_n06 + 3).Value = "ΔσRd = Δσc/γMf (N/mm^2)"
            DGVDetail(Cmp(c), n_n06 + 4).Value = "cuFat = ΔσEd/ΔσRd"

            'Verifiche per la piastra 
            DGVDetail(Cmp(c), n_n06 + 5).Value = My.Resources.FormBoltedConnectionsOut_Msg20 '"Washer"
            ' The plate group repeats the section group's three rows four rows lower.
            DGVDetail(Cmp(c), n_n06 + 5).Style.Font = BoldFont
            'Stress amplitude
            DGVDetail(Cmp(c), n_n06 + 6).Value = "ΔσEd = γFf*λ*Δσf (N/mm^2)"
            'Verifica
            DGVDetail(Cmp(c), n_n06 + 7).Value = "ΔσRd = Δσc/γMf (N/mm^2)"
            DGVDetail(Cmp(c), n_n06 + 8).Value = "cuFat = ΔσEd/ΔσRd"

        Next

        ' This is the sixth copy of the bolt fatigue condition. It must match the one that set
        ' Nf_Ser = 14, or these rows fall outside the grid.
        If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
           Materials.IsTaglioParteFilet = False And _
           (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then

            For c As Integer = 0 To 2

                ' The bolt group adds the shear range Δτ rows at + 9 to + 12 for all three
                ' components.
                DGVDetail(Cmp(c), n_n06 + 9).Value = My.Resources.FormBoltedConnectionsOut_Msg15 '"Bullone"
                DGVDetail(Cmp(c), n_n06 + 9).Style.Font = BoldFont
                'Stress amplitude
                DGVDetail(Cmp(c), n_n06 + 10).Value = "ΔτEd = γFf*λ*Δτf (N/mm^2)"
                'Verifica
                DGVDetail(Cmp(c), n_n06 + 11).Value = "ΔτRd = Δτc/γMf (N/mm^2)"
                DGVDetail(Cmp(c), n_n06 + 12).Value = "cuFat = ΔτEd/ΔτRd"

            Next

        End If

        'Sezioni a fatica
        DGVDetail("ValTopFlL", n_n06 + 2).Value = Math.Round(ConnectTopFl(idCnct).DeltaSigFatSX(iVEd) * Ffg, 1)
        ' The displayed ΔσEd is DeltaSigFat times Ffg, per side. For example, 40 with Ffg = 1.0
        ' shows 40.0.
        DGVDetail("ValTopFlR", n_n06 + 2).Value = Math.Round(ConnectTopFl(idCnct).DeltaSigFatDX(iVEd) * Ffg, 1)
        DGVDetail("ValWebL", n_n06 + 2).Value = Math.Round(ConnectWeb(idCnct).DeltaSigFatSX(iVEd) * Ffg, 1)
        DGVDetail("ValWebR", n_n06 + 2).Value = Math.Round(ConnectWeb(idCnct).DeltaSigFatDX(iVEd) * Ffg, 1)
        DGVDetail("ValBotFlL", n_n06 + 2).Value = Math.Round(ConnectBotFl(idCnct).DeltaSigFatSX(iVEd) * Ffg, 1)
        DGVDetail("ValBotFlR", n_n06 + 2).Value = Math.Round(ConnectBotFl(idCnct).DeltaSigFatDX(iVEd) * Ffg, 1)

        ' ΔσRd is DSigmaSec / Fmg, the same on every side and component; 71 / 1.35 shows 52.6.
        DGVDetail("ValTopFlL", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)
        DGVDetail("ValTopFlR", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)
        DGVDetail("ValWebL", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)
        DGVDetail("ValWebR", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)
        DGVDetail("ValBotFlL", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)
        DGVDetail("ValBotFlR", n_n06 + 3).Value = Math.Round(Materials.DSigmaSec / Fmg, 1)

        ' CuFat is colored by <= 1 per side and component, at three decimals.
        DGVDetail("ValTopFlL", n_n06 + 4).Value = Math.Round(ConnectTopFl(idCnct).CuFatSX(iVEd), 3)
        If (ConnectTopFl(idCnct).CuFatSX(iVEd) <= 1) Then
            DGVDetail("ValTopFlL", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValTopFlR", n_n06 + 4).Value = Math.Round(ConnectTopFl(idCnct).CuFatDX(iVEd), 3)
        If (ConnectTopFl(idCnct).CuFatDX(iVEd) <= 1) Then
            DGVDetail("ValTopFlR", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlR", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebL", n_n06 + 4).Value = Math.Round(ConnectWeb(idCnct).CuFatSX(iVEd), 3)
        If (ConnectWeb(idCnct).CuFatSX(iVEd) <= 1) Then
            DGVDetail("ValWebL", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebR", n_n06 + 4).Value = Math.Round(ConnectWeb(idCnct).CuFatDX(iVEd), 3)
        If (ConnectWeb(idCnct).CuFatDX(iVEd) <= 1) Then
            DGVDetail("ValWebR", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValBotFlL", n_n06 + 4).Value = Math.Round(ConnectBotFl(idCnct).CuFatSX(iVEd), 3)
        If (ConnectBotFl(idCnct).CuFatSX(iVEd) <= 1) Then
            DGVDetail("ValBotFlL", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValBotFlR", n_n06 + 4).Value = Math.Round(ConnectBotFl(idCnct).CuFatDX(iVEd), 3)
        If (ConnectBotFl(idCnct).CuFatDX(iVEd) <= 1) Then
            DGVDetail("ValBotFlR", n_n06 + 4).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlR", n_n06 + 4).Style.ForeColor = Color.Red
        End If

        'Piastre a fatica
        DGVDetail("ValTopFlL", n_n06 + 6).Value = Math.Round(ConnectTopFl(idCnct).DeltaSigFatSXplates(iVEd) * Ffg, 1)
        ' The plate stress ranges use the separate plates arrays, scaled by Ffg like the section
        ' rows.
        DGVDetail("ValTopFlR", n_n06 + 6).Value = Math.Round(ConnectTopFl(idCnct).DeltaSigFatDXplates(iVEd) * Ffg, 1)
        DGVDetail("ValWebL", n_n06 + 6).Value = Math.Round(ConnectWeb(idCnct).DeltaSigFatSXplates(iVEd) * Ffg, 1)
        DGVDetail("ValWebR", n_n06 + 6).Value = Math.Round(ConnectWeb(idCnct).DeltaSigFatDXplates(iVEd) * Ffg, 1)
        DGVDetail("ValBotFlL", n_n06 + 6).Value = Math.Round(ConnectBotFl(idCnct).DeltaSigFatSXplates(iVEd) * Ffg, 1)
        DGVDetail("ValBotFlR", n_n06 + 6).Value = Math.Round(ConnectBotFl(idCnct).DeltaSigFatDXplates(iVEd) * Ffg, 1)

        ' The plate resistance uses DSigmaPlate instead of DSigmaSec, over the same Fmg.
        DGVDetail("ValTopFlL", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)
        DGVDetail("ValTopFlR", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)
        DGVDetail("ValWebL", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)
        DGVDetail("ValWebR", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)
        DGVDetail("ValBotFlL", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)
        DGVDetail("ValBotFlR", n_n06 + 7).Value = Math.Round(Materials.DSigmaPlate / Fmg, 1)

        ' The plate ratios come from the plates members and are colored by <= 1.
        DGVDetail("ValTopFlL", n_n06 + 8).Value = Math.Round(ConnectTopFl(idCnct).CuFatSXplates(iVEd), 3)
        If (ConnectTopFl(idCnct).CuFatSXplates(iVEd) <= 1) Then
            DGVDetail("ValTopFlL", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlL", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValTopFlR", n_n06 + 8).Value = Math.Round(ConnectTopFl(idCnct).CuFatDXplates(iVEd), 3)
        If (ConnectTopFl(idCnct).CuFatDXplates(iVEd) <= 1) Then
            DGVDetail("ValTopFlR", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValTopFlR", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebL", n_n06 + 8).Value = Math.Round(ConnectWeb(idCnct).CuFatSXplates(iVEd), 3)
        If (ConnectWeb(idCnct).CuFatSXplates(iVEd) <= 1) Then
            DGVDetail("ValWebL", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebL", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValWebR", n_n06 + 8).Value = Math.Round(ConnectWeb(idCnct).CuFatDXplates(iVEd), 3)
        If (ConnectWeb(idCnct).CuFatDXplates(iVEd) <= 1) Then
            DGVDetail("ValWebR", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValWebR", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValBotFlL", n_n06 + 8).Value = Math.Round(ConnectBotFl(idCnct).CuFatSXplates(iVEd), 3)
        If (ConnectBotFl(idCnct).CuFatSXplates(iVEd) <= 1) Then
            DGVDetail("ValBotFlL", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlL", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        DGVDetail("ValBotFlR", n_n06 + 8).Value = Math.Round(ConnectBotFl(idCnct).CuFatDXplates(iVEd), 3)
        If (ConnectBotFl(idCnct).CuFatDXplates(iVEd) <= 1) Then
            DGVDetail("ValBotFlR", n_n06 + 8).Style.ForeColor = Color.Green
        Else
            DGVDetail("ValBotFlR", n_n06 + 8).Style.ForeColor = Color.Red
        End If

        ' This is written only under the bolt fatigue condition, to fill the rows labeled in the
        ' matching block above.
        If (Materials.IdCategory = 0 Or Materials.IdCategory = 1) And _
          Materials.IsTaglioParteFilet = False And _
          (Materials.Classe = "5.6" Or Materials.Classe = "8.8" Or Materials.Classe = "10.9") Then

            'Bulloni
            DGVDetail("ValTopFlL", n_n06 + 10).Value = Math.Round(ConnectTopFl(idCnct).Delta_Fat_FvEdSX(iVEd) / ConnectTopFl(idCnct).AV * Ffg, 1)
            ' The bolt shear stress range is the force range divided by AV, times Ffg. For
            ' example, 20000 / 245 * 1.0 shows 81.6.
            DGVDetail("ValTopFlR", n_n06 + 10).Value = Math.Round(ConnectTopFl(idCnct).Delta_Fat_FvEdDX(iVEd) / ConnectTopFl(idCnct).AV * Ffg, 1)
            DGVDetail("ValWebL", n_n06 + 10).Value = Math.Round(ConnectWeb(idCnct).Delta_Fat_FvEdSX(iVEd) / ConnectWeb(idCnct).AV * Ffg, 1)
            DGVDetail("ValWebR", n_n06 + 10).Value = Math.Round(ConnectWeb(idCnct).Delta_Fat_FvEdDX(iVEd) / ConnectWeb(idCnct).AV * Ffg, 1)
            DGVDetail("ValBotFlL", n_n06 + 10).Value = Math.Round(ConnectBotFl(idCnct).Delta_Fat_FvEdSX(iVEd) / ConnectBotFl(idCnct).AV * Ffg, 1)
            DGVDetail("ValBotFlR", n_n06 + 10).Value = Math.Round(ConnectBotFl(idCnct).Delta_Fat_FvEdDX(iVEd) / ConnectBotFl(idCnct).AV * Ffg, 1)


            'TopFlange
            DGVDetail("ValTopFlL", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)
            ' ΔτRd is DtauBolt / Fmg, the same for every column; 100 / 1.35 shows 74.1.
            DGVDetail("ValTopFlR", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)
            DGVDetail("ValWebL", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)
            DGVDetail("ValWebR", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)
            DGVDetail("ValBotFlL", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)
            DGVDetail("ValBotFlR", n_n06 + 11).Value = Math.Round(Materials.DtauBolt / Fmg, 1)

            ' The bolt fatigue ratios come from CuFatSXbolts and CuFatDXbolts, each colored by <=
            ' 1.
            DGVDetail("ValTopFlL", n_n06 + 12).Value = Math.Round(ConnectTopFl(idCnct).CuFatSXbolts(iVEd), 3)
            If (ConnectTopFl(idCnct).CuFatSXbolts(iVEd) <= 1) Then
                DGVDetail("ValTopFlL", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValTopFlL", n_n06 + 12).Style.ForeColor = Color.Red
            End If

            DGVDetail("ValTopFlR", n_n06 + 12).Value = Math.Round(ConnectTopFl(idCnct).CuFatDXbolts(iVEd), 3)
            If (ConnectTopFl(idCnct).CuFatDXbolts(iVEd) <= 1) Then
                DGVDetail("ValTopFlR", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValTopFlR", n_n06 + 12).Style.ForeColor = Color.Red
            End If

            DGVDetail("ValWebL", n_n06 + 12).Value = Math.Round(ConnectWeb(idCnct).CuFatSXbolts(iVEd), 3)
            If (ConnectWeb(idCnct).CuFatSXbolts(iVEd) <= 1) Then
                DGVDetail("ValWebL", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebL", n_n06 + 12).Style.ForeColor = Color.Red
            End If

            DGVDetail("ValWebR", n_n06 + 12).Value = Math.Round(ConnectWeb(idCnct).CuFatDXbolts(iVEd), 3)
            If (ConnectWeb(idCnct).CuFatDXbolts(iVEd) <= 1) Then
                DGVDetail("ValWebR", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValWebR", n_n06 + 12).Style.ForeColor = Color.Red
            End If

            DGVDetail("ValBotFlL", n_n06 + 12).Value = Math.Round(ConnectBotFl(idCnct).CuFatSXbolts(iVEd), 3)
            If (ConnectBotFl(idCnct).CuFatSXbolts(iVEd) <= 1) Then
                DGVDetail("ValBotFlL", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValBotFlL", n_n06 + 12).Style.ForeColor = Color.Red
            End If

            DGVDetail("ValBotFlR", n_n06 + 12).Value = Math.Round(ConnectBotFl(idCnct).CuFatDXbolts(iVEd), 3)
            If (ConnectBotFl(idCnct).CuFatDXbolts(iVEd) <= 1) Then
                DGVDetail("ValBotFlR", n_n06 + 12).Style.ForeColor = Color.Green
            Else
                DGVDetail("ValBotFlR", n_n06 + 12).Style.ForeColor = Color.Red
            End If

        End If


    End Sub
#End Region

End Class
