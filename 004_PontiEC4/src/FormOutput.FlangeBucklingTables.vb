' Fills the flange and compressed-part result grids of the output form for the section picked in
' LstSezioni and the load combination picked in ListComb. Each Aggiorna method reads both selected
' indices and does nothing while either is -1, so the grids keep their previous content. Otherwise
' it casts MdiParent to FormPrincipale and reads SezioneF3b(section).VerComb(combination), so the
' form must be an MDI child of that type. The unloading flag IsSezScaricaFlex, the section or
' flange class and the combination index decide whether a grid is shown or replaced by a message
' label; when shown, its rows are rebuilt from scratch. The per-flange Fill helpers always take
' TopFlangeSX, TopFlangeDX, BottomFlangeSX, BottomFlangeDX in that order and hide the column of
' any flange that does not qualify.
Imports System.Math

Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the stiffener property grid, with one label column and one value column per flange,
    ''' or shows a message label in its place.
    ''' </summary>
    Private Sub AggiornaTabellaStiffnersFlange()
        ' SelectedIndex is -1 when nothing is selected; the non-short-circuit And still evaluates
        ' both comparisons, which is harmless here because they only compare integers.
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            ' Every member read inside this With comes from the single combination result of the
            ' selected section.
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                ' Only combination indices 0 to 3 get this grid; an unloading section or any
                ' higher index falls to the Msg120 branch.
                If Not .IsSezScaricaFlex And (ComboSelected < 4) Then
                    'Non è una sezione in fase di scarico, e la combinazione è di verifica
                    'se esistono irrigidimenti, popolo la tabella, altrimenti scrivo un'etichetta che indica che non ve ne sono
                    If .ClasseBfDX = 4 And Not .BottomFlangeDX.IsNoStiffened Or _
                       .ClasseBfSX = 4 And Not .BottomFlangeSX.IsNoStiffened Or _
                       .ClasseTfDX = 4 And Not .TopFlangeDX.IsNoStiffened Or _
                       .ClasseTfSX = 4 And Not .TopFlangeSX.IsNoStiffened Then

                        ' Reached when at least one flange is class 4 and stiffened. And binds
                        ' tighter than Or, so each clause pairs one flange's class with that same
                        ' flange's IsNoStiffened. Because And and Or do not short-circuit, all
                        ' four flange objects are read every time.
                        DGVStiffFlange.Visible = True
                        LblInfoSubPanel1.Visible = False
                        'Esistono irrigidimenti longitudinali sui sottopannelli
                        'riempio la tabella delle caratteristiche degli irrigidimenti delle ali
                        DGVStiffFlange.Rows.Clear()
                        ' Adds 19 rows, indices 0 to 18, one for each label written below; the
                        ' Fill helper writes to the same row indices, so the two lists must change
                        ' together.
                        For i As Integer = 0 To 18
                            DGVStiffFlange.Rows.Add()
                        Next
                        ' Column 0 holds the labels. Rows 0-6 take the Asl… group, rows 7-14 the
                        ' …sl1 group, and rows 15-18 the values i, e1, e2 and e.
                        DGVStiffFlange(0, 0).Value = "Asl"
                        DGVStiffFlange(0, 1).Value = "Ssl"
                        DGVStiffFlange(0, 2).Value = "yGsl"
                        DGVStiffFlange(0, 3).Value = "Jsl"
                        DGVStiffFlange(0, 4).Value = "Asl,eff"
                        DGVStiffFlange(0, 5).Value = "Ssl,eff"
                        DGVStiffFlange(0, 6).Value = "yGsl,eff"
                        DGVStiffFlange(0, 7).Value = "bsl1"
                        DGVStiffFlange(0, 8).Value = "Asl1"
                        DGVStiffFlange(0, 9).Value = "Ssl1"
                        DGVStiffFlange(0, 10).Value = "yGsl1"
                        DGVStiffFlange(0, 11).Value = "Jsl1"
                        DGVStiffFlange(0, 12).Value = "Asl1,eff"
                        DGVStiffFlange(0, 13).Value = "Ssl1,eff"
                        DGVStiffFlange(0, 14).Value = "yGsl1,eff"

                        DGVStiffFlange(0, 15).Value = "i"
                        DGVStiffFlange(0, 16).Value = "e1"
                        DGVStiffFlange(0, 17).Value = "e2"
                        DGVStiffFlange(0, 18).Value = "e"

                        ' Columns 1 to 4 belong to the four flanges in this order. Each call also
                        ' sets its column's visibility, so columns hidden during an earlier
                        ' refresh come back when they qualify again.
                        FillDGVStiffFlange(.TopFlangeSX, 1)
                        FillDGVStiffFlange(.TopFlangeDX, 2)
                        FillDGVStiffFlange(.BottomFlangeSX, 3)
                        FillDGVStiffFlange(.BottomFlangeDX, 4)


                    Else
                        ' No flange is both class 4 and stiffened, so the grid is hidden and the
                        ' label shows Msg119 instead.
                        DGVStiffFlange.Visible = False
                        LblInfoSubPanel1.Visible = True
                        LblInfoSubPanel1.Text = My.Resources.FormOutput_Msg119
                    End If

                Else
                    ' An unloading section, or a combination index of 4 or more, hides the grid
                    ' and shows Msg120.
                    DGVStiffFlange.Visible = False
                    LblInfoSubPanel1.Visible = True
                    LblInfoSubPanel1.Text = My.Resources.FormOutput_Msg120
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Writes one flange into column idCol of DGVStiffFlange, using the same class-4-and-stiffened
    ''' test as the caller.
    ''' </summary>
    Private Sub FillDGVStiffFlange(ByVal Panel As CPannelliFlange, ByVal idCol As Integer)
        With Panel
            ' This repeats the caller's per-flange test, so a flange that failed it there gets a
            ' hidden column here, while the other flanges are still shown.
            If .Classe = 4 And Not .IsNoStiffened Then
                ' Visibility is set on both branches because the columns persist between
                ' refreshes.
                DGVStiffFlange.Columns(idCol).Visible = True
                ' Areas, moduli and inertias go through EngFmt with 3 digits. Centroid positions
                ' and widths use Math.Round to 1 decimal, so those cells hold numbers rather than
                ' formatted strings.
                DGVStiffFlange(idCol, 0).Value = EngFmt(.Asl, 3)
                DGVStiffFlange(idCol, 1).Value = EngFmt(.Ssl, 3)
                DGVStiffFlange(idCol, 2).Value = (Round(.yGsl, 1))
                DGVStiffFlange(idCol, 3).Value = EngFmt(.Jsl, 3)
                DGVStiffFlange(idCol, 4).Value = EngFmt(.Asleff, 3)
                DGVStiffFlange(idCol, 5).Value = EngFmt(.Ssleff, 3)
                DGVStiffFlange(idCol, 6).Value = (Round(.yGsleff, 1))

                DGVStiffFlange(idCol, 7).Value = (Round(.bsl1, 1))
                DGVStiffFlange(idCol, 8).Value = EngFmt(.Asl1, 3)
                DGVStiffFlange(idCol, 9).Value = EngFmt(.Ssl1, 3)
                DGVStiffFlange(idCol, 10).Value = (Round(.yGsl1, 1))
                DGVStiffFlange(idCol, 11).Value = EngFmt(.Jsl1, 3)
                DGVStiffFlange(idCol, 12).Value = EngFmt(.Asl1eff, 3)
                DGVStiffFlange(idCol, 13).Value = EngFmt(.Ssl1eff, 3)
                DGVStiffFlange(idCol, 14).Value = (Round(.yGsl1eff, 1))


                ' i is rounded to 1 decimal; e1, e2 and e are rounded to 2.
                DGVStiffFlange(idCol, 15).Value = (Round(.i, 1))
                DGVStiffFlange(idCol, 16).Value = (Round(.e1, 2))
                DGVStiffFlange(idCol, 17).Value = (Round(.e2, 2))
                DGVStiffFlange(idCol, 18).Value = (Round(.e, 2))
            Else
                ' The row labels stay in column 0, and only this flange's value column is hidden.
                DGVStiffFlange.Columns(idCol).Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds the reduction-coefficient grid for stiffened class 4 flanges under the same
    ''' conditions and messages as the stiffener grid, but with its own grid and label.
    ''' </summary>
    Private Sub AggiornaTabellaCoeffRiduzione()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                If Not .IsSezScaricaFlex And (ComboSelected < 4) Then
                    'se esistono irrigidimenti, calcolo e popolo la tabella dei coefficienti di riduzione delle ali
                    If .ClasseBfDX = 4 And Not .BottomFlangeDX.IsNoStiffened Or _
                       .ClasseBfSX = 4 And Not .BottomFlangeSX.IsNoStiffened Or _
                       .ClasseTfDX = 4 And Not .TopFlangeDX.IsNoStiffened Or _
                       .ClasseTfSX = 4 And Not .TopFlangeSX.IsNoStiffened Then

                        ' Same four-flange test as in AggiornaTabellaStiffnersFlange: shown when
                        ' any flange is class 4 and stiffened.
                        DGVPlateColumnFlange.Visible = True
                        LblInfoSubPanel2.Visible = False
                        'Esistono irrigidimenti longitudinali sui sottopannelli
                        'riempio la tabella dei coefficienti di riduzione delle ali
                        DGVPlateColumnFlange.Rows.Clear()
                        ' Adds 25 rows, indices 0 to 24, matching the labels below and the rows
                        ' written by FillDGVPlateColumnFlange.
                        For i As Integer = 0 To 24
                            DGVPlateColumnFlange.Rows.Add()
                        Next
                        ' Rows 0, 14 and 22 take resource labels, and the Fill helper leaves their
                        ' value cells empty, so they act as group headings. Rows 1-8 hold section
                        ' data, rows 9-13 the plate-type values, rows 15-21 the column-type values
                        ' and rows 23-24 the final rho c and csi.
                        DGVPlateColumnFlange(0, 0).Value = My.Resources.FormOutput_Msg116
                        DGVPlateColumnFlange(0, 1).Value = "rho"
                        DGVPlateColumnFlange(0, 2).Value = "Ac"
                        DGVPlateColumnFlange(0, 3).Value = "Ac,eff,loc"
                        DGVPlateColumnFlange(0, 4).Value = "Ac,eff"
                        DGVPlateColumnFlange(0, 5).Value = "A"
                        DGVPlateColumnFlange(0, 6).Value = "S"
                        DGVPlateColumnFlange(0, 7).Value = "yG"
                        DGVPlateColumnFlange(0, 8).Value = "J"

                        DGVPlateColumnFlange(0, 9).Value = "lambda (P)"
                        DGVPlateColumnFlange(0, 10).Value = "BetaAC (P)"
                        DGVPlateColumnFlange(0, 11).Value = "Ksigma"
                        DGVPlateColumnFlange(0, 12).Value = "Sigcr (P)"
                        DGVPlateColumnFlange(0, 13).Value = "SigE0"
                        DGVPlateColumnFlange(0, 14).Value = My.Resources.FormOutput_Msg117
                        DGVPlateColumnFlange(0, 15).Value = "Chic"
                        DGVPlateColumnFlange(0, 16).Value = "Sigcr (C)"
                        DGVPlateColumnFlange(0, 17).Value = "Sigcrsl"
                        DGVPlateColumnFlange(0, 18).Value = "BetaAC (C)"
                        DGVPlateColumnFlange(0, 19).Value = "lambda (C)"
                        DGVPlateColumnFlange(0, 20).Value = "alfa e"
                        DGVPlateColumnFlange(0, 21).Value = "Fi"
                        DGVPlateColumnFlange(0, 22).Value = My.Resources.FormOutput_Msg118
                        DGVPlateColumnFlange(0, 23).Value = "rho c"
                        DGVPlateColumnFlange(0, 24).Value = "csi"

                        ' Columns 1 to 4 again follow TopSX, TopDX, BottomSX, BottomDX.
                        FillDGVPlateColumnFlange(.TopFlangeSX, 1)
                        FillDGVPlateColumnFlange(.TopFlangeDX, 2)
                        FillDGVPlateColumnFlange(.BottomFlangeSX, 3)
                        FillDGVPlateColumnFlange(.BottomFlangeDX, 4)

                    Else
                        DGVPlateColumnFlange.Visible = False
                        LblInfoSubPanel2.Visible = True
                        LblInfoSubPanel2.Text = My.Resources.FormOutput_Msg119
                    End If

                Else
                    DGVPlateColumnFlange.Visible = False
                    LblInfoSubPanel2.Visible = True
                    LblInfoSubPanel2.Text = My.Resources.FormOutput_Msg120
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Writes one flange into column idCol of DGVPlateColumnFlange, or hides that column when the
    ''' flange is not class 4 and stiffened.
    ''' </summary>
    Private Sub FillDGVPlateColumnFlange(ByVal Panel As CPannelliFlange, ByVal idCol As Integer)
        With Panel
            If .Classe = 4 And Not .IsNoStiffened Then
                DGVPlateColumnFlange.Columns(idCol).Visible = True
                ' The heading row gets an empty string so that a value left from an earlier
                ' refresh cannot remain; the same applies to rows 14 and 22.
                DGVPlateColumnFlange(idCol, 0).Value = ""
                ' Ratios such as rho, lambda, beta, chi, alfa e, Fi and csi are rounded to 3
                ' decimals. Stresses and Ksigma are rounded to 2, and areas, moduli and inertia go
                ' through EngFmt.
                DGVPlateColumnFlange(idCol, 1).Value = (Round(.rho, 3))
                DGVPlateColumnFlange(idCol, 2).Value = EngFmt(.Ac, 3)
                DGVPlateColumnFlange(idCol, 3).Value = EngFmt(.Aceffloc, 3)
                DGVPlateColumnFlange(idCol, 4).Value = EngFmt(.Aceff, 3)
                ' The row labelled "A" shows the panel's Al member.
                DGVPlateColumnFlange(idCol, 5).Value = EngFmt(.Al, 3)
                DGVPlateColumnFlange(idCol, 6).Value = EngFmt(.S, 3)
                DGVPlateColumnFlange(idCol, 7).Value = (Round(.yG, 1))
                DGVPlateColumnFlange(idCol, 8).Value = EngFmt(.J, 3)


                DGVPlateColumnFlange(idCol, 9).Value = (Round(.Lambdap, 3))
                DGVPlateColumnFlange(idCol, 10).Value = (Round(.BetaAcP, 3))
                DGVPlateColumnFlange(idCol, 11).Value = (Round(.Ksigma, 2))
                DGVPlateColumnFlange(idCol, 12).Value = (Round(.SigmacrPlate, 2))
                DGVPlateColumnFlange(idCol, 13).Value = (Round(.Sigmacr0E, 2))
                DGVPlateColumnFlange(idCol, 14).Value = ""
                DGVPlateColumnFlange(idCol, 15).Value = (Round(.chic, 3))
                DGVPlateColumnFlange(idCol, 16).Value = (Round(.SigmacrColumn, 2))
                DGVPlateColumnFlange(idCol, 17).Value = (Round(.SigmacrSl, 2))
                DGVPlateColumnFlange(idCol, 18).Value = (Round(.BetaAcC, 3))
                DGVPlateColumnFlange(idCol, 19).Value = (Round(.Lambdac, 3))
                DGVPlateColumnFlange(idCol, 20).Value = (Round(.alfae, 3))
                DGVPlateColumnFlange(idCol, 21).Value = (Round(.Fi, 3))

                DGVPlateColumnFlange(idCol, 22).Value = ""
                DGVPlateColumnFlange(idCol, 23).Value = (Round(.rhoc, 3))
                DGVPlateColumnFlange(idCol, 24).Value = (Round(.csi, 3))
            Else
                ' A non-qualifying flange keeps the grid visible but loses its own column.
                DGVPlateColumnFlange.Columns(idCol).Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the four-row flange summary grid, with one row per flange, for every non-unloading
    ''' combination; unlike the two grids above, it has no combination-index limit.
    ''' </summary>
    Private Sub AggiornaTabellaFlange()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected)
                ' This With targets the section, not one combination, so VerComb(ComboSelected) is
                ' indexed again in each call below.
                If Not .VerComb(ComboSelected).IsSezScaricaFlex Then
                    'Non è una sezione in fase di scarico.
                    'Riempio l'ultima tabella
                    DGVCoeffBuckFlange.Rows.Clear()
                    DGVCoeffBuckFlange.Visible = True
                    DGVCoeffBuckFlange.Rows.Add()
                    DGVCoeffBuckFlange.Rows.Add()
                    DGVCoeffBuckFlange.Rows.Add()
                    DGVCoeffBuckFlange.Rows.Add()
                    ' The row order is top SX, top DX, bottom SX, bottom DX, each labelled with
                    ' its own resource string; the flange class comes from the combination, not
                    ' from the flange object.
                    FillDGVCoeffBuckFlange(.VerComb(ComboSelected).TopFlangeSX, ComboSelected, .VerComb(ComboSelected).ClasseTfSX, My.Resources.FormOutput_Msg101, 0)
                    FillDGVCoeffBuckFlange(.VerComb(ComboSelected).TopFlangeDX, ComboSelected, .VerComb(ComboSelected).ClasseTfDX, My.Resources.FormOutput_Msg107, 1)
                    FillDGVCoeffBuckFlange(.VerComb(ComboSelected).BottomFlangeSX, ComboSelected, .VerComb(ComboSelected).ClasseBfSX, My.Resources.FormOutput_Msg100, 2)
                    FillDGVCoeffBuckFlange(.VerComb(ComboSelected).BottomFlangeDX, ComboSelected, .VerComb(ComboSelected).ClasseBfDX, My.Resources.FormOutput_Msg108, 3)
                Else
                    ' An unloading section hides the grid without showing any label.
                    DGVCoeffBuckFlange.Visible = False
                End If
            End With
        End If


    End Sub

    'Riempie la tabella DGVCoeffBuckFlange
    Public Sub FillDGVCoeffBuckFlange(ByVal Flangia As CPannelliFlange, ByVal idComb As Integer, ByVal ClasseFlangia As Integer, ByVal Label As String, ByVal idRiga As Integer)
        ' It holds the flange's Aceff; only the branch for indices 0 to 3 uses it.
        Dim OrizzontalStiffness As Double
        Dim BetaShLag As Double

        ' Column 0 takes the row label; c and t are the flange's b and t, rounded to 1 decimal.
        DGVCoeffBuckFlange(0, idRiga).Value = Label
        DGVCoeffBuckFlange("c", idRiga).Value = Round(Flangia.b, 1)
        DGVCoeffBuckFlange("t", idRiga).Value = Round(Flangia.t, 1)
        OrizzontalStiffness = Flangia.Aceff

        ' Indices 0 to 3 use betaSLU; any other index uses betaSLE and the total area.
        If idComb < 4 Then
            BetaShLag = Flangia.betaSLU
            DGVCoeffBuckFlange.Columns("BetaShLag").HeaderText = "beta^k (sh.lag)"
            DGVCoeffBuckFlange("BetaShLag", idRiga).Value = Round(BetaShLag, 3)
            If ClasseFlangia = 4 Then
                'Solo per sezioni effettivamente monoirrigidite
                If Flangia.IsNoStiffened Then
                    ' Lambdap and rho are shown only for a class 4 flange whose IsNoStiffened is
                    ' true; a stiffened class 4 flange shows dashes here, and its data appears in
                    ' the other two grids.
                    DGVCoeffBuckFlange("lambdap", idRiga).Value = Round(Flangia.Lambdap, 3)
                    DGVCoeffBuckFlange("rho", idRiga).Value = Round(Flangia.rho, 3)
                Else
                    DGVCoeffBuckFlange("lambdap", idRiga).Value = "--"
                    DGVCoeffBuckFlange("rho", idRiga).Value = "--"
                End If
                ' Aceff is shown to 2 decimals, while the product is rounded to 1.
                DGVCoeffBuckFlange("Aceff", idRiga).Value = Round(OrizzontalStiffness, 2)
                DGVCoeffBuckFlange.Columns("AeffShlBuck").HeaderText = "Aceff * beta^k"
                ' Example: Aceff = 1200 and betaSLU = 0.85 give 1200 × 0.85 = 1020, displayed as
                ' 1020.
                DGVCoeffBuckFlange("AeffShlBuck", idRiga).Value = Round(OrizzontalStiffness * BetaShLag, 1)
            Else
                'Per le sezioni non monoirrigidite
                DGVCoeffBuckFlange("lambdap", idRiga).Value = "--"
                ' For a flange that is not class 4, every buckling cell shows "--".
                DGVCoeffBuckFlange("rho", idRiga).Value = "--"
                DGVCoeffBuckFlange("Aceff", idRiga).Value = "--"
                DGVCoeffBuckFlange.Columns("AeffShlBuck").HeaderText = "Aceff * beta^k"
                ' The product still uses the flange's Aceff, even though its own cell shows "--".
                DGVCoeffBuckFlange("AeffShlBuck", idRiga).Value = Round(OrizzontalStiffness * BetaShLag, 1)
            End If
        Else
            'Combinazioni di scarico su sezione verificata
            BetaShLag = Flangia.betaSLE
            ' Combination index 4 or higher: the header drops the ^k, and only beta is shown with
            ' numbers.
            DGVCoeffBuckFlange.Columns("BetaShLag").HeaderText = "beta (sh.lag)"
            DGVCoeffBuckFlange("BetaShLag", idRiga).Value = Round(Flangia.betaSLE, 3)
            DGVCoeffBuckFlange("lambdap", idRiga).Value = "--"
            DGVCoeffBuckFlange("rho", idRiga).Value = "--"
            DGVCoeffBuckFlange("Aceff", idRiga).Value = "--"
            DGVCoeffBuckFlange.Columns("AeffShlBuck").HeaderText = "Acl * beta^k"
            ' The product uses Altot rather than Aceff. Example: Altot = 1500 and betaSLE = 0.9
            ' give 1350, and the header is relabelled to match.
            DGVCoeffBuckFlange("AeffShlBuck", idRiga).Value = Round(Flangia.Altot * BetaShLag, 1)
        End If
    End Sub
    ''' <summary>
    ''' Builds the table of compressed-part areas with the ribs excluded: one row per part and three
    ''' value columns for area, centroid position and inertia.
    ''' </summary>
    Private Sub AggiornaTabellaParteCompressa()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                ' The grid is shown either for a class 4 section at indices 0 to 3, or at indices
                ' 8 to 11 whatever the class, always provided the section is not unloading.
                ' Indices 4 to 7 and 12 and above hide it.
                If (Not .IsSezScaricaFlex And .Classe = 4 And (ComboSelected < 4)) Or _
                   (Not .IsSezScaricaFlex And (ComboSelected > 7 And ComboSelected < 12)) Then
                    DGVParteCompRibsEscl.Visible = True
                    'Non è una sezione in fase di scarico, ed è di classe 4
                    'Sezione di verifica STR o GEO
                    'popolo la tabella delle caratteristiche
                    'inizializzo la tabella
                    DGVParteCompRibsEscl.Rows.Clear()
                    ' Adds six rows, indices 0 to 5; column 0 holds the labels, and columns 1, 2
                    ' and 3 hold area, z and inertia.
                    For i As Integer = 0 To 5
                        DGVParteCompRibsEscl.Rows.Add()
                    Next
                    DGVParteCompRibsEscl(0, 0).Value = "Ac,edge sup"
                    DGVParteCompRibsEscl(0, 1).Value = "Ac,1"
                    DGVParteCompRibsEscl(0, 2).Value = "Ac,2"
                    DGVParteCompRibsEscl(0, 3).Value = "Ac,edge inf"
                    DGVParteCompRibsEscl(0, 4).Value = "Ac,tot"
                    DGVParteCompRibsEscl(0, 5).Value = "Ac"

                    ' Areas and inertias go through EngFmt with 3 digits, and the z positions are
                    ' rounded to 1 decimal.
                    DGVParteCompRibsEscl(1, 0).Value = EngFmt(.Acedgesup, 3)
                    DGVParteCompRibsEscl(2, 0).Value = Round(.zAcedgesup, 1)
                    DGVParteCompRibsEscl(3, 0).Value = EngFmt(.Jcedgesup, 3)

                    DGVParteCompRibsEscl(1, 1).Value = EngFmt(.Ac12, 3)
                    DGVParteCompRibsEscl(2, 1).Value = Round(.zAc12, 1)
                    DGVParteCompRibsEscl(3, 1).Value = EngFmt(.Jc12, 3)

                    DGVParteCompRibsEscl(1, 2).Value = EngFmt(.Ac23, 3)
                    DGVParteCompRibsEscl(2, 2).Value = Round(.zAc23, 1)
                    DGVParteCompRibsEscl(3, 2).Value = EngFmt(.Jc23, 3)

                    DGVParteCompRibsEscl(1, 3).Value = EngFmt(.Acedgeinf, 3)
                    DGVParteCompRibsEscl(2, 3).Value = Round(.zAcedgeinf, 1)
                    DGVParteCompRibsEscl(3, 3).Value = EngFmt(.Jcedgeinf, 3)

                    DGVParteCompRibsEscl(1, 4).Value = EngFmt(.Actot, 3)
                    DGVParteCompRibsEscl(2, 4).Value = Round(.zActot, 1)
                    DGVParteCompRibsEscl(3, 4).Value = EngFmt(.Jctot, 3)

                    ' The last row, Ac, has only an area, so its z and inertia cells are set to
                    ' empty strings.
                    DGVParteCompRibsEscl(1, 5).Value = EngFmt(.Ac, 3)
                    DGVParteCompRibsEscl(2, 5).Value = ""
                    DGVParteCompRibsEscl(3, 5).Value = ""

                Else
                    DGVParteCompRibsEscl.Visible = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the same six-part layout as AggiornaTabellaParteCompressa, but with the effective
    ''' values after local buckling, in its own grid, under the identical visibility rule.
    ''' </summary>
    Private Sub AggiornaTabellaParteCompressaDepInstLocale()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                ' Same rule as the gross-area grid: class 4 at indices 0 to 3, or any class at
                ' indices 8 to 11, and never for an unloading section.
                If (Not .IsSezScaricaFlex And .Classe = 4 And (ComboSelected < 4)) Or _
                   (Not .IsSezScaricaFlex And (ComboSelected > 7 And ComboSelected < 12)) Then
                    'Non è una sezione in fase di scarico, ed è di classe 4
                    'Sezione di verifica STR o GEO

                    DGVDepurInstLocale.Visible = True

                    'popolo la tabella delle caratteristiche
                    'inizializzo la tabella
                    DGVDepurInstLocale.Rows.Clear()
                    For i As Integer = 0 To 5
                        DGVDepurInstLocale.Rows.Add()
                    Next
                    DGVDepurInstLocale(0, 0).Value = "Ac,edge sup eff"
                    DGVDepurInstLocale(0, 1).Value = "Ac,1 eff"
                    DGVDepurInstLocale(0, 2).Value = "Ac,2 eff"
                    DGVDepurInstLocale(0, 3).Value = "Ac,edge inf eff"
                    DGVDepurInstLocale(0, 4).Value = "Ac,tot eff"
                    DGVDepurInstLocale(0, 5).Value = "Ac,eff,loc"

                    ' Row 0 rounds z to 3 decimals; the other rows round it to 1.
                    DGVDepurInstLocale(1, 0).Value = EngFmt(.AcEffedgesup, 3)
                    DGVDepurInstLocale(2, 0).Value = Round(.zAcEffedgesup, 3)
                    DGVDepurInstLocale(3, 0).Value = EngFmt(.JcEffedgesup, 3)

                    DGVDepurInstLocale(1, 1).Value = EngFmt(.AcEff12, 3)
                    DGVDepurInstLocale(2, 1).Value = Round(.zAcEff12, 1)
                    DGVDepurInstLocale(3, 1).Value = EngFmt(.JcEff12, 3)

                    DGVDepurInstLocale(1, 2).Value = EngFmt(.AcEff23, 3)
                    DGVDepurInstLocale(2, 2).Value = Round(.zAcEff23, 1)
                    DGVDepurInstLocale(3, 2).Value = EngFmt(.JcEff23, 3)

                    DGVDepurInstLocale(1, 3).Value = EngFmt(.AcEffedgeinf, 3)
                    DGVDepurInstLocale(2, 3).Value = Round(.zAcEffedgeinf, 1)
                    DGVDepurInstLocale(3, 3).Value = EngFmt(.JcEffedgeinf, 3)

                    DGVDepurInstLocale(1, 4).Value = EngFmt(.AcEfftot, 3)
                    DGVDepurInstLocale(2, 4).Value = Round(.zAcEfftot, 1)
                    DGVDepurInstLocale(3, 4).Value = EngFmt(.JcEfftot, 3)

                    ' Ac,eff,loc shows only an area; its z and inertia cells are cleared.
                    DGVDepurInstLocale(1, 5).Value = EngFmt(.AcEffloc, 3)
                    DGVDepurInstLocale(2, 5).Value = ""
                    DGVDepurInstLocale(3, 5).Value = ""

                Else
                    DGVDepurInstLocale.Visible = False
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds the global-buckling grid for the stiffeners: ten property rows and three value
    ''' columns for rib 1, rib 2 and the lumped stiffener.
    ''' </summary>
    Private Sub AggiornaTabellaCompGlobaleRibs()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                ' Same visibility rule as the compressed-part grids.
                If (Not .IsSezScaricaFlex And .Classe = 4 And (ComboSelected < 4)) Or _
                   (Not .IsSezScaricaFlex And (ComboSelected > 7 And ComboSelected < 12)) Then
                    'Non è una sezione in fase di scarico, ed è di classe 4
                    'STR GEO
                    DGVGlobaleRibs.Visible = True

                    'popolo la tabella delle caratteristiche
                    'inizializzo la tabella
                    DGVGlobaleRibs.Rows.Clear()
                    ' Adds ten rows, indices 0 to 9: gross properties in rows 0-2, effective
                    ' properties in rows 3-5 and critical stresses in rows 6-9.
                    For i As Integer = 0 To 9
                        DGVGlobaleRibs.Rows.Add()
                    Next
                    DGVGlobaleRibs(0, 0).Value = "Asl"
                    DGVGlobaleRibs(0, 1).Value = "esl"
                    DGVGlobaleRibs(0, 2).Value = "Isl"
                    DGVGlobaleRibs(0, 3).Value = "Asl,eff"
                    DGVGlobaleRibs(0, 4).Value = "esl,eff"
                    DGVGlobaleRibs(0, 5).Value = "Isl,eff"
                    DGVGlobaleRibs(0, 6).Value = "Sigcr,sl,i(p)"
                    DGVGlobaleRibs(0, 7).Value = "Sigcr,p,i(p)"
                    DGVGlobaleRibs(0, 8).Value = "Sigcr,sl(c)"
                    DGVGlobaleRibs(0, 9).Value = "Sigcr,c(c)"

                    ' Geometry goes through EngFmt or is rounded to 1 decimal, and the stresses
                    ' are rounded to 2.
                    DGVGlobaleRibs(1, 0).Value = EngFmt(.Aslrib1, 3)
                    DGVGlobaleRibs(1, 1).Value = Round(.eslrib1, 1)
                    DGVGlobaleRibs(1, 2).Value = EngFmt(.Islrib1, 3)
                    DGVGlobaleRibs(1, 3).Value = EngFmt(.AslEffrib1, 3)
                    DGVGlobaleRibs(1, 4).Value = Round(.eslEffrib1, 1)
                    DGVGlobaleRibs(1, 5).Value = EngFmt(.IslEffrib1, 3)
                    DGVGlobaleRibs(1, 6).Value = Round(.SigmacrSlP1, 2)
                    DGVGlobaleRibs(1, 7).Value = Round(.SigmacrpP1, 2)
                    DGVGlobaleRibs(1, 8).Value = Round(.SigmacrSlC1, 2)
                    DGVGlobaleRibs(1, 9).Value = Round(.SigmacrcC1, 2)

                    DGVGlobaleRibs(2, 0).Value = EngFmt(.Aslrib2, 3)
                    DGVGlobaleRibs(2, 1).Value = Round(.eslrib2, 1)
                    DGVGlobaleRibs(2, 2).Value = EngFmt(.Islrib2, 3)
                    DGVGlobaleRibs(2, 3).Value = EngFmt(.AslEffrib2, 3)
                    DGVGlobaleRibs(2, 4).Value = Round(.eslEffrib2, 1)
                    DGVGlobaleRibs(2, 5).Value = EngFmt(.IslEffrib2, 3)
                    DGVGlobaleRibs(2, 6).Value = Round(.SigmacrSlP2, 2)
                    DGVGlobaleRibs(2, 7).Value = Round(.SigmacrpP2, 2)
                    DGVGlobaleRibs(2, 8).Value = Round(.SigmacrSlC2, 2)
                    DGVGlobaleRibs(2, 9).Value = Round(.SigmacrcC2, 2)

                    ' Column 3 holds the lumped stiffener.
                    DGVGlobaleRibs(3, 0).Value = EngFmt(.AslLumped, 3)
                    DGVGlobaleRibs(3, 1).Value = Round(.eslLumped, 1)
                    DGVGlobaleRibs(3, 2).Value = EngFmt(.IslLumped, 3)
                    DGVGlobaleRibs(3, 3).Value = EngFmt(.AslEffLumped, 3)
                    DGVGlobaleRibs(3, 4).Value = Round(.eslEffLumped, 1)
                    DGVGlobaleRibs(3, 5).Value = EngFmt(.IslEffLumped, 3)
                    DGVGlobaleRibs(3, 6).Value = Round(.SigmacrSlLumped, 2)
                    DGVGlobaleRibs(3, 7).Value = Round(.SigmacrpPLumped, 2)
                    ' The lumped column has no column-type critical stresses, so rows 8 and 9 are
                    ' cleared.
                    DGVGlobaleRibs(3, 8).Value = ""
                    DGVGlobaleRibs(3, 9).Value = ""
                Else
                    DGVGlobaleRibs.Visible = False
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds the global buckling reduction summary as label/value pairs: columns 0-1 for
    ''' plate-type behaviour and columns 2-3 for column-type behaviour.
    ''' </summary>
    Private Sub AggiornaTabellaCoeffRidInstabGlobale()
        Dim ComboSelected As Integer = ListComb.SelectedIndex
        Dim SezioneSelected As Integer = LstSezioni.SelectedIndex
        If ComboSelected > -1 And SezioneSelected > -1 Then
            With CType(MdiParent, FormPrincipale).SezioneF3b(SezioneSelected).VerComb(ComboSelected)
                ' Same visibility rule as the other compressed-part grids, based on the section
                ' class and combination indices 0-3 or 8-11.
                If (Not .IsSezScaricaFlex And .Classe = 4 And (ComboSelected < 4)) Or _
                   (Not .IsSezScaricaFlex And (ComboSelected > 7 And ComboSelected < 12)) Then
                    'Non è una sezione in fase di scarico, ed è di classe 4
                    'è una combinazione STR o GEO
                    DGVCoeffInstGlobale.Visible = True

                    'popolo la tabella delle caratteristiche
                    'inizializzo la tabella
                    DGVCoeffInstGlobale.Rows.Clear()
                    ' Adds four rows, indices 0 to 3, each holding one plate quantity and one
                    ' column quantity side by side.
                    For i As Integer = 0 To 3
                        DGVCoeffInstGlobale.Rows.Add()
                    Next
                    DGVCoeffInstGlobale(0, 0).Value = "Sigcr (P)"
                    DGVCoeffInstGlobale(0, 1).Value = "Bac (P)"
                    DGVCoeffInstGlobale(0, 2).Value = "Lambda (P)"
                    DGVCoeffInstGlobale(0, 3).Value = "RhoP"

                    DGVCoeffInstGlobale(2, 0).Value = "Sigcr (C)"
                    DGVCoeffInstGlobale(2, 1).Value = "Bac (C)"
                    DGVCoeffInstGlobale(2, 2).Value = "Lambda (C)"
                    DGVCoeffInstGlobale(2, 3).Value = "ChiC"

                    ' Stresses are rounded to 2 decimals, and beta, lambda, rhoP and chiC to 3.
                    DGVCoeffInstGlobale(1, 0).Value = Round(.SigmacrPlate, 2)
                    DGVCoeffInstGlobale(1, 1).Value = Round(.betaAcP, 3)
                    DGVCoeffInstGlobale(1, 2).Value = Round(.lambdaP, 3)
                    DGVCoeffInstGlobale(1, 3).Value = Round(.rhoP, 3)

                    ' The column-type values go in column 3, next to their labels in column 2.
                    DGVCoeffInstGlobale(3, 0).Value = Round(.SigmacrColumn, 2)
                    DGVCoeffInstGlobale(3, 1).Value = Round(.betaAcC, 3)
                    DGVCoeffInstGlobale(3, 2).Value = Round(.lambdaC, 3)
                    DGVCoeffInstGlobale(3, 3).Value = Round(.chiC, 3)

                Else
                    DGVCoeffInstGlobale.Visible = False
                End If
            End With
        End If
    End Sub

End Class
