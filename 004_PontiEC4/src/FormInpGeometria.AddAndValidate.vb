' Handles the section-copy command of the geometry form and the Validating checks of its input
' boxes. The copy command takes a section node under a segment node and asks for a new name. It
' checks that the segment's parallel delimited lists are long enough, inserts the name after the
' selected section, repeats the selected section's entry in every multi-valued list, and passes a
' flat position to the parent form. The validators only warn with message boxes and never set
' e.Cancel, so focus can still leave a box holding bad input. The bsup and binf boxes share one
' cross-check against the left and right flange widths of the bound object.
Partial Public Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless a section node (level 1, child of a segment node) is selected. The loop
    ''' ends on an empty name (Cancel on the input box included), on a list-length error, or after a
    ''' successful insert. Only a duplicate name reaches the Loop Until question, where Yes asks for
    ''' another name and No gives up.
    ''' </summary>
    Private Sub AggiungiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiToolStripMenuItem.Click

        If TrvSezioni.SelectedNode IsNot Nothing AndAlso TrvSezioni.SelectedNode.Level = 1 Then
            ' The parent's position among the root nodes is used directly as the index into
            ' ConcioInput, so root order must follow ConcioInput order. The child index is the
            ' section's position in that segment's delimited lists.
            Dim indiceNodoPadre As Integer = TrvSezioni.SelectedNode.Parent.Index  'indice nodo padre
            Dim indiceNodoFiglio As Integer = TrvSezioni.SelectedNode.Index  'indice nodo figlio
            Dim Valore As String 'il nuovo nome della sezione
            Dim MsgInfo6 As String = My.Resources.FormInpGeometria_MsgInfo6
            Dim MsgInfo7 As String = My.Resources.FormInpGeometria_MsgInfo7
            Dim MsgInfo8 As String = My.Resources.FormInpGeometria_MsgInfo8

            'aggiorno strutture dati
            Do
                Valore = InputBox(MsgInfo6, MsgInfo7, MsgInfo8)
                If Len(Valore) > 0 Then
                    Dim NomeCopiaPresente As Boolean = False
                    'controllo se nome copia è già presente rispetto a quelle copiate finora,
                    'il test va fatto solo sulle copie, non sull'originale
                    For l As Integer = 0 To TrvSezioni.Nodes.Item(indiceNodoPadre).Nodes.Count - 1 Step 1
                        If Valore = TrvSezioni.Nodes.Item(indiceNodoPadre).Nodes.Item(l).Text Then

                            NomeCopiaPresente = True

                        End If

                    Next
                    'aggiorna il valore di ogni proprietà del NODO SEZIONE
                    If NomeCopiaPresente = False Then
                        ' Upper bound of the section-name list; four names give 3.
                        Dim UbSez As Integer = UBound(Split(ConcioInput(indiceNodoPadre).StringaElencoSezioni, SepStr))
                        Dim MsgErrListe As String = ""
                        ' Every parallel list must hold either one value or at least as many
                        ' elements as the names, because the rebuild below reads elements i and
                        ' i-1 up to UbSez; a shorter list would raise an index error partway
                        ' through. Only the first failing list is reported.
                        If Not ListaCongruente(ConcioInput(indiceNodoPadre).StringaElencobcls, UbSez) Then
                            MsgErrListe = My.Resources.FormInpGeometria_MsgErrore58
                        ElseIf Not ListaCongruente(ConcioInput(indiceNodoPadre).StringaElencobclsSX, UbSez) Then
                            MsgErrListe = My.Resources.FormInpGeometria_MsgErrore78
                        ElseIf Not ListaCongruente(ConcioInput(indiceNodoPadre).StringaElencohmet, UbSez) Then
                            MsgErrListe = My.Resources.FormInpGeometria_MsgErrore60
                        ElseIf Not ListaCongruente(ConcioInput(indiceNodoPadre).StringaElencoAscisse, UbSez) Then
                            MsgErrListe = My.Resources.FormInpGeometria_MsgErrore62
                        End If
                        ' Leaves before the tree or the data are touched, so a rejected copy
                        ' changes nothing.
                        If Len(MsgErrListe) > 0 Then
                            MsgBox(MsgErrListe + " ( n=" + CStr(UbSez + 1) + " )", MsgBoxStyle.Critical, Me.NomeApp)
                            Exit Do
                        End If
                        ' The node goes right after the selected one, the same position the name
                        ' takes in the rebuilt list.
                        TrvSezioni.Nodes.Item(indiceNodoPadre).Nodes.Insert(indiceNodoFiglio + 1, Valore)

                        ' Accumulators for the rebuilt names, bcls, bclsSX, hmet and abscissa
                        ' lists, in that order.
                        Dim ValoreProprieta0 As String = ""
                        Dim ValoreProprieta1 As String = ""
                        Dim ValoreProprieta2 As String = ""
                        Dim ValoreProprieta3 As String = ""
                        Dim ValoreProprieta4 As String = ""

                        Dim VettStringaElencoSezioni
                        Dim VettStringaElencobcls
                        Dim VettStringaElencobclsSx
                        Dim VettStringaElencohmet
                        Dim VettStringaElencoAscisse0

                        VettStringaElencoSezioni = Split(ConcioInput(indiceNodoPadre).StringaElencoSezioni, SepStr)
                        VettStringaElencobcls = Split(ConcioInput(indiceNodoPadre).StringaElencobcls, SepStr)
                        VettStringaElencobclsSx = Split(ConcioInput(indiceNodoPadre).StringaElencobclsSX, SepStr)
                        VettStringaElencohmet = Split(ConcioInput(indiceNodoPadre).StringaElencohmet, SepStr)
                        VettStringaElencoAscisse0 = Split(ConcioInput(indiceNodoPadre).StringaElencoAscisse, SepStr)

                        Dim i As Integer
                        ' Runs one step past the old upper bound so each rebuilt list gains one
                        ' element. Trace with names A,B,C, selected index 1 and new name X: i=0
                        ' and i=1 copy A and B, i=2 writes X and repeats element 1 of each other
                        ' list, and i=3 writes C with no trailing separator. The result is A,B,X,C
                        ' and b0,b1,b1,b2.
                        For i = 0 To UBound(VettStringaElencoSezioni) + 1
                            ' Before the insert point indexes are not shifted, so element i is
                            ' copied with its separator.
                            If i < indiceNodoFiglio + 1 Then
                                ValoreProprieta0 &= VettStringaElencoSezioni(i) & SepStr
                                If UBound(VettStringaElencobcls) > 0 Then ValoreProprieta1 &= VettStringaElencobcls(i) & SepStr  'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencobclsSx) > 0 Then ValoreProprieta2 &= VettStringaElencobclsSx(i) & SepStr  'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencohmet) > 0 Then ValoreProprieta3 &= VettStringaElencohmet(i) & SepStr    'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencoAscisse0) > 0 Then ValoreProprieta4 &= VettStringaElencoAscisse0(i) & SepStr  'in grandezzapiattaforme può essere 0

                            ElseIf i = indiceNodoFiglio + 1 Then
                                ' When the selected section is the last one, the new entry closes
                                ' the list and gets no trailing separator.
                                If i = UBound(VettStringaElencoSezioni) + 1 Then
                                    ValoreProprieta0 += Valore
                                    ' The new section takes the selected section's values, read at
                                    ' i-1.
                                    If UBound(VettStringaElencobcls) > 0 Then ValoreProprieta1 &= VettStringaElencobcls(i - 1) 'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencobclsSx) > 0 Then ValoreProprieta2 &= VettStringaElencobclsSx(i - 1) 'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencohmet) > 0 Then ValoreProprieta3 &= VettStringaElencohmet(i - 1)  'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencoAscisse0) > 0 Then ValoreProprieta4 &= VettStringaElencoAscisse0(i - 1) 'in grandezzapiattaforme può essere 0
                                Else
                                    ValoreProprieta0 += Valore & SepStr
                                    If UBound(VettStringaElencobcls) > 0 Then ValoreProprieta1 &= VettStringaElencobcls(i - 1) & SepStr  'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencobclsSx) > 0 Then ValoreProprieta2 &= VettStringaElencobclsSx(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencohmet) > 0 Then ValoreProprieta3 &= VettStringaElencohmet(i - 1) & SepStr  'in grandezzapiattaforme può essere 0
                                    If UBound(VettStringaElencoAscisse0) > 0 Then ValoreProprieta4 &= VettStringaElencoAscisse0(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                                End If

                            ElseIf i = UBound(VettStringaElencoSezioni) + 1 Then
                                ' Past the insert point indexes shift by one, so element i-1 is
                                ' read; the final step leaves out the separator.
                                ValoreProprieta0 &= VettStringaElencoSezioni(i - 1)
                                If UBound(VettStringaElencobcls) > 0 Then ValoreProprieta1 &= VettStringaElencobcls(i - 1) 'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencobclsSx) > 0 Then ValoreProprieta2 &= VettStringaElencobclsSx(i - 1) 'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencohmet) > 0 Then ValoreProprieta3 &= VettStringaElencohmet(i - 1)  'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencoAscisse0) > 0 Then ValoreProprieta4 &= VettStringaElencoAscisse0(i - 1) 'in grandezzapiattaforme può essere 0

                            Else
                                ' Elements between the insert point and the end, copied from i-1
                                ' with a separator.
                                ValoreProprieta0 &= VettStringaElencoSezioni(i - 1) & SepStr
                                If UBound(VettStringaElencobcls) > 0 Then ValoreProprieta1 &= VettStringaElencobcls(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencobclsSx) > 0 Then ValoreProprieta2 &= VettStringaElencobclsSx(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencohmet) > 0 Then ValoreProprieta3 &= VettStringaElencohmet(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                                If UBound(VettStringaElencoAscisse0) > 0 Then ValoreProprieta4 &= VettStringaElencoAscisse0(i - 1) & SepStr 'in grandezzapiattaforme può essere 0
                            End If
                        Next

                        ConcioInput(indiceNodoPadre).StringaElencoSezioni = ValoreProprieta0
                        ' A list with a single value was never indexed above and is not written
                        ' back, so it keeps that one value.
                        If UBound(VettStringaElencobcls, 1) > 0 Then ConcioInput(indiceNodoPadre).StringaElencobcls = ValoreProprieta1 'in grandezzapiattaforme può essere 0
                        If UBound(VettStringaElencobclsSx, 1) > 0 Then ConcioInput(indiceNodoPadre).StringaElencobclsSX = ValoreProprieta2 'in grandezzapiattaforme può essere 0
                        If UBound(VettStringaElencohmet, 1) > 0 Then ConcioInput(indiceNodoPadre).StringaElencohmet = ValoreProprieta3   'in grandezzapiattaforme può essere 0
                        If UBound(VettStringaElencoAscisse0, 1) > 0 Then ConcioInput(indiceNodoPadre).StringaElencoAscisse = ValoreProprieta4 'in grandezzapiattaforme può essere 0

                        ' Refreshes the controls bound to this source so they show the rebuilt
                        ' lists; False tells the binding that only values changed, not the schema.
                        CSezioneFaseBindingSource.ResetBindings(False)

                        'calcolo e memorizzo indice del vettore Concio()/NodeConcio() che punta all'oggetto CSezione
                        Dim indexNodeConcio As Integer
                        Dim indexOggettoCSezione As Integer = 0
                        ' Adds up the section counts of all segments before the parent, giving the
                        ' parent's first position in a flat sequence of every section. Example:
                        ' segments with 3 and 4 sections and the parent at index 1 give 3. The
                        ' inner Exit For stops on the parent's first pass, and later segments no
                        ' longer change the result.
                        For m = 0 To ConcioInput.Count - 1 Step 1

                            For n = 0 To ConcioInput(m).NumSezNelConcio - 1 Step 1
                                If m = indiceNodoPadre Then
                                    indexNodeConcio = indexOggettoCSezione
                                    Exit For
                                End If
                                indexOggettoCSezione += 1
                            Next

                        Next

                        Dim NomeConcioEndNomeCopiaSez As String = ConcioInput(indiceNodoPadre).Nome & "_" & Valore
                        ' With the example above and selected child index 1, the position passed
                        ' is 3+1+1=5, the slot right after the selected section. The name joins
                        ' the segment name and the new section name with an underscore. MdiParent
                        ' must be a FormPrincipale or the cast throws.
                        CType(MdiParent, FormPrincipale).InsertClassiInpSoll(NomeConcioEndNomeCopiaSez, indexNodeConcio + indiceNodoFiglio + 1)

                        ' Success ends the loop without the repeat question.
                        MsgBox(My.Resources.FormInpGeometria_MsgInfo13 + " (" + TrvSezioni.SelectedNode.Text + ")", MsgBoxStyle.Information, Me.NomeApp)
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop Until MsgBox(My.Resources.FormInpGeometria_MsgInfo4, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Ponti EC4") = MsgBoxResult.No

        End If

    End Sub

    ''' <summary>
    ''' Escape clears the tree selection, re-enables the name, add and section-list controls, and
    ''' points the binding source back at ConcioTemp.
    ''' </summary>
    Private Sub TrvSezioni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TrvSezioni.KeyPress
        ' Keys.Escape is 27, which converts to the ESC character that KeyPress reports.
        If e.KeyChar = System.Convert.ToChar(Keys.Escape) Then
            TrvSezioni.SelectedNode = Nothing
            TxtNome.Enabled = True
            CmdAdd.Enabled = True
            TxtElencoSezioni.Enabled = True ' lasciata fuori da shortcut connect xchè in shortcut è piu complesso x motivi legati al padre
            CSezioneFaseBindingSource.DataSource = ConcioTemp

        End If

    End Sub

    ''' <summary>
    ''' Warns on an empty name only; e is not used, so focus still moves on.
    ''' </summary>
    Private Sub TxtNome_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtNome.Validating
        If Len(TxtNome.Text) = 0 Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore0, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    Private Sub TxtElencoSezioni_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtElencoSezioni.Validating

        If Len(TxtElencoSezioni.Text) = 0 Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore57, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' An empty box gets its own warning. The count and numeric tests below run only when this box
    ''' and the section list both hold text and there is more than one value, so a single value
    ''' passes unchecked.
    ''' </summary>
    Private Sub Txthmet_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txthmet.Validating
        If Len(Txthmet.Text) = 0 Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore67, MsgBoxStyle.Critical, Me.NomeApp)
        End If
        If Len(Txthmet.Text) > 0 And Len(TxtElencoSezioni.Text) > 0 Then
            Dim VetxLocStr
            Dim VetxSezStr
            VetxLocStr = Split(Txthmet.Text, SepStr)
            VetxSezStr = Split(TxtElencoSezioni.Text, SepStr)

            If UBound(VetxLocStr) > 0 Then
                'test lunghezza
                If UBound(VetxLocStr) <> UBound(VetxSezStr) Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore60, MsgBoxStyle.Critical, Me.NomeApp)
                    Txthmet.Select()
                End If
                'test numerici
                Dim flag As Boolean = True
                ' Every value is tested, and any one bad entry gives a single message.
                For k = 0 To UBound(VetxLocStr)
                    If IsNumeric(VetxLocStr(k)) = False Then
                        flag = False
                    End If
                Next
                If flag = False Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore61, MsgBoxStyle.Critical, Me.NomeApp)
                    Txthmet.Select()
                End If
            End If
        End If

    End Sub

    Private Sub TxtElencoAscisse_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtElencoAscisse.Validating
        ' There is no empty-box warning here. Unlike hmet and bcls, the tests also run for a
        ' single value, so one abscissa draws the count warning unless there is exactly one
        ' section. Example: names A,B,C with abscissae 0,10 give upper bounds 2 and 1 and warn
        ' with n=3.
        If Len(TxtElencoAscisse.Text) > 0 And Len(TxtElencoSezioni.Text) > 0 Then
            Dim VetxLocStr
            Dim VetxSezStr
            VetxLocStr = Split(TxtElencoAscisse.Text, SepStr)
            VetxSezStr = Split(TxtElencoSezioni.Text, SepStr)
            'test lunghezza
            If UBound(VetxLocStr) <> UBound(VetxSezStr) Then
                MsgBox(My.Resources.FormInpGeometria_MsgErrore62 + " (n= " + CStr(UBound(VetxSezStr) + 1) + " )", MsgBoxStyle.Critical, Me.NomeApp)
            End If
            'test numerici
            Dim flag As Boolean = True
            For k = 0 To UBound(VetxLocStr)
                If IsNumeric(VetxLocStr(k)) = False Then
                    flag = False
                End If
            Next
            If flag = False Then
                MsgBox(My.Resources.FormInpGeometria_MsgErrore63, MsgBoxStyle.Critical, Me.NomeApp)
            End If
        End If

    End Sub

    Private Sub Txttinf_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttinf.Validating
        If CheckNumber(Txttinf.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore3, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Called only from the bsup and binf validators, after their number check passes. Each ticked
    ''' advanced-options box compares the typed width with the sum of the left and right flange
    ''' widths of the bound CSezioneFase. Failures are added as lines under one heading and shown in
    ''' a single box. The DataSource must hold a CSezioneFase here or the cast fails.
    ''' </summary>
    Private Sub CheckCongruenzaOpzioniAvanzateFlange()
        Dim Cls As CSezioneFase = CType(CSezioneFaseBindingSource.DataSource, CSezioneFase)
        Dim bflangeSX As Double
        Dim bflangeDX As Double

        Dim MsgerrBase As String = My.Resources.FormInpGeometria_MsgErrore73
        Dim MsgerrTF As String
        ' Both flags start False, so an unticked option never adds a line.
        Dim isErrTF As Boolean = False
        Dim MsgerrBF As String
        Dim isErrBF As Boolean = False

        If ChkIsApplyAdvOptTopFlange.Checked = True Then
            bflangeSX = Cls.TopFlangeSX.b
            bflangeDX = Cls.TopFlangeDX.b
            MsgerrTF = My.Resources.FormInpGeometria_MsgErrore74
            ' Tolerance 0.1 in the units of the text box. Example: bsup 400 with SX 200 and DX
            ' 199.95 differs by 0.05 and passes, while DX 199.8 differs by 0.2 and warns. The
            ' text is read in the current culture, and an empty box reads 0.
            isErrTF = (Math.Abs(ValoreLocale(Txtbsup.Text) - (bflangeSX + bflangeDX)) > 0.1)
            If isErrTF Then MsgerrBase = MsgerrBase + vbLf + MsgerrTF
        End If
        If ChkIsApplyAdvOptBottomFlange.Checked = True Then
            bflangeSX = Cls.BottomFlangeSX.b
            bflangeDX = Cls.BottomFlangeDX.b
            MsgerrBF = My.Resources.FormInpGeometria_MsgErrore75
            ' Same tolerance as the top flange, checked against binf.
            isErrBF = (Math.Abs(ValoreLocale(Txtbinf.Text) - (bflangeSX + bflangeDX)) > 0.1)
            If isErrBF Then MsgerrBase = MsgerrBase + vbLf + MsgerrBF
        End If
        ' Example: both flanges off by more than 0.1 give one box with the heading followed by
        ' both lines.
        If isErrTF Or isErrBF Then MsgBox(MsgerrBase, MsgBoxStyle.Critical, Me.NomeApp)

    End Sub

    ''' <summary>
    ''' Tries the current culture first, then falls back to Val. Val ignores culture, takes a period
    ''' as the decimal point and reads only the leading numeric part. Example: "12abc" fails
    ''' TryParse and Val returns 12.
    ''' </summary>
    Private Function ValoreLocale(ByVal Testo As String) As Double
        Dim Risultato As Double
        If Double.TryParse(Testo, Risultato) Then Return Risultato
        Return Val(Testo)
    End Function

    ''' <summary>
    ''' True when the list has at most one element or at least as many as the section names. Example
    ''' with UbSez 3 (four names): one value gives Ub 0 and passes, two values give Ub 1 and fail,
    ''' and four or five values pass.
    ''' </summary>
    Private Function ListaCongruente(ByVal Lista As String, ByVal UbSez As Integer) As Boolean
        Dim Ub As Integer = UBound(Split(Lista, SepStr))
        Return Ub <= 0 OrElse Ub >= UbSez
    End Function


    ''' <summary>
    ''' The flange cross-check runs only once the width is a valid number, so a bad entry gives a
    ''' single message.
    ''' </summary>
    Private Sub Txtbinf_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbinf.Validating
        If CheckNumber(Txtbinf.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore2, MsgBoxStyle.Critical, Me.NomeApp)
        Else
            CheckCongruenzaOpzioniAvanzateFlange()
        End If
    End Sub

    Private Sub Txtbsup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbsup.Validating
        If CheckNumber(Txtbsup.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore4, MsgBoxStyle.Critical, Me.NomeApp)
        Else
            CheckCongruenzaOpzioniAvanzateFlange()
        End If
    End Sub

    Private Sub Txttsup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttsup.Validating
        If CheckNumber(Txttsup.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore5, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    Private Sub Txttw_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttw.Validating
        If CheckNumber(Txttw.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore6, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Uses CheckPosZeroNumber rather than CheckNumber, as do the tcls and b1 boxes below, each
    ''' with its own message.
    ''' </summary>
    Private Sub TxtAlfaw_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtAlfaw.Validating
        If CheckPosZeroNumber(TxtAlfaw.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore76, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Txthmet. An empty box warns, and a single value skips the tests. A list
    ''' needs exactly one numeric entry per section name, and the count message reports the expected
    ''' n.
    ''' </summary>
    Private Sub Txtbcls_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbcls.Validating
        If Len(Txtbcls.Text) = 0 Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore68, MsgBoxStyle.Critical, Me.NomeApp)
        End If
        If Len(Txtbcls.Text) > 0 And Len(TxtElencoSezioni.Text) > 0 Then
            Dim VetxLocStr
            Dim VetxSezStr
            VetxLocStr = Split(Txtbcls.Text, SepStr)
            VetxSezStr = Split(TxtElencoSezioni.Text, SepStr)

            If UBound(VetxLocStr) > 0 Then
                'test lunghezza
                If UBound(VetxLocStr) <> UBound(VetxSezStr) Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore58 + " ( n=" + CStr(UBound(VetxSezStr) + 1) + " )", MsgBoxStyle.Critical, Me.NomeApp)
                    Txtbcls.Select()
                End If
                'test numerici
                Dim flag As Boolean = True
                For k = 0 To UBound(VetxLocStr)
                    If IsNumeric(VetxLocStr(k)) = False Then
                        flag = False
                    End If
                Next
                If flag = False Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore59, MsgBoxStyle.Critical, Me.NomeApp)
                    Txtbcls.Select()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left-side counterpart of Txtbcls with its own messages. The copy command checks this list
    ''' with ListaCongruente and reports it with the same length message.
    ''' </summary>
    Private Sub TxtbclsSx_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtbclsSx.Validating
        If Len(TxtbclsSx.Text) = 0 Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore77, MsgBoxStyle.Critical, Me.NomeApp)
        End If
        If Len(TxtbclsSx.Text) > 0 And Len(TxtElencoSezioni.Text) > 0 Then
            Dim VetxLocStr
            Dim VetxSezStr
            VetxLocStr = Split(TxtbclsSx.Text, SepStr)
            VetxSezStr = Split(TxtElencoSezioni.Text, SepStr)

            If UBound(VetxLocStr) > 0 Then
                'test lunghezza
                If UBound(VetxLocStr) <> UBound(VetxSezStr) Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore78 + " ( n=" + CStr(UBound(VetxSezStr) + 1) + " )", MsgBoxStyle.Critical, Me.NomeApp)
                    TxtbclsSx.Select()
                End If
                'test numerici
                Dim flag As Boolean = True
                For k = 0 To UBound(VetxLocStr)
                    If IsNumeric(VetxLocStr(k)) = False Then
                        flag = False
                    End If
                Next
                If flag = False Then
                    MsgBox(My.Resources.FormInpGeometria_MsgErrore79, MsgBoxStyle.Critical, Me.NomeApp)
                    TxtbclsSx.Select()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Warn-only like the others: a failing value stays in the box and is still bound.
    ''' </summary>
    Private Sub Txttcls_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttcls.Validating
        If CheckPosZeroNumber(Txttcls.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore8, MsgBoxStyle.Critical, Me.NomeApp)
        End If

    End Sub

    Private Sub Txtb1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtb1.Validating
        If CheckPosZeroNumber(Txtb1.Text) = False Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore9, MsgBoxStyle.Critical, Me.NomeApp)
        End If
    End Sub

End Class
