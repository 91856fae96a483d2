' Holds the load-combination grids and clipboard handling of the input form. Selecting an entry in
' CmbComb points each phase grid's BindingSource at the collection for that combination and phase,
' then refreshes the grids. GestioneDGVAggiuntivaFatica shows or hides the extra phase 3b grid and
' sets its labels. Copy and paste run from the context menu or from Ctrl+C and Ctrl+V. Each copy
' fills both the clipboard and the shared CopiedItems, CopiedNRows and CopiedNColumns fields, and
' each paste tries the clipboard before falling back to those fields. The last region splits
' separator-joined section lists and underscore-joined full section names.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToggleButton
Imports System.Text
Imports QuadeTro
Imports System.Math
Partial Public Class FormInpSollecitazioni
    Inherits System.Windows.Forms.Form




#Region "Gestione ComboBoxes"
    ''' <summary>
    ''' Indices 0-3 bind the SLUf collections, 4-7 the SLSc collections, 8-11 the SLSf collections
    ''' and 12-15 the SLF collections, with each group ordered M max, M min, V max, V min. Any index
    ''' outside 0-15, such as -1 when nothing is selected, matches no case and leaves every source
    ''' unchanged.
    ''' </summary>
    Private Sub CmbFasi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbComb.SelectedIndexChanged

        Select Case CmbComb.SelectedIndex
            Case 0
                Me.CSolleBindiSource_F1.DataSource = SLUf_InpSollF1_Mmax
                Me.CSolleBindiSource_F2a.DataSource = SLUf_InpSollF2a_Mmax
                Me.CSolleBindiSource_F2b.DataSource = SLUf_InpSollF2b_Mmax
                Me.CSolleBindiSource_F2c.DataSource = SLUf_InpSollF2c_Mmax
                Me.CSolleBindiSource_F3a.DataSource = SLUf_InpSollF3a_Mmax
                Me.CSolleBindiSource_F3b.DataSource = SLUf_InpSollF3b_Mmax

            Case 1
                Me.CSolleBindiSource_F1.DataSource = SLUf_InpSollF1_Mmin
                Me.CSolleBindiSource_F2a.DataSource = SLUf_InpSollF2a_Mmin
                Me.CSolleBindiSource_F2b.DataSource = SLUf_InpSollF2b_Mmin
                Me.CSolleBindiSource_F2c.DataSource = SLUf_InpSollF2c_Mmin
                Me.CSolleBindiSource_F3a.DataSource = SLUf_InpSollF3a_Mmin
                Me.CSolleBindiSource_F3b.DataSource = SLUf_InpSollF3b_Mmin
            Case 2
                Me.CSolleBindiSource_F1.DataSource = SLUf_InpSollF1_Vmax
                Me.CSolleBindiSource_F2a.DataSource = SLUf_InpSollF2a_Vmax
                Me.CSolleBindiSource_F2b.DataSource = SLUf_InpSollF2b_Vmax
                Me.CSolleBindiSource_F2c.DataSource = SLUf_InpSollF2c_Vmax
                Me.CSolleBindiSource_F3a.DataSource = SLUf_InpSollF3a_Vmax
                Me.CSolleBindiSource_F3b.DataSource = SLUf_InpSollF3b_Vmax
            Case 3
                Me.CSolleBindiSource_F1.DataSource = SLUf_InpSollF1_Vmin
                Me.CSolleBindiSource_F2a.DataSource = SLUf_InpSollF2a_Vmin
                Me.CSolleBindiSource_F2b.DataSource = SLUf_InpSollF2b_Vmin
                Me.CSolleBindiSource_F2c.DataSource = SLUf_InpSollF2c_Vmin
                Me.CSolleBindiSource_F3a.DataSource = SLUf_InpSollF3a_Vmin
                Me.CSolleBindiSource_F3b.DataSource = SLUf_InpSollF3b_Vmin
            Case 4
                Me.CSolleBindiSource_F1.DataSource = SLSc_InpSollF1_Mmax
                Me.CSolleBindiSource_F2a.DataSource = SLSc_InpSollF2a_Mmax
                Me.CSolleBindiSource_F2b.DataSource = SLSc_InpSollF2b_Mmax
                Me.CSolleBindiSource_F2c.DataSource = SLSc_InpSollF2c_Mmax
                Me.CSolleBindiSource_F3a.DataSource = SLSc_InpSollF3a_Mmax
                Me.CSolleBindiSource_F3b.DataSource = SLSc_InpSollF3b_Mmax

            Case 5
                Me.CSolleBindiSource_F1.DataSource = SLSc_InpSollF1_Mmin
                Me.CSolleBindiSource_F2a.DataSource = SLSc_InpSollF2a_Mmin
                Me.CSolleBindiSource_F2b.DataSource = SLSc_InpSollF2b_Mmin
                Me.CSolleBindiSource_F2c.DataSource = SLSc_InpSollF2c_Mmin
                Me.CSolleBindiSource_F3a.DataSource = SLSc_InpSollF3a_Mmin
                Me.CSolleBindiSource_F3b.DataSource = SLSc_InpSollF3b_Mmin

            Case 6
                Me.CSolleBindiSource_F1.DataSource = SLSc_InpSollF1_Vmax
                Me.CSolleBindiSource_F2a.DataSource = SLSc_InpSollF2a_Vmax
                Me.CSolleBindiSource_F2b.DataSource = SLSc_InpSollF2b_Vmax
                Me.CSolleBindiSource_F2c.DataSource = SLSc_InpSollF2c_Vmax
                Me.CSolleBindiSource_F3a.DataSource = SLSc_InpSollF3a_Vmax
                Me.CSolleBindiSource_F3b.DataSource = SLSc_InpSollF3b_Vmax

            Case 7
                Me.CSolleBindiSource_F1.DataSource = SLSc_InpSollF1_Vmin
                Me.CSolleBindiSource_F2a.DataSource = SLSc_InpSollF2a_Vmin
                Me.CSolleBindiSource_F2b.DataSource = SLSc_InpSollF2b_Vmin
                Me.CSolleBindiSource_F2c.DataSource = SLSc_InpSollF2c_Vmin
                Me.CSolleBindiSource_F3a.DataSource = SLSc_InpSollF3a_Vmin
                Me.CSolleBindiSource_F3b.DataSource = SLSc_InpSollF3b_Vmin

            ' Only cases 12-15 give the F3bmin source a collection, taking the second member of a
            ' pair: for index 12, the F3b grid gets SLF_InpSollF3b_Mmax_Mmax and F3bmin gets
            ' SLF_InpSollF3b_Mmax_Mmin. Other indices leave F3bmin bound to its earlier list, but
            ' its grid is hidden then.
            Case 12
                Me.CSolleBindiSource_F1.DataSource = SLF_InpSollF1_Mmax
                Me.CSolleBindiSource_F2a.DataSource = SLF_InpSollF2a_Mmax
                Me.CSolleBindiSource_F2b.DataSource = SLF_InpSollF2b_Mmax
                Me.CSolleBindiSource_F2c.DataSource = SLF_InpSollF2c_Mmax
                Me.CSolleBindiSource_F3a.DataSource = SLF_InpSollF3a_Mmax
                Me.CSolleBindiSource_F3b.DataSource = SLF_InpSollF3b_Mmax_Mmax
                Me.CSolleBindiSource_F3bmin.DataSource = SLF_InpSollF3b_Mmax_Mmin

            Case 13
                Me.CSolleBindiSource_F1.DataSource = SLF_InpSollF1_Mmin
                Me.CSolleBindiSource_F2a.DataSource = SLF_InpSollF2a_Mmin
                Me.CSolleBindiSource_F2b.DataSource = SLF_InpSollF2b_Mmin
                Me.CSolleBindiSource_F2c.DataSource = SLF_InpSollF2c_Mmin
                Me.CSolleBindiSource_F3a.DataSource = SLF_InpSollF3a_Mmin
                Me.CSolleBindiSource_F3b.DataSource = SLF_InpSollF3b_Mmin_Mmax
                Me.CSolleBindiSource_F3bmin.DataSource = SLF_InpSollF3b_Mmin_Mmin

            Case 14
                Me.CSolleBindiSource_F1.DataSource = SLF_InpSollF1_Vmax
                Me.CSolleBindiSource_F2a.DataSource = SLF_InpSollF2a_Vmax
                Me.CSolleBindiSource_F2b.DataSource = SLF_InpSollF2b_Vmax
                Me.CSolleBindiSource_F2c.DataSource = SLF_InpSollF2c_Vmax
                Me.CSolleBindiSource_F3a.DataSource = SLF_InpSollF3a_Vmax
                Me.CSolleBindiSource_F3b.DataSource = SLF_InpSollF3b_Vmax_Vmax
                Me.CSolleBindiSource_F3bmin.DataSource = SLF_InpSollF3b_Vmax_Vmin

            Case 15
                Me.CSolleBindiSource_F1.DataSource = SLF_InpSollF1_Vmin
                Me.CSolleBindiSource_F2a.DataSource = SLF_InpSollF2a_Vmin
                Me.CSolleBindiSource_F2b.DataSource = SLF_InpSollF2b_Vmin
                Me.CSolleBindiSource_F2c.DataSource = SLF_InpSollF2c_Vmin
                Me.CSolleBindiSource_F3a.DataSource = SLF_InpSollF3a_Vmin
                Me.CSolleBindiSource_F3b.DataSource = SLF_InpSollF3b_Vmin_Vmax
                Me.CSolleBindiSource_F3bmin.DataSource = SLF_InpSollF3b_Vmin_Vmin

            ' Select Case matches by value, so listing 8-11 after 12-15 changes nothing.
            Case 8
                Me.CSolleBindiSource_F1.DataSource = SLSf_InpSollF1_Mmax
                Me.CSolleBindiSource_F2a.DataSource = SLSf_InpSollF2a_Mmax
                Me.CSolleBindiSource_F2b.DataSource = SLSf_InpSollF2b_Mmax
                Me.CSolleBindiSource_F2c.DataSource = SLSf_InpSollF2c_Mmax
                Me.CSolleBindiSource_F3a.DataSource = SLSf_InpSollF3a_Mmax
                Me.CSolleBindiSource_F3b.DataSource = SLSf_InpSollF3b_Mmax

            Case 9
                Me.CSolleBindiSource_F1.DataSource = SLSf_InpSollF1_Mmin
                Me.CSolleBindiSource_F2a.DataSource = SLSf_InpSollF2a_Mmin
                Me.CSolleBindiSource_F2b.DataSource = SLSf_InpSollF2b_Mmin
                Me.CSolleBindiSource_F2c.DataSource = SLSf_InpSollF2c_Mmin
                Me.CSolleBindiSource_F3a.DataSource = SLSf_InpSollF3a_Mmin
                Me.CSolleBindiSource_F3b.DataSource = SLSf_InpSollF3b_Mmin

            Case 10
                Me.CSolleBindiSource_F1.DataSource = SLSf_InpSollF1_Vmax
                Me.CSolleBindiSource_F2a.DataSource = SLSf_InpSollF2a_Vmax
                Me.CSolleBindiSource_F2b.DataSource = SLSf_InpSollF2b_Vmax
                Me.CSolleBindiSource_F2c.DataSource = SLSf_InpSollF2c_Vmax
                Me.CSolleBindiSource_F3a.DataSource = SLSf_InpSollF3a_Vmax
                Me.CSolleBindiSource_F3b.DataSource = SLSf_InpSollF3b_Vmax

            Case 11
                Me.CSolleBindiSource_F1.DataSource = SLSf_InpSollF1_Vmin
                Me.CSolleBindiSource_F2a.DataSource = SLSf_InpSollF2a_Vmin
                Me.CSolleBindiSource_F2b.DataSource = SLSf_InpSollF2b_Vmin
                Me.CSolleBindiSource_F2c.DataSource = SLSf_InpSollF2c_Vmin
                Me.CSolleBindiSource_F3a.DataSource = SLSf_InpSollF3a_Vmin
                Me.CSolleBindiSource_F3b.DataSource = SLSf_InpSollF3b_Vmin

        End Select

        ' Runs after the sources are swapped, so the visibility and captions of the extra grid
        ' match the index just bound.
        GestioneDGVAggiuntivaFatica(CmbComb.SelectedIndex)

        ' ResetBindings(False) makes every bound grid reread its list. False means only the values
        ' changed, not the list's schema. All seven sources are reset, including F3bmin when its
        ' grid is hidden.
        Me.CSolleBindiSource_F1.ResetBindings(False)
        Me.CSolleBindiSource_F2a.ResetBindings(False)
        Me.CSolleBindiSource_F2b.ResetBindings(False)
        Me.CSolleBindiSource_F2c.ResetBindings(False)
        Me.CSolleBindiSource_F3a.ResetBindings(False)
        Me.CSolleBindiSource_F3b.ResetBindings(False)
        Me.CSolleBindiSource_F3bmin.ResetBindings(False)

        ' Stores the applied index in the form field after the rebinding is done.
        CurrentIdSelectedComb = CmbComb.SelectedIndex
    End Sub

    ''' <summary>
    ''' A new ResourceManager is built on each call to read the form's localized base caption of
    ''' LblF3B, so suffixes never pile up. For id 13, LblF3B becomes the base text plus " (M max)"
    ''' and LblFase3B_min becomes the base text plus " (M min)".
    ''' </summary>
    Private Sub GestioneDGVAggiuntivaFatica(id As Integer)
        Dim Resources As New System.Resources.ResourceManager("PontiEC4.FormInpSollecitazioni", GetType(FormInpSollecitazioni).Assembly)
        If id = 12 OrElse id = 13 Then
            LblFase3B_min.Visible = True
            DGVFase3bMin.Visible = True

            LblFase3B_min.ForeColor = Color.Black

            LblF3B.Text = Resources.GetString("LblF3B.Text") & " (M max)"
            LblFase3B_min.Text = Resources.GetString("LblF3B.Text") & " (M min)"
        ElseIf id = 14 OrElse id = 15 Then
            LblFase3B_min.Visible = True
            DGVFase3bMin.Visible = True

            LblFase3B_min.ForeColor = Color.Black

            LblF3B.Text = Resources.GetString("LblF3B.Text") & " (V max)"
            LblFase3B_min.Text = Resources.GetString("LblF3B.Text") & " (V min)"
        Else
            LblFase3B_min.Visible = False
            DGVFase3bMin.Visible = False

            LblF3B.Text = Resources.GetString("LblF3B.Text")
            LblFase3B_min.Text = Resources.GetString("LblF3B.Text")
        End If
    End Sub
#End Region

#Region "Copyng DGV"
    Private Sub CMnuStripDGVServCopy_Click(sender As Object, e As EventArgs) Handles CMnuStripDGVServCopy.Click
        ' The menu item's Owner is the ContextMenuStrip, and SourceControl is the control it was
        ' opened on. The cast assumes the menu is attached only to DataGridViews.
        Dim dgv As DataGridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, DataGridView)
        Copy(dgv)
    End Sub

    Private Sub CMnuStripDGVServPaste_Click(sender As Object, e As EventArgs) Handles CMnuStripDGVServPaste.Click
        Dim dgv As DataGridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, DataGridView)
        Paste(dgv)

        ' Paste writes into the underlying list, so the grid's BindingSource is reset for the grid
        ' to show the new values. This assumes DataSource is a BindingSource.
        CType(dgv.DataSource, BindingSource).ResetBindings(False)
    End Sub

    ''' <summary>
    ''' One handler serves all seven phase grids. Setting e.Handled stops the grid's own Ctrl+C
    ''' handling from also running, and every other key passes through untouched.
    ''' </summary>
    Private Sub DGVInputSegments_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVFase1.KeyDown, DGVFase2a.KeyDown, DGVFase2b.KeyDown, DGVFase2c.KeyDown, DGVFase3a.KeyDown, DGVFase3b.KeyDown, DGVFase3bMin.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.C
                    Copy(CType(sender, DataGridView))

                    e.Handled = True
                Case Keys.V
                    Paste(CType(sender, DataGridView))
                    ' The refresh is the same as in the context-menu paste, so both paste paths
                    ' show the pasted data.
                    CType(CType(sender, DataGridView).DataSource, BindingSource).ResetBindings(False)
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each copy is stored twice: as text for spreadsheet programs, and in the form's shared copy
    ''' fields, which a later paste can read if the clipboard text can't be pasted.
    ''' </summary>
    Private Sub Copy(dgv As DataGridView)
        'copy for Excel
        CopyDatagridView(dgv)

        'Copy DB
        CopySpecialDataGridView(dgv, CopiedItems, CopiedNRows, CopiedNColumns)
    End Sub

    ''' <summary>
    ''' Any exception from the clipboard paste triggers a paste from the shared copy fields. If that
    ''' also throws, the only result is an error box, and the exception is not passed on.
    ''' </summary>
    Private Sub Paste(dgv As DataGridView)
        Try
            PasteClipboard(dgv)
        Catch
            Try
                PasteSpecialDataGridView(dgv, CopiedItems, CopiedNRows, CopiedNColumns)
            Catch
                MsgBox("Data in wrong format. Impossible to paste!", MsgBoxStyle.Critical, NomeApp)
            End Try
        End Try
    End Sub
#End Region

#Region "Check Input Data"
    ''' <summary>
    ''' Splits STrSections on SepStr and compares every token with CurrentSection. The loop keeps
    ''' going after a match, and the result is True if any token is equal.
    ''' </summary>
    Public Function CheckSectionAlreadyExists(STrSections As String, CurrentSection As String) As Boolean
        Dim CurrentRes As Boolean = False
        Dim STrSec As Object = Split(STrSections, SepStr)

        For i = 0 To UBound(STrSec)
            If CurrentSection = STrSec(i) Then
                CurrentRes = True
            End If
        Next

        Return CurrentRes
    End Function

    ''' <summary>
    ''' STrSections and STrX are parallel lists, so position i of one belongs to position i of the
    ''' other. With separator ";", sections "A;B", X "0;12.5" and section "B", the match is at i =
    ''' 1, giving 12.5.
    ''' </summary>
    Public Function GetSectionX(STrSections As String, STrX As String, CurrentSection As String) As Double
        Dim CurrentX As Double

        Dim STrSec As Object = Split(STrSections, SepStr)
        Dim STrXnum As Object = Split(STrX, SepStr)

        For i = 0 To UBound(STrSec)
            If CurrentSection = STrSec(i) Then
                ' CDbl parses with the current culture. An STrX with fewer tokens than STrSections
                ' throws at a matched index past its end.
                CurrentX = CDbl(STrXnum(i))
                Exit For
            End If
        Next

        ' If no section matches, CurrentX keeps the Double default of 0.
        Return CurrentX
    End Function


    ''' <summary>
    ''' Returns the text after the first underscore. For "S1_Mid_2", TempSect(0) is "S1" with length
    ''' 2, so Mid starts at position 4 and returns "Mid_2". Without an underscore the start position
    ''' is past the end, and Mid returns an empty string.
    ''' </summary>
    Public Function GetSectionName(FullNameSection As String) As String
        Dim TempSect() As String = Split(FullNameSection, "_")

        Dim CurrentSectionName As Object = TempSect(0)
        Dim CurrentLen As Integer = Len(CurrentSectionName)
        Return Mid(FullNameSection, CurrentLen + 2)
    End Function

    ''' <summary>
    ''' Returns the text before the first underscore ("S1" for "S1_Mid_2"), or the whole string when
    ''' there is no underscore.
    ''' </summary>
    Public Function GetSegmentName(FullNameSection As String) As String
        Dim TempSect() As String = Split(FullNameSection, "_")

        Return TempSect(0)
    End Function
#End Region

End Class
