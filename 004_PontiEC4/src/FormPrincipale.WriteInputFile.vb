Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

#Region "INPUT /OUTPUT SU FILE"

    ' ***********************************************************
    Public Sub ScriveFileInput(ByVal NFile As String)

        ' ***********************************************************
        If Protezione.HASP_CHECK() Then
            ' Only a passing licence check reaches the writer, so a caller cannot assume the file
            ' exists afterwards. ScriveFileInputDati makes no check of its own, and Friend code
            ' can call it directly.
            ScriveFileInputDati(NFile)

        Else
            ' When the licence check fails, createTextFile is never reached, so an existing file
            ' at NFile is left as it was. The message depends on the type of Protezione: one kind
            ' supplies its own text through MsgPcNonAbilitato, while the others show the two
            ' resource messages joined by a line feed.
            If TypeOf (Protezione) Is LorvilorLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)
            Else
                MsgBox(My.Resources.FormPrincipale_Msg0 & vbLf & My.Resources.FormPrincipale_Msg1, MsgBoxStyle.Critical, NomeApp)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the input file; the body of the branch of ScriveFileInput that the licence check lets through.
    ''' </summary>
    Friend Sub ScriveFileInputDati(ByVal NFile As String)

            'Finalizzo lo stato delle celle. Questa parte e' necessaria per evitare di perdere le modifiche
            'fatte correntemente sul DataGridView
            frmMateriali.CAcciaioOrdinarioBindingSource.EndEdit()
            frmMateriali.CAcciaioCarpenteriaBindingSource.EndEdit()
            frmMateriali.CAccPioliBindingSource.EndEdit()
            frmMateriali.CClsBindingSource.EndEdit()
            frmMateriali.CClsBindingSourceDefImp.EndEdit()
            frmMateriali.CClsBindingSourceRitiro.EndEdit()
            ' The geometry binding source is also committed here, before the segment loop further
            ' down reads frmGeometria.ConcioInput. All commits happen before createTextFile, so no
            ' part of the file is written from uncommitted cells.
            frmGeometria.CSezioneFaseBindingSource.EndEdit()

            ' The force grids in frmSollec are committed on the DataGridView itself, after the
            ' binding sources. This happens before anything is written, so a cell still being
            ' edited ends up in the saved data.
            frmSollec.DGVFase1.EndEdit()
            frmSollec.DGVFase2a.EndEdit()
            frmSollec.DGVFase2b.EndEdit()
            frmSollec.DGVFase2c.EndEdit()
            frmSollec.DGVFase3a.EndEdit()
            frmSollec.DGVFase3b.EndEdit()
            frmSollec.DGVFase3bMin.EndEdit()

            ' The file is written through the late-bound Scripting.FileSystemObject COM object.
            ' Calls such as writeline and WriteLine therefore resolve at run time, and their mixed
            ' casing is accepted.
            Dim fso = CreateObject("Scripting.FileSystemObject")
            ' The second argument True makes createTextFile overwrite an existing file of the same
            ' name. With the third argument left out, the file is written as ANSI text, not
            ' Unicode.
            Dim fscript = fso.createTextFile(NFile, True)
            ' k is the running section index shared by all segments. It is never reset per segment
            ' and only advances after a section's force blocks and report options have been
            ' written.
            Dim k As Integer = 0

            'Calcolo e scrittura dati del FILE INPUT
            fscript.writeline("* PONTI EC4, Release: " & Application.ProductVersion)
            ' The header is seven lines in all: the release line, five lines that each hold a
            ' single asterisk, and a line with a plus sign. The file is positional, since most
            ' values have no key and are placed only by the label line before them. Adding or
            ' removing a header line therefore moves every later block.
            fscript.writeline("*")
            fscript.writeline("*")
            fscript.writeline("*")
            fscript.writeline("*")
            fscript.writeline("*")
            fscript.writeline("+")

            ' Each part of the file opens with an uppercase title line such as this one, followed
            ' by label and value lines. Label lines separate names with a literal semicolon, while
            ' value lines join fields with SepEl, so the two kinds of line use different
            ' separators.
            fscript.writeline("NUMERO DI CONCI")
            ' This count must equal the number of ConcioId blocks written in the SEZIONI loop
            ' below; both come from ConcioInput.Count.
            fscript.writeline(frmGeometria.ConcioInput.Count)

            ' The material data run through four concrete blocks, then structural steel, stud
            ' steel and ordinary reinforcing steel, all before the RITIRO title. Each block reads
            ' a different input object on frmMateriali.
            fscript.writeline("MATERIALI")
            fscript.writeline("Cls (dati comuni)")
            ' The label names 17 fields and the value line in the With block below writes 17, in
            ' the same order. A field added to one must be added to the other at the same
            ' position, or every later field on the line shifts by one.
            fscript.writeline("fck;gammac;" & _
                              "RH;tipo;tipoInerti;" & _
                              "ts;t;" & _
                              "Aesposta;uesposto;" & _
                              "Eacc;vacc;Not_Used;" & _
                              "alfaTerm;fcteff;chkTopBottom;wk;IsCoeffOmogInputDir")
            ' The common concrete data come from ClsPermInput, the same object that supplies the
            ' permanent-load block and the Delta T value further down.
            With frmMateriali.ClsPermInput
                ' Eacc and vacc are taken from the structural steel, frmMateriali.AccCarpInput,
                ' not from the concrete. The Not_Used column is always 0.2. tipo, tipoInerti,
                ' chkTopBottom and IsCoeffOmogInputDir go through & without ValW.
                fscript.writeline(ValW(.fck) & SepEl & ValW(.gammac) & SepEl & _
                                  ValW(.RH) & SepEl & .tipo & SepEl & .tipoInerti & SepEl & _
                                  ValW(.ts) & SepEl & ValW(.t) & SepEl & _
                                  ValW(.Aesposta) & SepEl & ValW(.Uesposto) & SepEl & _
                                  ValW(frmMateriali.AccCarpInput.E) & SepEl & ValW(frmMateriali.AccCarpInput.v) & SepEl & ValW(0.2) & SepEl & _
                                  ValW(.AlfaTerm) & SepEl & ValW(.fcteff) & SepEl & .chkTopBottom & SepEl & ValW(.wk) & SepEl & .IsCoeffOmogInputDir)
            End With

            ' The three concrete blocks that follow share their first four fields, t0, psi,
            ' nE0_inpdir and nEtt0_inpdir. These come from ClsPermInput, ClsRitInput and
            ' ClsDefImpInput in that order. The first two blocks add a fifth value, GammaQ.
            fscript.writeline("Cls (Permanenti)")
            fscript.writeline("t0(gg); psi; " & _
                              "nE0_inpdir; nEtt0_inpdir; gammaQThermal")
            With frmMateriali.ClsPermInput
                ' GammaQ here belongs to the permanent-load concrete and sits under the label
                ' gammaQThermal. The shrinkage block below writes the GammaQ of ClsRitInput
                ' instead.
                fscript.writeline(ValW(.t0) & SepEl & ValW(.psi) & SepEl & ValW(.nE0_inpdir) & SepEl & ValW(.nEtt0_inpdir) & SepEl & ValW(.GammaQ))
            End With

            fscript.writeline("Cls (Ritiro)")
            fscript.writeline("t0(gg);psi ;nE0_inpdir; " & _
                              "nEtt0_inpdir; gammaQShrinkage")
            With frmMateriali.ClsRitInput
                ' The line has five values, with the GammaQ of ClsRitInput last, under the label
                ' gammaQShrinkage.
                fscript.writeline(ValW(.t0) & SepEl & ValW(.psi) & SepEl & ValW(.nE0_inpdir) & SepEl & ValW(.nEtt0_inpdir) & SepEl & ValW(.GammaQ))
            End With

            fscript.writeline("Cls (Deformazioni imposte, cedimenti vincolari)")
            fscript.writeline("t0(gg);psi; " & _
                              "nE0_inpdir; nEtt0_inpdir")
            With frmMateriali.ClsDefImpInput
                ' This block has four values; unlike the two above, it carries no GammaQ.
                fscript.writeline(ValW(.t0) & SepEl & ValW(.psi) & SepEl & ValW(.nE0_inpdir) & SepEl & ValW(.nEtt0_inpdir))
            End With

            fscript.writeline("Acciaio da carpenteria")
            ' This is the longest material block: a seven-value line, three steel tables for top
            ' flange, web and bottom flange, then two lines of factors. All of it comes from
            ' AccCarpInput.
            With frmMateriali.AccCarpInput
                ' The seven labels match the seven values on the next line. E and v are the same
                ' AccCarpInput values already written as Eacc and vacc in the common concrete
                ' line.
                fscript.writeline("E(N/mm^2);v;" & _
                                "gammaM0;gammaM1;gammaM2;" & _
                                  "gammaMser;eta")
                ' gammaM2 is always written as 1.25 rather than read from AccCarpInput, and eta
                ' comes from etaPlafond.
                fscript.writeline(ValW(.E) & SepEl & ValW(.v) & SepEl & _
                                ValW(.gammaM0) & SepEl & ValW(.gammaM1) & SepEl & ValW(1.25) & SepEl & _
                                    ValW(.gammaMser) & SepEl & ValW(.etaPlafond))

                ' Each steel table is a grade with two counts, then the fy rows under their own
                ' label and the fu rows under theirs. Example: 2 fy rows and 3 fu rows give a
                ' count line of the grade, 2 and 3 joined by SepEl. That line is followed by a
                ' label, 2 rows, a label and 3 rows, eight lines after the Grade label.
                fscript.writeline("Top Flange")
                fscript.writeline("Grade;N fy row;N fu row")
                ' These are the row counts of the fy and fu tables, which may differ. The two
                ' loops below write exactly that many rows each. So tmin_fy and tmax_fy need at
                ' least as many entries as fy, and tmin_fu and tmax_fu as many as fu. An empty
                ' table writes a count of 0 and no rows, leaving only its label lines.
                fscript.writeline(.SteelGrade_TopFlange & SepEl & .SteelTableTopFlange.fy.Count & SepEl & .SteelTableTopFlange.fu.Count)
                fscript.writeline("tmin fy;tmax fy;fy")
                ' Row i takes tmin_fy(i), tmax_fy(i) and fy(i) together, so the three lists must
                ' stay aligned by index. The thickness range on a row belongs to the fy value on
                ' the same row.
                For i = 0 To .SteelTableTopFlange.fy.Count - 1
                    fscript.writeline(ValW(.SteelTableTopFlange.tmin_fy(i)) & SepEl & ValW(.SteelTableTopFlange.tmax_fy(i)) & SepEl & ValW(.SteelTableTopFlange.fy(i)))
                Next

                fscript.writeline("tmin fu;tmax fu;fu")
                ' The fu rows pair tmin_fu(i), tmax_fu(i) and fu(i) in the same way, independently
                ' of the fy rows. That is why the two counts on the count line may differ.
                For i = 0 To .SteelTableTopFlange.fu.Count - 1
                    fscript.writeline(ValW(.SteelTableTopFlange.tmin_fu(i)) & SepEl & ValW(.SteelTableTopFlange.tmax_fu(i)) & SepEl & ValW(.SteelTableTopFlange.fu(i)))
                Next

                fscript.writeline("Web")
                fscript.writeline("Grade;N fy row;N fu row")
                ' This table has the same layout as the top flange one: grade, fy and fu row
                ' counts, then one row per entry.
                fscript.writeline(.SteelGrade_Web & SepEl & .SteelTableWeb.fy.Count & SepEl & .SteelTableWeb.fu.Count)
                fscript.writeline("tmin fy;tmax fy;fy")
                ' The web table reads SteelTableWeb with the same index pairing as the top flange.
                ' An empty web table still writes its grade line with two zero counts and both
                ' label lines.
                For i = 0 To .SteelTableWeb.fy.Count - 1
                    fscript.writeline(ValW(.SteelTableWeb.tmin_fy(i)) & SepEl & ValW(.SteelTableWeb.tmax_fy(i)) & SepEl & ValW(.SteelTableWeb.fy(i)))
                Next

                fscript.writeline("tmin fu;tmax fu;fu")
                For i = 0 To .SteelTableWeb.fu.Count - 1
                    fscript.writeline(ValW(.SteelTableWeb.tmin_fu(i)) & SepEl & ValW(.SteelTableWeb.tmax_fu(i)) & SepEl & ValW(.SteelTableWeb.fu(i)))
                Next

                fscript.writeline("Bottom Flange")
                fscript.writeline("Grade;N fy row;N fu row")
                ' This table has the same layout as the top flange one: grade, fy and fu row
                ' counts, then one row per entry.
                fscript.writeline(.SteelGrade_BottomFlange & SepEl & .SteelTableBottomFlange.fy.Count & SepEl & .SteelTableBottomFlange.fu.Count)
                fscript.writeline("tmin fy;tmax fy;fy")
                ' The bottom flange table is the third and last girder table. The same layout
                ' appears again for the connection plates in the bolted connections part.
                For i = 0 To .SteelTableBottomFlange.fy.Count - 1
                    fscript.writeline(ValW(.SteelTableBottomFlange.tmin_fy(i)) & SepEl & ValW(.SteelTableBottomFlange.tmax_fy(i)) & SepEl & ValW(.SteelTableBottomFlange.fy(i)))
                Next

                fscript.writeline("tmin fu;tmax fu;fu")
                For i = 0 To .SteelTableBottomFlange.fu.Count - 1
                    fscript.writeline(ValW(.SteelTableBottomFlange.tmin_fu(i)) & SepEl & ValW(.SteelTableBottomFlange.tmax_fu(i)) & SepEl & ValW(.SteelTableBottomFlange.fu(i)))
                Next

                ' The third field here is the stored IdGammaMf, passed through ValW. The stud and
                ' ordinary steel blocks write a literal 1 in the same position.
                fscript.writeline("GammaFf;GammaMF;IdGammaMfs")
                fscript.writeline(ValW(.gammaFf) & SepEl & ValW(.gammaMf) & SepEl & ValW(.IdGammaMf))

                ' No Lambda1 field is written in this block. Per-segment Lambda1Mom and
                ' Lambda1Shear values appear later, inside the SEZIONI loop.
                fscript.writeline("Lambda2;Lambda3;Lambda4")
                fscript.writeline(ValW(.Lambda2) & SepEl & ValW(.Lambda3) & SepEl & ValW(.Lambda4))
            End With

            ' The stud steel block writes five value lines: the resistance data, the partial
            ' factor line, LambdaV1 to LambdaV4, the traffic data line and the single tLd line.
            ' Each follows its own label line.
            fscript.writeline("Acciaio pioli")
            With frmMateriali.AccPioliInput
                fscript.writeline("fu(N/mm^2) ; Gammav; ks; DeltaTauC (N/mm^2); DeltaSigmaC (N/mm^2)")
                fscript.writeline(ValW(.fu) & SepEl & ValW(.Gammav) & SepEl & ValW(.ks) & SepEl & ValW(.DeltaTauC) & SepEl & ValW(.DeltaSigmaC))
                fscript.writeline("GammaFf;GammaMFs;IdGammaMfs=1")
                ' The third field is always the literal 1, whatever AccPioliInput holds; the
                ' reinforcement block below does the same.
                fscript.writeline(ValW(.gammaFf) & SepEl & ValW(.gammaMFs) & SepEl & 1)
                fscript.writeline("LambdaV1;LambdaV2;LambdaV3;LambdaV4")
                ' The line holds four values, one for each LambdaV factor, written in index order
                ' through ValW.
                fscript.writeline(ValW(.LambdaV1) & SepEl & ValW(.LambdaV2) & SepEl & ValW(.LambdaV3) & SepEl & ValW(.LambdaV4))

                fscript.writeline("Dati relativi al calcolo di LambdaV2 e Lambda2")
                ' The line holds three identifiers, then five traffic percentages PercQ(0) to
                ' PercQ(4), then Qml and Qmlv. PercQ needs at least five entries.
                fscript.writeline(.IdCategoriaTraffico & SepEl & .Nobs & SepEl & .IdDistribuzioneTraffico & SepEl & _
                                  ValW(.PercQ(0)) & SepEl & ValW(.PercQ(1)) & SepEl & ValW(.PercQ(2)) & SepEl & ValW(.PercQ(3)) & SepEl & ValW(.PercQ(4)) & SepEl & _
                                  ValW(.Qml) & SepEl & ValW(.Qmlv))

                fscript.writeline("Dati relativi al calcolo di LambdaV3 e Lambda3")

                ' Only tLd is written for this block, and it goes out through & without ValW.
                fscript.writeline(.tLd)
            End With

            ' The ordinary reinforcing steel block writes three value lines: six material values,
            ' the partial factor line, and four factors ending with FiFat.
            fscript.writeline("Acciaio ordinario")
            With frmMateriali.AccOrdInput
                fscript.writeline("inp_E(N/mm^2) ; inp_fyk(N/mm^2); inp_gammas ; inp_Epsuk ; inp_kftfyk; DeltaSigmaRsk")
                ' inp_Epsuk and inp_kftfyk are always written as 0, whatever AccOrdInput holds.
                fscript.writeline(ValW(.E) & SepEl & ValW(.fyk) & SepEl & ValW(.gammas) & SepEl & 0 & SepEl & 0 & SepEl & ValW(.DeltaSigmaRsk))
                fscript.writeline("GammaFf;GammaMF;IdGammaMfs=1")
                fscript.writeline(ValW(.gammaFf) & SepEl & ValW(.gammaMf) & SepEl & 1)
                fscript.writeline("Lambda2;Lambda3;Lambda4;FiFat")
                ' FiFat is the fourth value here, so this line has one field more than the Lambda
                ' line of the structural steel.
                fscript.writeline(ValW(.Lambda2) & SepEl & ValW(.Lambda3) & SepEl & ValW(.Lambda4) & SepEl & ValW(.FiFat))
            End With

            fscript.writeline("RITIRO")
            ' The line has two fields: the automatic-calculation flag and the directly entered
            ' imposed strain, both read from ClsRitInput.
            fscript.writeline("IsCalcAuto; DefImp(<0)")
            ' The label marks the imposed strain as negative, but epsttoInpDir is written as it is
            ' with no sign check. Booleans such as IsCalcRitAuto go out as True or False, which is
            ' how & converts a Boolean.
            fscript.writeline(frmMateriali.ClsRitInput.IsCalcRitAuto & SepEl & ValW(frmMateriali.ClsRitInput.epsttoInpDir))

            ' Delta T is a single value on its own line. It is read from the permanent-load
            ' concrete input rather than from a separate thermal object.
            fscript.writeline("VAR. TERMICA")
            fscript.writeline("Delta T")
            fscript.writeline(ValW(frmMateriali.ClsPermInput.DeltaT))

            fscript.writeline("OPZIONI")
            ' These three values are read through unqualified names on this form rather than from
            ' one of the input forms. Their values therefore come from whatever state this form
            ' holds when the method runs.
            fscript.writeline("NumMaxIt;ErroreIt;IsAddTensionStiffening")
            ' NumMaxIt and IsAddTensionStiffening are written without ValW; only ErroreIt goes
            ' through it.
            fscript.writeline(NumMaxIt & SepEl & ValW(ErroreIt) & SepEl & IsAddTensionStiffening)


            ' From here each segment in ConcioInput writes one block, starting with its ConcioId
            ' line. Its geometry, studs, fatigue data, section list and flange options come first,
            ' then its per-section force blocks when forces exist.
            fscript.writeline("SEZIONI")

            ' If a lookup inside the loop throws, such as index k past the end of a force list,
            ' the method leaves before close is called on the text stream further down.
            For i = 0 To frmGeometria.ConcioInput.Count - 1
                ' scon keeps the many reads below short and is set to Nothing after the four
                ' flange groups. The force loop does not use it.
                Dim scon As CSezioneFase = frmGeometria.ConcioInput(i)

                ' ConcioId is the zero-based position in ConcioInput, not a stored id, so
                ' reordering the segments changes these numbers.
                fscript.writeline("ConcioId=" & i & "-----------------------------------------------------------------------")

                ' Some label names carry a leading dot, which is only label text. The label has 19
                ' names, and the value line below writes 19 values in the same order, two of them
                ' constants.
                fscript.writeline("NomeConcio ; StringaElencohmet ; " & _
                                  "binf ; tinf ; bsup ; tsup ; twr ; " & _
                                  "hcop ; b1 ; IsCalcCoppella ; " & _
                                  "StringaElencoAscisse ; " & _
                                  "IsAlwaysTfCl1 ; " & _
                                  "alfaw ; " & _
                                  "IsBottomFlBox ; " & _
                                  ".RhoFlInfBox ; " &
                                  ".IsTopFlangeDw40 ; " &
                                  ".IsBottomFlangeDw40 ; " &
                                  "IsApplyAdvOptTopFlange ; " &
                                  ".IsApplyAdvOptBottomFlange")
                ' IsBottomFlBox is always written as False and RhoFlInfBox as 1.0, whatever the
                ' segment holds. The literal 1.0 goes through & rather than ValW, so it lands in
                ' the file as 1. The list fields are joined with SepStr inside a single SepEl
                ' field. If SepStr matched SepEl, a list would split into extra fields and shift
                ' every later value on the line.
                fscript.writeline(scon.Nome & SepEl & ValWArrayString(scon.StringaElencohmet, SepStr) & SepEl & _
                                  ValW(scon.binf) & SepEl & ValW(scon.tinf) & SepEl & ValW(scon.bsup) & SepEl & ValW(scon.tsup) & SepEl & _
                                  ValW(scon.twr) & SepEl & ValW(scon.hcop) & SepEl & ValW(scon.b1) & SepEl & _
                                  scon.IsCalcCoppella & SepEl & _
                                  ValWArrayString(scon.StringaElencoAscisse, SepStr) & SepEl & _
                                  scon.IsAlwaysTfCl1 & SepEl & _
                                  ValW(scon.alfaw) & SepEl & _
                                  False & SepEl & _
                                  1.0 & SepEl & _
                                  scon.IsTopFlangeDw40 & SepEl & _
                                  scon.IsBottomFlangeDw40 & SepEl & _
                                  scon.IsApplyAdvOptTopFlange & SepEl & _
                                  scon.IsApplyAdvOptBottomFlange)

                ' The label has nine names, which match the nine values on the value line that
                ' follows.
                fscript.writeline("StringaElencobcls ; tcls ; " & _
                                  "csup ; cinf ; " & _
                                  "pbsup ; pbinf ; " & _
                                  "Fisup ; Fiinf; StringaElencobclsSX")

                ' The first and last fields are lists joined with SepStr, just like the list
                ' fields on the line above.
                fscript.writeline(ValWArrayString(scon.StringaElencobcls, SepStr) & SepEl & ValW(scon.tcls) & SepEl & _
                                  ValW(scon.csup) & SepEl & ValW(scon.cinf) & SepEl & ValW(scon.pbsup) & SepEl & ValW(scon.pbinf) & SepEl & _
                                  ValW(scon.Fisup) & SepEl & ValW(scon.Fiinf) & SepEl & ValWArrayString(scon.StringaElencobclsSX, SepStr))

                fscript.writeline("a ; IsRigidEndPost; " & _
                                  "h1 ; h2 ; " & _
                                  "bsldx ; tbsldx ; hsldx ; thsldx ; " & _
                                  "bslsx ; tbslsx ; hslsx ; thslsx ; " & _
                                  "IsWebSldx_NoStiff; " & _
                                  "IsWebSldx_R ; " & _
                                  "IsWebSldx_L ; " & _
                                  "IsWebSldx_T ; IsWebSlsx_NoStiff ; " & _
                                  "IsWebSlsx_R ; " & _
                                  "IsWebSlsx_L ; " & _
                                  "IsWebSlsx_T; " & _
                                  ".IsVertStiffToCheck ;" &
                                  ".VertStiff_b1 ; " &
                                  ".VertStiff_t1 ; " &
                                  ".VertStiff_b2 ; " &
                                  ".VertStiff_t2 ; " &
                                  ".VertStiff_IsDouble ; " &
                                  ".VertStiff_NoStiff ; " &
                                  ".VertStiff_IsR ; " &
                                  ".VertStiff_IsL ; " &
                                  ".VertStiff_IsT; VertStiff_Nstex")

                ' The line holds 31 values in the order of the label above. They are a, the
                ' end-post flag, h1 and h2, then four dimensions for each of the two stiffeners.
                ' Eight web stiffener flags follow, then eleven vertical stiffener fields.
                fscript.writeline(ValW(scon.a) & SepEl & _
                                  scon.IsRigidEndPost & SepEl & _
                                  ValW(scon.h1) & SepEl & ValW(scon.h2) & SepEl & _
                                  ValW(scon.bsldx) & SepEl & ValW(scon.tbsldx) & SepEl & ValW(scon.hsldx) & SepEl & ValW(scon.thsldx) & SepEl & _
                                  ValW(scon.bslsx) & SepEl & ValW(scon.tbslsx) & SepEl & ValW(scon.hslsx) & SepEl & ValW(scon.thslsx) & SepEl & _
                                  scon.IsWebSldx_NoStiff & SepEl & _
                                  scon.IsWebSldx_R & SepEl & _
                                  scon.IsWebSldx_L & SepEl & _
                                  scon.IsWebSldx_T & SepEl & _
                                  scon.IsWebSlsx_NoStiff & SepEl & _
                                  scon.IsWebSlsx_R & SepEl & _
                                  scon.IsWebSlsx_L & SepEl & _
                                  scon.IsWebSlsx_T & SepEl & _
                                  scon.IsVertStiffToCheck & SepEl & _
                                  ValW(scon.VertStiff_b1) & SepEl & _
                                  ValW(scon.VertStiff_t1) & SepEl & _
                                  ValW(scon.VertStiff_b2) & SepEl & _
                                  ValW(scon.VertStiff_t2) & SepEl & _
                                  scon.VertStiff_IsDouble & SepEl & _
                                  scon.VertStiff_NoStiff & SepEl & _
                                  scon.VertStiff_IsR & SepEl & _
                                  scon.VertStiff_IsL & SepEl & _
                                  scon.VertStiff_IsT & SepEl & _
                                  ValW(scon.VertStiff_Nstex))

                ' The label carries units: mm for the stud diameter and height, N/m for the stud
                ' count per metre, m for L and N for the slab force. Values are written as stored,
                ' with no unit conversion here.
                fscript.writeline("dpioli(mm);hpioli(mm);Npioli(N/m);" & _
                                  "L(m);FxElSoletta(N);" & _
                                  "IsLam1AutoCalc;" & _
                                  "Lambda1Mom;LuceLambda1Mom;" & _
                                  "IsMidspanxLambda1;IsSupportxLambda1;" & _
                                  "Lambda1Shear;LuceLambda1Shear")
                ' NPioliMetro goes out without ValW; the line holds twelve values in the order of
                ' the label.
                fscript.writeline(ValW(scon.dPioli) & SepEl & ValW(scon.hPioli) & SepEl & _
                                  scon.NPioliMetro & SepEl & ValW(scon.LSelSpl) & SepEl & ValW(scon.FxelSolettaPioli) & SepEl & _
                                  scon.IsLam1AutoCalc & SepEl & _
                                  ValW(scon.Lambda1Mom) & SepEl & ValW(scon.LuceLambda1Mom) & SepEl & _
                                  scon.IsMidspanxLambda1 & SepEl & scon.IsSupportxLambda1 & SepEl & _
                                  ValW(scon.Lambda1Shear) & SepEl & ValW(scon.LuceLambda1Shear))

                ' Five fatigue groups follow for each segment, each with its own title line. They
                ' cover flanges and web, flange-to-flange joints, web-to-flange composition,
                ' stiffeners, and reinforcement.
                fscript.writeline("Verifiche a fatica piattabande ed anima")
                fscript.writeline("DsigmaRs_Psup;DsigmaRs_Pinf;" & _
                                  "DTauRs_Web;*GammaMf_Psup;" & _
                                  "GammaMf_Pinf;GammaMf_Web")
                ' The line holds six values: the three detail resistances for top flange, bottom
                ' flange and web, then the three matching partial factors in the same order.
                fscript.writeline(ValW(scon.DsigmaRs_Psup) & SepEl & ValW(scon.DsigmaRs_Pinf) & SepEl & _
                                  ValW(scon.DTauRs_Web) & SepEl & ValW(scon.GammaMf_Psup) & SepEl & _
                                  ValW(scon.GammaMf_Pinf) & SepEl & ValW(scon.GammaMf_Web))

                fscript.writeline("Verifiche a fatica giunzioni piattabanda-piattabanda")
                fscript.writeline("DsigmaRsk_PPsup;tks1_PPsup;" & _
                                  "tks2_PPsup;eks_PPsup;*GammaMf_PPsup")
                ' The top flange joint line and the bottom flange joint line below share one
                ' five-field layout. It runs resistance, tks1, tks2, eks and the partial factor.
                fscript.writeline(ValW(scon.DsigmaRsk_PPsup) & SepEl & ValW(scon.tks1_PPsup) & SepEl & _
                                  ValW(scon.tks2_PPsup) & SepEl & ValW(scon.eks_PPsup) & SepEl & _
                                  ValW(scon.GammaMf_PPsup))

                fscript.writeline("DsigmaRsk_PPinf;tks1_PPinf;" & _
                                  "tks2_PPinf;eks_PPinf;*GammaMf_PPinf")
                ' The bottom flange joint line reads the _PPinf fields, mirroring the _PPsup
                ' fields of the line above.
                fscript.writeline(ValW(scon.DsigmaRsk_PPinf) & SepEl & ValW(scon.tks1_PPinf) & SepEl & _
                                  ValW(scon.tks2_PPinf) & SepEl & ValW(scon.eks_PPinf) & SepEl & _
                                  ValW(scon.GammaMf_PPinf))

                fscript.writeline("Verifiche a fatica composizione anima-piattabande")
                fscript.writeline("DsigmaRs_WPsup;DsigmaRs_WPinf;" & _
                                  "*GammaMf_WPsup;GammaMf_WPinf")
                ' The line holds four values: two resistances for the top and bottom web-to-flange
                ' details, then their two partial factors.
                fscript.writeline(ValW(scon.DsigmaRs_WPsup) & SepEl & ValW(scon.DsigmaRs_WPinf) & SepEl & _
                                  ValW(scon.GammaMf_WPsup) & SepEl & ValW(scon.GammaMf_WPinf))

                fscript.writeline("Verifiche a fatica stiffners verticali e longitudinali")
                fscript.writeline("DsigmaRs_VStiffW;DsigmaRs_VStiffPsup;DsigmaRs_VStiffPinf;" & _
                                  "*GammaMf_VStiffW;GammaMf_VStiffPsup;GammaMf_VStiffPinf")
                ' The line gives three resistances for the vertical stiffener details on web, top
                ' flange and bottom flange, then the three partial factors in that order.
                fscript.writeline(ValW(scon.DsigmaRs_VStiffW) & SepEl & ValW(scon.DsigmaRs_VStiffPsup) & SepEl & ValW(scon.DsigmaRs_VStiffPinf) & SepEl & _
                                  ValW(scon.GammaMf_VStiffW) & SepEl & ValW(scon.GammaMf_VStiffPsup) & SepEl & ValW(scon.GammaMf_VStiffPinf))

                fscript.writeline("DsigmaRs_LStiffW;*GammaMf_LStiffW")
                ' The longitudinal stiffener gets a single resistance and a single partial factor,
                ' a two-value line.
                fscript.writeline(ValW(scon.DsigmaRs_LStiffW) & SepEl & _
                            ValW(scon.GammaMf_LStiffW))
                fscript.writeline("DsigmaRs_Wz1;GammaMf_Wz1;z1;" & _
                                  "DsigmaRs_Wz2;GammaMf_Wz2;z2")
                ' The line holds two web points, each with its resistance, partial factor and
                ' position, z1 group first.
                fscript.writeline(ValW(scon.DsigmaRs_Wz1) & SepEl & ValW(scon.GammaMf_Wz1) & SepEl & ValW(scon.z1) & SepEl & ValW(scon.DsigmaRs_Wz2) & SepEl & ValW(scon.GammaMf_Wz2) & SepEl & ValW(scon.z2))

                fscript.writeline("Verifiche a fatica armature")
                fscript.writeline("LambdaS1;FattTrafficoArm")
                ' This is the last fatigue line of the segment, holding two values, LambdaS1 and
                ' FattTrafficoArm.
                fscript.writeline(ValW(scon.LambdaS1) & SepEl & ValW(scon.FattTrafficoArm))

                fscript.WriteLine("Numero di sezioni nel concio")
                ' NumSezNelConcio is written here and also bounds the force loop below. The number
                ' of force blocks for this segment therefore matches this line whenever forces are
                ' present.
                fscript.WriteLine(scon.NumSezNelConcio)

                ' The label shows the expected form, names separated by commas. The string is
                ' neither checked nor counted here, and nothing in this method ties its item count
                ' to NumSezNelConcio.
                fscript.WriteLine("Elenco Sezioni (es. Sez1,Sez2,..)")
                ' StringaElencoSezioni is written as stored, unlike the list fields above that go
                ' through ValWArrayString.
                fscript.WriteLine(scon.StringaElencoSezioni)

                fscript.WriteLine("Opzioni avanzate flange")
                ' Four flange option groups follow with no label line of their own, always in the
                ' order TopFlangeSX, TopFlangeDX, BottomFlangeSX, BottomFlangeDX. Each group is
                ' one line of 17 values, then two list lines, SLE first and SLU second.
                With scon.TopFlangeSX
                    ' The 17 values are the four shape flags, Nstiff, b, IsInternal, the widths
                    ' bI, bII, bIII, bIV and bVI, then tslIII, tslIV, IsIncludeAreaStiff,
                    ' KsigmaInput and usercTeta. Flags go through & and numbers through ValW.
                    fscript.WriteLine(.IsVshaped & SepEl & .IsLshaped & SepEl & .IsTshaped & SepEl & .IsNoStiffened & SepEl & _
                                      ValW(.Nstiff) & SepEl & ValW(.b) & SepEl & .IsInternal & SepEl & _
                                      ValW(.bI) & SepEl & ValW(.bII) & SepEl & ValW(.bIII) & SepEl & ValW(.bIV) & SepEl & ValW(.bVI) & SepEl & _
                                      ValW(.tslIII) & SepEl & ValW(.tslIV) & SepEl & .IsIncludeAreaStiff & SepEl & _
                                      ValW(.KsigmaInput) & SepEl & ValW(.usercTeta))
                    ' Each list goes out on its own line through ValWArrayString, so the line
                    ' holds a single list joined with SepStr.
                    fscript.WriteLine(ValWArrayString(.StringaBetaSLE, SepStr))
                    ' The SLU list always follows the SLE list, each on its own line, even when a
                    ' list is empty.
                    fscript.WriteLine(ValWArrayString(.StringabetaSLU, SepStr))
                End With
                ' TopFlangeDX repeats the TopFlangeSX layout exactly: one 17-value line, then the
                ' SLE and SLU list lines.
                With scon.TopFlangeDX
                    fscript.WriteLine(.IsVshaped & SepEl & .IsLshaped & SepEl & .IsTshaped & SepEl & .IsNoStiffened & SepEl & _
                                      ValW(.Nstiff) & SepEl & ValW(.b) & SepEl & .IsInternal & SepEl & _
                                      ValW(.bI) & SepEl & ValW(.bII) & SepEl & ValW(.bIII) & SepEl & ValW(.bIV) & SepEl & ValW(.bVI) & SepEl & _
                                      ValW(.tslIII) & SepEl & ValW(.tslIV) & SepEl & .IsIncludeAreaStiff & SepEl & _
                                      ValW(.KsigmaInput) & SepEl & ValW(.usercTeta))
                    fscript.WriteLine(ValWArrayString(.StringaBetaSLE, SepStr))
                    fscript.WriteLine(ValWArrayString(.StringabetaSLU, SepStr))
                End With
                ' BottomFlangeSX and BottomFlangeDX use the same three-line layout, so each
                ' segment's flange options always span twelve lines after their title.
                With scon.BottomFlangeSX
                    fscript.WriteLine(.IsVshaped & SepEl & .IsLshaped & SepEl & .IsTshaped & SepEl & .IsNoStiffened & SepEl & _
                                      ValW(.Nstiff) & SepEl & ValW(.b) & SepEl & .IsInternal & SepEl & _
                                      ValW(.bI) & SepEl & ValW(.bII) & SepEl & ValW(.bIII) & SepEl & ValW(.bIV) & SepEl & ValW(.bVI) & SepEl & _
                                      ValW(.tslIII) & SepEl & ValW(.tslIV) & SepEl & .IsIncludeAreaStiff & SepEl & _
                                      ValW(.KsigmaInput) & SepEl & ValW(.usercTeta))
                    fscript.WriteLine(ValWArrayString(.StringaBetaSLE, SepStr))
                    fscript.WriteLine(ValWArrayString(.StringabetaSLU, SepStr))
                End With
                With scon.BottomFlangeDX
                    fscript.WriteLine(.IsVshaped & SepEl & .IsLshaped & SepEl & .IsTshaped & SepEl & .IsNoStiffened & SepEl & _
                                      ValW(.Nstiff) & SepEl & ValW(.b) & SepEl & .IsInternal & SepEl & _
                                      ValW(.bI) & SepEl & ValW(.bII) & SepEl & ValW(.bIII) & SepEl & ValW(.bIV) & SepEl & ValW(.bVI) & SepEl & _
                                      ValW(.tslIII) & SepEl & ValW(.tslIV) & SepEl & .IsIncludeAreaStiff & SepEl & _
                                      ValW(.KsigmaInput) & SepEl & ValW(.usercTeta))
                    fscript.WriteLine(ValWArrayString(.StringaBetaSLE, SepStr))
                    fscript.WriteLine(ValWArrayString(.StringabetaSLU, SepStr))
                End With

                ' Only the local reference is dropped; the loop below reads
                ' frmGeometria.ConcioInput(i) again directly.
                scon = Nothing

                'Scrittura in cico delle sezioni
                If frmSollec.SLUf_InpSollF1_Mmax.Count > 0 Then
                    ' j only labels the heading; the values come from index k, which runs on
                    ' across segments. With two segments of 3 and 2 sections, the first uses k = 0
                    ' to 2 and the second k = 3 to 4. Every force list and frmReport.OpzioniReport
                    ' must therefore hold at least the total of NumSezNelConcio over all segments,
                    ' in segment order.
                    For j = 0 To frmGeometria.ConcioInput(i).NumSezNelConcio - 1

                        ' Only the count of SLUf_InpSollF1_Mmax decides whether force blocks are
                        ' written. When it is zero, no segment gets force blocks or report
                        ' options, and k stays at 0. The heading carries i and j, for example
                        ' ConncioId=1   SezioneId=0 for the first section of the second segment.
                        fscript.WriteLine("Sollecitazioni " & _
                                          "ConncioId=" & i & "   SezioneId=" & j)

                        ' Each section gets sixteen blocks in a fixed order: SLU fondamentale, SLS
                        ' caratteristica, SLS frequente, SL fatica. Within each group the order is
                        ' Mmax, Mmin, Vmax, Vmin.
                        fscript.WriteLine("Comb. SLU fondamentale di Momento Massimo")
                        ' Every block has this shape: the label line, then one row per phase. Each
                        ' row starts with a phase tag and gives N, V, M and T from index k of the
                        ' list for that phase, combination and extreme.
                        fscript.WriteLine("Fase;N;V;M;T")
                        ' Each field of the row reads the list again at k, so all four lookups
                        ' must be valid at that index. A list shorter than the others fails here,
                        ' not at the guard above.
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmax(k).T))
                        ' Rows F2a to F3b in this block come from SLUf_InpSollF2a_Mmax through
                        ' SLUf_InpSollF3b_Mmax, one list per phase.
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmax(k).T))
                        ' The F2b row carries a sixth value, GammaPsiRit, and the F3a row a sixth
                        ' value, GammaPsiTerm. The other rows stop at T, so rows within one block
                        ' do not all have the same number of fields.
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmax(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmax(k).T))
                        ' GammaPsiTerm appears only on F3a rows and GammaPsiRit only on F2b rows,
                        ' in every combination, fatigue included.
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmax(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmax(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmax(k).T))


                        ' The minimum moment block reads the _Mmin lists at the same k, so one
                        ' value of k indexes the same section across every force list.
                        fscript.WriteLine("Comb. SLU fondamentale di Momento Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Mmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Mmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmin(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Mmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Mmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmin(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Mmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Mmin(k).T))


                        ' The maximum shear block reads the SLUf_ _Vmax lists, one per phase.
                        fscript.WriteLine("Comb. SLU fondamentale di Taglio Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmax(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmax(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmax(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmax(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmax(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmax(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmax(k).T))


                        ' The minimum shear block reads the _Vmin lists and closes the four SLUf_
                        ' blocks of this section.
                        fscript.WriteLine("Comb. SLU fondamentale di Taglio Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF1_Vmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2a_Vmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmin(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF2b_Vmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF2c_Vmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmin(k).T) & SepEl & ValW(frmSollec.SLUf_InpSollF3a_Vmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmin(k).N) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmin(k).V) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmin(k).M) & SepEl & ValW(frmSollec.SLUf_InpSollF3b_Vmin(k).T))


                        ' The characteristic SLS group repeats the four-block pattern with the
                        ' SLSc_ lists, again with six phase rows per block.
                        fscript.WriteLine("Comb. SLS caratteristica di Momento Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmax(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmax(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmax(k).GammaPsiTerm))
                        ' F3b is a single row in every SLSc_ block; only the fatigue group splits
                        ' it into two rows.
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmax(k).T))


                        ' The SLSc_ minimum moment block reads the _Mmin lists at index k.
                        fscript.WriteLine("Comb. SLS caratteristica di Momento Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Mmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Mmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmin(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Mmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Mmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmin(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Mmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Mmin(k).T))


                        ' The SLSc_ maximum shear block reads the _Vmax lists.
                        fscript.WriteLine("Comb. SLS caratteristica di Taglio Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmax(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmax(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmax(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmax(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmax(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmax(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmax(k).T))


                        ' The SLSc_ minimum shear block reads the _Vmin lists and closes the
                        ' characteristic group.
                        fscript.WriteLine("Comb. SLS caratteristica di Taglio Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF1_Vmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2a_Vmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmin(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF2b_Vmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF2c_Vmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmin(k).T) & SepEl & ValW(frmSollec.SLSc_InpSollF3a_Vmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmin(k).N) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmin(k).V) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmin(k).M) & SepEl & ValW(frmSollec.SLSc_InpSollF3b_Vmin(k).T))


                        ' The frequent SLS group uses the SLSf_ lists, in the same Mmax, Mmin,
                        ' Vmax, Vmin order as the two groups before it.
                        fscript.WriteLine("Comb. SLS frequente di Momento Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmax(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmax(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmax(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmax(k).T))


                        ' The SLSf_ minimum moment block reads the _Mmin lists.
                        fscript.WriteLine("Comb. SLS frequente di Momento Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Mmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Mmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmin(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Mmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Mmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmin(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Mmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Mmin(k).T))


                        ' The SLSf_ maximum shear block reads the _Vmax lists.
                        fscript.WriteLine("Comb. SLS frequente di Taglio Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmax(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmax(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmax(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmax(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmax(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmax(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmax(k).T))


                        ' The SLSf_ minimum shear block reads the _Vmin lists and closes the
                        ' frequent group.
                        fscript.WriteLine("Comb. SLS frequente di Taglio Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF1_Vmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2a_Vmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmin(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF2b_Vmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF2c_Vmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmin(k).T) & SepEl & ValW(frmSollec.SLSf_InpSollF3a_Vmin(k).GammaPsiTerm))
                        fscript.WriteLine("F3b" & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmin(k).N) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmin(k).V) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmin(k).M) & SepEl & ValW(frmSollec.SLSf_InpSollF3b_Vmin(k).T))

                        ' The fatigue group reads the SLF_ lists. The first five phase rows follow
                        ' the usual pattern, and F3b becomes two rows.
                        fscript.WriteLine("Comb. SL fatica di Momento Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmax(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmax(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmax(k).GammaPsiTerm))
                        ' In the fatigue combinations the single F3b row is replaced by two rows,
                        ' F3bMax and F3bMin. Each comes from its own list named after the
                        ' combination and the extreme. Fatigue blocks therefore have seven phase
                        ' rows against six in the other combinations.
                        fscript.WriteLine("F3bMax" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmax(k).T))
                        ' F3bMin of the maximum moment block reads SLF_InpSollF3b_Mmax_Mmin. In
                        ' these list names the first extreme is the block's and the second is the
                        ' row's.
                        fscript.WriteLine("F3bMin" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmax_Mmin(k).T))


                        fscript.WriteLine("Comb. SL fatica di Momento Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF1_Mmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Mmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmin(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Mmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Mmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmin(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Mmin(k).GammaPsiTerm))
                        ' In the minimum moment block the pair is SLF_InpSollF3b_Mmin_Mmax, then
                        ' SLF_InpSollF3b_Mmin_Mmin.
                        fscript.WriteLine("F3bMax" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmax(k).T))
                        fscript.WriteLine("F3bMin" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Mmin_Mmin(k).T))

                        fscript.WriteLine("Comb. SL fatica di Taglio Massimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmax(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmax(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmax(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmax(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmax(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmax(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmax(k).GammaPsiTerm))
                        ' The maximum shear block uses _Vmax_Vmax and _Vmax_Vmin for its two F3b
                        ' rows.
                        fscript.WriteLine("F3bMax" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmax(k).T))
                        fscript.WriteLine("F3bMin" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmax_Vmin(k).T))


                        fscript.WriteLine("Comb. SL fatica di Taglio Minimo")
                        fscript.WriteLine("Fase;N;V;M;T")
                        fscript.WriteLine("F1" & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF1_Vmin(k).T))
                        fscript.WriteLine("F2a" & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2a_Vmin(k).T))
                        fscript.WriteLine("F2b" & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmin(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF2b_Vmin(k).GammaPsiRit))
                        fscript.WriteLine("F2c" & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF2c_Vmin(k).T))
                        fscript.WriteLine("F3a" & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmin(k).T) & SepEl & ValW(frmSollec.SLF_InpSollF3a_Vmin(k).GammaPsiTerm))
                        ' The last fatigue block uses _Vmin_Vmax and _Vmin_Vmin. That brings the
                        ' lists read at index k to 100: 72 from the three six-row groups and 28
                        ' from the fatigue group.
                        fscript.WriteLine("F3bMax" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmax(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmax(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmax(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmax(k).T))
                        fscript.WriteLine("F3bMin" & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmin(k).N) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmin(k).V) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmin(k).M) & SepEl & ValW(frmSollec.SLF_InpSollF3b_Vmin_Vmin(k).T))


                        ' Per section the loop writes the heading, twelve blocks of eight lines,
                        ' four fatigue blocks of nine lines and three report option lines, 136
                        ' lines in all. A segment with NumSezNelConcio = 3 therefore adds 408
                        ' lines.
                        fscript.WriteLine("OPZIONI REPORT")
                        fscript.WriteLine("IsCarattGenerali;" & _
                                          "IsDominio;" & _
                                          "IsPreclassificazione;" & _
                                          "IsSollClassFlexPlast_Mmax;IsSollClassFlexPlast_Mmin;IsSollClassFlexPlast_Vmax;IsSollClassFlexPlast_Vmax;IsSollClassFlexPlast_Tmax;" & _
                                          "IsTensioniLorde_Mmax;IsTensioniLorde_Mmin;IsTensioniLorde_Vmax;IsTensioniLorde_Tmax;" & _
                                          "IsCarattEtensioniEff_Mmax;IsCarattEtensioniEff_Mmin;IsCarattEtensioniEff_Vmax;IsCarattEtensioniEff_Tmax;" & _
                                          "IsTaglio_Mmax;IsTaglio_Mmin;IsTaglio_Vmax;IsTaglio_Tmax;" & _
                                          "IsPioliCalcElastico_Mmax;IsPioliCalcElastico_Mmin;IsPioliCalcElastico_Vmax;IsPioliCalcElastico_Tmax;" & _
                                          "IsPioliCalcPlast;" & _
                                          "IsPioliRitVarTerm")
                        ' The value line is the prebuilt StringaSalvataggio of this section's
                        ' report options. Its field order is set where that string is built, not
                        ' by the label above.
                        fscript.WriteLine(frmReport.OpzioniReport(k).StringaSalvataggio)
                        ' This is the only place k advances: once per section, after its report
                        ' options line.
                        k += 1
                    Next
                End If

            Next

            'scrittura variation di Beff
            fscript.WriteLine("VARIATION DI BEFF")
            ' With no effective-width items, a single "0" replaces the span list, the count and
            ' the table. The span list is taken from item 0 only, so all items are expected to
            ' share it.
            If SezCarattBeff.Count > 0 Then
                ' When items exist the block holds Elenco luci, the span list, Numero di items,
                ' the count, the column label and one row per item. With 3 items that is 8 lines.
                fscript.WriteLine("Elenco luci")
                fscript.WriteLine(ValWArrayString(SezCarattBeff(0).StringaLuci, SepStr))
                fscript.WriteLine("Numero di items")
                ' The count written here always equals the number of rows the loop below writes,
                ' since both come from SezCarattBeff.Count.
                fscript.WriteLine(SezCarattBeff.Count)

                ' Each row has six columns in label order. Five go through ValW and one is written
                ' as stored.
                fscript.WriteLine("X;bsx;bdx;b0;Tipo;beff")
                For i = 0 To SezCarattBeff.Count - 1
                    With SezCarattBeff(i)
                        ' Posizione is written under the label Tipo, without ValW.
                        fscript.WriteLine(ValW(.X) & SepEl & ValW(.bsx) & SepEl & ValW(.bdx) & SepEl & ValW(.b0) & SepEl & .Posizione & SepEl & ValW(.beff))
                    End With
                Next
            Else
                fscript.WriteLine("0")
            End If

            'scrivo i collegamenti bullonati
            fscript.WriteLine("BOLTED CONNECTIONS")
            ' Materials is read through an unqualified name. Its plate steel table is followed by
            ' factors and fatigue details that each sit on their own label line and value line,
            ' not on shared lines.
            fscript.WriteLine("Materials")
            With Materials
                ' Classe is written as stored, without ValW, and so are the two Boolean flags that
                ' follow it.
                fscript.WriteLine("Classe")
                fscript.WriteLine(.Classe)
                fscript.WriteLine("IsTaglioParteFilet")
                fscript.WriteLine(.IsTaglioParteFilet)
                fscript.WriteLine("IsAnom")
                fscript.WriteLine(.IsAnom)
                fscript.WriteLine("Steel table for Connection Plates")
                fscript.WriteLine("Grade;N fy row;N fu row")
                ' The plate steel table uses the same layout as the girder steel tables: grade, fy
                ' and fu row counts, then the rows of each.
                fscript.WriteLine(.SteelTablePlates.SteelGrade & SepEl & .SteelTablePlates.fy.Count & SepEl & .SteelTablePlates.fu.Count)
                fscript.WriteLine("tmin fy;tmax fy;fy")
                ' Plate table rows pair tmin_fy(i), tmax_fy(i) and fy(i) as in the girder tables,
                ' and the fu rows pair their three lists the same way.
                For i = 0 To .SteelTablePlates.fy.Count - 1
                    fscript.writeline(ValW(.SteelTablePlates.tmin_fy(i)) & SepEl & ValW(.SteelTablePlates.tmax_fy(i)) & SepEl & ValW(.SteelTablePlates.fy(i)))
                Next

                fscript.WriteLine("tmin fu;tmax fu;fu")
                For i = 0 To .SteelTablePlates.fu.Count - 1
                    fscript.writeline(ValW(.SteelTablePlates.tmin_fu(i)) & SepEl & ValW(.SteelTablePlates.tmax_fu(i)) & SepEl & ValW(.SteelTablePlates.fu(i)))
                Next

                ' Each factor from ks to GammaM3SLE takes two lines, its name and then its value
                ' through ValW.
                fscript.writeline("ks")
                fscript.writeline(ValW(.ks))
                fscript.writeline("mu")
                fscript.writeline(ValW(.mu))
                fscript.WriteLine("GammaM2")
                fscript.WriteLine(ValW(.GammaM2))
                fscript.WriteLine("GammaM3SLU")
                fscript.WriteLine(ValW(.GammaM3SLU))
                fscript.WriteLine("GammaM3SLE")
                fscript.WriteLine(ValW(.GammaM3SLE))
                fscript.WriteLine("IdCategory")
                ' IdCategory is written without ValW, as are the Boolean flags that follow.
                fscript.writeline(.IdCategory)

                ' The fatigue details alternate numeric values through ValW with pairs of Boolean
                ' flags, gross then net plate, and gross then net section.
                fscript.WriteLine("Fatigue details")
                fscript.WriteLine("DtauBolt")
                fscript.WriteLine(ValW(.DtauBolt))
                fscript.WriteLine("DSigmaPlate")
                fscript.WriteLine(ValW(.DSigmaPlate))
                fscript.WriteLine("IsGrossPlate")
                fscript.WriteLine(.IsGrossPlate)
                fscript.WriteLine("IsNetPlate")
                fscript.WriteLine(.IsNetPlate)
                fscript.WriteLine("DSigmaSec")
                fscript.WriteLine(ValW(.DSigmaSec))
                fscript.WriteLine("IsGrossSection")
                fscript.WriteLine(.IsGrossSection)
                fscript.WriteLine("IsNetSection")
                fscript.WriteLine(.IsNetSection)

            End With

            ' After a title, a count label and the count, each connection writes 38 lines: 19
            ' label lines, each followed by one value line.
            fscript.writeline("Connections")
            fscript.WriteLine("Number of connections")
            ' The connection count comes from ConnectTopFl only. ConnectWeb and ConnectBotFl are
            ' read with the same index, so they must hold at least as many entries. Connection i
            ' is the triple of the three lists at position i.
            fscript.WriteLine(ConnectTopFl.Count)

            For i = 0 To ConnectTopFl.Count - 1
                fscript.WriteLine("Nome SezL")
                ' Both section names come from the top flange connection only. The names held by
                ' ConnectWeb(i) and ConnectBotFl(i) are not written.
                fscript.WriteLine(ConnectTopFl(i).NameSzL)
                fscript.WriteLine("Nome SezR")
                fscript.WriteLine(ConnectTopFl(i).NameSzR)
                fscript.WriteLine("DistrType")
                ' Lines with three values follow the order top flange, web, bottom flange.
                fscript.WriteLine(ConnectTopFl(i).DistrType & SepEl & _
                                  ConnectWeb(i).DistrType & SepEl & _
                                  ConnectBotFl(i).DistrType)
                fscript.WriteLine("NbxFila_TopFl")
                ' Bolts per row are written as the stored string, one line per plate group.
                fscript.WriteLine(ConnectTopFl(i).StrArrayNbxFila)
                fscript.WriteLine("NbxFila_Web")
                fscript.WriteLine(ConnectWeb(i).StrArrayNbxFila)
                fscript.WriteLine("NbxFila_BotFl")
                fscript.WriteLine(ConnectBotFl(i).StrArrayNbxFila)
                fscript.WriteLine("NFile")
                ' Nfile here is a member of each connection object, not the NFile parameter.
                ' Although VB names are case-insensitive, the qualified access keeps the two
                ' apart.
                fscript.WriteLine(ConnectTopFl(i).Nfile & SepEl & _
                                   ConnectWeb(i).Nfile & SepEl & _
                                   ConnectBotFl(i).Nfile)
                fscript.WriteLine("d")
                ' d and d0 follow the three-value order of top flange, web and bottom flange, each
                ' through ValW.
                fscript.WriteLine(ValW(ConnectTopFl(i).d) & SepEl & _
                                  ValW(ConnectWeb(i).d) & SepEl & _
                                  ValW(ConnectBotFl(i).d))
                fscript.WriteLine("d0")
                fscript.WriteLine(ValW(ConnectTopFl(i).d0) & SepEl & _
                                  ValW(ConnectWeb(i).d0) & SepEl & _
                                  ValW(ConnectBotFl(i).d0))

                fscript.WriteLine("e1I")
                ' Of the edge and pitch lines, e1I, p1, e2I and p2 carry three values, e1II
                ' carries one and e2II two. Each line must therefore be read with its own field
                ' count.
                fscript.WriteLine(ValW(ConnectTopFl(i).e1I) & SepEl & _
                                  ValW(ConnectWeb(i).e1I) & SepEl & _
                                  ValW(ConnectBotFl(i).e1I))
                fscript.WriteLine("e1II")
                ' e1II is written for the web only, so this line has one value instead of three.
                fscript.WriteLine(ValW(ConnectWeb(i).e1II))
                fscript.WriteLine("p1")
                ' p1 holds three values in the usual top flange, web, bottom flange order.
                fscript.WriteLine(ValW(ConnectTopFl(i).p1) & SepEl & _
                                  ValW(ConnectWeb(i).p1) & SepEl & _
                                  ValW(ConnectBotFl(i).p1))

                fscript.WriteLine("e2I")
                fscript.WriteLine(ValW(ConnectTopFl(i).e2I) & SepEl & _
                                  ValW(ConnectWeb(i).e2I) & SepEl & _
                                  ValW(ConnectBotFl(i).e2I))
                fscript.WriteLine("e2II")
                ' e2II is written for the two flanges only, top then bottom, so this line has two
                ' values and no web entry.
                fscript.WriteLine(ValW(ConnectTopFl(i).e2II) & SepEl & _
                                  ValW(ConnectBotFl(i).e2II))
                fscript.WriteLine("p2")
                ' p2 holds three values in the same part order as p1.
                fscript.WriteLine(ValW(ConnectTopFl(i).p2) & SepEl & _
                                  ValW(ConnectWeb(i).p2) & SepEl & _
                                  ValW(ConnectBotFl(i).p2))
                fscript.WriteLine("w")
                ' w belongs to the web only and is written as a single value.
                fscript.WriteLine(ValW(ConnectWeb(i).w))

                fscript.WriteLine("tpL")
                ' The filler thicknesses are stored as timbSX and timbDX and written under the
                ' labels tpL and tpR.
                fscript.WriteLine(ValW(ConnectTopFl(i).timbSX) & SepEl & ValW(ConnectWeb(i).timbSX) & SepEl & ValW(ConnectBotFl(i).timbSX))
                fscript.WriteLine("tpR (imbottiture)")
                ' tpR follows tpL with the same three-value order of top flange, web and bottom
                ' flange.
                fscript.WriteLine(ValW(ConnectTopFl(i).timbDX) & SepEl & ValW(ConnectWeb(i).timbDX) & SepEl & ValW(ConnectBotFl(i).timbDX))
                fscript.WriteLine("t (piatti coprigiunto)")
                ' The tc of each part is written under the label t, closing the connection's 38
                ' lines.
                fscript.WriteLine(ValW(ConnectTopFl(i).tc) & SepEl & ValW(ConnectWeb(i).tc) & SepEl & ValW(ConnectBotFl(i).tc))

            Next

            'scrittura delle opzioni report connessioni
            fscript.WriteLine("OPZIONI REPORT CONNESSIONI")
            ' This section writes one line per connection and no count of its own. Its length is
            ' the count written under "Number of connections", so frmReport.ReportConnectOptions
            ' needs at least ConnectTopFl.Count entries.
            fscript.WriteLine("IsMmax;IsMmax;IsMmax;IsMmax")
            ' Each line is the prebuilt StringaSalvataggio of one connection, so its field order
            ' is set where that string is built. The four names on the label line are only text.
            For i = 0 To ConnectTopFl.Count - 1
                fscript.WriteLine(frmReport.ReportConnectOptions(i).StringaSalvataggio)
            Next

            'scrivo Variation Of height
            fscript.WriteLine("VARIATION DI hmet")

            ' Here the count comes before its label line, the reverse of the effective-width
            ' section above. An empty list is written as a single "0".
            If SectionHeights.Count > 0 Then
                ' Example: two height points write 2, the label and two rows, four lines after the
                ' title. An empty list writes only 0.
                fscript.WriteLine(SectionHeights.Count)
                fscript.WriteLine("X(m);hmet(mm)")
                For i = 0 To SectionHeights.Count - 1
                    With SectionHeights(i)
                        ' Each row joins X and h through ValW. The label gives X in m and hmet in
                        ' mm, and no unit conversion happens here.
                        fscript.writeline(ValW(.X) & SepEl & ValW(.h))
                    End With
                Next
            Else
                fscript.writeline("0")
            End If

            ' close flushes and closes the file before the COM reference is released.
            fscript.close()
            ' Setting fscript to Nothing drops this reference to the COM text stream once it is
            ' closed. fso, also local, goes out of scope when the method ends.
            fscript = Nothing

    End Sub


#End Region


End Class
