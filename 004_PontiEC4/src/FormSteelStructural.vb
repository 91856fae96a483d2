''' <summary>
''' Edits a CSteelTable's grade name and its fy and fu thickness-range tables through two grids.
''' Load copies the lists into the grids, OK rebuilds the lists from the grid rows and closes, and
''' Cancel closes without writing anything back.
''' </summary>
Public Class FormSteelStructural

    Private StTbl As New CSteelTable

    Public Sub New(inp_StTbl As CSteelTable, ComponentName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        StTbl = inp_StTbl

        Me.Text += " (" & ComponentName & ")"

    End Sub

    Private Sub FormSteelStructural_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FillTable()

    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click

        StTbl.SteelGrade = TxtSteelGrade.Text

        ' Clearing first makes OK replace the stored rows rather than append to them, which keeps
        ' the three lists index-aligned.
        StTbl.tmin_fy.Clear()
        StTbl.tmax_fy.Clear()
        StTbl.fy.Clear()

        ' Count - 2 skips the last row, the blank new-row entry of a grid that allows adding rows,
        ' so a grid holding only that row stores nothing.
        For i = 0 To DGVTableFy.Rows.Count - 2
            StTbl.tmin_fy.Add(DGVTableFy.Item("tminfy", i).Value)
            StTbl.tmax_fy.Add(DGVTableFy.Item("tmaxfy", i).Value)
            StTbl.fy.Add(DGVTableFy.Item("fy", i).Value)
        Next i

        StTbl.tmin_fu.Clear()
        StTbl.tmax_fu.Clear()
        StTbl.fu.Clear()

        For i = 0 To DGVTableFu.Rows.Count - 2
            StTbl.tmin_fu.Add(DGVTableFu.Item("tminfu", i).Value)
            StTbl.tmax_fu.Add(DGVTableFu.Item("tmaxfu", i).Value)
            StTbl.fu.Add(DGVTableFu.Item("fu", i).Value)
        Next i

        Me.Close()

    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click

        Me.Close()

    End Sub

    Private Sub FillTable()

        TxtSteelGrade.Text = StTbl.SteelGrade

        ' Relies on the grid starting empty so the added row has index i; tmin_fy and fy must be
        ' at least as long as tmax_fy.
        For i = 0 To StTbl.tmax_fy.Count - 1
            DGVTableFy.Rows.Add()
            DGVTableFy.Item("tminfy", i).Value = StTbl.tmin_fy(i)
            DGVTableFy.Item("tmaxfy", i).Value = StTbl.tmax_fy(i)
            DGVTableFy.Item("fy", i).Value = StTbl.fy(i)
        Next

        For i = 0 To StTbl.tmax_fu.Count - 1
            DGVTableFu.Rows.Add()
            DGVTableFu.Item("tminfu", i).Value = StTbl.tmin_fu(i)
            DGVTableFu.Item("tmaxfu", i).Value = StTbl.tmax_fu(i)
            DGVTableFu.Item("fu", i).Value = StTbl.fu(i)
        Next

    End Sub

End Class
