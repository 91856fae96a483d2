''' <summary>
''' An MDI child form that shows, for each section, the values read from the parent FormPrincipale
''' in one of two modes chosen by IsRitiro, together with DT and Grad derived from them. Each
''' activation sets the title, reruns the parent's analysis if it is flagged NecessarioRicalcolo and
''' has segments, and then rebuilds the grid. Ricalcolo runs the input checks and calls
''' GetDatiDiInput and then Main only when VerificationOK is still True after all checks. FillDGV
''' walks segments and their sections in order, using one running index into the parent's section
''' arrays, so those arrays must follow the same segment order.
''' </summary>
Public Class FormOutDTequiv

    ''' <summary>
    ''' Used as the title of the validation message box.
    ''' </summary>
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Set once in the constructor; selects both the window title and whether FillDGV reads
    ''' SezioneF2b or SezioneF3a.
    ''' </summary>
    Public IsRitiro As Boolean

    Public Sub New(ByVal Language As String, ByVal IsRit As Boolean)
        MyBase.New()
        Call InitializeComponent()

        InitializeLanguage(Language)
        IsRitiro = IsRit
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the check and refill repeat; Ricalcolo
    ''' must run before FillDGV so the grid reads fresh results.
    ''' </summary>
    Private Sub FormOutDTequiv_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If IsRitiro Then
            Me.Text = My.Resources.FormOutDTequiv_Msg0
        Else
            Me.Text = My.Resources.FormOutDTequiv_Msg1
        End If
        Call Ricalcolo()
        Call FillDGV()
    End Sub

    Private Sub Ricalcolo()

        Dim pform1 As FormPrincipale = CType(MdiParent, FormPrincipale)
        ' The menu is disabled on every activation, whether or not a recalculation follows.
        CType(MdiParent, FormPrincipale).OptionsToolStripMenuItem.Enabled = False

        Dim vartime0 As Object
        Dim NomeFileBeff As String
        Dim ErrorMessage As String = ""
        Dim VerificationOK As Boolean = True
        Dim IsAllIpeHeb As Boolean

        If CType(MdiParent, FormPrincipale).NecessarioRicalcolo And pform1.frmGeometria.ConcioInput.Count > 0 Then

            vartime0 = DateAndTime.Timer

            pform1.ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
            pform1.StatusStrip.Refresh()

            ' The result both skips the concrete check below and is passed to CheckAcciaio.
            IsAllIpeHeb = Service.IsAllSegmentsOnlySteel(pform1.frmGeometria.ConcioInput)

            NomeFileBeff = ""
            ' Only the first entry's StringaLuci is used; with no entries an empty name is passed.
            If CType(MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then
                NomeFileBeff = CType(MdiParent, FormPrincipale).SezCarattBeff.Item(0).StringaLuci
            End If
            ' All checks receive the same VerificationOK and ErrorMessage, and the code branches
            ' on VerificationOK only after the last one.
            Call Service.CheckGeometricData(pform1.frmGeometria.ConcioInput, NomeFileBeff, VerificationOK, ErrorMessage)

            If Not IsAllIpeHeb Then
                Call Service.CheckClsInput(pform1.frmMateriali.ClsPermInput, pform1.frmMateriali.ClsRitInput, pform1.frmMateriali.ClsDefImpInput, VerificationOK, ErrorMessage)
            End If

            Call Service.CheckAcciaio(IsAllIpeHeb, pform1.frmMateriali.AccCarpInput, pform1.frmMateriali.AccOrdInput, pform1.frmMateriali.AccPioliInput, VerificationOK, ErrorMessage)

            If VerificationOK Then
                ' Input data is gathered before Main runs the analysis.
                Call pform1.GetDatiDiInput()
                Call pform1.Main()
                Dim vartime1 As Object = DateAndTime.Timer
                ' The elapsed time is the difference of two Timer readings, e.g. 100.5 and 103.0
                ' give 2.5 seconds to hhmmss.
                pform1.ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & Funzioni.hhmmss(vartime1 - vartime0)
                ' Cleared only on success, so after a failed check the next activation tries
                ' again.
                CType(MdiParent, FormPrincipale).NecessarioRicalcolo = False
            Else
                Dim ListVerificaDati As String = My.Resources.MsgInfoPEC4AbortList & vbLf & ErrorMessage
                MsgBox(ListVerificaDati, MsgBoxStyle.Critical, NomeApp)
                pform1.ToolStripStatusLabel.Text = My.Resources.MsgInfoPEC4Abort
                Exit Sub
            End If

        End If

        pform1 = Nothing

    End Sub

    Private Sub FillDGV()

        Dim pForm1 As FormPrincipale = CType(MdiParent, FormPrincipale)
        ' Clearing prevents duplicate rows on repeated activations.
        DGVDTequivalenti.Rows.Clear()
        Dim alfaT As Double = pForm1.frmMateriali.ClsPermInput.AlfaTerm
        ' k1 indexes sections across all segments in the parent's arrays; k2 counts grid rows
        ' actually added.
        Dim k1 As Integer = 0
        Dim k2 As Integer = 0
        Dim word() As String
        Dim VectHebStrName As Object
        Dim IsMaterialNonHomogeneus As Boolean
        For i As Integer = 0 To pForm1.frmGeometria.ConcioInput.Count - 1

            word = Split(pForm1.frmGeometria.ConcioInput.Item(i).StringaElencohmet, " ")
            VectHebStrName = Split(pForm1.frmGeometria.ConcioInput.Item(i).StringaElencobcls, " ")

            ' A list with no space splits to a single element; the segment counts as homogeneous
            ' only when both lists have one entry.
            If UBound(word) = 0 And UBound(VectHebStrName) = 0 Then
                IsMaterialNonHomogeneus = False
            Else
                IsMaterialNonHomogeneus = True
            End If

            ' Example: a homogeneous segment with 3 sections and then a non-homogeneous one with 2
            ' give k1 values 0 to 4 and three rows: one named after the first segment (k1 = 0) and
            ' two named after sections (k1 = 3, 4).
            For j As Integer = 0 To pForm1.frmGeometria.ConcioInput.Item(i).NumSezNelConcio - 1
                Dim Eps As Double
                Dim Mi As Double
                Dim AreaEf As Double
                Dim InerziaEf As Double
                Dim EccEf As Double
                Dim NormEf As Double
                If IsRitiro Then
                    Eps = pForm1.SezioneF2b(k1).EpsUnifRit
                    Mi = pForm1.SezioneF2b(k1).EpsGradRit
                    AreaEf = pForm1.SezioneF2b(k1).Area
                    InerziaEf = pForm1.SezioneF2b(k1).Jy
                    EccEf = pForm1.SezioneF2b(k1).zGAcls
                    NormEf = pForm1.SezioneF2b(k1).NcRit
                Else
                    Eps = pForm1.SezioneF3a(k1).EpsUnifTerm
                    Mi = pForm1.SezioneF3a(k1).EpsGradTerm
                    AreaEf = pForm1.SezioneF3a(k1).Area
                    InerziaEf = pForm1.SezioneF3a(k1).Jy
                    EccEf = pForm1.SezioneF3a(k1).zGAcls
                    NormEf = pForm1.SezioneF3a(k1).NcTerm
                End If

                If IsMaterialNonHomogeneus = True Then
                    DGVDTequivalenti.Rows.Add()
                    ' The header is reset on every row, so the last row added decides its text.
                    DGVDTequivalenti.Columns("NomeSez").HeaderText = My.Resources.FormOutDTequiv_Msg2
                    DGVDTequivalenti.Item("NomeSez", k2).Value = pForm1.SezioneF2b(k1).Nome
                    DGVDTequivalenti.Item("Area", k2).Value = AreaEf
                    DGVDTequivalenti.Item("Ecc", k2).Value = EccEf
                    DGVDTequivalenti.Item("SforzoNorm", k2).Value = NormEf
                    DGVDTequivalenti.Item("Inerzia", k2).Value = InerziaEf
                    DGVDTequivalenti.Item("Eps", k2).Value = Eps
                    DGVDTequivalenti.Item("Mi", k2).Value = Mi
                    ' IIf evaluates both branches, so the division runs even when alfaT is 0; as
                    ' Doubles this gives Infinity or NaN, not an error, and the result is
                    ' discarded. Example: Eps = 0.00012 with alfaT = 0.00001 gives DT = 12.
                    DGVDTequivalenti.Item("DT", k2).Value = IIf(alfaT > 0, Eps / alfaT, "--")
                    DGVDTequivalenti.Item("Grad", k2).Value = IIf(alfaT > 0, Mi * 1000 / alfaT, "--")
                    k2 = k2 + 1
                Else
                    ' A homogeneous segment gets one row, from its first section and named after
                    ' the segment.
                    If j = 0 Then
                        DGVDTequivalenti.Rows.Add()
                        DGVDTequivalenti.Columns("NomeSez").HeaderText = My.Resources.FormOutDTequiv_Msg3
                        DGVDTequivalenti.Item("NomeSez", k2).Value = pForm1.frmGeometria.ConcioInput.Item(i).Nome
                        DGVDTequivalenti.Item("Area", k2).Value = AreaEf
                        DGVDTequivalenti.Item("Ecc", k2).Value = EccEf
                        DGVDTequivalenti.Item("SforzoNorm", k2).Value = NormEf
                        DGVDTequivalenti.Item("Inerzia", k2).Value = InerziaEf
                        DGVDTequivalenti.Item("Eps", k2).Value = Eps
                        DGVDTequivalenti.Item("Mi", k2).Value = Mi
                        DGVDTequivalenti.Item("DT", k2).Value = IIf(alfaT > 0, Eps / alfaT, "--")
                        DGVDTequivalenti.Item("Grad", k2).Value = IIf(alfaT > 0, Mi / alfaT * 1000, "--")
                        k2 = k2 + 1
                    End If
                End If
                ' k1 advances for every section, including those without a row, to stay aligned
                ' with the section arrays.
                k1 = k1 + 1
            Next
        Next

        pForm1 = Nothing
    End Sub

    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        Call Funzioni.CopyDatagridView(DGVDTequivalenti)
    End Sub


    Private Sub InitializeLanguage(ByVal Language As String)

    End Sub
End Class
