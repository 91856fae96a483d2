' Writes one stress section of an RTF report for a single load combination idComb: a caption, a
' table of σ values (and, with equivalent stress, τ values) at fixed section points, a ratio line
' with a verdict, and a block of reference stresses with a compression check. Localised labels are
' loaded first, then three flags (IsEquivalentStress, IsFatigue, IsNoteUR) fix the table size and
' header. Cell values are read from the Comb and VerComb entries of the SezF1 to SezF3b objects
' and their Crkd counterparts, with IsGrossSection choosing plain or Eff-suffixed accessors.
' Parallel style, border and merge arrays of the same shape are built and passed with the cell
' texts to RTFUtils.insertTable. The text after the table is written in a fixed order to the RTF
' stream, and the verdict s must be chosen before the ratio line that prints it.
Imports PontiEC4.Utility

Partial Module MainRtfReport

    ''' <summary>Write the report section for Tension and Stess</summary>
    ''' <remarks></remarks>
    Public Sub SectionStress(ByVal RTF As System.IO.StreamWriter, ByVal resCult As System.Globalization.CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, ByVal SezF2cCrkd As CSezioneFase, ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, ByVal ClsPerm As CCls, Optional ByVal IsGrossSection As Boolean = True, Optional ByVal IsEquivalentStress As Boolean = False, Optional ByVal IsFatigue As Boolean = False, Optional ByVal StrInfo As String = "", Optional ByVal IsNoteUR As Boolean = True, Optional ByVal IsAddTensionStiffening As Boolean = False)

        '------------------------------------------------------------------------------------
        Dim strItem(40) As String
        ' Every label is looked up with resCult, so one call writes text in a single report
        ' language. Slots 0, 1 and 36 to 40 of strItem are never filled, and nothing below reads
        ' them.
        With My.Resources.ResourceManager
            strItem(2) = .GetString("RtfSectionStress_02", resCult)
            ' Slots 3 to 8 hold the captions of the six reference-stress lines written at the end.
            ' IsFatigue swaps in resources 39 to 44, because in that mode the values come from
            ' SigmaTot_max and SigmaTot_min instead of SigmaTot or SigmaEffTot.
            If IsFatigue Then
                strItem(3) = .GetString("RtfSectionStress_39", resCult)
                strItem(4) = .GetString("RtfSectionStress_40", resCult)
                strItem(5) = .GetString("RtfSectionStress_41", resCult)
                strItem(6) = .GetString("RtfSectionStress_42", resCult)
                strItem(7) = .GetString("RtfSectionStress_43", resCult)
                strItem(8) = .GetString("RtfSectionStress_44", resCult)
            Else
                strItem(3) = .GetString("RtfSectionStress_03", resCult)
                strItem(4) = .GetString("RtfSectionStress_04", resCult)
                strItem(5) = .GetString("RtfSectionStress_05", resCult)
                strItem(6) = .GetString("RtfSectionStress_06", resCult)
                strItem(7) = .GetString("RtfSectionStress_07", resCult)
                strItem(8) = .GetString("RtfSectionStress_08", resCult)
            End If
            ' Slots 9 and 10 are the two outcomes of the compression check printed after
            ' strItem(5) and strItem(8). Slot 11 is the heading written above the reference
            ' stresses.
            strItem(9) = .GetString("RtfSectionStress_09", resCult)
            strItem(10) = .GetString("RtfSectionStress_10", resCult)
            strItem(11) = .GetString("RtfSectionStress_11", resCult)
            ' Slots 12 to 24 become header cells 1 to 13 through MatIntestazione(0, i) =
            ' strItem(11 + i), so their order must match the column order used in the body loop.
            strItem(12) = .GetString("RtfSectionStress_12", resCult)
            strItem(13) = .GetString("RtfSectionStress_13", resCult)
            strItem(14) = .GetString("RtfSectionStress_14", resCult)
            strItem(15) = .GetString("RtfSectionStress_15", resCult)
            strItem(16) = .GetString("RtfSectionStress_16", resCult)
            strItem(17) = .GetString("RtfSectionStress_17", resCult)
            strItem(18) = .GetString("RtfSectionStress_18", resCult)
            strItem(19) = .GetString("RtfSectionStress_19", resCult)
            strItem(20) = .GetString("RtfSectionStress_20", resCult)
            strItem(21) = .GetString("RtfSectionStress_21", resCult)
            strItem(22) = .GetString("RtfSectionStress_22", resCult)
            strItem(23) = .GetString("RtfSectionStress_23", resCult)
            strItem(24) = .GetString("RtfSectionStress_24", resCult)
            ' From here on, the slot number is three below the resource number, so slot 25 reads
            ' resource 28. Slots 25 to 27 are the verdict texts chosen into s, and slots 28 to 35
            ' are fatigue header cells 10 to 17. Resource 25 is not stored here; it is fetched
            ' directly later as the effective-section caption.
            strItem(25) = .GetString("RtfSectionStress_28", resCult)
            strItem(26) = .GetString("RtfSectionStress_29", resCult)
            strItem(27) = .GetString("RtfSectionStress_30", resCult)
            strItem(28) = .GetString("RtfSectionStress_31", resCult)
            strItem(29) = .GetString("RtfSectionStress_32", resCult)
            strItem(30) = .GetString("RtfSectionStress_33", resCult)
            strItem(31) = .GetString("RtfSectionStress_34", resCult)
            strItem(32) = .GetString("RtfSectionStress_35", resCult)
            strItem(33) = .GetString("RtfSectionStress_36", resCult)
            strItem(34) = .GetString("RtfSectionStress_37", resCult)
            strItem(35) = .GetString("RtfSectionStress_38", resCult)
        End With

        '------------------------------------------------------------------------------------
        Dim t As String
        ' r counts the table rows including the header row.
        Dim r As Integer
        ' c counts the table columns including the label column.
        Dim c As Integer


        ' With equivalent stress the table has 1 header + 9 σ rows + 5 τ rows = 15 rows. It has 19
        ' columns for fatigue (label, 7 shared, 11 fatigue) or 16 otherwise (label, 13 shared,
        ' SigmaId, eta1). Without equivalent stress only the 9 σ rows follow the header (r = 10),
        ' and the eta1 column is added only when IsNoteUR is set, giving 15 or 14 columns.
        If IsEquivalentStress Then
            r = 15
            If IsFatigue Then
                c = 19
            Else
                c = 16
            End If
        Else
            r = 10
            If IsNoteUR Then
                c = 15
            Else
                c = 14
            End If
        End If

        ' Holds every cell text, including the header row and label column. VB array bounds are
        ' inclusive, hence r - 1 and c - 1.
        Dim MatIntestazione(r - 1, c - 1) As String

        ' The corner cell above the row labels stays empty.
        MatIntestazione(0, 0) = ""

        If IsEquivalentStress Then
            If IsFatigue Then
                ' Fatigue header: columns 1 to 7 take slots 12 to 18, and columns 8 and 9 take
                ' slots 20 and 21, skipping slot 19. That way SezF3a and SezF3aCrkd keep the same
                ' headers as in the non-fatigue layout, where they sit one column further right
                ' after the SigmaTotF2 column. Columns 10 to 17 take slots 28 to 35.
                For i = 1 To 7
                    MatIntestazione(0, i) = strItem(11 + i)
                Next
                MatIntestazione(0, 8) = strItem(20)
                MatIntestazione(0, 9) = strItem(21)
                For i = 10 To 17
                    MatIntestazione(0, i) = strItem(18 + i)
                Next
                ' The last fatigue column holds DeltaSigmaTotF3 in the σ rows and DeltaTauTotF3 in
                ' the τ rows, so its header joins both symbols.
                MatIntestazione(0, 18) = DeltaSigma() & "," & DeltaTau()
            Else
                ' Columns 1 to 13 take slots 12 to 24. For example, column 8 gets slot 19, the
                ' header of the SigmaTotF2 column.
                For i = 1 To 13
                    MatIntestazione(0, i) = strItem(11 + i)
                Next
                MatIntestazione(0, 14) = SigmaId()
                MatIntestazione(0, 15) = eta1()
            End If
        Else
            ' Same mapping as the non-fatigue equivalent-stress header. The eta1 header exists
            ' only in the 15-column form chosen when IsNoteUR is set.
            For i = 1 To 13
                MatIntestazione(0, i) = strItem(11 + i)
            Next
            If IsNoteUR Then
                MatIntestazione(0, 14) = eta1()
            End If
        End If

        ' Rows 1 to 9 are labelled σ with subscripts counting down from 8 to 0. This matches the
        ' body loop, which writes point 8 - i into row i + 1. Each label selects the Symbol font
        ' by its font-table id, where the letter s renders as σ, and \sub ... \nosupersub
        ' subscripts only the number.
        Dim ii As Integer = 8
        For i = 1 To 9
            MatIntestazione(i, 0) = "{" & "\f" & CType(RTFUtils.getFontTableID("symbol"), String) & "s" & " " & "\sub " & CType(ii, String) & "\nosupersub}"
            ii = ii - 1
        Next

        ' Rows 10 to 14 are labelled τ4 down to τ0 in the same way. Without equivalent stress the
        ' table has only 10 rows, so these rows do not exist.
        If IsEquivalentStress Then
            ii = 4
            For i = 10 To 14
                MatIntestazione(i, 0) = "{" & "\f" & CType(RTFUtils.getFontTableID("symbol"), String) & "t" & " " & "\sub " & CType(ii, String) & "\nosupersub}"
                ii = ii - 1
            Next
        End If

        ' k is the number of decimals for every stress cell. The CoefSicSigId, CoefSicSigIdEff,
        ' eta1iLrd and eta1iEff cells are rounded to 3 instead.
        Dim k As Integer
        k = 1
        ' i takes 14 values: i = 0 to 8 fill the σ rows and i = 9 to 13 fill the τ rows, each step
        ' filling table row i + 1. For σ the data index is 8 - i, so i = 0 puts point 8 in row 1
        ' and i = 8 puts point 0 in row 9. For τ it is 13 - i, so i = 9 puts point 4 in row 10.
        For i = 0 To 9 + 4
            ' IsGrossSection picks the plain accessors; otherwise the Eff-suffixed ones are used.
            ' Both branches fill the same cells, so a column change in one must be mirrored in the
            ' other.
            If IsGrossSection Then
                '---------------------------------------------------------
                If i <= 8 Then
                    ' Columns 1 to 7 are the same in every layout: SezF1, then SezF2a, SezF2b and
                    ' SezF2c, each followed by its Crkd counterpart. Comb(idComb)(8 - i) indexes
                    ' the value returned by Comb(idComb) directly.
                    MatIntestazione(i + 1, 1) = CType(Math.Round(SezF1.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 2) = CType(Math.Round(SezF2a.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 3) = CType(Math.Round(SezF2aCrkd.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 4) = CType(Math.Round(SezF2b.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 5) = CType(Math.Round(SezF2bCrkd.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 6) = CType(Math.Round(SezF2c.Comb(idComb)(8 - i), k), String)
                    MatIntestazione(i + 1, 7) = CType(Math.Round(SezF2cCrkd.Comb(idComb)(8 - i), k), String)


                    ' Fatigue columns 8 to 18 hold SezF3a and SezF3aCrkd, then SezF3b/SezF3bCrkd
                    ' pairs for Sigma_max, Sigma_min, SigmaTot_max and SigmaTot_min, and finally
                    ' SezF3b's DeltaSigmaTotF3 alone. Column 18 exists only in the 19-column
                    ' layout, which is chosen when IsEquivalentStress is also set.
                    If IsFatigue Then
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3a.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3aCrkd.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3b.Comb(idComb).Sigma_max(8 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Sigma_max(8 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3b.Comb(idComb).Sigma_min(8 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Sigma_min(8 - i), k), String)
                        MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.Comb(idComb).SigmaTot_max(8 - i), k), String)
                        MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3bCrkd.Comb(idComb).SigmaTot_max(8 - i), k), String)
                        MatIntestazione(i + 1, 16) = CType(Math.Round(SezF3b.Comb(idComb).SigmaTot_min(8 - i), k), String)
                        MatIntestazione(i + 1, 17) = CType(Math.Round(SezF3bCrkd.Comb(idComb).SigmaTot_min(8 - i), k), String)
                        MatIntestazione(i + 1, 18) = CType(Math.Round(SezF3b.Comb(idComb).DeltaSigmaTotF3(8 - i), k), String)
                    Else
                        ' Non-fatigue columns 8 to 13 hold SezF3b's SigmaTotF2, then SezF3a,
                        ' SezF3aCrkd, SezF3b, SezF3bCrkd, and SezF3b's SigmaTotF3.
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3b.Comb(idComb).SigmaTotF2(8 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3a.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3aCrkd.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3b.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3bCrkd.Comb(idComb)(8 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3b.Comb(idComb).SigmaTotF3(8 - i), k), String)

                        ' With equivalent stress, columns 14 and 15 get SigId and CoefSicSigId.
                        ' Otherwise column 14 gets eta1iLrd only when IsNoteUR made c = 15. With
                        ' neither flag, column 14 is not written, which matches c = 14.
                        If IsEquivalentStress = True Then
                            MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.VerComb(idComb).SigId(8 - i), k), String)
                            MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3b.VerComb(idComb).CoefSicSigId(8 - i), 3), String)
                        ElseIf IsNoteUR Then
                            MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.VerComb(idComb).eta1iLrd(8 - i), 3), String)
                        End If

                    End If

                End If

                ' Runs only for i = 9 to 13 with equivalent stress, because rows 10 to 14 exist
                ' only in the 15-row layout.
                If i > 8 And IsEquivalentStress Then
                    MatIntestazione(i + 1, 1) = CType(Math.Round(SezF1.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 2) = CType(Math.Round(SezF2a.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 3) = CType(Math.Round(SezF2aCrkd.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 4) = CType(Math.Round(SezF2b.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 5) = CType(Math.Round(SezF2bCrkd.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 6) = CType(Math.Round(SezF2c.Comb(idComb).Tau(13 - i), k), String)
                    MatIntestazione(i + 1, 7) = CType(Math.Round(SezF2cCrkd.Comb(idComb).Tau(13 - i), k), String)
                    ' τ columns follow the σ layout column for column, using Tau, Tau_max,
                    ' Tau_min, TauTot_max, TauTot_min and DeltaTauTotF3.
                    If IsFatigue Then
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3a.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3aCrkd.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3b.Comb(idComb).Tau_max(13 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Tau_max(13 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3b.Comb(idComb).Tau_min(13 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Tau_min(13 - i), k), String)
                        MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.Comb(idComb).TauTot_max(13 - i), k), String)
                        MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3bCrkd.Comb(idComb).TauTot_max(13 - i), k), String)
                        MatIntestazione(i + 1, 16) = CType(Math.Round(SezF3b.Comb(idComb).TauTot_min(13 - i), k), String)
                        MatIntestazione(i + 1, 17) = CType(Math.Round(SezF3bCrkd.Comb(idComb).TauTot_min(13 - i), k), String)
                        MatIntestazione(i + 1, 18) = CType(Math.Round(SezF3b.Comb(idComb).DeltaTauTotF3(13 - i), k), String)
                    Else
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3b.Comb(idComb).TauTotF2(13 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3a.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3aCrkd.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3b.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Tau(13 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3b.Comb(idComb).TauTotF3(13 - i), k), String)
                        ' SigId and its ratio have no τ counterpart, so the τ rows leave columns
                        ' 14 and 15 blank. Both columns exist because this branch runs only in the
                        ' 16-column layout.
                        MatIntestazione(i + 1, 14) = ""
                        MatIntestazione(i + 1, 15) = ""
                    End If
                End If
            Else
                '-----------------------Effective section---------------------
                If i <= 8 Then
                    ' Same layout as the gross σ rows, but every value comes from SigmaEff and the
                    ' other Eff-suffixed accessors.
                    MatIntestazione(i + 1, 1) = CType(Math.Round(SezF1.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 2) = CType(Math.Round(SezF2a.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 3) = CType(Math.Round(SezF2aCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 4) = CType(Math.Round(SezF2b.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 5) = CType(Math.Round(SezF2bCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 6) = CType(Math.Round(SezF2c.Comb(idComb).SigmaEff(8 - i), k), String)
                    MatIntestazione(i + 1, 7) = CType(Math.Round(SezF2cCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                    If IsFatigue Then
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3a.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3aCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3b.Comb(idComb).Sigma_maxEff(8 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Sigma_maxEff(8 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3b.Comb(idComb).Sigma_minEff(8 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Sigma_minEff(8 - i), k), String)
                        MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.Comb(idComb).SigmaEffTot_max(8 - i), k), String)
                        MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3bCrkd.Comb(idComb).SigmaEffTot_max(8 - i), k), String)
                        MatIntestazione(i + 1, 16) = CType(Math.Round(SezF3b.Comb(idComb).SigmaEffTot_min(8 - i), k), String)
                        MatIntestazione(i + 1, 17) = CType(Math.Round(SezF3bCrkd.Comb(idComb).SigmaEffTot_min(8 - i), k), String)
                        MatIntestazione(i + 1, 18) = CType(Math.Round(SezF3b.Comb(idComb).DeltaSigmaEffTotF3(8 - i), k), String)
                    Else
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3b.Comb(idComb).SigmaEffTotF2(8 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3a.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3aCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3b.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3bCrkd.Comb(idComb).SigmaEff(8 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3b.Comb(idComb).SigmaEffTotF3(8 - i), k), String)
                        ' Equivalent stress shows SigIdEff and CoefSicSigIdEff. With only IsNoteUR
                        ' set, the single ratio column shows eta1iEff; both ratios are rounded to
                        ' 3 decimals.
                        If IsEquivalentStress = True Then
                            MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.VerComb(idComb).SigIdEff(8 - i), k), String)
                            MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3b.VerComb(idComb).CoefSicSigIdEff(8 - i), 3), String)
                        ElseIf IsNoteUR Then
                            MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.VerComb(idComb).eta1iEff(8 - i), 3), String)
                        End If
                    End If
                End If
                ' Effective τ rows mirror the gross τ rows, using TauEff and its max, min, total
                ' and delta variants.
                If i > 8 And IsEquivalentStress Then
                    MatIntestazione(i + 1, 1) = CType(Math.Round(SezF1.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 2) = CType(Math.Round(SezF2a.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 3) = CType(Math.Round(SezF2aCrkd.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 4) = CType(Math.Round(SezF2b.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 5) = CType(Math.Round(SezF2bCrkd.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 6) = CType(Math.Round(SezF2c.Comb(idComb).TauEff(13 - i), k), String)
                    MatIntestazione(i + 1, 7) = CType(Math.Round(SezF2cCrkd.Comb(idComb).TauEff(13 - i), k), String)
                    If IsFatigue Then
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3a.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3aCrkd.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3b.Comb(idComb).Tau_maxEff(13 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Tau_maxEff(13 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3b.Comb(idComb).Tau_minEff(13 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3bCrkd.Comb(idComb).Tau_minEff(13 - i), k), String)
                        MatIntestazione(i + 1, 14) = CType(Math.Round(SezF3b.Comb(idComb).TauEffTot_max(13 - i), k), String)
                        MatIntestazione(i + 1, 15) = CType(Math.Round(SezF3bCrkd.Comb(idComb).TauEffTot_max(13 - i), k), String)
                        MatIntestazione(i + 1, 16) = CType(Math.Round(SezF3b.Comb(idComb).TauEffTot_min(13 - i), k), String)
                        MatIntestazione(i + 1, 17) = CType(Math.Round(SezF3bCrkd.Comb(idComb).TauEffTot_min(13 - i), k), String)
                        MatIntestazione(i + 1, 18) = CType(Math.Round(SezF3b.Comb(idComb).DeltaTauEffTotF3(13 - i), k), String)
                    Else
                        MatIntestazione(i + 1, 8) = CType(Math.Round(SezF3b.Comb(idComb).TauTotEffF2(13 - i), k), String)
                        MatIntestazione(i + 1, 9) = CType(Math.Round(SezF3a.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 10) = CType(Math.Round(SezF3aCrkd.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 11) = CType(Math.Round(SezF3b.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 12) = CType(Math.Round(SezF3bCrkd.Comb(idComb).TauEff(13 - i), k), String)
                        MatIntestazione(i + 1, 13) = CType(Math.Round(SezF3b.Comb(idComb).TauTotEffF3(13 - i), k), String)
                        ' As in the gross τ rows, columns 14 and 15 stay blank.
                        MatIntestazione(i + 1, 14) = ""
                        MatIntestazione(i + 1, 15) = ""
                    End If
                End If
                '----------------------Effective section-----------------------
            End If
        Next i


        'Corpo della tabella: formattazione

        '(riga,colonna)

        Dim MatRow(r - 1, c - 1) As String
        ' Runs parallel to MatIntestazione with one entry per cell. Every cell gets "TBLR",
        ' meaning all four borders.
        Dim MatBor(r - 1, c - 1) As String
        ' Every MatTxt entry is left as an empty string.
        Dim MatTxt(r - 1, c - 1) As String
        For j As Integer = 0 To c - 1
            ' Each style string is font name; size × 10; alignment; then font flags, so a body
            ' size of 9 becomes 90. The header row is centred and italic.
            MatRow(0, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;Italic;NoStrikeout;NoUnderline"
            MatBor(0, j) = "TBLR"
            MatTxt(0, j) = ""
        Next j
        ' The label column starts at row 1, so cell (0, 0) keeps the header style set above. It is
        ' left-aligned.
        For i As Integer = 1 To r - 1
            MatRow(i, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Left;NoStrikeout;NoUnderline"
            MatBor(i, 0) = "TBLR"
            MatTxt(i, 0) = ""
        Next i
        For i As Integer = 1 To r - 1
            For j As Integer = 1 To c - 1
                ' Data cells are right-aligned so numbers line up on the right.
                MatRow(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Right;NoStrikeout;NoUnderline"
                MatBor(i, j) = "TBLR"
                MatTxt(i, j) = ""
            Next j
        Next i

        'Corpo della tabella: unione celle

        Dim MatMerge(r - 1, c) As Object
        ' MatMerge has c + 1 slots per row. Slot 0 stores the column count, slot 1 holds 1 and
        ' slots 2 to c hold 2. For c = 15 each row reads 15, 1, then fourteen 2s.
        For i As Integer = 0 To r - 1
            MatMerge(i, 0) = c
            MatMerge(i, 1) = 1
            For j As Integer = 2 To c
                MatMerge(i, j) = 2
            Next j
        Next i

        'Tabella

        If IsGrossSection Then
            ' The caption is written before the table. It uses resource 01 for the gross section
            ' and resource 25 for the effective one, followed by StrInfo and the text GetStrComb
            ' builds for idComb.
            t = My.Resources.ResourceManager.GetString("RtfSectionStress_01", resCult) & " " & StrInfo & " " & GetStrComb(idComb, resCult)
            RTFUtils.writeLine(RTF, t, True, False, False, False, "", True, True)
            '------------------------------------------------------------------------------------------
        Else
            t = My.Resources.ResourceManager.GetString("RtfSectionStress_25", resCult) & " " & StrInfo & " " & GetStrComb(idComb, resCult)
            RTFUtils.writeLine(RTF, t, True, False, False, False, "", True, True)
        End If


        ' All five arrays share the r × c shape, except MatMerge, which is one column wider. The
        ' table is drawn at width 100.0 and left-aligned.
        RTFUtils.insertTable(RTF, MatIntestazione, MatMerge, MatRow, MatBor, MatTxt, 100.0, "LEFT", 0)





        ' s is the verdict appended to the ratio line and is chosen by idComb bucket. For idComb
        ' above 11 it stays empty.
        Dim s As String = ""
        ' For idComb up to 3, a verdict on eta1 is given only for the Classe and section pairs
        ' listed; every other case gets strItem(27). For example, Classe = 4 with IsGrossSection =
        ' False picks strItem(25) when eta1 = 0.85 and strItem(26) when eta1 = 1.2.
        If idComb <= 3 Then
            ' Classe 3 is judged on the gross section when IsShearLag_SLU is False and on the
            ' effective section when it is True. Classe 4 is judged only on the effective section.
            If (SezF3b.VerComb(idComb).Classe = 3 And (IsGrossSection = True And SezF3b.IsShearLag_SLU = False)) Or
                (SezF3b.VerComb(idComb).Classe = 4 And IsGrossSection = False) Or
                (SezF3b.VerComb(idComb).Classe = 3 And IsGrossSection = False And SezF3b.IsShearLag_SLU = True) Then
                If SezF3b.VerComb(idComb).eta1 <= 1 Then
                    s = strItem(25)
                Else
                    s = strItem(26)
                End If
            Else
                s = strItem(27)
            End If
        End If

        ' For idComb 4 to 7, CoefSigIdMAX is judged only for the section matching IsShearLag_SLE:
        ' gross when it is False, effective when it is True. The other section gets strItem(27),
        ' and a ratio of exactly 1 still selects strItem(25).
        If 3 < idComb And idComb <= 7 Then
            If (IsGrossSection = True And SezF3b.IsShearLag_SLE = False) Or
                (IsGrossSection = False And SezF3b.IsShearLag_SLE = True) Then
                If SezF3b.VerComb(idComb).CoefSigIdMAX <= 1 Then
                    s = strItem(25)
                Else
                    s = strItem(26)
                End If
            Else
                s = strItem(27)
            End If
        End If

        ' idComb 8 to 11 always get strItem(27), regardless of section or class.
        If 7 < idComb And idComb <= 11 Then
            s = strItem(27)
        End If


        '------------------------------tensioni max e min di riferimento------------------------------
        Dim SMax, SMax1, SMin, SMin1 As Double
        ' Reference stresses are taken at points 8 and 5, the same points shown in rows 1 and 4 of
        ' the σ table. In fatigue mode they come from SezF3b's SigmaTot_max and SigmaTot_min, and
        ' no ratio line is written, so s is not printed.
        If IsFatigue Then
            SMax = SezF3b.Comb(idComb).SigmaTot_max(8)
            SMax1 = SezF3b.Comb(idComb).SigmaTot_max(5)
            SMin = SezF3b.Comb(idComb).SigmaTot_min(8)
            SMin1 = SezF3b.Comb(idComb).SigmaTot_min(5)
        Else
            ' Outside fatigue, the ratio line is written first and only when IsNoteUR is set. It
            ' shows CoefSigIdMAX with equivalent stress, otherwise eta1iLrdMax for the gross
            ' section or eta1iEffMax for the effective one, each rounded to 3 decimals and
            ' followed by s.
            If IsGrossSection Then
                If IsNoteUR Then
                    If IsEquivalentStress Then
                        RTFUtils.write(RTF, strItem(2) & Math.Round(SezF3b.VerComb(idComb).CoefSigIdMAX, 3) & s, False, False, False, False, False, False)
                    Else
                        RTFUtils.write(RTF, strItem(2) & Math.Round(SezF3b.VerComb(idComb).eta1iLrdMax, 3) & s, False, False, False, False, False, False)
                    End If
                End If
                ' The max pair is read from SezF2c and the min pair from SezF3b, using SigmaTot
                ' for the gross section.
                SMax = SezF2c.Comb(idComb).SigmaTot(8)
                SMax1 = SezF2c.Comb(idComb).SigmaTot(5)
                SMin = SezF3b.Comb(idComb).SigmaTot(8)
                SMin1 = SezF3b.Comb(idComb).SigmaTot(5)
            Else
                If IsNoteUR Then
                    If IsEquivalentStress Then
                        RTFUtils.write(RTF, strItem(2) & Math.Round(SezF3b.VerComb(idComb).CoefSigIdMAX, 3) & s, False, False, False, False, False, False)
                    Else
                        RTFUtils.write(RTF, strItem(2) & Math.Round(SezF3b.VerComb(idComb).eta1iEffMax, 3) & s, False, False, False, False, False, False)
                    End If
                End If
                ' Same sources as the gross case, but from SigmaEffTot.
                SMax = SezF2c.Comb(idComb).SigmaEffTot(8)
                SMax1 = SezF2c.Comb(idComb).SigmaEffTot(5)
                SMin = SezF3b.Comb(idComb).SigmaEffTot(8)
                SMin1 = SezF3b.Comb(idComb).SigmaEffTot(5)
            End If
        End If
        '------------------------------tensioni max e min di calcolo------------------------------


        RTFUtils.newLine(RTF)
        ' Six text lines follow. Each starts with a strItem caption and either shows a value
        ' rounded to 2 decimals with N_mm2(), or, in the third and sixth, the compression outcome
        ' for the pair just above.
        RTFUtils.writeLine(RTF, strItem(11), False, True, False, False, "", True, True)
        RTFUtils.write(RTF, strItem(3) & Math.Round(SMax, 2) & N_mm2(), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        RTFUtils.write(RTF, strItem(4) & Math.Round(SMax1, 2) & N_mm2(), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        ' CheckCLSIsInCompression receives both stresses of a pair plus ClsPerm.chkTopBottom and
        ' ClsPerm.fcteff; True prints strItem(9) and False prints strItem(10). The suffix depends
        ' only on chkTopBottom. IIf evaluates both branches, which costs nothing here because all
        ' of them are plain strings.
        RTFUtils.write(RTF, strItem(5) & IIf(Service.CheckCLSIsInCompression(SMax, SMax1, ClsPerm.chkTopBottom, ClsPerm.fcteff), strItem(9), strItem(10)) & IIf(ClsPerm.chkTopBottom, " ( t.,b.)", " ( m.)"), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        RTFUtils.write(RTF, strItem(6) & Math.Round(SMin, 2) & N_mm2(), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        RTFUtils.write(RTF, strItem(7) & Math.Round(SMin1, 2) & N_mm2(), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        RTFUtils.write(RTF, strItem(8) & IIf(Service.CheckCLSIsInCompression(SMin, SMin1, ClsPerm.chkTopBottom, ClsPerm.fcteff), strItem(9), strItem(10)) & IIf(ClsPerm.chkTopBottom, " ( t.,b.)", " ( m.)"), False, False, False, False, False, False) : RTFUtils.newLine(RTF)
        RTFUtils.newLine(RTF)
        ' For idComb 4 to 7 one more text is written after the blank line. It is either the
        ' FormOutput_Msg127 text with SezF3b.DeltaSigmaSf_Freq, or an empty string.
        If 3 < idComb And idComb <= 7 Then
            Dim sphr As String
            ' Repeats the check printed for the min pair, so the extra text appears only when that
            ' line shows strItem(10) and IsAddTensionStiffening is set.
            If Not (Service.CheckCLSIsInCompression(SMin, SMin1, ClsPerm.chkTopBottom, ClsPerm.fcteff)) And IsAddTensionStiffening Then 'Applicato per ammettere il criterio somma |σmin| >3fctm se irrigidimcno
                ' DeltaSigmaSf_Freq is rounded to 2 decimals and followed by N_mm2(), like the
                ' reference stresses above.
                sphr = My.Resources.FormOutput_Msg127 & "(=" & Math.Round(SezF3b.DeltaSigmaSf_Freq, 2) & N_mm2()
            Else
                sphr = ""
            End If
            RTFUtils.write(RTF, sphr, False, False, False, False, False, False)
        End If


    End Sub


End Module
