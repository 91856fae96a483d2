' Imports a workbook of section forces into the bridge model, using one Excel instance for two
' passes. The first pass looks for an info sheet that lists section names (column 3) and abscissas
' (column 5). It compares them with the sections already defined in each segment of the geometry
' form and reports abscissa mismatches, and the user may cancel. It can also append sections that
' exist only in the workbook, filling their bcls, bclsSX and hmet values by interpolation or by
' copying. The second pass reads the four recognised limit-state sheets row by row from row 3 and
' sends N, Vz, My, T and the column-12 value to the envelope chosen by combination type and phase,
' through MatchNome_Getvalues. Excel is quit at the normal end, on cancel, and in the Finally
' block when an exception leaves the Try.
Imports QuadeTro
Partial Public Class FormInpSollecitazioni
  Inherits System.Windows.Forms.Form

#Region "Metodi"

  ''' <summary>
  ''' Takes the full path of the workbook. The form must be an MDI child of FormPrincipale, because
  ''' the geometry form, the width and height tables, the status label and InsertClassiInpSoll are
  ''' all reached through MdiParent. Under any other parent the cast or the member access throws;
  ''' the Finally block then quits Excel and the exception propagates. Geometry is changed only when
  ''' the info sheet is found and the user agrees. Force envelopes are written for every recognised
  ''' sheet either way.
  ''' </summary>
  Public Sub GetSollecitazioniExcel(ByVal NomeFile As String)

    ' Held as Object, so every call on the application, workbooks, sheets and cells is resolved at
    ' run time through COM; a mistyped member fails only when it is reached. The instance is
    ' created before Try, so if Excel fails to start there is nothing for Finally to quit.
    Dim objExcel As Object = New Microsoft.Office.Interop.Excel.Application    'crea oggetto Excel
    Try

    Dim objWorkBooks = objExcel.Workbooks
    ' Opens the workbook at the given path. A missing or unreadable file raises here, inside the
    ' Try, and the Finally block quits Excel.
    Dim objWorkBook = objWorkBooks.Open(NomeFile)    'apre workbook
    ' The same sheets collection serves both passes. The info pass indexes it by sheet name, and
    ' the load-sheet loop indexes it by 1-based position.
    Dim objSheets = objWorkBook.sheets    'apre sheet
    ' Holds the abscissa read from column 5 of the info sheet. It is compared with the model
    ' abscissa of the same section.
    Dim NumeroFoglio As Double

    Dim x, y As Integer
    ' SezName is the full name from the info sheet; GetSegmentName and GetSectionName split it
    ' into its segment part and its section part. SectionName, TipoComb and Fase are reused for
    ' each row of the load sheets.
    Dim SezName, StringaErr, OldSezNome, SectionName, SegName, TipoComb, Fase As String
    Dim NumX, NumN, NumMy, NumVz, NumT, NumVz_fr As Double
    ' NumSez marks that the current info row matched a section in at least one segment.
    ' TrovatoInfoSheet gates the whole geometry step.
    Dim NumSez, TrovatoInfoSheet As Boolean
    Dim strsheet As String = ""

    ' Only the first sheet whose name matches the resource pattern or "Info_model" is used.
    ' strsheet keeps the matched name so that later reads can index the sheet by it. Like treats
    ' the resource text as a pattern, so any wildcard characters in it widen the match.
    For Each objFoglio In objSheets
      If objFoglio.Name Like My.Resources.FormInpSollecitazioni_ModInfoSheet Then
        TrovatoInfoSheet = True
        strsheet = My.Resources.FormInpSollecitazioni_ModInfoSheet
        Exit For
      ElseIf objFoglio.Name Like "Info_model" Then
        TrovatoInfoSheet = True
        strsheet = "Info_model"
        Exit For
      End If
    Next

    If TrovatoInfoSheet Then 'se foglio informativo trovato

      ' Three parallel lists that share one index per entry: the info-sheet name, the abscissa now
      ' in the model, and the abscissa in the workbook. Together they build the mismatch table
      ' shown to the user.
      Dim NomiMancanti As New List(Of String)
      Dim XMancanti As New List(Of Double)
      Dim XModMancante As New List(Of Double)

      ' NSezNonModificate counts info rows whose section is in no segment. NSezInserite records
      ' whether the user chose to add those sections.
      Dim NSezNonModificate As Integer, NSezInserite As Boolean
      NSezNonModificate = 0
      ' Info-sheet data starts on row 2, below one header row.
      y = 2

      ' The geometry form's ConcioInput list holds, for each segment, SepStr-joined strings of
      ' section names, abscissas and the bcls, bclsSX and hmet values.
      Dim FormGeometria As FormInpGeometria = CType(MdiParent, FormPrincipale).frmGeometria

      Do
        ' The row counter y advances from here until column 3 is empty.
        SezName = objSheets(strsheet).Cells(y, 3).value    'estrae Nome sezione
        NumeroFoglio = objSheets(strsheet).Cells(y, 5).value    'estrae x sezione

        ' An empty cell yields Nothing, whose Len is 0, so the first blank name ends the scan.
        ' Rows after a gap are never read.
        If Len(SezName) <= 0 Then
          Exit Do 'termina ricerca
        End If

        ' Reset for each row so that a match on the previous row does not carry over.
        NumSez = False
        'verifica esistenza sezione in input
        For i As Integer = 0 To FormGeometria.ConcioInput.Count - 1
          ' Every segment is checked, not only the first that matches. A name present in two
          ' segments is therefore compared in each and can add two mismatch entries.
          If CheckSectionAlreadyExists(FormGeometria.ConcioInput(i).StringaElencoSezioni, GetSectionName(SezName)) Then
            NumSez = True
            Dim x_SollNow As Double
            ' Both the name list and the abscissa list of the segment are passed, so the model
            ' abscissa is taken from that segment's own strings.
            x_SollNow = GetSectionX(FormGeometria.ConcioInput(i).StringaElencoSezioni, FormGeometria.ConcioInput(i).StringaElencoAscisse, GetSectionName(SezName))
            ' The tolerance is 0.001. For example, model 12.3456 against sheet 12.3461 differs by
            ' 0.0005 and passes, while 12.345 against 12.350 differs by 0.005 and is listed.
            If Math.Abs(x_SollNow - NumeroFoglio) > 0.001 Then
              NomiMancanti.Add(SezName)
              XMancanti.Add(x_SollNow)
              XModMancante.Add(NumeroFoglio)
            End If
          End If
        Next

        'verifica esistenza sezione in input
        If NumSez = False Then
          ' Counted once per row, however many segments were searched. These rows are the
          ' candidates for insertion further down.
          NSezNonModificate = NSezNonModificate + 1 'incrementa contatore
        End If

        y = y + 1

      Loop

      ' The reference is released here and fetched again only if sections are to be inserted.
      FormGeometria = Nothing

      Dim msg As String
      ' The mismatch prompt appears only when at least one section differs by more than the
      ' tolerance.
      If NomiMancanti.Count > 0 Then
        StringaErr = My.Resources.FormInpSollecitazioni_msg18
        ' Header of the mismatch table: three tab-separated resource titles that line up with the
        ' name, model x and workbook x columns filled below.
        OldSezNome = My.Resources.FormInpSollecitazioni_msg19 & vbTab & My.Resources.FormInpSollecitazioni_msg20 & vbTab & My.Resources.FormInpSollecitazioni_msg21
        Dim ListaMancanti As String = ""
        For i = 0 To NomiMancanti.Count - 1
          ' One line per mismatch, with two tabs between columns and a line feed at the end. For
          ' example, a section at 12.345 in the model and 12.35 in the sheet gives its name,
          ' 12.345 and 12.35.
          ListaMancanti += NomiMancanti(i) & vbTab & vbTab & XMancanti(i) & vbTab & vbTab & XModMancante(i) & vbLf
        Next
        msg = My.Resources.FormInpSollecitazioni_msg22
        Dim lmng As String = StringaErr & vbLf & OldSezNome & vbLf & ListaMancanti & vbLf & msg
        ' Yes continues the import. Existing sections keep their model abscissa, because the
        ' insertion pass skips any section already present and nothing here rewrites x. No stops
        ' the whole import before any geometry or force is stored.
        If MsgBox(lmng, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, NomeApp) = vbNo Then
          ' Excel is quit before leaving. objExcel is then set to Nothing so that the Finally
          ' block does not call quit again on the released reference.
          objExcel.quit()
          objExcel = Nothing
          objSheets = Nothing

          ' Confirms the cancellation to the user. Finally still runs on Exit Sub but finds
          ' objExcel cleared.
          MsgBox(My.Resources.FormInpSollecitazioni_msg23, MsgBoxStyle.Information, NomeApp)
          Exit Sub 'termina subroutine
        End If

      End If

      ' This prompt is independent of the mismatch prompt above. Both can appear in the same
      ' import.
      If NSezNonModificate > 0 Then
        ' The prompt ends with the number of sections found only in the workbook. Yes turns on the
        ' insertion pass.
        If MsgBox(My.Resources.FormInpSollecitazioni_Msg11 + vbLf + My.Resources.FormInpSollecitazioni_Msg12 + CStr(NSezNonModificate), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, NomeApp) = vbNo Then
          NSezInserite = False
        Else
          NSezInserite = True
        End If
      Else
        ' With no new sections there is nothing to ask and nothing to insert.
        NSezInserite = False
      End If

      ' Insertion pass. It first makes every per-section value list hold one entry per existing
      ' section, and then appends the workbook-only sections to their segment's lists and tree.
      If NSezInserite Then 'inserisce sezioni non modificate

        FormGeometria = CType(MdiParent, FormPrincipale).frmGeometria
        For i As Integer = 0 To FormGeometria.ConcioInput.Count - 1
          ' A bcls list holding a single value is expanded so that appended values line up by
          ' index. With NumSezNelConcio = 3 and one stored value v, the loop runs twice and leaves
          ' v, v, v joined by SepStr. Lists with two or more entries are left unchanged.
          Dim SplStr = Split(FormGeometria.ConcioInput(i).StringaElencobcls, SepStr)
          If UBound(SplStr) = 0 Then
            ' Runs NumSezNelConcio - 1 times. For a segment with one section the range is 0 to -1
            ' and nothing is appended. The row counter y is borrowed as the loop index here.
            For y = 0 To FormGeometria.ConcioInput(i).NumSezNelConcio - 2
              FormGeometria.ConcioInput(i).StringaElencobcls &= SepStr & SplStr(0)
            Next
          End If

          ' The same single-value expansion is applied to the bclsSX list.
          Dim SplStrSX = Split(FormGeometria.ConcioInput(i).StringaElencobclsSX, SepStr)
          If UBound(SplStrSX) = 0 Then
            For y = 0 To FormGeometria.ConcioInput(i).NumSezNelConcio - 2
              FormGeometria.ConcioInput(i).StringaElencobclsSX &= SepStr & SplStrSX(0)
            Next
          End If

          ' The same single-value expansion is applied to the hmet list.
          Dim SplStrh = Split(FormGeometria.ConcioInput(i).StringaElencohmet, SepStr)
          If UBound(SplStrh) = 0 Then
            For y = 0 To FormGeometria.ConcioInput(i).NumSezNelConcio - 2
              FormGeometria.ConcioInput(i).StringaElencohmet &= SepStr & SplStrh(0)
            Next
          End If

        Next

        ' y is reset after being used as a loop index above, so the info sheet is read again from
        ' its first data row.
        y = 2
        ' The width table from the main form is copied into parallel arrays for Interpola: b_X
        ' holds the abscissas, b_eff the values for bcls, and b the values for bclsSX.
        Dim Beff As List(Of CBeff) = CType(MdiParent, FormPrincipale).SezCarattBeff
        ' With an empty list the upper bound is -1. That gives zero-length arrays, the copy loop
        ' does not run, and the insertion code falls back to stored values.
        Dim b_X(Beff.Count - 1), b_eff(Beff.Count - 1), b(Beff.Count - 1) As Double
        For j = 0 To UBound(b_X)
          b_X(j) = Beff(j).X
          b_eff(j) = Beff(j).beff
          ' Example: b0 = 6, be1 = 1.5 and beta1 = 0.8 give 6/2 + 1.5*0.8 = 3 + 1.2 = 4.2.
          b(j) = Beff(j).b0 / 2 + Beff(j).be1 * Beff(j).beta1
        Next
        ' The height table is copied the same way into h_X and h, for interpolating hmet.
        Dim SectionH As List(Of CHeight) = CType(MdiParent, FormPrincipale).SectionHeights
        Dim h_X(SectionH.Count - 1), h(SectionH.Count - 1) As Double
        For j = 0 To UBound(h_X)
          h_X(j) = SectionH(j).X
          h(j) = SectionH(j).h
        Next

        ' A post-test loop, so row 2 is handled before any end check. This holds because the pass
        ' runs only when the first scan counted at least one named row.
        Do
          ' Reset for each row. It adds up NumSezNelConcio over the segments up to and including
          ' the matched one; for example, segments of 4 and 3 sections with a match in the second
          ' give 7.
          Dim SectionCounter As Integer = 0
          SezName = objSheets(strsheet).Cells(y, 3).value    'estrae Nome sezione
          SegName = GetSegmentName(SezName)
          SectionName = GetSectionName(SezName)

          ' Stays False when no segment carries the row's segment name, and such a row is then
          ' skipped.
          Dim IsFound As Boolean = False
          'inserisce sezione presente nel file excel ma non nell'input 
          For i As Integer = 0 To FormGeometria.ConcioInput.Count - 1
            SectionCounter += FormGeometria.ConcioInput(i).NumSezNelConcio
            ' Segment names are compared exactly with each segment's Nome.
            If SegName = FormGeometria.ConcioInput(i).Nome Then
              IsFound = True
              ' A section already present is not duplicated: the row is consumed and the segment
              ' search ends. IsFound is already True, so the row is not advanced a second time.
              If CheckSectionAlreadyExists(FormGeometria.ConcioInput(i).StringaElencoSezioni, SectionName) Then
                y += 1 'salta alla riga successiva
                Exit For 'esce loop
              End If

              ' The name and the abscissa are appended together so both lists keep the same
              ' length. x is rounded to 3 decimals, so 12.34567 becomes 12.346.
              FormGeometria.ConcioInput(i).StringaElencoSezioni += SepStr & SectionName
              FormGeometria.ConcioInput(i).StringaElencoAscisse &= SepStr & Math.Round(objSheets(strsheet).Cells(y, 5).value, 3)
              Dim bcls, bcls_sx, hmet As Double
              ' When a width table exists, bcls and bclsSX are interpolated at the rounded x.
              ' Without one, the new section copies the first value stored for the segment.
              If Beff.Count > 0 Then
                bcls = Interpola(b_X, b_eff, Math.Round(objSheets(strsheet).Cells(y, 5).value, 3))
                bcls_sx = Interpola(b_X, b, Math.Round(objSheets(strsheet).Cells(y, 5).value, 3))
              Else
                ' Split returns strings, and assigning the first entry to a Double converts it
                ' implicitly.
                bcls = Split(FormGeometria.ConcioInput(i).StringaElencobcls, SepStr)(0)
                bcls_sx = Split(FormGeometria.ConcioInput(i).StringaElencobclsSX, SepStr)(0)
              End If
              FormGeometria.ConcioInput(i).StringaElencobcls += SepStr & bcls
              FormGeometria.ConcioInput(i).StringaElencobclsSX += SepStr & bcls_sx
              ' hmet is interpolated at the unrounded x from column 5, while the widths above use
              ' the rounded x. Without a height table the first stored hmet is copied.
              If SectionH.Count > 0 Then
                hmet = Interpola(h_X, h, objSheets(strsheet).Cells(y, 5).value)
              Else
                hmet = Split(FormGeometria.ConcioInput(i).StringaElencohmet, SepStr)(0)
              End If
              ' All three value lists grow by one entry along with the name list, which keeps
              ' every list aligned by index.
              FormGeometria.ConcioInput(i).StringaElencohmet += SepStr & hmet
              ' Passes the full workbook name and the cumulative section count to the main form.
              ' The count was taken before this section was appended.
              CType(MdiParent, FormPrincipale).InsertClassiInpSoll(SezName, SectionCounter)
              ' The tree node of segment i gets a child for the new section at position
              ' NumSezNelConcio.
              FormGeometria.TrvSezioni.Nodes(i).Nodes.Insert(FormGeometria.ConcioInput(i).NumSezNelConcio, SectionName)
              ' The row is consumed after insertion. The loop end test then looks at the new y.
              y += 1 'salta alla riga successiva
            End If
          Next

          ' Rows naming an unknown segment are skipped and the geometry is not changed.
          If Not IsFound Then
            y += 1 'salta alla riga successiva
          End If

        Loop Until Len(objSheets(strsheet).Cells(y, 3).value) = 0 'termina quando incontra la prima cella vuota

        ' After all insertions, CleanArrayString runs on the three value lists of every segment,
        ' including segments that gained no section.
        For i As Integer = 0 To FormGeometria.ConcioInput.Count - 1
          FormGeometria.ConcioInput(i).StringaElencobcls = CleanArrayString(FormGeometria.ConcioInput(i).StringaElencobcls, SepStr)
          FormGeometria.ConcioInput(i).StringaElencohmet = CleanArrayString(FormGeometria.ConcioInput(i).StringaElencohmet, SepStr)
          FormGeometria.ConcioInput(i).StringaElencobclsSX = CleanArrayString(FormGeometria.ConcioInput(i).StringaElencobclsSX, SepStr)
        Next

        FormGeometria = Nothing

      End If

    Else
      ' Without an info sheet only a warning is shown. The geometry is left alone, but the load
      ' sheets below are still read.
      MsgBox(My.Resources.FormInpSollecitazioni_Msg13, MsgBoxStyle.Exclamation, NomeApp)
    End If

    ' Every sheet is visited by 1-based position. The four name tests below are independent, and a
    ' sheet whose name matches none of them is ignored.
    For Foglio As Integer = 1 To objSheets.Count 'cicla su sheets
      ' Each limit state accepts three sheet names, compared exactly.
      If objSheets(Foglio).name = "ULS Fundamental" Or objSheets(Foglio).name = "SLU fondamentale" Or objSheets(Foglio).name = "SLU_fond" Then ' SLU Fondamentale
        ' The status bar shows which limit state is being read and from which file.
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_msg7 & NomeFile

        ' Force rows start at row 3 on every limit-state sheet. Column 1 holds the section name, 4
        ' the combination type, 5 the phase, 6 x, 8 N, 9 My, 10 Vz and 11 T; columns 2, 3 and 7 are
        ' not read.
        y = 3

        ' Rows whose column 1 is exactly "!" are skipped but do not end the loop.
        Do 'Ciclo su celle
          x = 1
          ' Under late binding an empty cell's Nothing does not equal "!", so blank rows also
          ' enter this block.
          If Not objSheets(Foglio).Cells(y, x).value = "!" Then 'se la cella non inizia con "!" -> nuova comb
            x = 1
            ' The column-1 name is passed as is to MatchNome_Getvalues for each matching envelope.
            SectionName = objSheets(Foglio).Cells(y, x).value
            x = 4
            TipoComb = objSheets(Foglio).Cells(y, x).value 'carica tipo comb
            x = 5
            ' Phase text is matched literally below. For example, "Phase 2b", "Fase 2b" and
            ' "Fase2b" are accepted, while "Phase2b" is not.
            Fase = objSheets(Foglio).Cells(y, x).value 'carica fase
            x = 6
            NumX = objSheets(Foglio).Cells(y, x).value
            x = 8
            ' Cell values are converted to Double on assignment. An empty cell gives 0, while
            ' non-numeric text throws and ends the import through the Finally block.
            NumN = objSheets(Foglio).Cells(y, x).value  'carica nsd
            x = 9
            NumMy = objSheets(Foglio).Cells(y, x).value   'carica mysd
            x = 10
            NumVz = objSheets(Foglio).Cells(y, x).value   'carica Vzsd
            x = 11
            NumT = objSheets(Foglio).Cells(y, x).value
            ' Reset for every row so that a column-12 value from an earlier phase 2b or 3a row
            ' never carries into a later row of another phase.
            NumVz_fr = 0
            ' Column 12 is read only for phases 2b and 3a; rows of other phases get 0.
            If Fase = "Phase 2b" Or Fase = "Phase 3a" Or Fase = "Fase 2b" Or Fase = "Fase 3a" Or Fase = "Fase2b" Or Fase = "Fase3a" Then
              ' In this sheet the value reaches only the 2b and 3a envelopes below. The phase 1,
              ' 2a, 2c and 3b envelopes always receive 0.
              x = 12
              NumVz_fr = objSheets(Foglio).Cells(y, x).value   'carica d min
            End If


            'combinazione 'SLU Fondamentale Mmax
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Arguments go in the order N, Vz, My, T, which differs from the column order read
              ' above; keep this order in every call. Type and phase must match one of the listed
              ' labels exactly, so each row feeds at most one envelope, and a row with any other
              ' label is read but stored nowhere.
              MatchNome_Getvalues(SLUf_InpSollF1_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            ' Phase 2a rows: column 12 is not read for this phase, so NumVz_fr is 0 here.
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLUf_InpSollF2a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            ' Phase 2b rows carry the column-12 value into their envelope.
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLUf_InpSollF2b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            ' Phase 2c has no column-12 value, so NumVz_fr stays 0.
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLUf_InpSollF2c_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              ' Phase 3a rows also carry the column-12 value.
              MatchNome_Getvalues(SLUf_InpSollF3a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              ' Phase 3b rows pass 0 for NumVz_fr.
              MatchNome_Getvalues(SLUf_InpSollF3b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLU Fondamentale Mmin
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Minimum-moment rows, labelled "My (Min)" or "Mmin". The same six phases follow in
              ' the same order.
              MatchNome_Getvalues(SLUf_InpSollF1_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLUf_InpSollF2a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLUf_InpSollF2b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLUf_InpSollF2c_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLUf_InpSollF3a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLUf_InpSollF3b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If


            'combinazione 'SLU Fondamentale Fzmax
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Maximum-shear rows, labelled "Fz (Max)" or "Vmax".
              MatchNome_Getvalues(SLUf_InpSollF1_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLUf_InpSollF2a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLUf_InpSollF2b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLUf_InpSollF2c_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLUf_InpSollF3a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLUf_InpSollF3b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLU Fondamentale Fzmin
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Minimum-shear rows, labelled "Fz (Min)" or "Vmin".
              MatchNome_Getvalues(SLUf_InpSollF1_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLUf_InpSollF2a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLUf_InpSollF2b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLUf_InpSollF2c_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLUf_InpSollF3a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLUf_InpSollF3b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
          End If

          ' The end test runs after the row is handled, so the first empty row is itself read; its
          ' empty type and phase match no envelope, so nothing is stored. Under late binding an
          ' empty cell's Nothing equals "", and that ends the loop.
          If objSheets(Foglio).Cells(y, 1).value = "" Then Exit Do 'termina quando incontra la prima cella vuota

          ' Advancing after the end test means a "!" row is passed over like any other row.
          y += 1 'salta alla riga successiva

        Loop

      End If

      'SLU Caratteristica
      If objSheets(Foglio).name = "SLS Characteristic" Or objSheets(Foglio).name = "SLE caratteristica" Or objSheets(Foglio).name = "SLE_caratt" Then
        ' Characteristic serviceability sheet. It uses the same column layout, phase spellings and
        ' end rule as the ultimate sheet; only the target envelopes, prefixed SLSc_, differ.
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_msg8 & NomeFile

        ' Data rows start at row 3 here as well. y is shared by all sheet loops, so it is reset
        ' for each sheet.
        y = 3

        Do
          x = 1
          ' As before, rows marked "!" in column 1 are skipped and blank rows are read.
          If Not objSheets(Foglio).Cells(y, x).value = "!" Then
            x = 1
            SectionName = objSheets(Foglio).Cells(y, x).value
            x = 4
            TipoComb = objSheets(Foglio).Cells(y, x).value
            x = 5
            Fase = objSheets(Foglio).Cells(y, x).value
            x = 6
            NumX = objSheets(Foglio).Cells(y, x).value
            x = 8
            NumN = objSheets(Foglio).Cells(y, x).value
            x = 9
            NumMy = objSheets(Foglio).Cells(y, x).value
            x = 10
            NumVz = objSheets(Foglio).Cells(y, x).value
            x = 11
            NumT = objSheets(Foglio).Cells(y, x).value
            NumVz_fr = 0
            ' As for the ultimate sheet, NumVz_fr is 0 for rows of other phases.
            If Fase = "Phase 2b" Or Fase = "Phase 3a" Or Fase = "Fase 2b" Or Fase = "Fase 3a" Or Fase = "Fase2b" Or Fase = "Fase3a" Then
              x = 12
              NumVz_fr = objSheets(Foglio).Cells(y, x).value   'carica d min
            End If


            'combinazione 'SLS Cararrt Mmax
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Characteristic maximum-moment envelopes, in the order phase 1, 2a, 2b, 2c, 3a, 3b.
              MatchNome_Getvalues(SLSc_InpSollF1_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSc_InpSollF2a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSc_InpSollF2b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSc_InpSollF2c_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSc_InpSollF3a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSc_InpSollF3b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLS Cararrt Mmin
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Characteristic minimum-moment envelopes.
              MatchNome_Getvalues(SLSc_InpSollF1_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSc_InpSollF2a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSc_InpSollF2b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSc_InpSollF2c_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSc_InpSollF3a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSc_InpSollF3b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If


            'combinazione 'SLS Cararrt Fxmax
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Characteristic maximum-shear envelopes.
              MatchNome_Getvalues(SLSc_InpSollF1_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSc_InpSollF2a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSc_InpSollF2b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSc_InpSollF2c_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSc_InpSollF3a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSc_InpSollF3b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLS Cararrt Fzmin
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Characteristic minimum-shear envelopes.
              MatchNome_Getvalues(SLSc_InpSollF1_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSc_InpSollF2a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSc_InpSollF2b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSc_InpSollF2c_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSc_InpSollF3a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSc_InpSollF3b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
          End If

          ' The same end rule applies: the first row with an empty column 1 is read and then ends
          ' the sheet.
          If objSheets(Foglio).Cells(y, 1).value = "" Then Exit Do 'termina quando incontra la prima cella vuota

          y += 1 'salta alla riga successiva

        Loop

      End If

      ' Fatigue sheet, with the same layout and envelopes prefixed SLF_. Phase 3b rows are routed
      ' differently, as shown below.
      If objSheets(Foglio).name = "Fatigue" Or objSheets(Foglio).name = "SL fatica" Or objSheets(Foglio).name = "SLF" Then
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_msg9 & NomeFile

        y = 3

        Do
          x = 1
          If Not objSheets(Foglio).Cells(y, x).value = "!" Then
            x = 1
            SectionName = objSheets(Foglio).Cells(y, x).value
            x = 4
            TipoComb = objSheets(Foglio).Cells(y, x).value
            x = 5
            Fase = objSheets(Foglio).Cells(y, x).value
            x = 6
            NumX = objSheets(Foglio).Cells(y, x).value
            x = 8
            NumN = objSheets(Foglio).Cells(y, x).value
            x = 9
            NumMy = objSheets(Foglio).Cells(y, x).value
            x = 10
            NumVz = objSheets(Foglio).Cells(y, x).value
            x = 11
            NumT = objSheets(Foglio).Cells(y, x).value
            NumVz_fr = 0
            ' The phases that carry column 12 are the same as in the other limit states.
            If Fase = "Phase 2b" Or Fase = "Phase 3a" Or Fase = "Fase 2b" Or Fase = "Fase 3a" Or Fase = "Fase2b" Or Fase = "Fase3a" Then
              x = 12
              NumVz_fr = objSheets(Foglio).Cells(y, x).value   'carica d min
            End If


            'combinazione SLU Cararrt Mmax
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Fatigue maximum-moment envelopes for phases 1 to 3a use the single-suffix names.
              MatchNome_Getvalues(SLF_InpSollF1_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLF_InpSollF2a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLF_InpSollF2b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLF_InpSollF2c_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLF_InpSollF3a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              ' For phase 3b the fatigue envelopes use the doubled suffix (Mmax_Mmax, Mmin_Mmin,
              ' Vmax_Vmax, Vmin_Vmin) instead of the single suffix used by the other phases and
              ' limit states.
              MatchNome_Getvalues(SLF_InpSollF3b_Mmax_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione SLU Cararrt Mmin
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Fatigue minimum-moment envelopes.
              MatchNome_Getvalues(SLF_InpSollF1_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLF_InpSollF2a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLF_InpSollF2b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLF_InpSollF2c_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLF_InpSollF3a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLF_InpSollF3b_Mmin_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione SLU Cararrt Fzmax
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Fatigue maximum-shear envelopes.
              MatchNome_Getvalues(SLF_InpSollF1_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLF_InpSollF2a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLF_InpSollF2b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLF_InpSollF2c_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLF_InpSollF3a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLF_InpSollF3b_Vmax_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione SLU Cararrt Fzmin
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Fatigue minimum-shear envelopes.
              MatchNome_Getvalues(SLF_InpSollF1_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLF_InpSollF2a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLF_InpSollF2b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLF_InpSollF2c_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLF_InpSollF3a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLF_InpSollF3b_Vmin_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            ' These four calls pair each phase-3b fatigue envelope filled above with a cross-named
            ' companion: Mmin_Mmax with Mmax_Mmax, Mmax_Mmin with Mmin_Mmin, Vmax_Vmin with
            ' Vmin_Vmin, and Vmin_Vmax with Vmax_Vmax. They sit inside the row block, so they run
            ' after every non-"!" row rather than once per sheet. No row writes the companions
            ' directly.
            Clona_DA_Inpsoll(SLF_InpSollF3b_Mmin_Mmax, SLF_InpSollF3b_Mmax_Mmax)
            Clona_DA_Inpsoll(SLF_InpSollF3b_Mmax_Mmin, SLF_InpSollF3b_Mmin_Mmin)
            Clona_DA_Inpsoll(SLF_InpSollF3b_Vmax_Vmin, SLF_InpSollF3b_Vmin_Vmin)
            Clona_DA_Inpsoll(SLF_InpSollF3b_Vmin_Vmax, SLF_InpSollF3b_Vmax_Vmax)

          End If

          ' The first row with an empty column 1 ends the fatigue sheet.
          If objSheets(Foglio).Cells(y, 1).value = "" Then Exit Do 'termina quando incontra la prima cella vuota

          y += 1 'salta alla riga successiva

        Loop

      End If

      ' Frequent serviceability sheet, with envelopes prefixed SLSf_. It is read exactly like the
      ' characteristic sheet.
      If objSheets(Foglio).name = "SLS Frequent" Or objSheets(Foglio).name = "SLE frequente" Or objSheets(Foglio).name = "SLE_frequente" Then
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_msg10 & NomeFile

        ' y is reset so this sheet starts at row 3 whatever row the previous sheet ended on.
        y = 3

        Do
          x = 1
          If Not objSheets(Foglio).Cells(y, x).value = "!" Then
            x = 1
            SectionName = objSheets(Foglio).Cells(y, x).value
            x = 4
            TipoComb = objSheets(Foglio).Cells(y, x).value
            x = 5
            Fase = objSheets(Foglio).Cells(y, x).value
            x = 6
            NumX = objSheets(Foglio).Cells(y, x).value
            x = 8
            NumN = objSheets(Foglio).Cells(y, x).value
            x = 9
            NumMy = objSheets(Foglio).Cells(y, x).value
            x = 10
            NumVz = objSheets(Foglio).Cells(y, x).value
            x = 11
            NumT = objSheets(Foglio).Cells(y, x).value
            NumVz_fr = 0
            ' Only phase 2b and 3a rows take the column-12 value on this sheet too.
            If Fase = "Phase 2b" Or Fase = "Phase 3a" Or Fase = "Fase 2b" Or Fase = "Fase 3a" Or Fase = "Fase2b" Or Fase = "Fase3a" Then
              x = 12
              NumVz_fr = objSheets(Foglio).Cells(y, x).value   'carica d min
            End If


            'combinazione 'SLS Cararrt Mmax
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Frequent maximum-moment envelopes, phases 1 to 3b.
              MatchNome_Getvalues(SLSf_InpSollF1_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSf_InpSollF2a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSf_InpSollF2b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSf_InpSollF2c_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSf_InpSollF3a_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Max)" Or TipoComb = "Mmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSf_InpSollF3b_Mmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLS Cararrt Mmin
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Frequent minimum-moment envelopes.
              MatchNome_Getvalues(SLSf_InpSollF1_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSf_InpSollF2a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSf_InpSollF2b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSf_InpSollF2c_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSf_InpSollF3a_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "My (Min)" Or TipoComb = "Mmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSf_InpSollF3b_Mmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If


            'combinazione 'SLS Cararrt Fxmax
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Frequent maximum-shear envelopes.
              MatchNome_Getvalues(SLSf_InpSollF1_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSf_InpSollF2a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSf_InpSollF2b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSf_InpSollF2c_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSf_InpSollF3a_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Max)" Or TipoComb = "Vmax") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSf_InpSollF3b_Vmax, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If

            'combinazione 'SLS Cararrt Fzmin
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 1" Or Fase = "Fase 1" Or Fase = "Fase1") Then
              ' Frequent minimum-shear envelopes.
              MatchNome_Getvalues(SLSf_InpSollF1_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2a" Or Fase = "Fase 2a" Or Fase = "Fase2a") Then
              MatchNome_Getvalues(SLSf_InpSollF2a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2b" Or Fase = "Fase 2b" Or Fase = "Fase2b") Then
              MatchNome_Getvalues(SLSf_InpSollF2b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 2c" Or Fase = "Fase 2c" Or Fase = "Fase2c") Then
              MatchNome_Getvalues(SLSf_InpSollF2c_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3a" Or Fase = "Fase 3a" Or Fase = "Fase3a") Then
              MatchNome_Getvalues(SLSf_InpSollF3a_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
            If (TipoComb = "Fz (Min)" Or TipoComb = "Vmin") And (Fase = "Phase 3b" Or Fase = "Fase 3b" Or Fase = "Fase3b") Then
              MatchNome_Getvalues(SLSf_InpSollF3b_Vmin, SectionName, NumN, NumVz, NumMy, NumT, NumVz_fr)
            End If
          End If

          ' The first empty column-1 cell ends the frequent sheet, after that row is read.
          If objSheets(Foglio).Cells(y, 1).value = "" Then Exit Do 'termina quando incontra la prima cella vuota

          y += 1 'salta alla riga successiva

        Loop

      End If
    Next

    ' Normal end: Excel is quit and the reference cleared, so the Finally block skips its own
    ' quit.
    objExcel.quit()
    objExcel = Nothing
    objSheets = Nothing

    ' The status bar returns to its idle text only on this normal path. After an exception or a
    ' cancel it keeps its last message.
    CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_BarMsg

    Finally
      ' Runs on every exit from the Try. objExcel is still set only when an exception occurred
      ' after Excel started, so this quits the instance that the normal path would have quit.
      If objExcel IsNot Nothing Then objExcel.quit()
    End Try
  End Sub
#End Region

End Class
