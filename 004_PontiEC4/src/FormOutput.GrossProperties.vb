' Fills a 17-row table with geometric properties of the selected section, with one column for each
' of six phase sections read from the parent form, and lets the user copy that table. The
' option-button handlers switch the table between gross and effective properties. They act only
' when a section (and, for effective values, a combination) is selected in the lists. The gross
' routine rebuilds every row, so it can be called again each time the selection changes.
Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

#Region "Diagramma Sforzi"

    ''' <summary>
    ''' Column 0 holds the row labels and columns 1 to 6 hold phases F1, F2a, F2b, F2c, F3b and
    ''' cracked F3b. Each section supplies area, zG, Jy, eight Wy values, four Ssy values and nE.
    ''' </summary>
    Private Sub MostraCarattGeomLorde(ByVal tempIdSezione As Integer)
        Dim altredimensioni As String = ""
        Dim Sezione As CSezioneFase

        ' Rebuilding exactly 17 empty rows fixes the row indices that the writes below and the
        ' label block depend on.
        DGVCarattGeometriche.Rows.Clear()
        For i As Integer = 0 To 16
            DGVCarattGeometriche.Rows.Add()
        Next
        GrbCarattGeom.Text = My.Resources.FormOutput_Msg53


        ' CType throws if the MDI parent is not a FormPrincipale.
        With CType(MdiParent, FormPrincipale)
            ' The Select covers every value from 0 to 5, so Sezione is always assigned before it
            ' is read.
            For tempInt As Integer = 0 To 5
                Select Case tempInt
                    Case 0 : Sezione = .SezioneF1(tempIdSezione)
                    Case 1 : Sezione = .SezioneF2a(tempIdSezione)
                    Case 2 : Sezione = .SezioneF2b(tempIdSezione)
                    Case 3 : Sezione = .SezioneF2c(tempIdSezione)
                    Case 4 : Sezione = .SezioneF3b(tempIdSezione)
                    Case 5 : Sezione = .SezioneF3bCraked(tempIdSezione)
                End Select
                With Sezione
                    ' The column is offset by one because column 0 is reserved for labels.
                    DGVCarattGeometriche.Item(tempInt + 1, 0).Value = (Funzioni.EngFmt(.Area, 3))
                    DGVCarattGeometriche.Item(tempInt + 1, 1).Value = Math.Round(.zG, 2)
                    DGVCarattGeometriche.Item(tempInt + 1, 2).Value = "--"
                    DGVCarattGeometriche.Item(tempInt + 1, 3).Value = (Funzioni.EngFmt(.Jy, 3))
                    ' Wy indices 0 to 8, skipping 2, fill rows 4 to 11. For example, i=3 goes to
                    ' row 6 and i=8 goes to row 11, which matches the labels Wy,0 to Wy,8 without
                    ' Wy,2.
                    Dim tempRow As Integer = 4
                    For i As Integer = 0 To 8
                        ' In the F1 column, i=5 to 8 write "---" into rows 8 to 11 and still
                        ' advance the row, so only Wy,0, 1, 3 and 4 are shown for that phase.
                        If tempInt = 0 And i > 4 Then
                            DGVCarattGeometriche.Item(tempInt + 1, tempRow).Value = "---"
                            tempRow = tempRow + 1
                            Continue For
                        End If
                        If (i <> 2) Then
                            DGVCarattGeometriche.Item(tempInt + 1, tempRow).Value = (Funzioni.EngFmt(.Wy(i), 3))
                            tempRow = tempRow + 1
                        End If
                    Next
                    ' Ssy indices 1 to 4 map to rows 12 to 15. Index 0 is not displayed.
                    DGVCarattGeometriche.Item(tempInt + 1, 12).Value = (Funzioni.EngFmt(.Ssy(1), 3))
                    DGVCarattGeometriche.Item(tempInt + 1, 13).Value = (Funzioni.EngFmt(.Ssy(2), 3))
                    DGVCarattGeometriche.Item(tempInt + 1, 14).Value = (Funzioni.EngFmt(.Ssy(3), 3))
                    DGVCarattGeometriche.Item(tempInt + 1, 15).Value = (Funzioni.EngFmt(.Ssy(4), 3))
                    DGVCarattGeometriche.Item(tempInt + 1, 16).Value = (Funzioni.EngFmt(.nE, 3))
                End With
            Next
        End With

        ' These labels must stay aligned with the row indices written in the loop above.
        DGVCarattGeometriche.Item(0, 0).Value = ("A" & altredimensioni)
        DGVCarattGeometriche.Item(0, 1).Value = ("zG" & altredimensioni)
        DGVCarattGeometriche.Item(0, 2).Value = "DeltazG"
        DGVCarattGeometriche.Item(0, 3).Value = ("Jy" & altredimensioni)

        DGVCarattGeometriche.Item(0, 4).Value = ("Wy,0" & altredimensioni)
        DGVCarattGeometriche.Item(0, 5).Value = ("Wy,1" & altredimensioni)
        DGVCarattGeometriche.Item(0, 6).Value = ("Wy,3" & altredimensioni)
        DGVCarattGeometriche.Item(0, 7).Value = ("Wy,4" & altredimensioni)
        DGVCarattGeometriche.Item(0, 8).Value = ("Wy,5" & altredimensioni)
        DGVCarattGeometriche.Item(0, 9).Value = ("Wy,6" & altredimensioni)
        DGVCarattGeometriche.Item(0, 10).Value = ("Wy,7" & altredimensioni)
        DGVCarattGeometriche.Item(0, 11).Value = ("Wy,8" & altredimensioni)

        DGVCarattGeometriche.Item(0, 12).Value = ("Sy,1" & altredimensioni)
        DGVCarattGeometriche.Item(0, 13).Value = ("Sy,2" & altredimensioni)
        DGVCarattGeometriche.Item(0, 14).Value = ("Sy,3" & altredimensioni)
        DGVCarattGeometriche.Item(0, 15).Value = ("Sy,4" & altredimensioni)

        DGVCarattGeometriche.Item(0, 16).Value = ("nE" & altredimensioni)
    End Sub


    Private Sub CopyCMnuCarGeomItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCMnuCarGeomItem.Click
        Funzioni.CopyDatagridView(DGVCarattGeometriche)
    End Sub

    Private Sub OptIsLorde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsLorde.Click
        Dim tempIdSezione As Integer = LstSezioni.SelectedIndex

        ' SelectedIndex is -1 when no section is selected, and in that case the table is left as
        ' it is.
        If tempIdSezione > -1 Then
            If OptIsLorde.Checked Then MostraCarattGeomLorde(tempIdSezione)
        End If
    End Sub

    Private Sub OptIsEfficaci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsEfficaci.Click
        Dim tempIdComb As Integer = ListComb.SelectedIndex
        Dim tempIdSezione As Integer = LstSezioni.SelectedIndex
        If tempIdComb > -1 And tempIdSezione > -1 Then
            ' When the F3b check for this combination is flagged, the handler returns and the
            ' table keeps its previous contents.
            If CType(MdiParent, FormPrincipale).SezioneF3b(tempIdSezione).VerComb(tempIdComb).IsSezScaricaFlex Then Exit Sub
            MostraCarattGeomEfficaci(tempIdSezione, tempIdComb)
        End If
    End Sub

#End Region


End Class
