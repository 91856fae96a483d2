Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

#Region "LETTURA FILE INPUT"

    'righe del file input in lettura e indice della prossima riga da leggere
    Private RigheFileInput As List(Of String)
    ''' <summary>
    ''' Position in RigheFileInput of the next line LeggeRiga returns; it is reset to 0 each time a
    ''' file is loaded.
    ''' </summary>
    Private IdRigaFileInput As Integer

    ''' <summary>
    ''' Returns the current line and advances by one. Reading past the last line raises the list's
    ''' ArgumentOutOfRangeException, so every read below must follow the layout ScriveFileInput
    ''' writes, line for line.
    ''' </summary>
    Private Function LeggeRiga() As String
        LeggeRiga = RigheFileInput(IdRigaFileInput)
        IdRigaFileInput += 1
    End Function

    'salta la riga di intestazione e restituisce la riga dei valori
    Private Function LeggeValore() As String
        ' Each value in the file sits under a header line. The header is discarded and the line
        ' after it is returned, so each call consumes two lines.
        LeggeRiga()
        Return LeggeRiga()
    End Function

    ''' <summary>
    ''' The value line is split on SepEl. Field positions are fixed, so each index used on v below
    ''' names a position in that line.
    ''' </summary>
    Private Function LeggeCampi() As String()
        Return Split(LeggeValore(), SepEl)
    End Function

    ''' <summary>
    ''' Reads a file written by ScriveFileInput back into the forms' objects, section by section in
    ''' the order it was written.
    ''' </summary>
    Public Sub LeggeFileInput(ByVal NFile As String)
        ' The whole file is loaded into memory before parsing, so the section loop can look at the
        ' next line without consuming it; reading then starts from its first line.
        Dim fso = CreateObject("Scripting.FileSystemObject")
        Dim fread = fso.OpenTextFile(NFile, ForReading)
        RigheFileInput = New List(Of String)
        Do While Not fread.AtEndOfStream
            RigheFileInput.Add(fread.ReadLine)
        Loop
        fread.Close()
        IdRigaFileInput = 0

        Dim v() As String
        Dim k As Integer = 0

        ' Skips every line up to and including the NUMERO DI CONCI marker. A file without that
        ' marker reads past the end and fails.
        Do
        Loop Until LeggeRiga() = "NUMERO DI CONCI"
        ' The count line converts implicitly to Integer, which throws on text that is not a
        ' number. It sets how many segment blocks the loop below reads.
        Dim NumConci As Integer = LeggeRiga()

        LeggeRiga() 'MATERIALI
        LeggeRiga() 'Cls (dati comuni)
        ' Val reads only a leading number, with a period as the decimal separator, and gives 0 for
        ' text without one; for example, Val("2,5") = 2. Flags and names assigned straight from v
        ' go through implicit conversion instead, which throws on bad text.
        v = LeggeCampi()
        With frmMateriali.ClsPermInput
            .fck = Val(v(0)) : .gammac = Val(v(1))
            .RH = Val(v(2)) : .tipo = v(3) : .tipoInerti = v(4)
            .ts = Val(v(5)) : .t = Val(v(6))
            .Aesposta = Val(v(7)) : .Uesposto = Val(v(8))
            'v(9), v(10): E e v dell'acciaio da carpenteria, letti piu' avanti; v(11) non usato
            .AlfaTerm = Val(v(12)) : .fcteff = Val(v(13)) : .chkTopBottom = v(14) : .wk = Val(v(15)) : .IsCoeffOmogInputDir = v(16)
        End With

        ' The permanent, shrinkage and imposed-deformation lines share the field order t0, psi,
        ' nE0_inpdir, nEtt0_inpdir. GammaQ is read from field 4 for the first two only.
        LeggeRiga() 'Cls (Permanenti)
        v = LeggeCampi()
        With frmMateriali.ClsPermInput
            .t0 = Val(v(0)) : .psi = Val(v(1)) : .nE0_inpdir = Val(v(2)) : .nEtt0_inpdir = Val(v(3)) : .GammaQ = Val(v(4))
        End With

        LeggeRiga() 'Cls (Ritiro)
        v = LeggeCampi()
        With frmMateriali.ClsRitInput
            .t0 = Val(v(0)) : .psi = Val(v(1)) : .nE0_inpdir = Val(v(2)) : .nEtt0_inpdir = Val(v(3)) : .GammaQ = Val(v(4))
        End With

        LeggeRiga() 'Cls (Deformazioni imposte, cedimenti vincolari)
        v = LeggeCampi()
        With frmMateriali.ClsDefImpInput
            .t0 = Val(v(0)) : .psi = Val(v(1)) : .nE0_inpdir = Val(v(2)) : .nEtt0_inpdir = Val(v(3))
        End With

        LeggeRiga() 'Acciaio da carpenteria
        ' The E and v read here are the values GetCls later passes to every concrete phase.
        v = LeggeCampi()
        With frmMateriali.AccCarpInput
            'v(4) = gammaM2, sempre 1.25
            .E = Val(v(0)) : .v = Val(v(1)) : .gammaM0 = Val(v(2)) : .gammaM1 = Val(v(3)) : .gammaMser = Val(v(5)) : .etaPlafond = Val(v(6))
            ' The three tables follow in this fixed order, each after its own title line. Each
            ' LeggeSteelTable call consumes all the rows of its table.
            LeggeRiga() 'Top Flange
            LeggeSteelTable(.SteelTableTopFlange)
            LeggeRiga() 'Web
            LeggeSteelTable(.SteelTableWeb)
            LeggeRiga() 'Bottom Flange
            LeggeSteelTable(.SteelTableBottomFlange)
            ' The two lines after the third table are read as header and value pairs, like the
            ' rest.
            v = LeggeCampi()
            .gammaFf = Val(v(0)) : .gammaMf = Val(v(1)) : .IdGammaMf = Val(v(2))
            v = LeggeCampi()
            .Lambda2 = Val(v(0)) : .Lambda3 = Val(v(1)) : .Lambda4 = Val(v(2))
        End With

        LeggeRiga() 'Acciaio pioli
        With frmMateriali.AccPioliInput
            v = LeggeCampi()
            .fu = Val(v(0)) : .Gammav = Val(v(1)) : .ks = Val(v(2)) : .DeltaTauC = Val(v(3)) : .DeltaSigmaC = Val(v(4))
            v = LeggeCampi()
            .gammaFf = Val(v(0)) : .gammaMFs = Val(v(1))
            v = LeggeCampi()
            .LambdaV1 = Val(v(0)) : .LambdaV2 = Val(v(1)) : .LambdaV3 = Val(v(2)) : .LambdaV4 = Val(v(3))
            v = LeggeCampi()
            .IdCategoriaTraffico = v(0) : .Nobs = v(1) : .IdDistribuzioneTraffico = v(2)
            ' Fields 3 to 7 fill the five PercQ entries in order, which puts Qml and Qmlv at
            ' fields 8 and 9.
            For i = 0 To 4
                .PercQ(i) = Val(v(3 + i))
            Next
            .Qml = Val(v(8)) : .Qmlv = Val(v(9))
            .tLd = LeggeValore()
        End With

        LeggeRiga() 'Acciaio ordinario
        With frmMateriali.AccOrdInput
            v = LeggeCampi()
            ' Fields 3 and 4 of this line are not read.
            .E = Val(v(0)) : .fyk = Val(v(1)) : .gammas = Val(v(2)) : .DeltaSigmaRsk = Val(v(5))
            v = LeggeCampi()
            .gammaFf = Val(v(0)) : .gammaMf = Val(v(1))
            v = LeggeCampi()
            .Lambda2 = Val(v(0)) : .Lambda3 = Val(v(1)) : .Lambda4 = Val(v(2)) : .FiFat = Val(v(3))
        End With

        LeggeRiga() 'RITIRO
        v = LeggeCampi()
        ' The text is converted implicitly to Boolean. The direct strain in field 1 is stored even
        ' when the automatic option is on.
        frmMateriali.ClsRitInput.IsCalcRitAuto = v(0)
        frmMateriali.ClsRitInput.epsttoInpDir = Val(v(1))

        LeggeRiga() 'VAR. TERMICA
        frmMateriali.ClsPermInput.DeltaT = Val(LeggeValore())

        LeggeRiga() 'OPZIONI
        v = LeggeCampi()
        ' NumMaxIt and IsAddTensionStiffening convert implicitly from text, while ErroreIt goes
        ' through Val.
        NumMaxIt = v(0) : ErroreIt = Val(v(1)) : IsAddTensionStiffening = v(2)

        LeggeRiga() 'SEZIONI
        ' The segment blocks follow in the order they were written. The order of ConcioInput built
        ' here is the order GetDatiDiInput walks when it creates the section lists.
        For i = 0 To NumConci - 1
            Dim scon As New CSezioneFase
            LeggeRiga() 'ConcioId=i---

            v = LeggeCampi()
            ' The height, abscissa and slab-width lists are kept as SepStr-separated strings;
            ' GetDatiDiInput splits them into one value per section.
            scon.Nome = v(0) : scon.StringaElencohmet = ValArrayString(v(1), SepStr)
            scon.binf = Val(v(2)) : scon.tinf = Val(v(3)) : scon.bsup = Val(v(4)) : scon.tsup = Val(v(5))
            scon.twr = Val(v(6)) : scon.hcop = Val(v(7)) : scon.b1 = Val(v(8))
            scon.IsCalcCoppella = v(9)
            scon.StringaElencoAscisse = ValArrayString(v(10), SepStr)
            scon.IsAlwaysTfCl1 = v(11)
            scon.alfaw = Val(v(12))
            'v(13) IsBottomFlBox e v(14) RhoFlInfBox: valori fissi
            scon.IsTopFlangeDw40 = v(15) : scon.IsBottomFlangeDw40 = v(16)
            scon.IsApplyAdvOptTopFlange = v(17) : scon.IsApplyAdvOptBottomFlange = v(18)

            v = LeggeCampi()
            scon.StringaElencobcls = ValArrayString(v(0), SepStr) : scon.tcls = Val(v(1))
            scon.csup = Val(v(2)) : scon.cinf = Val(v(3)) : scon.pbsup = Val(v(4)) : scon.pbinf = Val(v(5))
            scon.Fisup = Val(v(6)) : scon.Fiinf = Val(v(7)) : scon.StringaElencobclsSX = ValArrayString(v(8), SepStr)

            v = LeggeCampi()
            scon.a = Val(v(0)) : scon.IsRigidEndPost = v(1)
            scon.h1 = Val(v(2)) : scon.h2 = Val(v(3))
            scon.bsldx = Val(v(4)) : scon.tbsldx = Val(v(5)) : scon.hsldx = Val(v(6)) : scon.thsldx = Val(v(7))
            scon.bslsx = Val(v(8)) : scon.tbslsx = Val(v(9)) : scon.hslsx = Val(v(10)) : scon.thslsx = Val(v(11))
            scon.IsWebSldx_NoStiff = v(12) : scon.IsWebSldx_R = v(13) : scon.IsWebSldx_L = v(14) : scon.IsWebSldx_T = v(15)
            scon.IsWebSlsx_NoStiff = v(16) : scon.IsWebSlsx_R = v(17) : scon.IsWebSlsx_L = v(18) : scon.IsWebSlsx_T = v(19)
            scon.IsVertStiffToCheck = v(20)
            scon.VertStiff_b1 = Val(v(21)) : scon.VertStiff_t1 = Val(v(22)) : scon.VertStiff_b2 = Val(v(23)) : scon.VertStiff_t2 = Val(v(24))
            scon.VertStiff_IsDouble = v(25) : scon.VertStiff_NoStiff = v(26)
            scon.VertStiff_IsR = v(27) : scon.VertStiff_IsL = v(28) : scon.VertStiff_IsT = v(29)
            scon.VertStiff_Nstex = Val(v(30))

            v = LeggeCampi()
            scon.dPioli = Val(v(0)) : scon.hPioli = Val(v(1)) : scon.NPioliMetro = v(2)
            scon.LSelSpl = Val(v(3)) : scon.FxelSolettaPioli = Val(v(4))
            ' In GetDatiDiInput this flag decides whether the Lambda1 values and span flags read
            ' below are used or recomputed.
            scon.IsLam1AutoCalc = v(5)
            scon.Lambda1Mom = Val(v(6)) : scon.LuceLambda1Mom = Val(v(7))
            scon.IsMidspanxLambda1 = v(8) : scon.IsSupportxLambda1 = v(9)
            scon.Lambda1Shear = Val(v(10)) : scon.LuceLambda1Shear = Val(v(11))

            LeggeRiga() 'Verifiche a fatica piattabande ed anima
            v = LeggeCampi()
            scon.DsigmaRs_Psup = Val(v(0)) : scon.DsigmaRs_Pinf = Val(v(1)) : scon.DTauRs_Web = Val(v(2))
            scon.GammaMf_Psup = Val(v(3)) : scon.GammaMf_Pinf = Val(v(4)) : scon.GammaMf_Web = Val(v(5))

            LeggeRiga() 'Verifiche a fatica giunzioni piattabanda-piattabanda
            v = LeggeCampi()
            scon.DsigmaRsk_PPsup = Val(v(0)) : scon.tks1_PPsup = Val(v(1)) : scon.tks2_PPsup = Val(v(2)) : scon.eks_PPsup = Val(v(3)) : scon.GammaMf_PPsup = Val(v(4))
            v = LeggeCampi()
            scon.DsigmaRsk_PPinf = Val(v(0)) : scon.tks1_PPinf = Val(v(1)) : scon.tks2_PPinf = Val(v(2)) : scon.eks_PPinf = Val(v(3)) : scon.GammaMf_PPinf = Val(v(4))

            LeggeRiga() 'Verifiche a fatica composizione anima-piattabande
            v = LeggeCampi()
            scon.DsigmaRs_WPsup = Val(v(0)) : scon.DsigmaRs_WPinf = Val(v(1)) : scon.GammaMf_WPsup = Val(v(2)) : scon.GammaMf_WPinf = Val(v(3))

            LeggeRiga() 'Verifiche a fatica stiffners verticali e longitudinali
            v = LeggeCampi()
            scon.DsigmaRs_VStiffW = Val(v(0)) : scon.DsigmaRs_VStiffPsup = Val(v(1)) : scon.DsigmaRs_VStiffPinf = Val(v(2))
            scon.GammaMf_VStiffW = Val(v(3)) : scon.GammaMf_VStiffPsup = Val(v(4)) : scon.GammaMf_VStiffPinf = Val(v(5))
            v = LeggeCampi()
            scon.DsigmaRs_LStiffW = Val(v(0)) : scon.GammaMf_LStiffW = Val(v(1))
            v = LeggeCampi()
            scon.DsigmaRs_Wz1 = Val(v(0)) : scon.GammaMf_Wz1 = Val(v(1)) : scon.z1 = Val(v(2))
            scon.DsigmaRs_Wz2 = Val(v(3)) : scon.GammaMf_Wz2 = Val(v(4)) : scon.z2 = Val(v(5))

            LeggeRiga() 'Verifiche a fatica armature
            v = LeggeCampi()
            scon.LambdaS1 = Val(v(0)) : scon.FattTrafficoArm = Val(v(1))

            LeggeValore() 'Numero di sezioni nel concio: deriva da StringaElencoSezioni
            scon.StringaElencoSezioni = LeggeValore()

            LeggeRiga() 'Opzioni avanzate flange
            ' The four panels come in the order top left, top right, bottom left, bottom right,
            ' and each takes three lines: one of fields and two beta lists.
            LeggePannelloFlange(scon.TopFlangeSX)
            LeggePannelloFlange(scon.TopFlangeDX)
            LeggePannelloFlange(scon.BottomFlangeSX)
            LeggePannelloFlange(scon.BottomFlangeDX)

            ' The segment is added before its sections are registered, and its tree node gets one
            ' child per section name.
            frmGeometria.ConcioInput.Add(scon)
            Dim NodoConcio As TreeNode = frmGeometria.TrvSezioni.Nodes.Add(scon.Nome)

            Dim NomiSez() As String = Split(scon.StringaElencoSezioni, SepStr)
            ' k counts sections across all segments, not within one, so the first section of the
            ' second segment follows on from the last of the first. AddClassiInpSoll registers
            ' index k, which LeggeBloccoSoll then fills at that same index.
            For j = 0 To scon.NumSezNelConcio - 1
                NodoConcio.Nodes.Add(NomiSez(j))
                AddClassiInpSoll(scon.Nome & "_" & NomiSez(j), k)

                ' Peeks at the next line without consuming it. A section written without a load
                ' block reads nothing here, and k still advances so that later sections keep their
                ' index.
                If RigheFileInput(IdRigaFileInput).StartsWith("Sollecitazioni") Then
                    LeggeRiga()
                    With frmSollec
                        ' Sixteen blocks follow in the writer's order: the SLUf, SLSc, SLSf and
                        ' SLF groups, each as Mmax, Mmin, Vmax, Vmin. Each block lists one row per
                        ' list passed; in the four SLF blocks phase 3b has two rows, for its max
                        ' and its min list.
                        LeggeBloccoSoll(k, .SLUf_InpSollF1_Mmax, .SLUf_InpSollF2a_Mmax, .SLUf_InpSollF2b_Mmax, .SLUf_InpSollF2c_Mmax, .SLUf_InpSollF3a_Mmax, .SLUf_InpSollF3b_Mmax)
                        LeggeBloccoSoll(k, .SLUf_InpSollF1_Mmin, .SLUf_InpSollF2a_Mmin, .SLUf_InpSollF2b_Mmin, .SLUf_InpSollF2c_Mmin, .SLUf_InpSollF3a_Mmin, .SLUf_InpSollF3b_Mmin)
                        LeggeBloccoSoll(k, .SLUf_InpSollF1_Vmax, .SLUf_InpSollF2a_Vmax, .SLUf_InpSollF2b_Vmax, .SLUf_InpSollF2c_Vmax, .SLUf_InpSollF3a_Vmax, .SLUf_InpSollF3b_Vmax)
                        LeggeBloccoSoll(k, .SLUf_InpSollF1_Vmin, .SLUf_InpSollF2a_Vmin, .SLUf_InpSollF2b_Vmin, .SLUf_InpSollF2c_Vmin, .SLUf_InpSollF3a_Vmin, .SLUf_InpSollF3b_Vmin)
                        LeggeBloccoSoll(k, .SLSc_InpSollF1_Mmax, .SLSc_InpSollF2a_Mmax, .SLSc_InpSollF2b_Mmax, .SLSc_InpSollF2c_Mmax, .SLSc_InpSollF3a_Mmax, .SLSc_InpSollF3b_Mmax)
                        LeggeBloccoSoll(k, .SLSc_InpSollF1_Mmin, .SLSc_InpSollF2a_Mmin, .SLSc_InpSollF2b_Mmin, .SLSc_InpSollF2c_Mmin, .SLSc_InpSollF3a_Mmin, .SLSc_InpSollF3b_Mmin)
                        LeggeBloccoSoll(k, .SLSc_InpSollF1_Vmax, .SLSc_InpSollF2a_Vmax, .SLSc_InpSollF2b_Vmax, .SLSc_InpSollF2c_Vmax, .SLSc_InpSollF3a_Vmax, .SLSc_InpSollF3b_Vmax)
                        LeggeBloccoSoll(k, .SLSc_InpSollF1_Vmin, .SLSc_InpSollF2a_Vmin, .SLSc_InpSollF2b_Vmin, .SLSc_InpSollF2c_Vmin, .SLSc_InpSollF3a_Vmin, .SLSc_InpSollF3b_Vmin)
                        LeggeBloccoSoll(k, .SLSf_InpSollF1_Mmax, .SLSf_InpSollF2a_Mmax, .SLSf_InpSollF2b_Mmax, .SLSf_InpSollF2c_Mmax, .SLSf_InpSollF3a_Mmax, .SLSf_InpSollF3b_Mmax)
                        LeggeBloccoSoll(k, .SLSf_InpSollF1_Mmin, .SLSf_InpSollF2a_Mmin, .SLSf_InpSollF2b_Mmin, .SLSf_InpSollF2c_Mmin, .SLSf_InpSollF3a_Mmin, .SLSf_InpSollF3b_Mmin)
                        LeggeBloccoSoll(k, .SLSf_InpSollF1_Vmax, .SLSf_InpSollF2a_Vmax, .SLSf_InpSollF2b_Vmax, .SLSf_InpSollF2c_Vmax, .SLSf_InpSollF3a_Vmax, .SLSf_InpSollF3b_Vmax)
                        LeggeBloccoSoll(k, .SLSf_InpSollF1_Vmin, .SLSf_InpSollF2a_Vmin, .SLSf_InpSollF2b_Vmin, .SLSf_InpSollF2c_Vmin, .SLSf_InpSollF3a_Vmin, .SLSf_InpSollF3b_Vmin)
                        LeggeBloccoSoll(k, .SLF_InpSollF1_Mmax, .SLF_InpSollF2a_Mmax, .SLF_InpSollF2b_Mmax, .SLF_InpSollF2c_Mmax, .SLF_InpSollF3a_Mmax, .SLF_InpSollF3b_Mmax_Mmax, .SLF_InpSollF3b_Mmax_Mmin)
                        LeggeBloccoSoll(k, .SLF_InpSollF1_Mmin, .SLF_InpSollF2a_Mmin, .SLF_InpSollF2b_Mmin, .SLF_InpSollF2c_Mmin, .SLF_InpSollF3a_Mmin, .SLF_InpSollF3b_Mmin_Mmax, .SLF_InpSollF3b_Mmin_Mmin)
                        LeggeBloccoSoll(k, .SLF_InpSollF1_Vmax, .SLF_InpSollF2a_Vmax, .SLF_InpSollF2b_Vmax, .SLF_InpSollF2c_Vmax, .SLF_InpSollF3a_Vmax, .SLF_InpSollF3b_Vmax_Vmax, .SLF_InpSollF3b_Vmax_Vmin)
                        LeggeBloccoSoll(k, .SLF_InpSollF1_Vmin, .SLF_InpSollF2a_Vmin, .SLF_InpSollF2b_Vmin, .SLF_InpSollF2c_Vmin, .SLF_InpSollF3a_Vmin, .SLF_InpSollF3b_Vmin_Vmax, .SLF_InpSollF3b_Vmin_Vmin)
                    End With
                    LeggeRiga() 'OPZIONI REPORT
                    ' The report options line of section k is read only when the section had a
                    ' load block.
                    frmReport.OpzioniReport(k).SplitStringaDaFileInput(LeggeValore())
                End If
                k += 1
            Next
        Next

        ' The line after the title is 0 when no effective-width table follows. Any other value
        ' means the span list, the row count and a header line come next.
        LeggeRiga() 'VARIATION DI BEFF
        If LeggeRiga() <> "0" Then 'Elenco luci
            Dim StringaLuci As String = ValArrayString(LeggeRiga(), SepStr)
            Dim NumBeff As Integer = LeggeValore()
            LeggeRiga() 'X;bsx;bdx;b0;Tipo;beff
            For i = 0 To NumBeff - 1
                v = Split(LeggeRiga(), SepEl)
                ' The constructor takes the columns in a different order from the file: X (0),
                ' type (4, via CInt), b0 (3), bsx (1), bdx (2). The beff stored in column 5 is
                ' assigned after construction.
                Dim Beff As New CBeff(Val(v(0)), CInt(v(4)), Val(v(3)), Val(v(1)), Val(v(2)), StringaLuci)
                Beff.beff = Val(v(5))
                ' GetDatiDiInput uses the span list of the first entry for the automatic Lambda1
                ' calculation.
                SezCarattBeff.Add(Beff)
            Next
        End If

        LeggeRiga() 'BOLTED CONNECTIONS
        LeggeRiga() 'Materials
        ' Each value is a header and value pair read in this fixed order. The plate steel table
        ' sits between IsAnom and ks.
        With Materials
            .Classe = LeggeValore()
            .IsTaglioParteFilet = LeggeValore()
            .IsAnom = LeggeValore()
            LeggeRiga() 'Steel table for Connection Plates
            LeggeSteelTable(.SteelTablePlates)
            .ks = Val(LeggeValore())
            .mu = Val(LeggeValore())
            .GammaM2 = Val(LeggeValore())
            .GammaM3SLU = Val(LeggeValore())
            .GammaM3SLE = Val(LeggeValore())
            .IdCategory = LeggeValore()
            LeggeRiga() 'Fatigue details
            .DtauBolt = Val(LeggeValore())
            .DSigmaPlate = Val(LeggeValore())
            .IsGrossPlate = LeggeValore()
            .IsNetPlate = LeggeValore()
            .DSigmaSec = Val(LeggeValore())
            .IsGrossSection = LeggeValore()
            .IsNetSection = LeggeValore()
        End With

        LeggeRiga() 'Connections
        Dim NumConnect As Integer = LeggeValore()
        ' Each connection yields three CConnection objects (top flange, web, bottom flange) that
        ' share the two section names. Most lines after the names hold one field per component, in
        ' that order.
        For i = 0 To NumConnect - 1
            Dim NomeSezL As String = LeggeValore()
            Dim NomeSezR As String = LeggeValore()
            v = LeggeCampi()
            Dim TopFl As New CConnection(Materials, NomeSezL, NomeSezR, CConnection.ComponentType.TopFlange, CInt(v(0)))
            Dim Web As New CConnection(Materials, NomeSezL, NomeSezR, CConnection.ComponentType.Web, CInt(v(1)))
            Dim BotFl As New CConnection(Materials, NomeSezL, NomeSezR, CConnection.ComponentType.BottomFlange, CInt(v(2)))
            TopFl.StrArrayNbxFila = LeggeValore()
            Web.StrArrayNbxFila = LeggeValore()
            BotFl.StrArrayNbxFila = LeggeValore()
            v = LeggeCampi()
            TopFl.Nfile = v(0) : Web.Nfile = v(1) : BotFl.Nfile = v(2)
            v = LeggeCampi()
            TopFl.d = Val(v(0)) : Web.d = Val(v(1)) : BotFl.d = Val(v(2))
            v = LeggeCampi()
            TopFl.d0 = Val(v(0)) : Web.d0 = Val(v(1)) : BotFl.d0 = Val(v(2))
            v = LeggeCampi()
            TopFl.e1I = Val(v(0)) : Web.e1I = Val(v(1)) : BotFl.e1I = Val(v(2))
            ' Some quantities belong to only part of the components. e1II and w are single values
            ' for the web, and the e2II line holds two fields: top flange, then bottom flange.
            Web.e1II = Val(LeggeValore())
            v = LeggeCampi()
            TopFl.p1 = Val(v(0)) : Web.p1 = Val(v(1)) : BotFl.p1 = Val(v(2))
            v = LeggeCampi()
            TopFl.e2I = Val(v(0)) : Web.e2I = Val(v(1)) : BotFl.e2I = Val(v(2))
            v = LeggeCampi()
            TopFl.e2II = Val(v(0)) : BotFl.e2II = Val(v(1))
            v = LeggeCampi()
            TopFl.p2 = Val(v(0)) : Web.p2 = Val(v(1)) : BotFl.p2 = Val(v(2))
            Web.w = Val(LeggeValore())
            v = LeggeCampi()
            TopFl.timbSX = Val(v(0)) : Web.timbSX = Val(v(1)) : BotFl.timbSX = Val(v(2))
            v = LeggeCampi()
            TopFl.timbDX = Val(v(0)) : Web.timbDX = Val(v(1)) : BotFl.timbDX = Val(v(2))
            v = LeggeCampi()
            TopFl.tc = Val(v(0)) : Web.tc = Val(v(1)) : BotFl.tc = Val(v(2))
            ' The three lists grow together, so index i in each refers to the same connection. The
            ' report options below rely on this.
            ConnectTopFl.Add(TopFl)
            ConnectWeb.Add(Web)
            ConnectBotFl.Add(BotFl)
        Next

        LeggeRiga() 'OPZIONI REPORT CONNESSIONI
        LeggeRiga() 'IsMmax;IsMmax;IsMmax;IsMmax
        For i = 0 To NumConnect - 1
            ' There is one options line per connection, in connection order, named after the
            ' bottom-flange component read above; the number of lines must equal NumConnect.
            Dim Opzioni As New CReportConnectOptions(ConnectBotFl(i).Nome)
            Opzioni.SplitStringaDaFileInput(LeggeRiga())
            frmReport.ReportConnectOptions.Add(Opzioni)
        Next

        LeggeRiga() 'VARIATION DI hmet
        ' With no heights, the count 0 is the last line read and no header follows.
        Dim NumHeights As Integer = LeggeRiga()
        If NumHeights > 0 Then
            LeggeRiga() 'X(m);hmet(mm)
            ' Each row is X and hmet; for example, 12.5;1800 gives a CHeight with X = 12.5 and h =
            ' 1800.
            For i = 0 To NumHeights - 1
                v = Split(LeggeRiga(), SepEl)
                Dim Altezza As New CHeight
                Altezza.X = Val(v(0))
                Altezza.h = Val(v(1))
                SectionHeights.Add(Altezza)
            Next
        End If

        ' The lines are released once parsing ends; LeggeRiga cannot be used again until the next
        ' load.
        RigheFileInput = Nothing

        'aggiorna i controlli legati ai materiali
        frmMateriali.CAcciaioOrdinarioBindingSource.ResetBindings(False)
        frmMateriali.CAcciaioCarpenteriaBindingSource.ResetBindings(False)
        frmMateriali.CAccPioliBindingSource.ResetBindings(False)
        frmMateriali.CClsBindingSource.ResetBindings(False)
        frmMateriali.CClsBindingSourceDefImp.ResetBindings(False)
        frmMateriali.CClsBindingSourceRitiro.ResetBindings(False)
    End Sub

    'Grade;N fy row;N fu row, poi le righe fy e fu come scritte da ScriveFileInput
    Private Sub LeggeSteelTable(ByVal Tabella As CSteelTable)
        ' The first line is grade;fy rows;fu rows. For example, G;2;3 means two fy rows, then
        ' three fu rows, each group after its own header line.
        Dim v() As String = LeggeCampi()
        ' The table is cleared first, so loading into an existing table replaces its rows instead
        ' of appending.
        Tabella.Clear()
        Tabella.SteelGrade = v(0)
        Dim NumFy As Integer = v(1)
        Dim NumFu As Integer = v(2)
        ' The header lines are present even when a count is 0, so they are consumed
        ' unconditionally.
        LeggeRiga() 'tmin fy;tmax fy;fy
        For i = 0 To NumFy - 1
            Dim r() As String = Split(LeggeRiga(), SepEl)
            Tabella.tmin_fy.Add(Val(r(0)))
            Tabella.tmax_fy.Add(Val(r(1)))
            Tabella.fy.Add(Val(r(2)))
        Next
        LeggeRiga() 'tmin fu;tmax fu;fu
        For i = 0 To NumFu - 1
            Dim r() As String = Split(LeggeRiga(), SepEl)
            Tabella.tmin_fu.Add(Val(r(0)))
            Tabella.tmax_fu.Add(Val(r(1)))
            Tabella.fu.Add(Val(r(2)))
        Next
    End Sub

    Private Sub LeggePannelloFlange(ByVal Pannello As CPannelliFlange)
        ' A panel is one line of 17 fields followed by the SLE and SLU beta lists. Each list sits
        ' on a line of its own with no header, so LeggeRiga is used here rather than LeggeValore.
        Dim v() As String = Split(LeggeRiga(), SepEl)
        With Pannello
            .IsVshaped = v(0) : .IsLshaped = v(1) : .IsTshaped = v(2) : .IsNoStiffened = v(3)
            .Nstiff = Val(v(4)) : .b = Val(v(5)) : .IsInternal = v(6)
            .bI = Val(v(7)) : .bII = Val(v(8)) : .bIII = Val(v(9)) : .bIV = Val(v(10)) : .bVI = Val(v(11))
            .tslIII = Val(v(12)) : .tslIV = Val(v(13)) : .IsIncludeAreaStiff = v(14)
            .KsigmaInput = Val(v(15)) : .usercTeta = Val(v(16))
            .StringaBetaSLE = ValArrayString(LeggeRiga(), SepStr)
            .StringabetaSLU = ValArrayString(LeggeRiga(), SepStr)
        End With
    End Sub

    'un blocco di sollecitazioni: titolo, Fase;N;V;M;T e una riga per fase nell'ordine delle liste
    Private Sub LeggeBloccoSoll(ByVal k As Integer, ByVal ParamArray Liste() As List(Of CSollecitazioni))
        ' The block title and the column header are skipped.
        LeggeRiga()
        LeggeRiga()
        ' One row is read per list, in the order the lists are passed. Lista(k) is the entry
        ' AddClassiInpSoll registered for the current section.
        For Each Lista As List(Of CSollecitazioni) In Liste
            Dim v() As String = Split(LeggeRiga(), SepEl)
            With Lista(k)
                .N = Val(v(1)) : .V = Val(v(2)) : .M = Val(v(3)) : .T = Val(v(4))
                ' Only the phase 2b row carries a sixth field, for GammaPsiRit, and only the phase
                ' 3a row one for GammaPsiTerm. The phase label in field 0 selects which applies.
                If v(0) = "F2b" Then .GammaPsiRit = Val(v(5))
                If v(0) = "F3a" Then .GammaPsiTerm = Val(v(5))
            End With
        Next
    End Sub

#End Region

#Region "FILE RECENTI, SALVA, CHIUDI"

    'mostra MRUFileList sulle quattro voci del menu File
    Private Sub MostraMRUFileList()
        ' Items with no matching file are hidden, so with two recent files only the first two
        ' items show.
        Dim Voci() As ToolStripMenuItem = {MRUsedFile0ToolStripMenuItem, MRUsedFile1ToolStripMenuItem, MRUsedFile2ToolStripMenuItem, MRUsedFile3ToolStripMenuItem}
        For i = 0 To 3
            If i < MRUFileList.Count Then
                Voci(i).Text = MRUFileList(i)
                Voci(i).Visible = True
            Else
                Voci(i).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts NFile first in the recent-file list, keeps the four most recent and stores them in the
    ''' settings MRUsedFile0-3.
    ''' </summary>
    Friend Sub UpdateMRUFileList(ByVal NFile As String)
        ' Remove then Insert moves a file already listed to the front without duplicating it, and
        ' the list is then cut to four. With a;b;c;d, opening c gives c;a;b;d, and then opening e
        ' gives e;c;a;b.
        MRUFileList.Remove(NFile)
        MRUFileList.Insert(0, NFile)
        If MRUFileList.Count > 4 Then MRUFileList.RemoveRange(4, MRUFileList.Count - 4)
        ' Unused slots are stored as empty strings, so a shorter list clears the settings left
        ' over from a longer one.
        Dim Nomi() As String = {"", "", "", ""}
        For i = 0 To MRUFileList.Count - 1
            Nomi(i) = MRUFileList(i)
        Next
        My.Settings.MRUsedFile0 = Nomi(0)
        My.Settings.MRUsedFile1 = Nomi(1)
        My.Settings.MRUsedFile2 = Nomi(2)
        My.Settings.MRUsedFile3 = Nomi(3)
        My.Settings.Save()
        MostraMRUFileList()
    End Sub

    Friend Sub EnabledMRUFileList(ByVal IsEnabled As Boolean)
        MostraMRUFileList()
        ' ApreProgetto disables these items while a project is open, and ChiudiProgetto enables
        ' them again.
        MRUsedFile0ToolStripMenuItem.Enabled = IsEnabled
        MRUsedFile1ToolStripMenuItem.Enabled = IsEnabled
        MRUsedFile2ToolStripMenuItem.Enabled = IsEnabled
        MRUsedFile3ToolStripMenuItem.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Opens the recent file shown on the item, as OpenFile does with the file chosen in its dialog.
    ''' </summary>
    Private Sub MRUsedFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MRUsedFile0ToolStripMenuItem.Click, MRUsedFile1ToolStripMenuItem.Click, MRUsedFile2ToolStripMenuItem.Click, MRUsedFile3ToolStripMenuItem.Click
        ' The project opens only when the protection check passes and this PC is enabled; if the
        ' second test fails, nothing happens.
        If Protezione.HASP_CHECK Then
            If Protezione.PcAbilitato Then
                ApreProgetto(CType(sender, ToolStripMenuItem).Text)

                ' A notice is shown when the expiry date is still ahead but less than 7 days away.
                If Now <= Protezione.ExpireDate And DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) < 7 Then
                    MsgBox(-DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) & " " & My.Resources.FormPrincipale_Msg7, MsgBoxStyle.Information, Application.ProductName)
                End If
            End If
        Else
            ' Both licensing types checked show the same message; a protection object of any other
            ' type shows none.
            If TypeOf Protezione Is LorvilorLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)

            ElseIf TypeOf Protezione Is TeldezoNewLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a project file, as Open does after its dialog and as the recent-file items do.
    ''' </summary>
    Friend Sub ApreProgetto(ByVal lNomeProg As String)
        ' Reset so that the windows built below behave as in normal work, not as during
        ' ChiudiProgetto.
        IsClosing = False
        NomeProgetto = lNomeProg
        ' For example, C:\p\a.csv becomes C:\p\a.
        NomeProgettoNoExtension = io.Path.GetDirectoryName(lNomeProg) & "\" & _
                                  io.Path.GetFileNameWithoutExtension(lNomeProg)

        Me.Text = "Ponti EC4   (" + NomeProgetto + ")"
        ' The forms are built before LeggeFileInput runs, since it writes into frmMateriali,
        ' frmGeometria, frmSollec and frmReport.
        BuildShowForms()

        LeggeFileInput(lNomeProg)

        ' The file goes to the top of the recent list, and the recent items stay disabled until
        ' the project is closed.
        UpdateMRUFileList(lNomeProg)
        EnabledMRUFileList(False)
    End Sub

    'un progetto nuovo ha ancora il nome dato da New: si salva con nome
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        ' In Like, # matches one digit. PontiEc4_1.csv therefore goes to Save As, while a name
        ' that does not start with PontiEc4_ and a digit is saved in place.
        If IO.Path.GetFileName(NomeProgetto) Like "PontiEc4_#*" Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            ScriveFileInput(NomeProgetto)
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' IsClosing stays True while the prompt and the save run. It is reset after every answer,
        ' including Cancel, which leaves the project open.
        IsClosing = True
        Dim lBtn As Integer = MsgBox(My.Resources.FormPrincipale_Msg6 & NomeProgetto & "'", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, NomeApp)
        Select Case lBtn
            Case MsgBoxResult.Yes
                SaveToolStripMenuItem_Click(sender, e)
                ChiudiProgetto()
            Case MsgBoxResult.No
                ChiudiProgetto()
        End Select
        IsClosing = False
    End Sub

    ''' <summary>
    ''' Closes the project: child windows closed, input lists emptied, menus as with no project.
    ''' The callers set IsClosing first, so that the windows activated meanwhile do not recompute.
    ''' </summary>
    Public Sub ChiudiProgetto()
        'Dispose e non Close: le finestre si chiudono senza i controlli (Validating) dei loro campi
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Dispose()
        Next

        ' The load lists filled through AddClassiInpSoll, the connections, the effective widths
        ' and the heights are emptied, so the next project does not inherit them.
        ClearClassiInpSoll()
        ConnectTopFl.Clear()
        ConnectWeb.Clear()
        ConnectBotFl.Clear()
        SezCarattBeff.Clear()
        SectionHeights.Clear()

        Me.Text = "Ponti EC4"
        ' Only New and Open are enabled among the commands set here; the recent-file items are
        ' enabled again at the end.
        NewToolStripMenuItem.Enabled = True
        NewToolStripButton.Enabled = True
        OpenToolStripMenuItem.Enabled = True
        OpenToolStripButton.Enabled = True

        SaveAsToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        CloseToolStripMenuItem.Enabled = False
        SaveToolStripButton.Enabled = False
        MnuImportaSoll.Enabled = False
        RiepDatiGeomTSMnuItem.Enabled = False
        DTEqToolStripMenuItem.Enabled = False
        CalcBeffToolStripMenuItem.Enabled = False
        FileTipoImportSollTSMnuItem.Enabled = False
        BoltConnecToolStripMenuItem.Enabled = False
        HmetToolStripMenuItem.Enabled = False
        GraficiToolStripMenuItem.Enabled = False
        TabulateStressesToolStripMenuItem.Enabled = False
        MnuEsportaLorvilor.Enabled = False
        MnuEsportaVarTermLorvilor.Enabled = False
        MnuEsportaSAP2000.Enabled = False
        OptionsToolStripMenuItem.Enabled = False

        EnabledMRUFileList(True)
    End Sub

#End Region

End Class
