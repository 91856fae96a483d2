''' <summary>
''' Effective width of the slab (shear lag) at the sections along the girder: the spans, and for
''' each section its abscissa, position type and widths; beff = beta1 be1 + b0 + beta2 be2 (CBeff).
''' </summary>
Public Class FormCalcBeff

    Private SezBeff As New List(Of CBeff)
    Private Errore(8) As Boolean
    Private ErrMsg(8) As String
    Public NomeApp As String = "PontiEC4"

    ''' <summary>
    ''' SezCarattBeff is the caller's list: CmdOK_Click replaces its items, CmdExit leaves it as it
    ''' was.
    ''' </summary>
    Public Sub New(ByRef SezCarattBeff As List(Of CBeff))

        InitializeComponent()
        SezBeff = SezCarattBeff

    End Sub

    Private Sub FormCalcBeff_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DGVBeff.Rows.Clear()
        If SezBeff.Count > 0 Then TxtLuci.Text = SezBeff(0).StringaLuci
        For i As Integer = 0 To SezBeff.Count - 1
            With SezBeff(i)
                DGVBeff.Rows.Add(.X, Posizione.Items(.Posizione), .b0, .bsx, .bdx, Math.Round(.beff, 1))
            End With
        Next

    End Sub

    ''' <summary>
    ''' Checks the spans and each row of the grid; the flags of the errors found are set in Errore.
    ''' </summary>
    Public Function CheckData() As Boolean

        Dim IsOK As Boolean = True
        Dim Luci() As String = Split(Trim(TxtLuci.Text), " ")
        Dim Ltot As Double = 0

        For Each Luce As String In Luci
            If CheckNumber(Luce) Then
                Ltot += CDbl(Luce)
            Else
                IsOK = False
                Errore(0) = True
                ErrMsg(0) = My.Resources.FormCalcBeff_ErrMsg0
            End If
        Next

        For Each Riga As DataGridViewRow In DGVBeff.Rows
            If Not Riga.IsNewRow Then
                Dim IsRigaOK As Boolean = True
                If Not CheckPosZeroNumber(Riga.Cells("X").Value) Then
                    IsRigaOK = False
                    Errore(1) = True
                    ErrMsg(1) = My.Resources.FormCalcBeff_ErrMsg1
                ElseIf Errore(0) = False And CDbl(Riga.Cells("X").Value) > Ltot Then
                    IsRigaOK = False
                    Errore(2) = True
                    ErrMsg(2) = My.Resources.FormCalcBeff_ErrMsg2
                End If
                If Posizione.Items.IndexOf(Riga.Cells("Posizione").Value) < 0 Then
                    IsRigaOK = False
                    Errore(3) = True
                    ErrMsg(3) = My.Resources.FormCalcBeff_ErrMsg3
                End If
                If Not CheckPosZeroNumber(Riga.Cells("b0").Value) Then
                    IsRigaOK = False
                    Errore(4) = True
                    ErrMsg(4) = My.Resources.FormCalcBeff_ErrMsg4
                Else
                    ' The outstands b1 = bsx - b0/2 and b2 = bdx - b0/2 cannot be negative.
                    If Not CheckPosZeroNumber(Riga.Cells("bsx").Value) OrElse CDbl(Riga.Cells("bsx").Value) < CDbl(Riga.Cells("b0").Value) / 2 Then
                        IsRigaOK = False
                        Errore(5) = True
                        ErrMsg(5) = My.Resources.FormCalcBeff_ErrMsg5
                    End If
                    If Not CheckPosZeroNumber(Riga.Cells("bdx").Value) OrElse CDbl(Riga.Cells("bdx").Value) < CDbl(Riga.Cells("b0").Value) / 2 Then
                        IsRigaOK = False
                        Errore(6) = True
                        ErrMsg(6) = My.Resources.FormCalcBeff_ErrMsg6
                    End If
                End If
                ' A cantilever takes the first or last span with the next one (CBeff.L).
                If IsRigaOK And Posizione.Items.IndexOf(Riga.Cells("Posizione").Value) = CBeff.TipoPosizione.Sbalzo And UBound(Luci) < 1 Then
                    IsRigaOK = False
                    Errore(7) = True
                    ErrMsg(7) = My.Resources.FormCalcBeff_ErrMsg7
                End If
                ' The position must fall in a span (or near a support) that gives the length L.
                If IsRigaOK And Not Errore(0) AndAlso NuovaSezione(Riga).L = 0 Then
                    IsRigaOK = False
                    Errore(8) = True
                    ErrMsg(8) = My.Resources.FormCalcBeff_ErrMsg8
                End If
                If Not IsRigaOK Then IsOK = False
            End If
        Next

        Return IsOK

    End Function

    Private Function NuovaSezione(ByVal Riga As DataGridViewRow) As CBeff
        Return New CBeff(CDbl(Riga.Cells("X").Value), Posizione.Items.IndexOf(Riga.Cells("Posizione").Value), _
                         CDbl(Riga.Cells("b0").Value), CDbl(Riga.Cells("bsx").Value), CDbl(Riga.Cells("bdx").Value), Trim(TxtLuci.Text))
    End Function

    ''' <summary>
    ''' Fills Lista with the sections of the grid and their effective width, also shown in the grid.
    ''' </summary>
    Private Sub CalcolaBeff(ByVal Lista As List(Of CBeff))
        Lista.Clear()
        For Each Riga As DataGridViewRow In DGVBeff.Rows
            If Not Riga.IsNewRow Then
                Dim Sez As CBeff = NuovaSezione(Riga)
                Sez.CalcBeff()
                Lista.Add(Sez)
                Riga.Cells("beff").Value = Math.Round(Sez.beff, 1)
            End If
        Next
    End Sub

    Private Sub CmdCalcola_Click(sender As Object, e As EventArgs) Handles CmdCalcola.Click
        If CheckData() Then
            CalcolaBeff(New List(Of CBeff))
        Else
            Call CheckErrorType(Errore, ErrMsg, NomeApp)
        End If
    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click
        If CheckData() Then
            CalcolaBeff(SezBeff)
            Me.Close()
        Else
            Call CheckErrorType(Errore, ErrMsg, NomeApp)
        End If
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClearList_Click(sender As Object, e As EventArgs) Handles CmdClearList.Click
        DGVBeff.Rows.Clear()
    End Sub

End Class
