Imports System.Math

''' <summary>
''' Service routines for the girder model: keeping joint names in step with their sections, web
''' axial force, vertical stiffener checks, steel strength lookup by thickness, fatigue span factors
''' and message loading.
''' </summary>
Module Service

#Region "Variabili modulo"

#End Region

#Region "Procedure del modulo"

    'Cancellazione dei collegamenti legati ad una data sezione cui equivale una parte di poligonale delle selle
    Public Sub DeleteConnectionsDefinedBySezione(SectionToDelete As String, Optional ByRef IsDelete As Boolean = False)

        ' The caller reads IsDelete. It is False only when joints use the section and the user
        ' declines to remove them.
        Dim IsSezInConnect As Boolean = False
        Dim ConnectListTopFl As New List(Of CConnection)
        Dim ConnectListWeb As New List(Of CConnection)
        Dim ConnectListBotFl As New List(Of CConnection)
        Dim CnctnRprtOptns As New List(Of CReportConnectOptions)

        With FormPrincipale
            ' One lookup fills four lists that match by index: the same position in each list is
            ' the same joint on top flange, web, bottom flange and report options.
            GetConnectListDefinedBySezione(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, SectionToDelete, IsSezInConnect, ConnectListTopFl, ConnectListWeb, ConnectListBotFl, CnctnRprtOptns, FormInpGeometria.TypeOfList.LR)
        End With

        If IsSezInConnect Then

            ' Answering No leaves every joint and report option as it was.
            If MsgBox(My.Resources.Service_Msg57 & SectionToDelete & My.Resources.Service_Msg58, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.No Then

                IsDelete = False

            Else

                IsDelete = True
                ' This relies on the four lists having equal length and matching order. The
                ' top-flange count drives all four removals.
                For i = 0 To ConnectListTopFl.Count - 1
                    With FormPrincipale
                        .ConnectTopFl.Remove(ConnectListTopFl(i))
                        .ConnectWeb.Remove(ConnectListWeb(i))
                        .ConnectBotFl.Remove(ConnectListBotFl(i))
                        .frmReport.ReportConnectOptions.Remove(CnctnRprtOptns(i))
                    End With
                Next
                ' The lists are local, so clearing them only drops the references to joints
                ' already removed.
                ConnectListBotFl.Clear()
                ConnectListWeb.Clear()
                ConnectListTopFl.Clear()
                CnctnRprtOptns.Clear()

            End If

        Else
            ' No joint refers to the section, so deletion can go ahead without asking.
            IsDelete = True
        End If

    End Sub

    'Ridenominazione dei collegamenti legati ad un dato concio cui equivale una parte di poligonale delle selle
    Public Sub RenameConnectionsDefinedByConcio(NewConcioName As String, CurrentConcio As CSezioneFase)

        ' Replaces the leading concio name in each joint's left and right section names and keeps
        ' the rest. For example, "C1_S2" with concio "C1" renamed to "C10" becomes "C10_S2".
        Dim IsSezLInConnect As Boolean = False
        Dim IsSezRInConnect As Boolean = False
        Dim ConnectListTopFlL As New List(Of CConnection)
        Dim ConnectListWebL As New List(Of CConnection)
        Dim ConnectListBotFlL As New List(Of CConnection)
        Dim CnctnRprtOptnsL As New List(Of CReportConnectOptions)
        Dim ConnectListTopFlR As New List(Of CConnection)
        Dim ConnectListWebR As New List(Of CConnection)
        Dim ConnectListBotFlR As New List(Of CConnection)
        Dim CnctnRprtOptnsR As New List(Of CReportConnectOptions)

        With FormPrincipale
            ' Left-side and right-side matches are collected separately because each side renames
            ' a different field, NameSzL or NameSzR.
            GetConnectListDefinedByConcio(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, CurrentConcio, IsSezLInConnect, ConnectListTopFlL, ConnectListWebL, ConnectListBotFlL, CnctnRprtOptnsL, FormInpGeometria.TypeOfList.L)
            GetConnectListDefinedByConcio(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, CurrentConcio, IsSezRInConnect, ConnectListTopFlR, ConnectListWebR, ConnectListBotFlR, CnctnRprtOptnsR, FormInpGeometria.TypeOfList.R)
        End With

        For i = 0 To ConnectListTopFlL.Count - 1
            Dim LngCurrentConcesioName As Integer = Len(CurrentConcio.Nome)
            Dim prsvStrNameL As String = ConnectListTopFlL(i).NameSzL
            ' The stored name must be at least as long as the current concio name, or Substring
            ' throws ArgumentOutOfRangeException.
            ConnectListTopFlL(i).NameSzL = NewConcioName & prsvStrNameL.Substring(LngCurrentConcesioName)
            ' Web and bottom flange take the name built from the top-flange value, so all three
            ' flanges end up with identical section names.
            ConnectListWebL(i).NameSzL = NewConcioName & prsvStrNameL.Substring(LngCurrentConcesioName)
            ConnectListBotFlL(i).NameSzL = NewConcioName & prsvStrNameL.Substring(LngCurrentConcesioName)
            ' Set last, after the bottom-flange name has been updated.
            CnctnRprtOptnsL(i).ConnectionName = ConnectListBotFlL(i).Nome
        Next

        For i = 0 To ConnectListTopFlR.Count - 1
            Dim LngCurrentConcesioName As Integer = Len(CurrentConcio.Nome)
            Dim prsvStrNameR As String = ConnectListTopFlR(i).NameSzR
            ConnectListTopFlR(i).NameSzR = NewConcioName & prsvStrNameR.Substring(LngCurrentConcesioName)
            ConnectListWebR(i).NameSzR = NewConcioName & prsvStrNameR.Substring(LngCurrentConcesioName)
            ConnectListBotFlR(i).NameSzR = NewConcioName & prsvStrNameR.Substring(LngCurrentConcesioName)
            CnctnRprtOptnsR(i).ConnectionName = ConnectListBotFlR(i).Nome
        Next

    End Sub

    'Ridenominazione dei collegamenti legati ad una data sezione cui equivale una parte di poligonale delle selle
    Public Sub RenameConnectionsDefinedBySezione(SectionToRename As String, NewSectionName As String, CurrentConcioName As String)

        ' Keeps the leading concio part of each joint's section name and replaces everything after
        ' it with "_" plus the new section name. For example, "C1_S2" with concio "C1" and new
        ' section "S5" becomes "C1_S5".
        Dim IsSezLInConnect As Boolean = False
        Dim IsSezRInConnect As Boolean = False
        Dim ConnectListTopFlL As New List(Of CConnection)
        Dim ConnectListWebL As New List(Of CConnection)
        Dim ConnectListBotFlL As New List(Of CConnection)
        Dim CnctnRprtOptnsL As New List(Of CReportConnectOptions)
        Dim ConnectListTopFlR As New List(Of CConnection)
        Dim ConnectListWebR As New List(Of CConnection)
        Dim ConnectListBotFlR As New List(Of CConnection)
        Dim CnctnRprtOptnsR As New List(Of CReportConnectOptions)

        With FormPrincipale
            GetConnectListDefinedBySezione(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, SectionToRename, IsSezLInConnect, ConnectListTopFlL, ConnectListWebL, ConnectListBotFlL, CnctnRprtOptnsL, FormInpGeometria.TypeOfList.L)
            GetConnectListDefinedBySezione(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, SectionToRename, IsSezRInConnect, ConnectListTopFlR, ConnectListWebR, ConnectListBotFlR, CnctnRprtOptnsR, FormInpGeometria.TypeOfList.R)
        End With

        For i = 0 To ConnectListTopFlL.Count - 1
            Dim LngCurrentConcesioName As Integer = Len(CurrentConcioName)
            Dim prsvStrNameL As String = ConnectListTopFlL(i).NameSzL
            ' Any text between the concio prefix and the old section name is dropped, because only
            ' the first Len(CurrentConcioName) characters are kept.
            ConnectListTopFlL(i).NameSzL = prsvStrNameL.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            ConnectListWebL(i).NameSzL = prsvStrNameL.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            ConnectListBotFlL(i).NameSzL = prsvStrNameL.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            CnctnRprtOptnsL(i).ConnectionName = ConnectListBotFlL(i).Nome
        Next

        For i = 0 To ConnectListTopFlR.Count - 1
            Dim LngCurrentConcesioName As Integer = Len(CurrentConcioName)
            Dim prsvStrNameR As String = ConnectListTopFlR(i).NameSzR
            ConnectListTopFlR(i).NameSzR = prsvStrNameR.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            ConnectListWebR(i).NameSzR = prsvStrNameR.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            ConnectListBotFlR(i).NameSzR = prsvStrNameR.Substring(0, LngCurrentConcesioName) & "_" & NewSectionName
            CnctnRprtOptnsR(i).ConnectionName = ConnectListBotFlR(i).Nome
        Next

    End Sub

    'Calcolo dello sforzo tagliante parassita nell'anima a causa di un momento flettente per sezioni ibride (non coda di rondine)
    Public Sub CalcResultantStress(CsezFase As CSezioneFase, CsezFaseComb As CSollecitazioni, VrCmb As CVerifiche)

        'Definizioni delle variabili globali
        Dim hw As Double = CsezFase.hwr
        ' The web edge stresses are taken as varying linearly from the top (height 0, stress at
        ' index 3) to the bottom (height hw, stress at index 1).
        Dim tw As Double = CsezFase.twr

        ' Class 4 sections use effective stresses and sum only the effective strips of each
        ' sub-panel. Other classes use the full web.
        If VrCmb.Classe = 4 Then

            'Definizione delle variabili locali di calcolo
            Dim NedwebTensForceMin As Double                'Forza tagliante in anima assumendo l'asse neutro nella posizione più sfavorevole (caso sigma_web_min*sigma_web_max > 0 e sigmaweb_min < 0)
            Dim NedwebTensForceMis As Double                'Forza tagliante in anima assumendo la risultante delle tensioni normali correttamente distribuita sull'altezza dell'anima
            Dim sgmwebminloc As Double
            Dim sgmwebmaxloc As Double
            Dim sgmincweb As Double()
            Dim htincweb As Double()
            Dim nsop As Integer
            Dim AcEfftws As Double
            Dim bc1_sup_eff, bc1_inf_eff, bc1, bc2_sup_eff, bc2_inf_eff, bc2, bc3_sup_eff, bc3_inf_eff, bc3 As Double
            Dim sgmwebsup_sub1, sgmwebinf_sub1 As Double
            Dim sgmwebsup_sub2, sgmwebinf_sub2 As Double
            Dim sgmwebsup_sub3, sgmwebinf_sub3 As Double
            Dim sgmwebsup_webpan, sgmwebinf_webpan As Double

            With VrCmb
                ' When NPanel is not 1, 2 or 3, no case runs, both estimates stay at 0, and NEdweb
                ' becomes 0.
                nsop = CsezFase.NPanel
                AcEfftws = .AcEfftot
                sgmwebmaxloc = CsezFaseComb.SigmaEffTotF3(3)
                sgmwebminloc = CsezFaseComb.SigmaEffTotF3(1)
                sgmincweb = New Double() {sgmwebmaxloc, sgmwebminloc}
                ' Heights pair with sgmincweb by position, so Interpola reads the linear stress at
                ' any depth measured from the top edge.
                htincweb = New Double() {0D, hw}

                Select Case nsop

                    Case 1

                        'Valorizzazione delle variabili locali con il numero di pannelli
                        bc1_sup_eff = .WebPannel.bcsupeff                'estensione efficace tensione massima
                        bc1_inf_eff = .WebPannel.bcinfeff                'estensione efficace tensione minima
                        bc1 = .WebPannel.bc                              'estensione efficace calcolata con tensione massima pari a minima

                        ' In each branch, a zero bound stands for the point where the stress
                        ' diagram changes sign. Only the effective strips on either side of that
                        ' point are integrated.
                        If sgmwebmaxloc < 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_webpan = Interpola(htincweb, sgmincweb, bc1_sup_eff)
                            sgmwebinf_webpan = Interpola(htincweb, sgmincweb, hw - bc1_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_webpan, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_webpan, sgmwebminloc, bc1_inf_eff, tw)
                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = Min(sgmincweb) * AcEfftws / 2

                        ElseIf sgmwebmaxloc > 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_webpan = Interpola(htincweb, sgmincweb, hw - bc1 + bc1_sup_eff)
                            sgmwebinf_webpan = Interpola(htincweb, sgmincweb, hw - bc1_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(0, sgmwebsup_webpan, bc1_sup_eff, tw) + Resultant(sgmwebinf_webpan, sgmwebminloc, bc1_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebminloc * AcEfftws / 2

                        ElseIf sgmwebmaxloc < 0 And sgmwebminloc > 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_webpan = Interpola(htincweb, sgmincweb, bc1_sup_eff)
                            sgmwebinf_webpan = Interpola(htincweb, sgmincweb, bc1 - bc1_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_webpan, bc1_sup_eff, tw) + Resultant(sgmwebinf_webpan, 0, bc1_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebmaxloc * AcEfftws / 2

                        Else

                            ' One or both edge stresses are exactly zero here, so no force is
                            ' taken.
                            NedwebTensForceMis = 0D
                            NedwebTensForceMin = 0D

                        End If

                    Case 2

                        bc1_sup_eff = .SubPannel1.bcsupeff               'estensione efficace tensione massima
                        bc1_inf_eff = .SubPannel1.bcinfeff               'estensione efficace tensione minima
                        bc1 = .SubPannel1.bc                             'estensione efficace sub pannel 1
                        bc2_sup_eff = .SubPannel2.bcsupeff               'estensione efficace tensione massima
                        bc2_inf_eff = .SubPannel2.bcinfeff               'estensione efficace tensione minima
                        bc2 = .SubPannel2.bc                             'estensione efficace sub pannel 2

                        If sgmwebmaxloc < 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, bc1_sup_eff)
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, bc1 - bc1_inf_eff)
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2_sup_eff)
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, hw - bc2_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, sgmwebminloc, bc2_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = Min(sgmincweb) * AcEfftws / 2

                        ElseIf sgmwebmaxloc > 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, hw - bc2 - bc1 + bc1_sup_eff)
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, hw - bc2 - bc1_inf_eff)
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, hw - bc2 + bc2_sup_eff)
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, hw - bc2_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(0, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, sgmwebminloc, bc2_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebminloc * AcEfftws / 2

                        ElseIf sgmwebmaxloc < 0 And sgmwebminloc > 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, bc1_sup_eff)
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, bc1 - bc1_inf_eff)
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2_sup_eff)
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2 - bc2_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, 0, bc2_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebmaxloc * AcEfftws / 2

                        Else

                            NedwebTensForceMis = 0D
                            NedwebTensForceMin = 0D

                        End If

                    Case 3

                        bc1_sup_eff = .SubPannel1.bcsupeff               'estensione efficace tensione massima
                        bc1_inf_eff = .SubPannel1.bcinfeff               'estensione efficace tensione minima
                        bc1 = .SubPannel1.bc                             'estensione efficace sub pannel 1
                        bc2_sup_eff = .SubPannel2.bcsupeff               'estensione efficace tensione massima
                        bc2_inf_eff = .SubPannel2.bcinfeff               'estensione efficace tensione minima
                        bc2 = .SubPannel2.bc                             'estensione efficace sub pannel 2
                        bc3_sup_eff = .SubPannel3.bcsupeff               'estensione efficace tensione massima
                        bc3_inf_eff = .SubPannel3.bcinfeff               'estensione efficace tensione minima
                        bc3 = .SubPannel3.bc                             'estensione efficace calcolata con tensione massima pari a minima

                        If sgmwebmaxloc < 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, bc1_sup_eff)                    'In corrispondenza dell'estensione efficace sup pannello 1
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, bc1 - bc1_inf_eff)              'In corrispondenza dell'estensione efficace inf pannello 1
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2_sup_eff)              'In corrispondenza dell'estensione efficace sup pannello 2
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2 - bc2_inf_eff)        'In corrispondenza dell'estensione efficace inf pannello 2
                            sgmwebsup_sub3 = Interpola(htincweb, sgmincweb, bc1 + bc2 + bc3_sup_eff)        'In corrispondenza dell'estensione efficace sup pannello 3
                            sgmwebinf_sub3 = Interpola(htincweb, sgmincweb, hw - bc3_inf_eff)               'In corrispondenza dell'estensione efficace inf pannello 3

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, sgmwebsup_sub3, bc2_inf_eff + bc3_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub3, sgmwebminloc, bc3_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = Min(sgmincweb) * AcEfftws / 2

                        ElseIf sgmwebmaxloc > 0 And sgmwebminloc < 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, hw - bc3 - bc2 - bc1 + bc1_sup_eff)
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, hw - bc3 - bc2 - bc1_inf_eff)
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, hw - bc3 - bc2 + bc2_sup_eff)
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, hw - bc3 - bc2_inf_eff)
                            sgmwebsup_sub3 = Interpola(htincweb, sgmincweb, hw - bc3 + bc3_sup_eff)
                            sgmwebinf_sub3 = Interpola(htincweb, sgmincweb, hw - bc3_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(0, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, sgmwebsup_sub3, bc2_inf_eff + bc3_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub3, sgmwebminloc, bc3_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebminloc * AcEfftws / 2

                        ElseIf sgmwebmaxloc < 0 And sgmwebminloc > 0 Then

                            'Definizione delle tensioni normali sul bordo superiore e inferiore del pannello
                            sgmwebsup_sub1 = Interpola(htincweb, sgmincweb, bc1_sup_eff)
                            sgmwebinf_sub1 = Interpola(htincweb, sgmincweb, bc1 - bc1_inf_eff)
                            sgmwebsup_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2_sup_eff)
                            sgmwebinf_sub2 = Interpola(htincweb, sgmincweb, bc1 + bc2 - bc2_inf_eff)
                            sgmwebsup_sub3 = Interpola(htincweb, sgmincweb, bc1 + bc2 + bc3_sup_eff)
                            sgmwebinf_sub3 = Interpola(htincweb, sgmincweb, bc1 + bc2 + bc3 - bc3_inf_eff)

                            'Calcolo della forza tagliante nell'anima considerando la distribuzione delle tensioni normali 
                            'reale sull'altezza dell'anima
                            NedwebTensForceMis = Resultant(sgmwebmaxloc, sgmwebsup_sub1, bc1_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub1, sgmwebsup_sub2, bc1_inf_eff + bc2_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub2, sgmwebsup_sub3, bc2_inf_eff + bc3_sup_eff, tw) +
                                             Resultant(sgmwebinf_sub3, 0, bc3_inf_eff, tw)

                            'Calcolo della forza tagliante nell'anima considerando la risultante nel baricentro del diagramma delle 
                            'tensioni normali
                            NedwebTensForceMin = sgmwebmaxloc * AcEfftws / 2

                        Else

                            NedwebTensForceMis = 0D
                            NedwebTensForceMin = 0D

                        End If

                End Select

                ' Both estimates carry the sign of the stresses. The smaller one is kept, and its
                ' magnitude is stored.
                .NEdweb = Abs(IIf(NedwebTensForceMis < NedwebTensForceMin, NedwebTensForceMis, NedwebTensForceMin))

            End With

        Else

            'Definizione delle variabili locali in caso di sezione in classe 1, 2 o 3
            Dim sgmwebmaxloc As Double
            Dim sgmwebminloc As Double

            With VrCmb
                ' Classes 1 to 3 use gross stresses over the whole web depth hw.
                sgmwebmaxloc = CsezFaseComb.SigmaTotF3(3)
                sgmwebminloc = CsezFaseComb.SigmaTotF3(1)

                If sgmwebmaxloc < 0.0 And sgmwebminloc < 0.0 Then

                    ' Trapezoid over the full depth. For example, -100 and -60 with hw 1000 and tw
                    ' 12 give |-80 × 1000 × 12| = 960000.
                    .NEdweb = Abs((sgmwebmaxloc + sgmwebminloc) / 2 * hw * tw)

                ElseIf sgmwebmaxloc > 0.0 And sgmwebminloc < 0.0 Then

                    ' Depth from the top to the zero-stress point. For example, 100 and -50 with
                    ' hw 1200 give 100 × 1200 / 150 = 800, which leaves 400 below it.
                    Dim dstnaeroweb As Double = sgmwebmaxloc * hw / (sgmwebmaxloc - sgmwebminloc)
                    ' Triangle below the zero point. Continuing the example with tw 10: |-50 × 400
                    ' × 10 / 2| = 100000.
                    .NEdweb = Abs(sgmwebminloc * (hw - dstnaeroweb) * tw / 2)

                ElseIf sgmwebmaxloc < 0.0 And sgmwebminloc > 0.0 Then

                    ' With the signs reversed, the same ratio still gives the depth from the top.
                    ' For example, -60 and 40 with hw 1000 give 600.
                    Dim dstnaeroweb As Double = sgmwebmaxloc * hw / (sgmwebmaxloc - sgmwebminloc)
                    .NEdweb = Abs(sgmwebmaxloc * dstnaeroweb * tw / 2)

                Else

                    ' An edge stress exactly zero falls here and gives no force.
                    .NEdweb = 0.0

                End If

            End With

        End If

    End Sub

    'Verifica degli irrigidimenti verticali soggetti a sforzo normale indotto dall'instabilità del pannello di anima
    'a causa del taglio;gestione di pannelli di anima con e senza irrigidimento longitudinale. Calcolo dell'imperfezione
    'geometrica. Stabilisce inoltre l'effettività del momento d'inerzia della sezione assunto nel calcolo di verifica
    '1) IModalità Singolo Passo (SP), VrCmb corrisponde alla verifica del pannello effettuata contestualmente al calcolo delle tensioni normali su anima
    '2) Modalità Multi Passo (MP), VrCmb corrisponde alla verifica delle sollecitazioni sull'asta e più precisamente di tutta la poligonale. In tal caso i due pannelli adiacenti
    '   alla soletta analizzata possono entrambi essere irrigiditi o no
    Public Sub CheckVerticalStiffeners(VrCmb As CVerifiche, VrtclStff As CStiffenersCheck)

        'Calcoli preliminari
        Dim Nst As Double = VrCmb.Nstten + VrtclStff.Nstex                 'Forza assiale sull'irrigidimento verticale
        ' NstEd includes the external force, while the instability terms below use only the
        ' tension-field part and SNstEd.
        VrCmb.NstEd = Nst                                                  'Salvataggio dell'output del programma
        Dim w0 As Double = VrtclStff.W0                                    'Rilevamento dell'imperfezione geometrica
        Dim Ncrst As Double = VrtclStff.Ncrst                              'Ncr dell'irrigidimento ortogonale
        Dim NstMp As Double = VrCmb.Nstten                                 'Nst min che genera instabilità 
        Dim SNstMn As Double = VrCmb.SNstEd                                'Nst max che genera instabilità
        Dim Ast As Double = VrtclStff.Avst
        Dim Ist As Double = VrtclStff.IvstG
        Dim e1 As Double = VrtclStff.e1

        ' The guard keeps SNstMn out of the denominators of the amplification factors and deltam.
        ' When it is zero, Sig_ur and fy_ur are left as they were.
        If SNstMn <> 0 Then

            Dim fyst_inst As Double

            'Verifica secondo l'Eq. (D.8) dell'Allegato D
            'L'effettività del modulo d'inerzia della sezione è definita secondo l'Eq. (D.9) dell'Allegato D del presente software
            If VrtclStff.IsDouble Then

                'Verifica secondo Eq. (D.8) dell'Allegato D di EN 1993-1-5 (2ed) utilizzando la formulazione per un irrigidimento doppio
                'Rilevamento dell'instabilità dell'irrigidimento verticale
                VrCmb.w = w0 * 1 / (Ncrst / SNstMn - 1)
                ' The amplification factors hold only while SNstMn is below Ncrst. For example,
                ' Ncrst 5000 and SNstMn 1000 give 1/(5 − 1) = 0.25 for w and 1/(1 − 0.2) = 1.25
                ' for the stress.
                VrCmb.Sigvstmax = Nst / Ast + SNstMn * VrtclStff.emax / Ist * w0 * 1 / (1 - SNstMn / Ncrst)

            Else

                'Calcolo di deltam
                Dim deltam As Double = NstMp * e1 / (SNstMn * w0)
                VrCmb.deltam = deltam

                'Calcolo dell'instabilità dell'irrigidimento verticale
                VrCmb.w = w0 * 1 / (Ncrst / SNstMn - 1) * (1 + 1.25 * deltam)
                ' Single stiffeners use e1 and scale by deltam: 1.25 for displacement, 1.1 for
                ' stress. Double stiffeners use emax and no deltam.
                VrCmb.Sigvstmax = Nst / Ast + SNstMn * e1 / Ist * w0 * 1 / (1 - SNstMn / Ncrst) * (1 + 1.1 * deltam)

            End If

            'Normalizzazione rispetto a f_yd per getsione della verifica secondo Eq. (D.17) di EN 1993-1-5 (2004)
            fyst_inst = calc_fy(Max(New Double() {VrtclStff.tb, VrtclStff.th, VrtclStff.tw}), VrtclStff.SteelTable)       'Estrazione della tensione di snervamento dell'acciaio sulla base dello spessore della membratura
            VrCmb.Sig_ur = VrCmb.Sigvstmax / (fyst_inst / VrtclStff.gammaM1)                              'Grandezza corrispondente al parametro normalizzato di EN 1993-1-5
            VrCmb.fy_ur = fyst_inst / VrtclStff.gammaM1

        Else

            VrCmb.deltam = 0.0
            VrCmb.w = 0.0
            VrCmb.Sigvstmax = 0.0

        End If

        'Calcolo del momento di inerzia necessario al fine di garantire la resistenza allo sforzo assiale delle irrigidimento verticale
        VrCmb.IvstminStrenght = Abs(VrCmb.Sigma_m) / VrtclStff.E * (VrtclStff.hw / Math.PI) ^ 4 * (1 + w0 * 300 / VrtclStff.hw * VrtclStff.u)

    End Sub

    'Calcola la tensione di snervamento
    Public Function calc_fy(t As Double, StTb As CSteelTable) As Double
        ' Ranges are open below and closed above, (tmin, tmax]. With ranges (0,16] and (16,40], t
        ' = 16 picks the first. If ranges overlap, the last match wins. No match returns 0.
        calc_fy = 0.0
        ' The loop is bounded by fy, so tmin_fy and tmax_fy must have at least as many entries.
        For i = 0 To StTb.fy.Count - 1
            If t > StTb.tmin_fy(i) And t <= StTb.tmax_fy(i) Then
                calc_fy = StTb.fy(i)
            End If
        Next
    End Function

    'Calcola la tensione di rottura
    Public Function calc_fu(t As Double, StTb As CSteelTable) As Double
        ' Same rule as calc_fy, applied to the fu table: (tmin, tmax], last match wins, 0 when
        ' nothing matches.
        calc_fu = 0.0
        For i = 0 To StTb.fu.Count - 1
            If t > StTb.tmin_fu(i) And t <= StTb.tmax_fu(i) Then
                calc_fu = StTb.fu(i)
            End If
        Next
    End Function

    'NB: Il valore della variabile "X" deve essere inferiore al valore della luce L-1
    Public Sub CalcHighwaysLambda1(ArraySpansString As String, X As Double, ByRef LSpnRfBnd As Double, ByRef LSpnRfShr As Double,
                                   ByRef IsMidSpan As Boolean, ByRef IsSupport As Boolean, ByRef Lam1Bnd As Double, ByRef Lam1Shr As Double)

        'Caso di carico mobile a passaggio rapido
        'Rif. Eurocodice 3, parte 2, Cap. 9.5.2
        'Fatica indotta da carichi da traffico stradale e/o traffico pedonale (FLM4)
        'Spans = {L1,...,Ln}

        'NB: Il valore della variabile "X" deve essere inferiore al valore della luce L-1
        Dim Spans As Array = Split(ArraySpansString, SepStr, -1)                                        'Costruzione di un array che elenca il numero delle luci di campata
        ' Finds the span containing X, decides between the midspan and support zones, and derives
        ' the reference lengths and lambda1 for bending and shear.
        Dim n As Integer = 1 + UBound(Spans)                                                            'Rilevamento del numero delle luci
        Dim L(0 To n - 1) As Double

        For i = 0 To UBound(Spans)
            ' Each item is converted to Double with the current culture. A non-numeric item throws
            ' InvalidCastException.
            L(i) = Spans(i)
        Next

        'Calcolo di "Lsp+Rf"
        'Inizializzazione delle variabili
        Dim LSpn, LSpan As Double                                                                       'Lunghezza della singola campata
        LSpn = 0.0
        LSpan = 0.0
        ' LSpan is the running start of span i and Li its running end.
        Dim Li As Double = L(0)                                                                         'Lunghezza di partenza

        For i = 0 To n - 1 Step 1

            ' X belongs to span i when it lies in (start, end]. X = 0 is accepted only in the
            ' first span. X beyond the total length matches nothing, so no output is written.
            If (X > LSpan And X <= Li) Or (i = 0 And X = 0 And X <= Li) Then

                LSpn = L(i)

                'Midspan
                If (X >= LSpan + 0.15 * LSpn And X <= Li - 0.15 * LSpn) Or (i = 0 And X <= Li - 0.15 * LSpn) Or
                    (i = n - 1 And X >= LSpan + 0.15 * LSpn) Then

                    ' The flags are ByRef and are only ever set to True, never cleared. The caller
                    ' must pass False, or both branches below can run.
                    IsMidSpan = True
                    LSpnRfBnd = LSpn
                    LSpnRfShr = 0.4 * LSpn

                    'Scorrimento e flessione in prossimità delle pile
                Else

                    IsSupport = True

                    If X <= LSpan + 0.15 * LSpn Then

                        ' Mean of the span and the one before it. For spans 40, 50, 40 and X = 45:
                        ' 45 ≤ 47.5, so (50 + 40) / 2 = 45.
                        LSpnRfBnd = (L(i) + L(i - 1)) / 2

                    Else

                        LSpnRfBnd = (L(i) + L(i + 1)) / 2

                    End If

                    ' Near a support, shear uses the full span. In the example above that is 50.
                    LSpnRfShr = LSpn

                End If

            End If

            LSpan += L(i)

            If i < n - 1 Then

                Li += L(i + 1)

            End If

        Next

        'Inizializzazione del parametro "Lam1"
        If IsMidSpan Then

            'Spans occuring in the middle of continuous girders
            Lam1Bnd = 2.55 - 0.7 * (LSpnRfBnd - 10) / 70
            ' Spans 40, 50, 40 with X = 65 give bending 50 → 2.55 − 0.7 × 40 / 70 = 2.15, and
            ' shear 20 → 2.45.
            Lam1Shr = 2.55 - 0.7 * (LSpnRfShr - 10) / 70
        End If

        If IsSupport Then

            'Calcolo per flessione
            If LSpnRfBnd < 30 Then

                'Spans in the vicinity of intermediate supports of continuous girders
                Lam1Bnd = 2 - 0.3 * (LSpnRfBnd - 10) / 20
            Else

                ' Bending length 45 from the support example gives 1.7 + 0.5 × 15 / 50 = 1.85.
                Lam1Bnd = 1.7 + 0.5 * (LSpnRfBnd - 30) / 50

            End If

            'Calcolo per scorrimento trasversale
            If LSpnRfShr < 30 Then

                'Spans in the vicinity of intermediate supports of continuous girders
                Lam1Shr = 2 - 0.3 * (LSpnRfShr - 10) / 20
            Else

                ' Shear length 50 gives 1.7 + 0.5 × 20 / 50 = 1.9.
                Lam1Shr = 1.7 + 0.5 * (LSpnRfShr - 30) / 50

            End If

        End If

    End Sub


    Public Sub InitializeLanguage(Language As String)

        ' Msg must already hold at least 52 slots. The Language argument is not read, because the
        ' texts come from the resources for the current UI culture.
        Msg(0) = My.Resources.Service_Msg0
        Msg(1) = My.Resources.Service_Msg1
        Msg(2) = My.Resources.Service_Msg2
        Msg(3) = My.Resources.Service_Msg3
        Msg(4) = My.Resources.Service_Msg4
        Msg(5) = My.Resources.Service_Msg5
        Msg(6) = My.Resources.Service_Msg6
        Msg(7) = My.Resources.Service_Msg7
        Msg(8) = My.Resources.Service_Msg8
        Msg(9) = My.Resources.Service_Msg9
        Msg(10) = My.Resources.Service_Msg10
        Msg(11) = My.Resources.Service_Msg11
        Msg(12) = My.Resources.Service_Msg12
        Msg(13) = My.Resources.Service_Msg13
        Msg(14) = My.Resources.Service_Msg14
        Msg(15) = My.Resources.Service_Msg15
        Msg(16) = My.Resources.Service_Msg16
        Msg(17) = My.Resources.Service_Msg17
        Msg(18) = My.Resources.Service_Msg18
        Msg(19) = My.Resources.Service_Msg19
        Msg(20) = My.Resources.Service_Msg20
        Msg(21) = My.Resources.Service_Msg21
        Msg(22) = My.Resources.Service_Msg22
        Msg(23) = My.Resources.Service_Msg23
        Msg(24) = My.Resources.Service_Msg24
        Msg(25) = My.Resources.Service_Msg25
        Msg(26) = My.Resources.Service_Msg26
        Msg(27) = My.Resources.Service_Msg27
        Msg(28) = My.Resources.Service_Msg28
        Msg(29) = My.Resources.Service_Msg29
        Msg(30) = My.Resources.Service_Msg30
        Msg(31) = My.Resources.Service_Msg31
        Msg(32) = My.Resources.Service_Msg32
        Msg(33) = My.Resources.Service_Msg33
        Msg(34) = My.Resources.Service_Msg34
        Msg(35) = My.Resources.Service_Msg35
        Msg(36) = My.Resources.Service_Msg36
        Msg(37) = My.Resources.Service_Msg37
        Msg(38) = My.Resources.Service_Msg38
        Msg(39) = My.Resources.Service_Msg39
        Msg(40) = My.Resources.Service_Msg40
        Msg(41) = My.Resources.Service_Msg41
        Msg(42) = My.Resources.Service_Msg42
        Msg(43) = My.Resources.Service_Msg43
        Msg(44) = My.Resources.Service_Msg44
        Msg(45) = My.Resources.Service_Msg45
        Msg(46) = My.Resources.Service_Msg46
        Msg(47) = My.Resources.Service_Msg47
        Msg(48) = My.Resources.Service_Msg48
        ' From here the index is one below the resource number, so resource 49 is not loaded.
        Msg(49) = My.Resources.Service_Msg50
        Msg(50) = My.Resources.Service_Msg51
        Msg(51) = My.Resources.Service_Msg52

    End Sub

#End Region

End Module
