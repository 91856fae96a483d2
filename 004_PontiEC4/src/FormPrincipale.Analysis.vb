Imports PontiEC4.Service
Imports Lorvilor.LorvilorLicensing
Imports System.Math
Imports Microsoft.Win32
Imports System.ComponentModel

Partial Public Class FormPrincipale
    Inherits Form

#Region "Dichiarazione variabili"

#Region "Costanti Form"

#End Region

#Region "vettori classi"

#End Region

#End Region


    ''' <summary>
    ''' Runs the whole analysis section by section, only when the licence check passes. Each section
    ''' goes through all its phases and combinations before the next one starts. The summary tables
    ''' are filled once, at the end.
    ''' </summary>
    Sub Main()

        Dim Resource As Resources.ResourceManager = New Resources.ResourceManager("PontiEC4.FormPrincipale", GetType(FormPrincipale).Assembly)


        ' Every calculation, the log file and the enabling of the result menus happen only inside
        ' this branch.
        If Protezione.HASP_CHECK Then
            EseguiAnalisi()
        Else
            ' A LorvilorLicensing protection shows its own message. Any other protection type shows
            ' the two resource messages.
            If TypeOf (Protezione) Is LorvilorLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)
            Else
                MsgBox(My.Resources.FormPrincipale_Msg0 & vbLf & My.Resources.FormPrincipale_Msg1, MsgBoxStyle.Critical, NomeApp)
            End If


        End If
    End Sub

    ''' <summary>
    ''' The analysis that Main runs once the licence check has passed.
    ''' </summary>
    Sub EseguiAnalisi()
        'Controllo Registro
        Dim TEMPTime As Double
        ' Timer gives seconds as a Double, so each logged time is a difference of two Timer
        ' readings in seconds.
        TEMPTime = DateAndTime.Timer

        Dim fs, logf
        fs = CreateObject("Scripting.FileSystemObject")
        ' The path is relative to the current working directory, and True overwrites the log
        ' from the previous run.
        logf = fs.createTextFile("Analisi.log", True)

        TSProgressBar.Minimum = 0
        ' Maximum is Count - 1 to match TSProgressBar.Value = i, which is set at the end of
        ' each section.
        TSProgressBar.Maximum = SezioneF3b.Count - 1
        TSProgressBar.Visible = True

        For i = 0 To SezioneF3b.Count - 1
            Dim TempTime2 As Double

            TempTime2 = DateAndTime.Timer
            PreClassificazione(SezioneF3b(i), SezioneF3bCraked(i)) ' occorre in quanto le varie combinazioni possono essere, in fase 3, anche di tipo longitudinal o sagging
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess1 & CStr(TempTime - TempTime2))


            'Riassunzione delle caratteristiche geometriche della sezione 3a
            'lo scopo è calcolare le gergie elastiche spettanti a ciascuna fase
            TempTime2 = DateAndTime.Timer
            CalcNcMcRit(Rit, Acciaio, SezioneF2b(i), SezioneF2bCraked(i))
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess2 & CStr(TempTime - TempTime2))


            TempTime2 = DateAndTime.Timer
            CalcNcMcTerm(Perm, Acciaio, SezioneF3a(i), SezioneF3aCraked(i))
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess3 & CStr(TempTime - TempTime2))


            ' The pairs are combinations 0/1, 4/5, 8/9, 12/13 and 16/17, the first two of each
            ' group of four among the 20. The other combinations keep their sign. All calls
            ' use McTerm of SezioneF3a(i), after CalcNcMcTerm has run on that section.
            Chk_Change_Termal_Maxmin(SezioneF3a(i).Comb(0), SezioneF3a(i).Comb(1), SezioneF3a(i).McTerm) 'cambia il segno delle sollecitazioni ai valori definiti in computo variazione termica che agiscono contro il ritiro
            Chk_Change_Termal_Maxmin(SezioneF3a(i).Comb(4), SezioneF3a(i).Comb(5), SezioneF3a(i).McTerm) 'cambia il segno delle sollecitazioni ai valori definiti in computo variazione termica che agiscono contro il ritiro
            Chk_Change_Termal_Maxmin(SezioneF3a(i).Comb(8), SezioneF3a(i).Comb(9), SezioneF3a(i).McTerm) 'cambia il segno delle sollecitazioni ai valori definiti in computo variazione termica che agiscono contro il ritiro
            Chk_Change_Termal_Maxmin(SezioneF3a(i).Comb(12), SezioneF3a(i).Comb(13), SezioneF3a(i).McTerm) 'cambia il segno delle sollecitazioni ai valori definiti in computo variazione termica che agiscono contro il ritiro
            Chk_Change_Termal_Maxmin(SezioneF3a(i).Comb(16), SezioneF3a(i).Comb(17), SezioneF3a(i).McTerm) 'cambia il segno delle sollecitazioni ai valori definiti in computo variazione termica che agiscono contro il ritiro

            TempTime2 = DateAndTime.Timer
            ' Placed after the sign changes above, so it receives SezioneF3a(i) with those
            ' combinations already changed.
            CalcolaPioliRitiroTermica(SezioneF2b(i), SezioneF3a(i))
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess4 & CStr(TempTime - TempTime2))


            TempTime2 = DateAndTime.Timer
            CalcSollTotali(SezioneF1(i), SezioneF2a(i), SezioneF2b(i), SezioneF2c(i), SezioneF3a(i), SezioneF3b(i))
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess5 & CStr(TempTime - TempTime2))


            Calcola_DeltaSigmaf_TensionSitffening(SezioneF1(i), SezioneF3b(i), SezioneF3bCraked(i), Perm)

            'Calcola tensioni permanenti (80) spetanti a ciascuna fase
            TempTime2 = DateAndTime.Timer
            ' Each phase has 20 combinations, 0 to 19, so every Comb list must hold at least
            ' 20 entries. For phase 3b and its cracked twin, combinations 12 to 19 go through
            ' the fatigue variant instead of CalcolaTensioni.
            For n = 0 To 19
                CalcolaTensioni(SezioneF1(i), SezioneF1(i).Comb(n))
                CalcolaTensioni(SezioneF2a(i), SezioneF2a(i).Comb(n))
                CalcolaTensioni(SezioneF2b(i), SezioneF2b(i).Comb(n))
                CalcolaTensioni(SezioneF2c(i), SezioneF2c(i).Comb(n))
                CalcolaTensioni(SezioneF3a(i), SezioneF3a(i).Comb(n))
                If n < 12 Then 'per i combinazioni successive deve considerare le tensioni da fatica per le comb > 11
                    CalcolaTensioni(SezioneF3b(i), SezioneF3b(i).Comb(n))
                Else
                    CalcolaTensioniFase3bFatica(SezioneF3b(i), SezioneF3b(i).Comb(n))
                End If


                CalcolaTensioni(SezioneF2aCraked(i), SezioneF2aCraked(i).Comb(n))
                CalcolaTensioni(SezioneF2bCraked(i), SezioneF2bCraked(i).Comb(n))
                CalcolaTensioni(SezioneF2cCraked(i), SezioneF2cCraked(i).Comb(n))
                CalcolaTensioni(SezioneF3aCraked(i), SezioneF3aCraked(i).Comb(n))
                If n < 12 Then
                    CalcolaTensioni(SezioneF3bCraked(i), SezioneF3bCraked(i).Comb(n))
                Else
                    CalcolaTensioniFase3bFatica(SezioneF3bCraked(i), SezioneF3bCraked(i).Comb(n))
                End If
            Next n
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess6 & CStr(TempTime - TempTime2))


            'Le tensioni elastiche spettanti a ciascuna comb di sollecitazione
            TempTime2 = DateAndTime.Timer
            CalcolaTensioniElasticheTotali(SezioneF1(i), SezioneF2a(i), SezioneF2b(i), SezioneF2c(i), SezioneF3a(i), SezioneF3b(i), SezioneF2aCraked(i), SezioneF2bCraked(i), SezioneF2cCraked(i), SezioneF3aCraked(i), SezioneF3bCraked(i), Acciaio, Ferro, Perm, IsAddTensionStiffening)
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess7 & CStr(TempTime - TempTime2))


            CalcolaTensioniElasticheTotaliFatica(SezioneF1(i), SezioneF2a(i), SezioneF2b(i), SezioneF2c(i), SezioneF3a(i), SezioneF3b(i), SezioneF2aCraked(i), SezioneF2bCraked(i), SezioneF2cCraked(i), SezioneF3aCraked(i), SezioneF3bCraked(i), Acciaio, Ferro, Perm)
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess8 & CStr(TempTime - TempTime2))

            'Calcolo di Xg'
            TempTime2 = DateAndTime.Timer
            For n = 0 To 19
                CalcolaAsseNeutroElasticoLordo(SezioneF3b(i), SezioneF3b(i).Comb(n))
                TempTime = DateAndTime.Timer
                ' TempTime2 is set once before the loop, so each logged value is cumulative
                ' from the first combination.
                logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess9 & " Comb=" & CStr(n) & "): " & CStr(TempTime - TempTime2))
            Next n

            'Per le sole combinazioni frequenti va creato un oggetto questo è necessario in quanto se ci fossero fibre in trazione per effetto delle
            'sollecitazioni semipermanenti devo modificare i coefficienti dello spostamento inelastico
            TempTime2 = DateAndTime.Timer
            For n = 0 To 19
                ' All 20 VerComb of phase 3b are initialised here, before the combination loop
                ' below reads them.
                SezioneF3b(i).VerComb(n).Inizializza(SezioneF3b(i).IdSez, SezioneF3b(i).tsup, SezioneF3b(i).tinf, SezioneF3b(i).alfaw, SezioneF3b(i).hwr, SezioneF3b(i).twr, SezioneF3b(i).ctrW, SezioneF3b(i).zabfmax, SezioneF3b(i).zatfmin, SezioneF3b(i).Epsabf, SezioneF3b(i).Epsatf, SezioneF3b(i).Epsaw, SezioneF3b(i).Eacc, SezioneF3b(i).vacc, SezioneF3b(i).fyabf, SezioneF3b(i).fyatf, SezioneF3b(i).fyaw, SezioneF3b(i).a, SezioneF3b(i).IsRigidEndPost, SezioneF3b(i).Asl, SezioneF3b(i).esl, SezioneF3b(i).Isl, SezioneF3b(i).NPanel, SezioneF3b(i).tbsl_average, SezioneF3b(i).eta, Acciaio.gammaM1, Acciaio.gammaM0, SezioneF3b(i).IsAlwaysTfCl1, SezioneF3b(i).TopFlangeSX, SezioneF3b(i).TopFlangeDX, SezioneF3b(i).BottomFlangeSX, SezioneF3b(i).BottomFlangeDX)
            Next

            'Per le sole combinazioni SLU va creato un oggetto questo è necessario in quanto se ci fossero fibre in trazione per effetto delle
            'sollecitazioni SLU non potrei mantenere lo spostamento inelastico ottenuto per fase 3b e devo calcolarlo ex novo
            For n = 0 To 3
                ' Only combinations 0 to 3 of phase 1 are initialised, since only those are
                ' used later. IsAlwaysTfCl1 is passed as False here instead of the section
                ' flag.
                SezioneF1(i).VerComb(n).Inizializza(SezioneF1(i).IdSez, SezioneF1(i).tsup, SezioneF1(i).tinf, SezioneF1(i).alfaw, SezioneF1(i).hwr, SezioneF1(i).twr, SezioneF1(i).ctrW, SezioneF1(i).zabfmax, SezioneF1(i).zatfmin, SezioneF1(i).Epsabf, SezioneF1(i).Epsatf, SezioneF1(i).Epsaw, SezioneF1(i).Eacc, SezioneF1(i).vacc, SezioneF1(i).fyabf, SezioneF1(i).fyatf, SezioneF1(i).fyaw, SezioneF1(i).a, SezioneF1(i).IsRigidEndPost, SezioneF1(i).Asl, SezioneF1(i).esl, SezioneF1(i).Isl, SezioneF1(i).NPanel, SezioneF1(i).tbsl_average, SezioneF1(i).eta, Acciaio.gammaM1, Acciaio.gammaM0, False, SezioneF1(i).TopFlangeSX, SezioneF1(i).TopFlangeDX, SezioneF1(i).BottomFlangeSX, SezioneF1(i).BottomFlangeDX)
            Next
            TempTime = DateAndTime.Timer
            logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess10 & CStr(TempTime - TempTime2))


            For n = 0 To 19
                TempTime2 = DateAndTime.Timer
                'Calcolo di MPl, Xg, Sg, IgG
                If n < 4 Then 'CALCOLANO le Mpl solo per le tre combinazioni SLU e 4 eccezionali
                    Dim TempString As String
                    ' A zero MEdtot is treated as "MNeg".
                    TempString = IIf(SezioneF3b(i).VerComb(n).MEdtot > 0, "MPos", "MNeg")
                    With SezioneF3b(i).VerComb(n)
                        ' Three plastic moments are computed: with NEdtot and True, with
                        ' NEdtot and False, and with zero axial force and True.
                        CalcMpl(.Mpl, .zpl, SezioneF3b(i).VerComb(n).NEdtot, SezioneF3b(i), TempString, True)
                    End With
                    With SezioneF3b(i).VerComb(n)
                        CalcMpl(.Mplf, .zplf, SezioneF3b(i).VerComb(n).NEdtot, SezioneF3b(i), TempString, False)
                    End With

                    'mobilita interamente gli acciaio di armatura
                    With SezioneF3b(i).VerComb(n)
                        CalcMpl(.MplN0, .zplN0, 0, SezioneF3b(i), TempString, True)
                    End With

                    SezioneF3b(i).VerComb(n).InizializzaClassiSottoFlange() 'serve per correggere le classi sottoflange nel caso esistano estremità rigide che impediscono alla pistra collaborante di lavorare come corrente
                    'pertanto in tale caso è la flangia non collaborante in c.a. che ne limita il comportamento


                    'Calcolo Mpl della fase 1 che serve per controllare che la sezione al varco sia di classe 1 nel calcolo delle
                    'reazioni pioli da ritiro e variazione termica differenziale
                    TempString = IIf(SezioneF1(i).VerComb(n).MEdtot > 0, "MPos", "MNeg")
                    With SezioneF1(i).VerComb(n)
                        CalcMpl(.Mpl, .zpl, SezioneF1(i).VerComb(n).NEdtot, SezioneF1(i), TempString, True)
                    End With
                    SezioneF1(i).VerComb(n).InizializzaClassiSottoFlange() 'serve per correggere le classi sottoflange nel caso esistano estremità rigide che impediscono alla pistra collaborante di lavorare come corrente
                    'pertanto in tale caso è la flangia non collaborante in c.a. che ne limita il comportamento

                    Dim a, b, Numer_App, Denominat_App As Double
                    a = SezioneF1(i).Comb(n)(1)
                    b = SezioneF1(i).Comb(n)(3)
                    Numer_App = IIf(a > b, a, b)
                    Denominat_App = IIf(a < b, a, b)
                    ' psi is the larger of Comb(n)(1) and Comb(n)(3) divided by the smaller.
                    ' For example, 80 and -120 give 80 / -120 = -0.667, and 50 and 100 give
                    ' 100 / 50 = 2. These are Doubles, so a zero divisor gives Infinity, or
                    ' NaN when both are zero, not an exception.
                    SezioneF1(i).VerComb(n).psi = Numer_App / Denominat_App ' serve per valutare il fattore di snellezza per i iminori dei pannelli

                End If
                TempTime = DateAndTime.Timer
                logf.writeline(SezioneF3b(i).Nome & " Comb=" & CStr(n) & My.Resources.FormPrincipale_LogMess11 & CStr(TempTime - TempTime2))


                ' When IsSezScaricaFlex is True, the else branch sets the gross web values
                ' instead of computing an effective section.
                If SezioneF3b(i).VerComb(n).IsSezScaricaFlex = False Then
                    'effettua i calcoli della sezione efficace sia in fase di verifica che di calcolo di tensioni elastiche
                    'e quindi tensioni efficaci SLU, PER COMB>=4
                    Dim It As Integer
                    It = 0

                    Dim IsShearLag As Boolean
                    With SezioneF3b(i)
                        Dim hmet As Double = .hmet
                        ' Combinations 0 to 3 use the SLU flange routine and the others the
                        ' SLE one. The bottom flange is placed at z = 0 and the top flange at
                        ' hmet.
                        If n < 4 Then ' comb SLU
                            With SezioneF3b(i).VerComb(n)
                                Calc_CarattEfficaciSLU_Flange(.AflinfEff, .DeltaAreaBf, .zDeltaAreaBf, .JDeltaAreaBf, SezioneF3b(i).VerComb(n).BottomFlangeSX, SezioneF3b(i).VerComb(n).BottomFlangeDX, 0)
                            End With
                            With SezioneF3b(i).VerComb(n)
                                Calc_CarattEfficaciSLU_Flange(.AflsupEff, .DeltaAreaTf, .zDeltaAreaTf, .JDeltaAreaTf, SezioneF3b(i).VerComb(n).TopFlangeSX, SezioneF3b(i).VerComb(n).TopFlangeDX, hmet)
                            End With

                        Else
                            With SezioneF3b(i).VerComb(n)
                                Calc_CarattEfficaciSLE_Flange(.AflinfEff, .DeltaAreaBf, .zDeltaAreaBf, .JDeltaAreaBf, SezioneF3b(i).VerComb(n).BottomFlangeSX, SezioneF3b(i).VerComb(n).BottomFlangeDX, 0)
                            End With
                            With SezioneF3b(i).VerComb(n)
                                Calc_CarattEfficaciSLE_Flange(.AflsupEff, .DeltaAreaTf, .zDeltaAreaTf, .JDeltaAreaTf, SezioneF3b(i).VerComb(n).TopFlangeSX, SezioneF3b(i).VerComb(n).TopFlangeDX, hmet)
                            End With
                        End If

                        If n < 4 Then
                            'solo se classe 4 deve calcolare le tensioni elastiche
                            If .VerComb(n).ClasseBfSX = 4 Or .VerComb(n).ClasseBfDX = 4 Or .VerComb(n).ClasseTfSX = 4 Or .VerComb(n).ClasseTfDX = 4 Or SezioneF3b(i).IsShearLag_SLU Then 'Aggiunto per il calcolo delle caratteristiche efficaci per lastra ortotropa
                                CarattEff_TensioniEff(i, n, False)
                                IsShearLag = True
                            Else
                                IsShearLag = False
                            End If
                        Else
                            If SezioneF3b(i).IsShearLag_SLE Then 'Aggiunto per il calcolo delle caratteristiche efficaci per lastra ortotropa
                                CarattEff_TensioniEff(i, n, False)
                                IsShearLag = True
                            Else
                                IsShearLag = False
                            End If
                        End If
                    End With

                    '16/10/2015 calcolo anche le tensioni efficaci 
                    'solo per le combo SLU e le eccezzionali APP
                    'visto che per quelle SLE e FREQ non ho sigma.Eff 
                    '(visto che rcalcolo le tensioni partendo dalle Meq)
                    If n <= 3 Or (n >= 8 And n <= 11) Then

                        Dim PsiWebOld, PsiWeb, Diff_Psi As Double
                        PsiWeb = 0
                        PsiWebOld = 0

                        While (True)
                            TempTime2 = DateAndTime.Timer
                            Dim IsSezTesa As Boolean
                            ' Within this block IsSezTesa is True only for combinations 8 to
                            ' 11.
                            IsSezTesa = IIf(n > 3, True, False)

                            If It = 0 And IsShearLag = False Then
                                Calc_Pannelli(SezioneF3b(i), SezioneF3b(i).VerComb(n), SezioneF3b(i).Comb(n).SigmaTotF3(3), SezioneF3b(i).Comb(n).SigmaTotF3(1), SezioneF3b(i).Comb(n).TauMediaWeb, IsSezTesa)
                            Else
                                Calc_Pannelli(SezioneF3b(i), SezioneF3b(i).VerComb(n), SezioneF3b(i).Comb(n).SigmaEffTotF3(3), SezioneF3b(i).Comb(n).SigmaEffTotF3(1), SezioneF3b(i).Comb(n).TauMediaWeb, IsSezTesa)
                            End If
                            ' The value after Calc_Pannelli replaces the initial zero, so the
                            ' first comparison is against the panel psi and not against 0.
                            PsiWebOld = SezioneF3b(i).VerComb(n).WebPannel.Psi
                            TempTime = DateAndTime.Timer
                            logf.writeline(SezioneF3b(i).Nome & " Comb=" & CStr(n) & " IT=" & CStr(It) & My.Resources.FormPrincipale_LogMess12 & CStr(TempTime - TempTime2))

                            TempTime2 = DateAndTime.Timer
                            'calcola le tensioni efficaci e l'effetto tensionstiffening (se richiesto in base alla variabile IsAddTensionStiffening)
                            CarattEff_TensioniEff(i, n, True)
                            TempTime = DateAndTime.Timer
                            logf.writeline(SezioneF3b(i).Nome & " Comb=" & CStr(n) & " IT=" & CStr(It) & My.Resources.FormPrincipale_LogMess13 & CStr(TempTime - TempTime2))


                            'calcola l'Asse neutro che identifica i domini elastico elastici
                            'e quini la sezione portante
                            Dim SigmaMaxInf, SigmaMaxSup, Numer_App, Denominat_App As Double
                            SigmaMaxInf = SezioneF3b(i).Comb(n).SigmaEffTotF3(1)
                            SigmaMaxSup = SezioneF3b(i).Comb(n).SigmaEffTotF3(3)
                            ' Same ratio as phase 1 psi: the larger of the bottom and top
                            ' effective stresses divided by the smaller.
                            Numer_App = IIf(SigmaMaxInf > SigmaMaxSup, SigmaMaxInf, SigmaMaxSup)
                            Denominat_App = IIf(SigmaMaxInf < SigmaMaxSup, SigmaMaxInf, SigmaMaxSup)
                            PsiWeb = Numer_App / Denominat_App
                            ' This is the percentage change of psi. For example, old -0.80 and
                            ' new -0.76 give |(-0.80 + 0.76) / -0.80 * 100| = 5. A zero
                            ' PsiWebOld gives Infinity or NaN. Neither is below ErroreIt, so
                            ' the loop then runs until NumMaxIt.
                            Diff_Psi = Abs((PsiWebOld - PsiWeb) / PsiWebOld * 100)

                            'Per combinazioni SLU Eccezionali e SLE
                            SezioneF3b(i).VerComb(n)(It) = Diff_Psi
                            If Diff_Psi < ErroreIt Then
                                SezioneF3b(i).VerComb(n).ITConvergenzaTrovata = It
                                Exit While
                            Else
                                PsiWebOld = PsiWeb
                                SezioneF3b(i).VerComb(n).ResetVariabiliCache()
                                ' ITConvergenzaTrovata is also set to NumMaxIt when the limit
                                ' is reached without convergence. A value equal to NumMaxIt
                                ' therefore does not by itself mean convergence.
                                If It = NumMaxIt Then
                                    SezioneF3b(i).VerComb(n).ITConvergenzaTrovata = NumMaxIt
                                    Exit While
                                End If
                                It = It + 1
                            End If
                        End While

                    End If
                Else
                    'per effetto delle sollecicitazioni esterne la sezione risulta parializzata metallo-cemento-legno
                    'vengono assunti solo valori elstici e quindi azzerati quelli efficaci
                    With SezioneF3b(i)
                        ' The subpanels get the gross web thickness twr and the yield stress
                        ' fyaw.
                        If .NPanel = 2 Then
                            .VerComb(n).SubPannel1.t = .twr
                            .VerComb(n).SubPannel2.t = .twr
                            .VerComb(n).SubPannel1.fy = .fyaw
                            .VerComb(n).SubPannel2.fy = .fyaw
                        End If
                        If .NPanel = 3 Then
                            .VerComb(n).SubPannel3.t = .twr
                            .VerComb(n).SubPannel3.fy = .fyaw
                        End If
                    End With

                End If

                'calcola i momenti equivalenti da distribuire sulle caratteristiche omogeneizzate
                CalcolaMomentiElasticiTotaliEquivalenti(SezioneF3b(i), SezioneF3bCraked(i), Perm, n)

                'calcola l'Asse neutro che identifica i domini elastico elastici
                'e quini la sezione portante
                TempTime2 = DateAndTime.Timer
                CalcolaAsseNeutroElasticoEfficace(SezioneF3b(i), SezioneF3b(i).Comb(n))
                TempTime = DateAndTime.Timer
                logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess14 & CStr(TempTime - TempTime2))

                ' Runs only for combination 1, and only when its class is 1 or 2.
                If n = 1 Then 'COMBINAZIONE SCARICO PARZIALE E' qui che si individua la posizione dell'asse neutro elastico in precollaborazione
                    If SezioneF3b(i).VerComb(n).Classe < 3 Then
                        TempTime2 = DateAndTime.Timer
                        CalcolaPioliInZonaPlastica(SezioneF1(i), SezioneF3b(i))
                        TempTime = DateAndTime.Timer
                        logf.writeline(SezioneF3b(i).Nome & My.Resources.FormPrincipale_LogMess15 & CStr(TempTime - TempTime2))
                    End If
                End If

            Next

            ' Only combinations 0 to 3 are checked, and only when IsVertStiffToCheck is set.
            ' CalcResultantStress must precede CheckVerticalStiffeners for the same
            ' combination.
            For n = 0 To 3
                If SezioneF3b(i).IsVertStiffToCheck Then
                    CalcResultantStress(SezioneF3b(i), SezioneF3b(i).Comb(n), SezioneF3b(i).VerComb(n))
                    CheckVerticalStiffeners(SezioneF3b(i).VerComb(n), SezioneF3b(i).VerticStiff)
                End If
            Next

            ' Elastic flows are computed only for combinations 0 to 7.
            For n = 0 To 7
                'sollecitazioni SLE, 
                ' combinazioni da 0 a 7
                TempTime2 = DateAndTime.Timer
                CalcolaFlussiElastico(SezioneF1(i), SezioneF2a(i), SezioneF2b(i), SezioneF2c(i), SezioneF3a(i), SezioneF3b(i), n)
                TempTime = DateAndTime.Timer
                logf.writeline(SezioneF3b(i).Nome & ": Calcolo flusso elastico (Comb=" & CStr(n) & "): " & CStr(TempTime - TempTime2))
            Next

            ' These fatigue steps run after all 20 combinations of the section are complete.
            CalcolaPioliDeltaTauSigmaFatica(SezioneF3b(i), FerroPioli, Acciaio)
            CalcolaParticolariFatica(SezioneF3b(i), FerroPioli, Acciaio)
            CalcolaArmatureFatica(SezioneF3b(i), Ferro)
            ' Reached only inside the licence branch, once at least one section has finished.
            ' With no sections the menus stay as they were.
            GraficiToolStripMenuItem.Enabled = True 'Da qui posso richiedere le tabelle dei risultati
            TabulateStressesToolStripMenuItem.Enabled = True
            MnuEsportaLorvilor.Enabled = True
            MnuEsportaVarTermLorvilor.Enabled = True
            MnuEsportaSAP2000.Enabled = True
            TSProgressBar.Value = i

        Next
        TSProgressBar.Visible = False
        Dim TempTimeFine As Double
        TempTimeFine = DateAndTime.Timer
        logf.close()
        logf = Nothing

        ' Filled once, after every section has been processed and the log is closed.
        frmRiepilogo.FillTabellaRiepilogoSLU()
        frmRiepilogo.FillTabellaRiepilogoSLE()
        frmRiepilogo.FillTabellaRiepilogoSLF()
        frmRiepilogo.FillTabellaRiepilogoSLEfreq()
    End Sub

End Class
