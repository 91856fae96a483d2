' Edits four shear-lag beta values for each section of a segment in a grid. The values are SLE and
' SLU, each for the sx and dx side. The InitializeComponent overload stores the segment and passes
' its section names, abscissas and the four space-separated beta strings to FillDGV, which builds
' one row per name. OK validates the grid with CeckData, joins each column back into a string, and
' writes it to the top or bottom flanges of Concio. The overload must run before OK is pressed,
' since it is the only place Concio is set. Errore and MsgErrore are index-matched between
' CeckData, InitializeLanguage and CheckErrorType.
Imports PontiEC4.Funzioni

Public Class FormGrigliaInpShearLag
    Public NomeApp As String = "PontiEC4"
    Dim Concio As CSezioneFase
    ''' <summary>
    ''' Zero selects the top flanges on OK; any other value selects the bottom flanges.
    ''' </summary>
    Dim Component As Integer
    ''' <summary>
    ''' Index 0 is set by CeckData for a non-numeric cell and index 1 for a value above 1.
    ''' </summary>
    Dim Errore(1) As Boolean
    Dim MsgErrore(1) As String
    ''' <summary>
    ''' Internal copy buffer, used by Paste when pasting from the clipboard throws.
    ''' </summary>
    Public CopiedItems As New List(Of Object)
    Public CopiedNRows As Integer
    Public CopiedNColumns As Integer
    ''' <summary>
    ''' Used both to split the incoming strings and to join the edited values, so the output
    ''' round-trips through FillDGV.
    ''' </summary>
    Dim SepStr As String = " "

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        InitializeLanguage()
    End Sub
    Public Sub InitializeComponent(ByRef inpConcio As CSezioneFase,
                                   cmpnt As Integer,
                                   StrBetaSLEsx As String,
                                   StrBetaSLEdx As String,
                                   StrBetaSLUsx As String,
                                   StrBetaSLUdx As String)


        Concio = inpConcio
        Component = cmpnt

        Dim strNomi As String = inpConcio.StringaElencoSezioni
        Dim StrX As String = inpConcio.StringaElencoAscisse

        Call FillDGV(strNomi, StrX, StrBetaSLEsx, StrBetaSLEdx, StrBetaSLUsx, StrBetaSLUdx)

    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        If CeckData(DGVInputBetaShLag) Then

            Dim StrBetaSLEsx As String = ""
            Dim StrBetaSLEdx As String = ""
            Dim StrBetaSLUsx As String = ""
            Dim StrBetaSLUdx As String = ""
            For i As Integer = 0 To DGVInputBetaShLag.RowCount - 1
                ' The separator is added after every row except the last, so rows 0.8, 0.9 and 1
                ' give "0.8 0.9 1".
                StrBetaSLEsx &= DGVInputBetaShLag("BetaSLEsx", i).Value & IIf(i < DGVInputBetaShLag.RowCount - 1, SepStr, "")
                StrBetaSLEdx &= DGVInputBetaShLag("BetaSLEdx", i).Value & IIf(i < DGVInputBetaShLag.RowCount - 1, SepStr, "")
                StrBetaSLUsx &= DGVInputBetaShLag("BetaSLUsx", i).Value & IIf(i < DGVInputBetaShLag.RowCount - 1, SepStr, "")
                StrBetaSLUdx &= DGVInputBetaShLag("BetaSLUdx", i).Value & IIf(i < DGVInputBetaShLag.RowCount - 1, SepStr, "")
            Next

            Dim SingleSLEsx As Boolean = True
            Dim SingleSLEdx As Boolean = True
            Dim SingleSLUsx As Boolean = True
            Dim SingleSLUdx As Boolean = True

            ' Each row is compared with the one before it, and any difference clears that column's
            ' flag. With zero or one rows, all four flags stay True.
            For i As Integer = 1 To DGVInputBetaShLag.RowCount - 1
                Dim BetaSLEsxi As Double = DGVInputBetaShLag("BetaSLEsx", i).Value
                Dim BetaSLEsxm1 As Double = DGVInputBetaShLag("BetaSLEsx", i - 1).Value
                Dim BetaSLEdxi As Double = DGVInputBetaShLag("BetaSLEdx", i).Value
                Dim BetaSLEdxm1 As Double = DGVInputBetaShLag("BetaSLEdx", i - 1).Value
                Dim BetaSLUsxi As Double = DGVInputBetaShLag("BetaSLUsx", i).Value
                Dim BetaSLUsxm1 As Double = DGVInputBetaShLag("BetaSLUsx", i - 1).Value
                Dim BetaSLUdxi As Double = DGVInputBetaShLag("BetaSLUdx", i).Value
                Dim BetaSLUdxm1 As Double = DGVInputBetaShLag("BetaSLUdx", i - 1).Value

                If Math.Abs(BetaSLEsxi - BetaSLEsxm1) > 0.0 Then SingleSLEsx = False
                If Math.Abs(BetaSLEdxi - BetaSLEdxm1) > 0.0 Then SingleSLEdx = False
                If Math.Abs(BetaSLUsxi - BetaSLUsxm1) > 0.0 Then SingleSLUsx = False
                If Math.Abs(BetaSLUdxi - BetaSLUdxm1) > 0.0 Then SingleSLUdx = False

            Next

            ' When a column is uniform, only its row 0 value is stored. For example, rows 0.9 and
            ' 0.9 give "0.9" rather than "0.9 0.9", which FillDGV expands back to every row.
            If Component = 0 Then
                Concio.TopFlangeSX.StringaBetaSLE = IIf(SingleSLEsx, DGVInputBetaShLag("BetaSLEsx", 0).Value, StrBetaSLEsx)
                Concio.TopFlangeDX.StringaBetaSLE = IIf(SingleSLEdx, DGVInputBetaShLag("BetaSLEdx", 0).Value, StrBetaSLEdx)
                Concio.TopFlangeSX.StringabetaSLU = IIf(SingleSLUsx, DGVInputBetaShLag("BetaSLUsx", 0).Value, StrBetaSLUsx)
                Concio.TopFlangeDX.StringabetaSLU = IIf(SingleSLUdx, DGVInputBetaShLag("BetaSLUdx", 0).Value, StrBetaSLUdx)
            Else
                Concio.BottomFlangeSX.StringaBetaSLE = IIf(SingleSLEsx, DGVInputBetaShLag("BetaSLEsx", 0).Value, StrBetaSLEsx)
                Concio.BottomFlangeDX.StringaBetaSLE = IIf(SingleSLEdx, DGVInputBetaShLag("BetaSLEdx", 0).Value, StrBetaSLEdx)
                Concio.BottomFlangeSX.StringabetaSLU = IIf(SingleSLUsx, DGVInputBetaShLag("BetaSLUsx", 0).Value, StrBetaSLUsx)
                Concio.BottomFlangeDX.StringabetaSLU = IIf(SingleSLUdx, DGVInputBetaShLag("BetaSLUdx", 0).Value, StrBetaSLUdx)
            End If
            ' The form closes only on valid data; on error it stays open after the message.
            Me.Close()
        Else
            Call CheckErrorType(Errore, MsgErrore, NomeApp)
        End If
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The number of rows comes from the name list alone. An abscissa is written only if the list
    ''' has an entry at that index.
    ''' </summary>
    Private Sub FillDGV(strNomi As String, strX As String, strBetaSLEsx As String, strBetaSLEdx As String, strBetaSLUsx As String, strBetaSLUdx As String)

        Dim strNomiV, strXv, strBetaSLEsxV, strBetaSLEdxV, strBetaSLUsxV, strBetaSLUdxV
        strNomiV = Split(strNomi, SepStr)
        strXv = Split(strX, SepStr)
        strBetaSLEsxV = Split(strBetaSLEsx, SepStr)
        strBetaSLEdxV = Split(strBetaSLEdx, SepStr)
        strBetaSLUsxV = Split(strBetaSLUsx, SepStr)
        strBetaSLUdxV = Split(strBetaSLUdx, SepStr)

        DGVInputBetaShLag.Rows.Clear()

        For j As Integer = 0 To UBound(strNomiV)
            DGVInputBetaShLag.Rows.Add()
        Next

        For j As Integer = 0 To UBound(strNomiV)
            DGVInputBetaShLag("Nome", j).Value = strNomiV(j)
            If UBound(strXv) >= j Then DGVInputBetaShLag("Ascissa", j).Value = strXv(j)
            ' A string with no separator is one value and is copied into every row. Otherwise the
            ' j-th entry is used, so the list is expected to have one entry per name.
            If UBound(strBetaSLEsxV) = 0 Then
                DGVInputBetaShLag("BetaSLEsx", j).Value = strBetaSLEsxV(0)
            Else
                DGVInputBetaShLag("BetaSLEsx", j).Value = strBetaSLEsxV(j)
            End If
            If UBound(strBetaSLEdxV) = 0 Then
                DGVInputBetaShLag("BetaSLEdx", j).Value = strBetaSLEdxV(0)
            Else
                DGVInputBetaShLag("BetaSLEdx", j).Value = strBetaSLEdxV(j)
            End If
            If UBound(strBetaSLUsxV) = 0 Then
                DGVInputBetaShLag("BetaSLUsx", j).Value = strBetaSLUsxV(0)
            Else
                DGVInputBetaShLag("BetaSLUsx", j).Value = strBetaSLUsxV(j)
            End If
            If UBound(strBetaSLUdxV) = 0 Then
                DGVInputBetaShLag("BetaSLUdx", j).Value = strBetaSLUdxV(0)
            Else
                DGVInputBetaShLag("BetaSLUdx", j).Value = strBetaSLUdxV(j)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Skips the first two columns and checks every cell after them. Each must pass CheckNumber and
    ''' be no greater than 1; exactly 1 is accepted. The loop does not stop at the first failure, so
    ''' both error flags can be set in one pass.
    ''' </summary>
    Private Function CeckData(dgv As DataGridView) As Boolean

        Dim a As Boolean = True
        For jb As Integer = 2 To dgv.ColumnCount - 1
            For i As Integer = 0 To dgv.RowCount - 1
                If CheckNumber(dgv.Item(jb, i).Value) Then
                    If dgv.Item(jb, i).Value > 1 Then
                        a = False
                        Errore(1) = True
                    End If
                Else
                    a = False
                    Errore(0) = True
                End If
            Next
        Next

        Return a

    End Function

    'COPY & PASTE
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Copy()
    End Sub
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Paste()
    End Sub
    Private Sub DGVInputBetaShLag_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVInputBetaShLag.KeyDown

        ' Ctrl+C and Ctrl+V are marked Handled so the grid's own handling does not also run.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.C
                    Copy()
                    e.Handled = True
                Case Keys.V
                    Paste()
                    e.Handled = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Fills both the system clipboard and the internal buffer, so Paste has a fallback.
    ''' </summary>
    Private Sub Copy()
        Call CopyDatagridView(Me.DGVInputBetaShLag)
        Call CopySpecialDataGridView(Me.DGVInputBetaShLag, CopiedItems, CopiedNRows, CopiedNColumns)

    End Sub
    ''' <summary>
    ''' Tries the clipboard first. If that throws, it pastes from the internal buffer. Only if both
    ''' fail is the error message shown.
    ''' </summary>
    Private Sub Paste()
        Try
            Call PasteClipboard(DGVInputBetaShLag)
        Catch
            Try
                PasteSpecialDataGridView(DGVInputBetaShLag, CopiedItems, CopiedNRows, CopiedNColumns)
            Catch ex As Exception
                MsgBox(My.Resources.FormGrigliaInpShearLag_ErrPaste, MsgBoxStyle.Critical, NomeApp)
            End Try
        End Try

    End Sub


    ''' <summary>
    ''' Message texts are placed at the same indices CeckData uses in Errore.
    ''' </summary>
    Private Sub InitializeLanguage()


        MsgErrore(0) = My.Resources.FormGrigliaInpShearLag_MsgErrore0
        MsgErrore(1) = My.Resources.FormGrigliaInpShearLag_MsgErrore1

    End Sub

End Class
