Public Class FormHeightVariation

    Private SectHeights As New List(Of CHeight)
    Private Errore(3) As Boolean
    Private ErrMsg(3) As String
    Public NomeApp As String = "PontiEC4"
    Public CopiedItems As New List(Of Object)
    Public CopiedNRows As Int32
    Public CopiedNColumns As Int32

    ''' <summary>
    ''' Heights is a reference type, so SectHeights shares the caller's list; changes made in
    ''' CmdOK_Click are seen by the caller, and closing with CmdExit leaves it untouched.
    ''' </summary>
    Public Sub New(ByRef Heights As List(Of CHeight))

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent().
        SectHeights = Heights

    End Sub

    Private Sub FormHeightVariation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DGVHvariation.Rows.Clear()

        If SectHeights.Count > 0 Then
            'Se sono già stati inseriti degli spessori precedentemente, li visualizzo in griglia
            For i As Integer = 0 To SectHeights.Count - 1
                DGVHvariation.Rows.Add()
            Next
            For i As Integer = 0 To SectHeights.Count - 1
                DGVHvariation("Xdistance", i).Value = SectHeights(i).X
                DGVHvariation("Hsection", i).Value = SectHeights(i).h
            Next
        End If

    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click

        If CheckXH() Then 'Check dati inseriti

            ' The caller's list is cleared only after CheckXH passes, so a failed check keeps the
            ' previous heights.
            SectHeights.Clear()

            'Il controllo non mette gli spessori in elenco, lo faccio eseguendo un contrario
            For i As Integer = 0 To DGVHvariation.RowCount - 2
                SectHeights.Add(New CHeight)
                SectHeights(i).X = DGVHvariation("Xdistance", i).Value
                SectHeights(i).h = DGVHvariation("Hsection", i).Value
            Next i

            Me.Close()    'Chiudo se non presenta Errori

        Else

            Call CheckErrorType(Errore, ErrMsg, NomeApp) 'visualizzo gli errori che ha incontrato e che ha immagazzinato

        End If

    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Function CheckXH() As Boolean

        Dim CheckXH_ As Object = True

        ' A RowCount of 2 means a single point plus the new-row entry, which is rejected; an empty
        ' grid passes and saves an empty list.
        If DGVHvariation.RowCount > 1 And DGVHvariation.RowCount <= 2 Then
            CheckXH_ = False
            Errore(2) = True
            ErrMsg(2) = My.Resources.FormHeightVariation_ErrMsg2
        End If

        'Alla fine Verifica che non sia presente come ultima riga
        For i As Integer = 0 To DGVHvariation.RowCount - 2
            If Not CheckPosZeroNumber(DGVHvariation("Xdistance", i).Value) Then
                CheckXH_ = False
                Errore(0) = True
                ErrMsg(0) = My.Resources.FormHeightVariation_ErrMsg0
            End If
            If Not CheckNumber(DGVHvariation("Hsection", i).Value) Then
                CheckXH_ = False
                Errore(1) = True
                ErrMsg(1) = My.Resources.FormHeightVariation_ErrMsg1
            End If
        Next i

        Return CheckXH_

    End Function

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click

        Call CopyDatagridView(DGVHvariation) 'Copia in appunti come testo formattato
        Call CopySpecialDataGridView(DGVHvariation, CopiedItems, CopiedNRows, CopiedNColumns)

    End Sub


    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            ' The clipboard is tried first; if that paste throws, the rows kept by the last Copy
            ' in this form are pasted instead.
            Call PasteClipboard(DGVHvariation)
        Catch
            Try 'controllo prima nell'array interno
                Call PasteSpecialDataGridView(DGVHvariation, CopiedItems, CopiedNRows, CopiedNColumns)
            Catch
                'altrimenti messaggio di errore
                MsgBox(My.Resources.FormInpGeomGriglia_ErrPaste, vbCritical, NomeApp)
            End Try

        End Try
    End Sub

    Private Sub CmdCLearList_Click(sender As Object, e As EventArgs) Handles CmdCLearList.Click

        DGVHvariation.Rows.Clear()

    End Sub

    Private Sub InsertRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertRowsToolStripMenuItem.Click


        Dim nr As Integer = DGVHvariation.SelectedRows.Count 'Numero di righe selezionate

        If nr > 0 Then
            Dim ri As Integer = DGVHvariation.SelectedRows(DGVHvariation.SelectedRows.Count - 1).Index  'Tolgo l'indice all'ultima riga selezionata
            ' As many blank rows as are selected are inserted before the row at that index.
            DGVHvariation.Rows.Insert(ri, nr)
        End If


    End Sub

    Private Sub DeleteRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowsToolStripMenuItem.Click

        For Each row As DataGridViewRow In DGVHvariation.SelectedRows
            If Not row.IsNewRow Then DGVHvariation.Rows.Remove(row)
        Next row

    End Sub


End Class
