' Manages bolted splice connections between steel sections. Each connection is stored as three
' entries, one each in ConnectTopFl, ConnectBotFl and ConnectWeb, at the same index as its row in
' LstConnections and in the report's ReportConnectOptions. When the form is activated it can
' re-run the main analysis through the MDI parent, then refreshes the connection entries and all
' bindings. The add and remove handlers change the three lists and the report options in step, and
' selection changes rebind the three binding sources to the entries at the selected index. The
' validating handlers check the bolt-layout text boxes and overwrite the shared IsInputValid flag
' with the result of the last check.
Imports System.ComponentModel

Partial Public Class FormBoltedConnections
    Inherits Form

    ''' <summary>
    ''' Runs each time the form gains focus. It first re-runs the analysis if the main form has
    ''' flagged one, then pushes the current connection data back into the combos, pictures and
    ''' binding sources.
    ''' </summary>
    Private Sub FormBoltedConnections_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Only the recalculation is skipped while the main form is closing; the page refresh
        ' further down still runs.
        If Not CType(Me.MdiParent, FormPrincipale).IsClosing Then

            ' Timer gives seconds since midnight. It is kept as an Object and subtracted from
            ' tstop after Main, so the status bar can show the elapsed time through hhmmss.
            Dim tstart As Object = DateAndTime.Timer

            With CType(Me.MdiParent, FormPrincipale)
                ' The recalculation runs only when the main form flags it. The flag is cleared
                ' only after a successful run, so a run aborted by bad input is tried again on the
                ' next activation.
                If .NecessarioRicalcolo = True Then
                    ' DoEvents and the StatusStrip refresh let the "analysis running" message
                    ' actually paint before GetDatiDiInput and Main hold the UI thread.
                    Application.DoEvents()
                    .ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
                    .StatusStrip.Refresh()

                    ' The three Check calls below all receive IsInputOK and MsgErr. Their combined
                    ' outcome decides between running the analysis and showing MsgErr in the abort
                    ' box.
                    Dim IsInputOK As Boolean = True
                    Dim MsgErr As String = ""
                    Dim LucciTeorico As String = ""
                    ' LucciTeorico stays an empty string when SezCarattBeff has no entries.
                    ' Otherwise it takes StringaLuci from the first entry.
                    If CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then LucciTeorico = CType(Me.MdiParent, FormPrincipale).SezCarattBeff(0).StringaLuci
                    Service.CheckGeometricData(.frmGeometria.ConcioInput, LucciTeorico, IsInputOK, MsgErr)
                    Service.CheckClsInput(.frmMateriali.ClsPermInput, .frmMateriali.ClsRitInput, .frmMateriali.ClsDefImpInput, IsInputOK, MsgErr)
                    ' The result of IsAllSegmentsOnlySteel on the geometry input is passed to
                    ' CheckAcciaio as its first argument, ahead of the three steel inputs.
                    Service.CheckAcciaio(Service.IsAllSegmentsOnlySteel(CType(Me.MdiParent, FormPrincipale).frmGeometria.ConcioInput), .frmMateriali.AccCarpInput, .frmMateriali.AccOrdInput, .frmMateriali.AccPioliInput, IsInputOK, MsgErr)

                    If IsInputOK = True Then
                        ' Input is gathered before Main runs, so Main works on the values just
                        ' validated above.
                        .GetDatiDiInput()
                        .Main()
                        Dim tstop As Object = DateAndTime.Timer
                        .ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & hhmmss(tstop - tstart)
                        ' Reset only here, after Main has returned, so that the next activation
                        ' does not repeat the same analysis.
                        CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo = False
                    Else
                        ' The abort message is followed by a line feed and the collected MsgErr
                        ' text.
                        MsgBox(My.Resources.MsgInfoPEC4AbortList + vbLf + MsgErr, MsgBoxStyle.Critical, NomeApp)
                        .ToolStripStatusLabel.Text = My.Resources.MsgInfoPEC4Abort
                    End If
                End If
            End With
        End If

        '------------------------------------------------
        'Aggiornamento della pagina
        '------------------------------------------------
        If ConnectBotFl.Count > 0 Then

            'Aggiornamento degli elementi
            Service.UpdateConnections(Sections, ConnectBotFl)
            ' The three lists are refreshed against Sections one after another. This relies on
            ' them holding the same connections in the same order.
            Service.UpdateConnections(Sections, ConnectTopFl)
            Service.UpdateConnections(Sections, ConnectWeb)

            ' The combos are read back from the entries at the list's current selected index, one
            ' index for all three lists.
            CmbTopFlDistrType.SelectedValue = CInt(ConnectTopFl(LstConnections.SelectedIndex).DistrType)
            CmbBotFlDistrType.SelectedValue = CInt(ConnectBotFl(LstConnections.SelectedIndex).DistrType)
            CmbWebDistrType.SelectedValue = CInt(ConnectWeb(LstConnections.SelectedIndex).DistrType)

            ' The pictures are drawn from the combo values just set, so they match the stored
            ' distribution types.
            UpdateFlangePicture(PicBoxTopFlange, TxtNbxFilaSup, CmbTopFlDistrType.SelectedValue)
            UpdateFlangePicture(PicBoxBotFlange, TxtNbxFilaInf, CmbBotFlDistrType.SelectedValue)
            UpdateWebPicture(PicBoxWeb, TxtNbxFilaWeb, CmbWebDistrType.SelectedValue)
        Else
            ' With no connections defined, every combo and picture falls back to
            ' RectangularAligned.
            CmbTopFlDistrType.SelectedValue = CInt(CConnection.DistributionType.RectangularAligned)
            CmbBotFlDistrType.SelectedValue = CInt(CConnection.DistributionType.RectangularAligned)
            CmbWebDistrType.SelectedValue = CInt(CConnection.DistributionType.RectangularAligned)

            UpdateFlangePicture(PicBoxTopFlange, TxtNbxFilaSup, CConnection.DistributionType.RectangularAligned)
            UpdateFlangePicture(PicBoxBotFlange, TxtNbxFilaInf, CConnection.DistributionType.RectangularAligned)
            UpdateWebPicture(PicBoxWeb, TxtNbxFilaWeb, CConnection.DistributionType.RectangularAligned)
        End If

        ' ResetBindings(False) re-reads the bound values without treating the schema as changed.
        ' It is applied to every binding source the page uses.
        CSezioneFaseBindingSource.ResetBindings(False)
        BindingSourceTopFlange.ResetBindings(False)
        BindingSourceWeb.ResetBindings(False)
        BindingSourceBottomFlange.ResetBindings(False)
        BindingSourceLista.ResetBindings(False)
        ' After the list binding is reset, the list selection is put back in line with the binding
        ' source's position.
        LstConnections.SelectedIndex = BindingSourceLista.Position
        CConnectMaterialsBindingSource.ResetBindings(False)

        '-----------------------------------------------
        FormPrincipale.BoltOutputToolStripMenuItem.Enabled = True

        ' Each activation sets IsInputValid back to True, whatever the last validating handler
        ' left in it.
        IsInputValid = True

    End Sub

    ''' <summary>
    ''' Adds one connection as three entries, one per list, plus a matching report option, then
    ''' selects it. If a connection was already selected, the new one copies its bolt layout.
    ''' </summary>
    Private Sub CmdAddConnections_Click(sender As Object, e As EventArgs) Handles CmdAddConnections.Click

        ' With two sections selected, the connection joins the first and second selected indices.
        ' With one selected, the same section is used at both ends. With none, or three or more,
        ' nothing is added.
        If CheckIsSelectedTwo(LstCSections) = True Then

            ConnectTopFl.Add(New CConnection( _
                                                Materials, _
                                                Sections(LstCSections.SelectedIndices(0)), _
                                                Sections(LstCSections.SelectedIndices(1)), _
                                                CConnection.ComponentType.TopFlange, _
                                                CConnection.DistributionType.RectangularAligned))

            ConnectBotFl.Add(New CConnection( _
                                                Materials, _
                                                Sections(LstCSections.SelectedIndices(0)), _
                                                Sections(LstCSections.SelectedIndices(1)), _
                                                CConnection.ComponentType.BottomFlange, _
                                                CConnection.DistributionType.RectangularAligned))

            ConnectWeb.Add(New CConnection( _
                                                Materials, _
                                                Sections(LstCSections.SelectedIndices(0)), _
                                                Sections(LstCSections.SelectedIndices(1)), _
                                                CConnection.ComponentType.Web, _
                                                CConnection.DistributionType.RectangularAligned))

        ElseIf CheckIsSelectedOne(LstCSections) = True Then

            ConnectTopFl.Add(New CConnection( _
                                               Materials, _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               CConnection.ComponentType.TopFlange, _
                                                CConnection.DistributionType.RectangularAligned))

            ConnectBotFl.Add(New CConnection( _
                                               Materials, _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               CConnection.ComponentType.BottomFlange, _
                                                CConnection.DistributionType.RectangularAligned))

            ConnectWeb.Add(New CConnection( _
                                               Materials, _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               Sections(LstCSections.SelectedIndices(0)), _
                                               CConnection.ComponentType.Web, _
                                                CConnection.DistributionType.RectangularAligned))

        Else
            ' Leaving here keeps all three lists and the report options unchanged, so they stay
            ' aligned.
            Exit Sub
        End If

        ' The report option takes the name of the new bottom-flange entry and is appended last,
        ' keeping ReportConnectOptions at the same index as the three lists.
        CType(Me.MdiParent, FormPrincipale).frmReport.ReportConnectOptions.Add(New CReportConnectOptions(ConnectBotFl(ConnectBotFl.Count - 1).Nome))

        ' Count above 1 means at least one earlier connection exists. LstConnections.SelectedIndex
        ' still points at the previously selected connection, because the list binding is reset
        ' only at the end. For example, with two existing connections and row 0 selected, the new
        ' entry at index 2 takes its layout from index 0.
        If ConnectTopFl.Count > 1 Then

            With ConnectTopFl(ConnectTopFl.Count - 1)
                .DistrType = ConnectTopFl(LstConnections.SelectedIndex).DistrType
                .StrArrayNbxFila = ConnectTopFl(LstConnections.SelectedIndex).StrArrayNbxFila
                .Nfile = ConnectTopFl(LstConnections.SelectedIndex).Nfile
                .d = ConnectTopFl(LstConnections.SelectedIndex).d
                .d0 = ConnectTopFl(LstConnections.SelectedIndex).d0
                .e1I = ConnectTopFl(LstConnections.SelectedIndex).e1I
                .p1 = ConnectTopFl(LstConnections.SelectedIndex).p1
                .e2I = ConnectTopFl(LstConnections.SelectedIndex).e2I
                .e2II = ConnectTopFl(LstConnections.SelectedIndex).e2II
                .p2 = ConnectTopFl(LstConnections.SelectedIndex).p2
                .timbSX = ConnectTopFl(LstConnections.SelectedIndex).timbSX
                .timbDX = ConnectTopFl(LstConnections.SelectedIndex).timbDX
                .tc = ConnectTopFl(LstConnections.SelectedIndex).tc

            End With

            ' The bottom flange copies the same set of fields as the top flange.
            With ConnectBotFl(ConnectBotFl.Count - 1)
                .DistrType = ConnectBotFl(LstConnections.SelectedIndex).DistrType
                .StrArrayNbxFila = ConnectBotFl(LstConnections.SelectedIndex).StrArrayNbxFila
                .Nfile = ConnectBotFl(LstConnections.SelectedIndex).Nfile
                .d = ConnectBotFl(LstConnections.SelectedIndex).d
                .d0 = ConnectBotFl(LstConnections.SelectedIndex).d0
                .e1I = ConnectBotFl(LstConnections.SelectedIndex).e1I
                .p1 = ConnectBotFl(LstConnections.SelectedIndex).p1
                .e2I = ConnectBotFl(LstConnections.SelectedIndex).e2I
                .e2II = ConnectBotFl(LstConnections.SelectedIndex).e2II
                .p2 = ConnectBotFl(LstConnections.SelectedIndex).p2
                .timbSX = ConnectBotFl(LstConnections.SelectedIndex).timbSX
                .timbDX = ConnectBotFl(LstConnections.SelectedIndex).timbDX
                .tc = ConnectBotFl(LstConnections.SelectedIndex).tc

            End With

            ' The web copies a different set from the flanges: it adds e1II and w and has no e2II.
            With ConnectWeb(ConnectWeb.Count - 1)
                .DistrType = ConnectWeb(LstConnections.SelectedIndex).DistrType
                .StrArrayNbxFila = ConnectWeb(LstConnections.SelectedIndex).StrArrayNbxFila
                .Nfile = ConnectWeb(LstConnections.SelectedIndex).Nfile
                .d = ConnectWeb(LstConnections.SelectedIndex).d
                .d0 = ConnectWeb(LstConnections.SelectedIndex).d0
                .e1I = ConnectWeb(LstConnections.SelectedIndex).e1I
                .e1II = ConnectWeb(LstConnections.SelectedIndex).e1II
                .p1 = ConnectWeb(LstConnections.SelectedIndex).p1
                .e2I = ConnectWeb(LstConnections.SelectedIndex).e2I
                .p2 = ConnectWeb(LstConnections.SelectedIndex).p2
                .w = ConnectWeb(LstConnections.SelectedIndex).w
                .timbSX = ConnectWeb(LstConnections.SelectedIndex).timbSX
                .timbDX = ConnectWeb(LstConnections.SelectedIndex).timbDX
                .tc = ConnectWeb(LstConnections.SelectedIndex).tc

            End With

        End If

        ' The list binding is reset, the selection is synced to the binding position, and then the
        ' three detail binding sources are pointed at the entries for that row.
        BindingSourceLista.ResetBindings(False)
        LstConnections.SelectedIndex = BindingSourceLista.Position
        UpdateDataSourceConnections(LstConnections.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Returns True only for exactly one selected item.
    ''' </summary>
    Function CheckIsSelectedOne(lst As ListBox) As Boolean
        If lst.SelectedItems.Count = 1 Then
            CheckIsSelectedOne = True
        Else
            CheckIsSelectedOne = False
        End If
    End Function

    ''' <summary>
    ''' Returns True only for exactly two selected items. Three or more selections fail both
    ''' helpers, so the add handler exits.
    ''' </summary>
    Function CheckIsSelectedTwo(lst As ListBox) As Boolean
        If lst.SelectedItems.Count = 2 Then
            CheckIsSelectedTwo = True
        Else
            CheckIsSelectedTwo = False
        End If
    End Function

    ''' <summary>
    ''' Removes the selected connection from all three lists and from the report options at the same
    ''' index, keeping the four collections aligned. Only the top-flange count is checked before
    ''' removing.
    ''' </summary>
    Private Sub CmdRemoveConnections_Click(sender As Object, e As EventArgs) Handles CmdRemoveConnections.Click

        If ConnectTopFl.Count > 0 Then
            ' Each list's entry is looked up by the same selected index and then removed by object
            ' reference. SelectedIndex is read again on every line, before the list binding is
            ' reset.
            ConnectTopFl.Remove(ConnectTopFl(LstConnections.SelectedIndex))
            ConnectBotFl.Remove(ConnectBotFl(LstConnections.SelectedIndex))
            ConnectWeb.Remove(ConnectWeb(LstConnections.SelectedIndex))
            With CType(Me.MdiParent, FormPrincipale).frmReport
                .ReportConnectOptions.Remove(.ReportConnectOptions(LstConnections.SelectedIndex))
            End With
            BindingSourceLista.ResetBindings(False)
            ' After removal the selection follows the binding position, and the detail bindings
            ' are refreshed for the new row.
            LstConnections.SelectedIndex = BindingSourceLista.Position
            UpdateDataSourceConnections(LstConnections.SelectedIndex)
        End If

    End Sub

    Private Sub LstConnections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstConnections.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected; that case is ignored here and in
        ' UpdateDataSourceConnections.
        If LstConnections.SelectedIndex >= 0 Then
            UpdateDataSourceConnections(LstConnections.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Points the three detail binding sources at the entries with index id, then sets the
    ''' distribution combos and pictures from those entries. A negative id changes nothing.
    ''' </summary>
    Private Sub UpdateDataSourceConnections(id As Integer)

        If id >= 0 Then

            BindingSourceTopFlange.DataSource = ConnectTopFl(id)
            BindingSourceWeb.DataSource = ConnectWeb(id)
            BindingSourceBottomFlange.DataSource = ConnectBotFl(id)

            BindingSourceTopFlange.ResetBindings(False)
            BindingSourceWeb.ResetBindings(False)
            BindingSourceBottomFlange.ResetBindings(False)

            ' The combos store the enum's integer value, so DistrType is converted with CInt
            ' before it is assigned.
            CmbTopFlDistrType.SelectedValue = CInt(ConnectTopFl(id).DistrType)
            CmbBotFlDistrType.SelectedValue = CInt(ConnectBotFl(id).DistrType)
            CmbWebDistrType.SelectedValue = CInt(ConnectWeb(id).DistrType)

            UpdateFlangePicture(PicBoxTopFlange, TxtNbxFilaSup, CmbTopFlDistrType.SelectedValue)
            UpdateFlangePicture(PicBoxBotFlange, TxtNbxFilaInf, CmbBotFlDistrType.SelectedValue)
            UpdateWebPicture(PicBoxWeb, TxtNbxFilaWeb, CmbWebDistrType.SelectedValue)

        End If

    End Sub

    ''' <summary>
    ''' Resets the shared connection materials to fixed defaults. The plate steel table is taken
    ''' from the main form's Acciaio.SteelTableWeb through DeepClone. The materials binding is then
    ''' reset so the controls show the new values.
    ''' </summary>
    Private Sub CmdDefault_Click(sender As Object, e As EventArgs) Handles CmdDefault.Click

        With Materials
            .Classe = "10.9"
            .IsTaglioParteFilet = True
            .IsAnom = False
            .SteelTablePlates = DeepClone(CType(Me.MdiParent, FormPrincipale).Acciaio.SteelTableWeb)
            .ks = 1.0
            .mu = 0.5
            .GammaM2 = 1.25
            .GammaM3SLU = 1.25
            .GammaM3SLE = 1.1
        End With

        CConnectMaterialsBindingSource.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' The two option buttons are kept mutually exclusive by hand: each click checks its own button
    ''' and clears the other.
    ''' </summary>
    Private Sub OptIsAnom_Click(sender As Object, e As EventArgs) Handles OptIsAnom.Click
        OptIsAnom.Checked = True
        OptIsAres.Checked = False
    End Sub

    Private Sub OptIsAres_Click(sender As Object, e As EventArgs) Handles OptIsAres.Click
        OptIsAnom.Checked = False
        OptIsAres.Checked = True
    End Sub

    ''' <summary>
    ''' Class indices 0 to 4 are not accepted together with category indices 1 or 2. On a clash the
    ''' user is warned and the class is moved to index 5. That change raises this handler again with
    ''' 5, which falls into the case that does nothing.
    ''' </summary>
    Private Sub CmbClasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbClasse.SelectedIndexChanged

        'Controllo sugli elementi sollecitati a compressione
        Select Case CmbClasse.SelectedIndex
            Case 0, 1, 2, 3, 4
                Select Case CmbCategory.SelectedIndex
                    Case 0
                    Case 1, 2
                        MsgBox(My.Resources.FormBoltedConnections_MsgErrore31, MsgBoxStyle.Critical, NomeApp)
                        CmbClasse.SelectedIndex = 5
                End Select
            Case 5, 6
        End Select

    End Sub

    ''' <summary>
    ''' The reverse of the class check: if category 1 or 2 is chosen while the class index is 0 to
    ''' 4, the category goes back to 0. IdCategory is written after any such reset, so it always
    ''' holds the category the combo ends up on.
    ''' </summary>
    Private Sub CmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCategory.SelectedIndexChanged

        Select Case CmbCategory.SelectedIndex
            Case 0
            Case 1, 2
                Select Case CmbClasse.SelectedIndex
                    Case 0, 1, 2, 3, 4
                        MsgBox(My.Resources.FormBoltedConnections_MsgErrore31, MsgBoxStyle.Critical, NomeApp)
                        CmbCategory.SelectedIndex = 0
                    Case 5, 6
                End Select
        End Select
        Materials.IdCategory = CmbCategory.SelectedIndex

    End Sub

    ''' <summary>
    ''' Validates a comma-separated list of bolt counts per row. Every entry must be numeric and an
    ''' integer. When the row count box holds a positive integer, the number of entries must fit the
    ''' distribution type. Trapezoidal types need exactly one entry per row, for example 3 rows with
    ''' "4,6,8". Rectangular aligned and RectangularStaggered_2 allow a single entry.
    ''' RectangularStaggered_1 needs exactly two entries that differ by 2 on flanges or by 1 on the
    ''' web. Flange entries must all be even.
    ''' </summary>
    Function CheckNbxFila(CompType As CConnection.ComponentType, TxtNFile As TextBox, TxtNbxFila As TextBox, CmbDistrType As ComboBox, ByRef MsgError As String) As Boolean

        ' Split returns one element per comma plus one, so UBound equals the number of commas. For
        ' "4,6,8", UBound is 2.
        Dim strArrayNbxFila As Object = Split(TxtNbxFila.Text, ",")
        For Each item As Object In strArrayNbxFila
            If CheckNumber(item) = False Then
                MsgError = My.Resources.FormBoltedConnections_MsgErrore1
                Return False
            End If
        Next

        For Each item As Object In strArrayNbxFila
            If IsInteger(item) = False Then
                MsgError = My.Resources.FormBoltedConnections_MsgErrore2
                Return False
            End If
        Next

        '----------------------------------------------------------------------
        If Len(TxtNFile.Text) > 0 AndAlso CheckNumber(TxtNFile.Text) = True AndAlso _
        IsInteger(TxtNFile.Text) = True AndAlso CInt(TxtNFile.Text) > 0 Then

            Select Case CmbDistrType.SelectedValue
                Case CConnection.DistributionType.TrapezoidalAligned, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    ' The two comparisons together reject any UBound other than the row count
                    ' minus one.
                    If UBound(strArrayNbxFila) < CInt(TxtNFile.Text) - 1 Or UBound(strArrayNbxFila) > CInt(TxtNFile.Text) - 1 Then
                        MsgError = My.Resources.FormBoltedConnections_MsgErrore33
                        Return False
                    End If
                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.RectangularStaggered_2
                    If UBound(strArrayNbxFila) > 0 Then
                        MsgError = My.Resources.FormBoltedConnections_MsgErrore34
                        Return False
                    End If
                Case CConnection.DistributionType.RectangularStaggered_1
                    If UBound(strArrayNbxFila) <> 1 Then
                        MsgError = My.Resources.FormBoltedConnections_MsgErrore35
                        Return False
                    End If
                    If UBound(strArrayNbxFila) = 1 Then
                        If (CompType = CConnection.ComponentType.TopFlange) Or (CompType = CConnection.ComponentType.BottomFlange) Then
                            ' The entries are strings and are converted to numbers by late-bound
                            ' subtraction. For "4,6", Abs(4 - 6) = 2 passes on a flange; for "4,5"
                            ' it fails.
                            If Math.Abs(strArrayNbxFila(0) - strArrayNbxFila(1)) <> 2 Then
                                MsgError = My.Resources.FormBoltedConnections_MsgErrore37
                                Return False
                            End If
                        Else
                            If Math.Abs(strArrayNbxFila(0) - strArrayNbxFila(1)) <> 1 Then
                                MsgError = My.Resources.FormBoltedConnections_MsgErrore39
                                Return False
                            End If
                        End If
                    End If
            End Select

            If CompType = CConnection.ComponentType.TopFlange Or CompType = CConnection.ComponentType.BottomFlange Then
                Dim IsEven As Boolean = True
                For Each el As Object In strArrayNbxFila
                    ' A non-zero remainder converts to True, so any odd entry clears IsEven.
                    If CInt(el) Mod 2 Then
                        IsEven = False
                    End If
                Next
                If IsEven = False Then
                    MsgError = My.Resources.FormBoltedConnections_MsgErrore36
                    Return False
                End If
            End If

            Return True
        End If

        ' Until the row count is a valid positive integer, only the per-entry checks above apply.
        ' The row-count box re-validates this box once it is accepted.
        Return True

    End Function

    ''' <summary>
    ''' Validates the row count box: it must be numeric and an integer. Trapezoidal distributions
    ''' also need at least 2 rows. For rectangular types no lower bound is applied here, so 0 passes
    ''' this check, while CheckNbxFila skips its count checks for such values.
    ''' </summary>
    Function CheckNFileFlanges(TxtNFile As TextBox, CmbDistrType As ComboBox, ByRef MsgError As String) As Boolean
        'Controllo di conformità dati d'input

        If CheckNumber(TxtNFile.Text) = False Then
            MsgError = My.Resources.FormBoltedConnections_MsgErrore1
            Return False
        Else
            If IsInteger(TxtNFile.Text) = False Then
                MsgError = My.Resources.FormBoltedConnections_MsgErrore2
                Return False
            Else
                ' This condition repeats the two checks already passed above, so for an integer
                ' value it is always met.
                If CheckNumber(TxtNFile.Text) = True And IsInteger(TxtNFile.Text) = True Then
                    If (CmbDistrType.SelectedValue = CConnection.DistributionType.TrapezoidalAligned _
                                Or CmbDistrType.SelectedValue = CConnection.DistributionType.TrapezoidalStaggered_1 _
                                Or CmbDistrType.SelectedValue = CConnection.DistributionType.TrapezoidalStaggered_2) Then
                        If CInt(TxtNFile.Text) < 2 Then
                            MsgError = My.Resources.FormBoltedConnections_MsgErrore38
                            Return False
                        End If
                    End If
                End If
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Shows the first error found and puts focus back on the box. The result is written to the
    ''' shared IsInputValid, replacing whatever an earlier box set.
    ''' </summary>
    Private Sub TxtNbxFilaSup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtNbxFilaSup.Validating

        Dim MsgErrore As String = ""
        If CheckNbxFila(CConnection.ComponentType.TopFlange, TxtNFileSup, TxtNbxFilaSup, CmbTopFlDistrType, MsgErrore) = False Then
            MsgBox(MsgErrore, MsgBoxStyle.Critical, NomeApp)
            TxtNbxFilaSup.Focus()
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

    ''' <summary>
    ''' After an accepted row count, the bolts-per-row box is checked again so its entry count is
    ''' compared with the new row count. On success this handler does not set IsInputValid itself;
    ''' the nested call sets it when that box has text.
    ''' </summary>
    Private Sub TxtNFileSup_Validating(sender As Object, e As CancelEventArgs) Handles TxtNFileSup.Validating

        Dim MsgErrore As String = ""
        If CheckNFileFlanges(TxtNFileSup, CmbTopFlDistrType, MsgErrore) = False Then
            MsgBox(MsgErrore, MsgBoxStyle.Critical, NomeApp)
            TxtNFileSup.Focus()
            IsInputValid = False
        Else
            TxtNFileSup.ForeColor = Color.Black
            If Len(TxtNbxFilaSup.Text) > 0 Then
                ' The nested validating handler does not read its event arguments, so Nothing is
                ' passed for them.
                TxtNbxFilaSup_Validating(TxtNbxFilaSup, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hole and edge boxes use CheckNumber, while the pitch box p1 uses CheckPosZeroNumber. In each
    ''' handler, the outcome overwrites the same IsInputValid flag.
    ''' </summary>
    Private Sub TxtdSup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtdSup.Validating

        If CheckNumber(TxtdSup.Text) = False Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore3, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

    Private Sub Txtd0Sup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtd0Sup.Validating

        If CheckNumber(Txtd0Sup.Text) = False Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore4, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

    Private Sub Txte1Sup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txte1Sup.Validating

        If CheckNumber(Txte1Sup.Text) = False Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore5, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

    Private Sub Txtp1Sup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtp1Sup.Validating

        If CheckPosZeroNumber(Txtp1Sup.Text) = False Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore11, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

    Private Sub Txte2ISup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txte2ISup.Validating

        If CheckNumber(Txte2ISup.Text) = False Then
            MsgBox(My.Resources.FormBoltedConnections_MsgErrore6, MsgBoxStyle.Critical, NomeApp)
            IsInputValid = False
        Else
            IsInputValid = True
        End If

    End Sub

End Class
