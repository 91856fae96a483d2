' Double-clicking a node in TrvSezioni loads the matching segment from ConcioInput into
' ConcioTemp, the object behind CSezioneFaseBindingSource, so the form's bound controls show that
' segment's data. A top-level node's Index is used directly as the ConcioInput index, and a child
' node uses its parent's Index, so both handlers assume the top-level nodes are in the same order
' as the entries of ConcioInput. The context-menu Paint handler uses the same level test to enable
' or disable the delete and add items just before the menu is drawn. Both handlers share
' TrvSezioni's selection, and the double-click handler also relies on ConcioTemp already existing.
Partial Public Class FormInpGeometria
    Inherits System.Windows.Forms.Form

#Region "da TREEVIEW a CLASSE, clicca su nodo"
    ''' <summary>
    ''' Finds which segment the selected node belongs to and copies that segment's values into the
    ''' existing ConcioTemp one field at a time. It never assigns a new object to ConcioTemp, so the
    ''' binding source keeps the same instance and only its values change.
    ''' </summary>
    Private Sub TrvSezioni_DoubleClick(sender As Object, e As EventArgs) Handles TrvSezioni.DoubleClick
        ' The status bar message needs MdiParent to be a FormPrincipale, so this form must be
        ' opened as its MDI child.
        CType(Me.MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpGeometria_MsgInfo11

        ' These controls are enabled before the index is resolved, so they become editable even
        ' when nothing is loaded because i stays -1.
        TxtNome.Enabled = True
        CmdAdd.Enabled = True
        TxtElencoSezioni.Enabled = True

        ' The DataSource is set again on every double-click, but it is always the same ConcioTemp
        ' instance whose fields are overwritten below.
        CSezioneFaseBindingSource.DataSource = ConcioTemp
        ' The value -1 means there is nothing to load. It stays -1 when the tree is empty or no
        ' node is selected.
        Dim i As Integer = -1
        If Me.TrvSezioni.Nodes.Count > 0 Then
            If TrvSezioni.SelectedNode IsNot Nothing Then
                ' For a Level 0 (segment) node, its own Index is the ConcioInput index. For a
                ' child node, the parent's Index is used instead; for example, double-clicking the
                ' third section under the second segment gives i = 1.
                If TrvSezioni.SelectedNode.Level = 0 Then
                    i = TrvSezioni.SelectedNode.Index
                Else
                    i = TrvSezioni.SelectedNode.Parent.Index
                End If
            Else
                i = -1
            End If
        End If
        ' When i is -1, ConcioTemp and the bindings are left as they were, so the form keeps
        ' showing the previously loaded segment.
        If i >= 0 Then
            ' Every field is copied by hand, so a field added to the segment class must also be
            ' added here. Otherwise the form will show that field's stale value from whichever
            ' segment was loaded before.
            ConcioTemp.Nome = ConcioInput(i).Nome
            ConcioTemp.StringaElencoSezioni = ConcioInput(i).StringaElencoSezioni
            ConcioTemp.StringaElencoAscisse = ConcioInput(i).StringaElencoAscisse
            ConcioTemp.StringaElencohmet = ConcioInput(i).StringaElencohmet
            'Trave
            ConcioTemp.binf = ConcioInput(i).binf
            ConcioTemp.tinf = ConcioInput(i).tinf
            ConcioTemp.IsBottomFlangeDw40 = ConcioInput(i).IsBottomFlangeDw40
            ConcioTemp.bsup = ConcioInput(i).bsup
            ConcioTemp.tsup = ConcioInput(i).tsup
            ConcioTemp.IsTopFlangeDw40 = ConcioInput(i).IsTopFlangeDw40
            ConcioTemp.IsAlwaysTfCl1 = ConcioInput(i).IsAlwaysTfCl1
            ConcioTemp.twr = ConcioInput(i).twr
            ConcioTemp.alfaw = ConcioInput(i).alfaw
            ConcioTemp.StringaElencobcls = ConcioInput(i).StringaElencobcls
            ConcioTemp.StringaElencobclsSX = ConcioInput(i).StringaElencobclsSX
            ConcioTemp.tcls = ConcioInput(i).tcls
            ConcioTemp.b1 = ConcioInput(i).b1
            ConcioTemp.hcop = ConcioInput(i).hcop
            ConcioTemp.pbsup = ConcioInput(i).pbsup
            ConcioTemp.pbinf = ConcioInput(i).pbinf
            ConcioTemp.Fisup = ConcioInput(i).Fisup
            ConcioTemp.Fiinf = ConcioInput(i).Fiinf
            ConcioTemp.csup = ConcioInput(i).csup
            ConcioTemp.cinf = ConcioInput(i).cinf
            ConcioTemp.a = ConcioInput(i).a

            'vertical stiffneners
            ConcioTemp.IsVertStiffToCheck = ConcioInput(i).IsVertStiffToCheck
            ConcioTemp.VertStiff_b1 = ConcioInput(i).VertStiff_b1
            ConcioTemp.VertStiff_t1 = ConcioInput(i).VertStiff_t1
            ConcioTemp.VertStiff_b2 = ConcioInput(i).VertStiff_b2
            ConcioTemp.VertStiff_t2 = ConcioInput(i).VertStiff_t2
            ConcioTemp.VertStiff_IsDouble = ConcioInput(i).VertStiff_IsDouble
            ConcioTemp.VertStiff_IsR = ConcioInput(i).VertStiff_IsR
            ConcioTemp.VertStiff_IsL = ConcioInput(i).VertStiff_IsL
            ConcioTemp.VertStiff_IsT = ConcioInput(i).VertStiff_IsT
            ConcioTemp.VertStiff_NoStiff = ConcioInput(i).VertStiff_NoStiff

            'sole plates
            ConcioTemp.h1 = ConcioInput(i).h1
            ConcioTemp.h2 = ConcioInput(i).h2
            ConcioTemp.bsldx = ConcioInput(i).bsldx
            ConcioTemp.tbsldx = ConcioInput(i).tbsldx
            ConcioTemp.hsldx = ConcioInput(i).hsldx
            ConcioTemp.thsldx = ConcioInput(i).thsldx
            ConcioTemp.bslsx = ConcioInput(i).bslsx
            ConcioTemp.tbslsx = ConcioInput(i).tbslsx
            ConcioTemp.hslsx = ConcioInput(i).hslsx
            ConcioTemp.thslsx = ConcioInput(i).thslsx
            ConcioTemp.IsWebSldx_NoStiff = ConcioInput(i).IsWebSldx_NoStiff
            ConcioTemp.IsWebSldx_R = ConcioInput(i).IsWebSldx_R
            ConcioTemp.IsWebSldx_L = ConcioInput(i).IsWebSldx_L
            ConcioTemp.IsWebSldx_T = ConcioInput(i).IsWebSldx_T
            ConcioTemp.IsWebSlsx_NoStiff = ConcioInput(i).IsWebSlsx_NoStiff
            ConcioTemp.IsWebSlsx_R = ConcioInput(i).IsWebSlsx_R
            ConcioTemp.IsWebSlsx_L = ConcioInput(i).IsWebSlsx_L
            ConcioTemp.IsWebSlsx_T = ConcioInput(i).IsWebSlsx_T
            ConcioTemp.IsRigidEndPost = ConcioInput(i).IsRigidEndPost

            'piolo
            ConcioTemp.NPioliMetro = ConcioInput(i).NPioliMetro
            ConcioTemp.hPioli = ConcioInput(i).hPioli
            ConcioTemp.dPioli = ConcioInput(i).dPioli


            ConcioTemp.LSelSpl = ConcioInput(i).LSelSpl
            ConcioTemp.FxelSolettaPioli = ConcioInput(i).FxelSolettaPioli

            'critical wheel load position
            ConcioTemp.LambdaS1 = ConcioInput(i).LambdaS1
            ConcioTemp.Lambda1Mom = ConcioInput(i).Lambda1Mom                'critical load position for max moment verification
            ConcioTemp.LuceLambda1Mom = ConcioInput(i).LuceLambda1Mom        'considered span in computing Lambda1Mom
            ConcioTemp.Lambda1Shear = ConcioInput(i).Lambda1Shear            'critical load position for shear in failure
            ConcioTemp.LuceLambda1Shear = ConcioInput(i).LuceLambda1Shear    'considered span in computing LambdaShear
            ConcioTemp.IsMidspanxLambda1 = ConcioInput(i).IsMidspanxLambda1
            ConcioTemp.IsSupportxLambda1 = ConcioInput(i).IsSupportxLambda1
            ConcioTemp.FattTrafficoArm = ConcioInput(i).FattTrafficoArm
            ConcioTemp.IsLam1AutoCalc = ConcioInput(i).IsLam1AutoCalc

            '============ MATERIALI  ===================
            ConcioTemp.DsigmaRs_Psup = ConcioInput(i).DsigmaRs_Psup
            ConcioTemp.GammaMf_Psup = ConcioInput(i).GammaMf_Psup
            ConcioTemp.DsigmaRs_Pinf = ConcioInput(i).DsigmaRs_Pinf
            ConcioTemp.GammaMf_Pinf = ConcioInput(i).GammaMf_Pinf
            ConcioTemp.DTauRs_Web = ConcioInput(i).DTauRs_Web
            ConcioTemp.GammaMf_Web = ConcioInput(i).GammaMf_Web

            ConcioTemp.DsigmaRsk_PPsup = ConcioInput(i).DsigmaRsk_PPsup
            ConcioTemp.GammaMf_PPsup = ConcioInput(i).GammaMf_PPsup
            ConcioTemp.tks1_PPsup = ConcioInput(i).tks1_PPsup
            ConcioTemp.tks2_PPsup = ConcioInput(i).tks2_PPsup
            ConcioTemp.eks_PPsup = ConcioInput(i).eks_PPsup

            ConcioTemp.DsigmaRsk_PPinf = ConcioInput(i).DsigmaRsk_PPinf
            ConcioTemp.GammaMf_PPinf = ConcioInput(i).GammaMf_PPinf
            ConcioTemp.tks1_PPinf = ConcioInput(i).tks1_PPinf
            ConcioTemp.tks2_PPinf = ConcioInput(i).tks2_PPinf
            ConcioTemp.eks_PPinf = ConcioInput(i).eks_PPinf

            ConcioTemp.DsigmaRs_WPsup = ConcioInput(i).DsigmaRs_WPsup
            ConcioTemp.GammaMf_WPsup = ConcioInput(i).GammaMf_WPsup
            ConcioTemp.DsigmaRs_WPinf = ConcioInput(i).DsigmaRs_WPinf
            ConcioTemp.GammaMf_WPinf = ConcioInput(i).GammaMf_WPinf

            ConcioTemp.DsigmaRs_Wz1 = ConcioInput(i).DsigmaRs_Wz1
            ConcioTemp.GammaMf_Wz1 = ConcioInput(i).GammaMf_Wz1
            ConcioTemp.z1 = ConcioInput(i).z1
            ConcioTemp.DsigmaRs_Wz2 = ConcioInput(i).DsigmaRs_Wz2
            ConcioTemp.GammaMf_Wz2 = ConcioInput(i).GammaMf_Wz2
            ConcioTemp.z2 = ConcioInput(i).z2

            ConcioTemp.DsigmaRs_VStiffW = ConcioInput(i).DsigmaRs_VStiffW
            ConcioTemp.GammaMf_VStiffW = ConcioInput(i).GammaMf_VStiffW
            ConcioTemp.DsigmaRs_VStiffPsup = ConcioInput(i).DsigmaRs_VStiffPsup
            ConcioTemp.GammaMf_VStiffPsup = ConcioInput(i).GammaMf_VStiffPsup
            ConcioTemp.DsigmaRs_VStiffPinf = ConcioInput(i).DsigmaRs_VStiffPinf
            ConcioTemp.GammaMf_VStiffPinf = ConcioInput(i).GammaMf_VStiffPinf
            ConcioTemp.DsigmaRs_LStiffW = ConcioInput(i).DsigmaRs_LStiffW
            ConcioTemp.GammaMf_LStiffW = ConcioInput(i).GammaMf_LStiffW

            ConcioTemp.IsApplyAdvOptTopFlange = ConcioInput(i).IsApplyAdvOptTopFlange
            ConcioTemp.IsApplyAdvOptBottomFlange = ConcioInput(i).IsApplyAdvOptBottomFlange
            'pannelli
            With ConcioTemp.TopFlangeSX
                .IsVshaped = ConcioInput(i).TopFlangeSX.IsVshaped
                .IsLshaped = ConcioInput(i).TopFlangeSX.IsLshaped
                .IsTshaped = ConcioInput(i).TopFlangeSX.IsTshaped
                .IsNoStiffened = ConcioInput(i).TopFlangeSX.IsNoStiffened
                .Nstiff = ConcioInput(i).TopFlangeSX.Nstiff
                .b = ConcioInput(i).TopFlangeSX.b
                .IsInternal = ConcioInput(i).TopFlangeSX.IsInternal
                .bI = ConcioInput(i).TopFlangeSX.bI
                .bII = ConcioInput(i).TopFlangeSX.bII
                .bIII = ConcioInput(i).TopFlangeSX.bIII
                .bIV = ConcioInput(i).TopFlangeSX.bIV
                .bVI = ConcioInput(i).TopFlangeSX.bVI
                .tslIII = ConcioInput(i).TopFlangeSX.tslIII
                .tslIV = ConcioInput(i).TopFlangeSX.tslIV
                .StringaBetaSLE = ConcioInput(i).TopFlangeSX.StringaBetaSLE
                .StringabetaSLU = ConcioInput(i).TopFlangeSX.StringabetaSLU
                .IsIncludeAreaStiff = ConcioInput(i).TopFlangeSX.IsIncludeAreaStiff
                .KsigmaInput = ConcioInput(i).TopFlangeSX.KsigmaInput
            End With

            With ConcioTemp.TopFlangeDX
                .IsVshaped = ConcioInput(i).TopFlangeDX.IsVshaped
                .IsLshaped = ConcioInput(i).TopFlangeDX.IsLshaped
                .IsTshaped = ConcioInput(i).TopFlangeDX.IsTshaped
                .IsNoStiffened = ConcioInput(i).TopFlangeDX.IsNoStiffened
                .Nstiff = ConcioInput(i).TopFlangeDX.Nstiff
                .b = ConcioInput(i).TopFlangeDX.b
                .IsInternal = ConcioInput(i).TopFlangeDX.IsInternal
                .bI = ConcioInput(i).TopFlangeDX.bI
                .bII = ConcioInput(i).TopFlangeDX.bII
                .bIII = ConcioInput(i).TopFlangeDX.bIII
                .bIV = ConcioInput(i).TopFlangeDX.bIV
                .bVI = ConcioInput(i).TopFlangeDX.bVI
                .tslIII = ConcioInput(i).TopFlangeDX.tslIII
                .tslIV = ConcioInput(i).TopFlangeDX.tslIV
                .StringaBetaSLE = ConcioInput(i).TopFlangeDX.StringaBetaSLE
                .StringabetaSLU = ConcioInput(i).TopFlangeDX.StringabetaSLU
                .IsIncludeAreaStiff = ConcioInput(i).TopFlangeDX.IsIncludeAreaStiff
                .KsigmaInput = ConcioInput(i).TopFlangeDX.KsigmaInput
            End With

            With ConcioTemp.BottomFlangeSX
                .IsVshaped = ConcioInput(i).BottomFlangeSX.IsVshaped
                .IsLshaped = ConcioInput(i).BottomFlangeSX.IsLshaped
                .IsTshaped = ConcioInput(i).BottomFlangeSX.IsTshaped
                .IsNoStiffened = ConcioInput(i).BottomFlangeSX.IsNoStiffened
                .Nstiff = ConcioInput(i).BottomFlangeSX.Nstiff
                .b = ConcioInput(i).BottomFlangeSX.b
                .IsInternal = ConcioInput(i).BottomFlangeSX.IsInternal
                .bI = ConcioInput(i).BottomFlangeSX.bI
                .bII = ConcioInput(i).BottomFlangeSX.bII
                .bIII = ConcioInput(i).BottomFlangeSX.bIII
                .bIV = ConcioInput(i).BottomFlangeSX.bIV
                .bVI = ConcioInput(i).BottomFlangeSX.bVI
                .tslIII = ConcioInput(i).BottomFlangeSX.tslIII
                .tslIV = ConcioInput(i).BottomFlangeSX.tslIV
                .StringaBetaSLE = ConcioInput(i).BottomFlangeSX.StringaBetaSLE
                .StringabetaSLU = ConcioInput(i).BottomFlangeSX.StringabetaSLU
                .IsIncludeAreaStiff = ConcioInput(i).BottomFlangeSX.IsIncludeAreaStiff
                .KsigmaInput = ConcioInput(i).BottomFlangeSX.KsigmaInput
            End With
            With ConcioTemp.BottomFlangeDX
                .IsVshaped = ConcioInput(i).BottomFlangeDX.IsVshaped
                .IsLshaped = ConcioInput(i).BottomFlangeDX.IsLshaped
                .IsTshaped = ConcioInput(i).BottomFlangeDX.IsTshaped
                .IsNoStiffened = ConcioInput(i).BottomFlangeDX.IsNoStiffened
                .Nstiff = ConcioInput(i).BottomFlangeDX.Nstiff
                .b = ConcioInput(i).BottomFlangeDX.b
                .IsInternal = ConcioInput(i).BottomFlangeDX.IsInternal
                .bI = ConcioInput(i).BottomFlangeDX.bI
                .bII = ConcioInput(i).BottomFlangeDX.bII
                .bIII = ConcioInput(i).BottomFlangeDX.bIII
                .bIV = ConcioInput(i).BottomFlangeDX.bIV
                .bVI = ConcioInput(i).BottomFlangeDX.bVI
                .tslIII = ConcioInput(i).BottomFlangeDX.tslIII
                .tslIV = ConcioInput(i).BottomFlangeDX.tslIV
                .StringaBetaSLE = ConcioInput(i).BottomFlangeDX.StringaBetaSLE
                .StringabetaSLU = ConcioInput(i).BottomFlangeDX.StringabetaSLU
                .IsIncludeAreaStiff = ConcioInput(i).BottomFlangeDX.IsIncludeAreaStiff
                .KsigmaInput = ConcioInput(i).BottomFlangeDX.KsigmaInput
            End With

            ' Passing False tells bound controls to re-read their values without rebuilding the
            ' property list. Because the DataSource is still the same object, the controls need
            ' this refresh to show the copied values.
            Me.CSezioneFaseBindingSource.ResetBindings(False)
        End If

    End Sub
#End Region

#Region "CMnuStripLista"

    ''' <summary>
    ''' Recomputes the menu item states every time the menu is painted, so they always match the
    ''' current selection. For example, in a tree with one segment holding two sections, selecting
    ''' the segment disables both delete and add, while selecting a section enables both.
    ''' </summary>
    Private Sub CMnuStripLista_Paint(sender As Object, e As PaintEventArgs) Handles CMnuStripLista.Paint
        'Se c'è un solo nodo padre non si può eliminare
        EliminCMnuStripListaItem.Enabled = True

        ' i is only read in the child-node branch, where it selects the parent's collection of
        ' sections.
        Dim i = -1
        ' With no selection or an empty tree, delete stays enabled because of the line above, and
        ' the add item keeps whatever state it had from the last paint.
        If TrvSezioni.Nodes.Count > 0 AndAlso TrvSezioni.SelectedNode IsNot Nothing Then

            If Me.TrvSezioni.SelectedNode.Level = 0 Then
                'Name node
                i = TrvSezioni.SelectedNode.Index
                ' The last remaining top-level segment cannot be deleted.
                If TrvSezioni.Nodes.Count = 1 Then
                    EliminCMnuStripListaItem.Enabled = False
                Else
                    EliminCMnuStripListaItem.Enabled = True
                End If
                ' Adding is offered only when a section node is selected, never on a segment node.
                AggiungiToolStripMenuItem.Enabled = False
            Else
                'sezione node
                i = TrvSezioni.SelectedNode.Parent.Index
                ' The last section under a segment cannot be deleted, so every segment keeps at
                ' least one section.
                If TrvSezioni.Nodes(i).Nodes.Count = 1 Then
                    EliminCMnuStripListaItem.Enabled = False
                Else
                    EliminCMnuStripListaItem.Enabled = True
                End If
                AggiungiToolStripMenuItem.Enabled = True
            End If
        End If

    End Sub
#End Region

End Class
