' Keeps a set of parallel per-section collections in step: OpzioniReport on frmReport plus one
' hundred input collections on frmSollec, grouped under the SLUf, SLSc, SLF and SLSf prefixes.
' RemoveClassiInpSoll takes the entry that idItem selects out of every collection,
' ClearClassiInpSoll empties them all, and RenameClassiInpSoll writes a new NomeSezione into the
' entry idItem selects in each. All three methods visit the same collections in the same order,
' starting with OpzioniReport. They treat one idItem as naming the same section in every
' collection, so any collection added to one method has to be added to the other two as well.
Imports PontiEC4.Commons
Imports ClassiOpzioni
Imports ClassiReport



Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    'Dichiarazione form figlie (usati per l'aggiunta di istanze come elementi della collection)

#Region "Collegamento classe Input Sollecitazioni"

    ''' <summary>
    ''' Removes one section from every collection. Each entry is fetched with Item(idItem) and the
    ''' element found is passed to Remove, so idItem is never handed to Remove directly. Nothing
    ''' checks idItem first and there is no rollback. If any lookup throws, OpzioniReport and the
    ''' collections already handled have lost their entry while the rest still hold it.
    ''' </summary>
    Public Sub RemoveClassiInpSoll(ByVal idItem As Integer)
        'rimuove tutti gli elementi idItem all'interno delle varie classi sulle sollecitazioni
        frmReport.OpzioniReport.Remove(frmReport.OpzioniReport.Item(idItem))

        ' The SLUf block holds four groups of six collections, suffixed F1, F2a, F2b, F2c, F3a and
        ' F3b, for Mmax, Mmin, Vmax and Vmin in that order. That makes 24 calls, and the same 24
        ' names recur in ClearClassiInpSoll and RenameClassiInpSoll.
        frmSollec.SLUf_InpSollF1_Mmax.Remove(frmSollec.SLUf_InpSollF1_Mmax.Item(idItem))
        frmSollec.SLUf_InpSollF2a_Mmax.Remove(frmSollec.SLUf_InpSollF2a_Mmax.Item(idItem))
        frmSollec.SLUf_InpSollF2b_Mmax.Remove(frmSollec.SLUf_InpSollF2b_Mmax.Item(idItem))
        frmSollec.SLUf_InpSollF2c_Mmax.Remove(frmSollec.SLUf_InpSollF2c_Mmax.Item(idItem))
        frmSollec.SLUf_InpSollF3a_Mmax.Remove(frmSollec.SLUf_InpSollF3a_Mmax.Item(idItem))
        frmSollec.SLUf_InpSollF3b_Mmax.Remove(frmSollec.SLUf_InpSollF3b_Mmax.Item(idItem))

        ' Example: with three sections loaded and idItem selecting the second, each Remove here
        ' drops that section's entry. Every collection goes from three entries to two, so the
        ' collections still match one another in length after the call.
        frmSollec.SLUf_InpSollF1_Mmin.Remove(frmSollec.SLUf_InpSollF1_Mmin.Item(idItem))
        frmSollec.SLUf_InpSollF2a_Mmin.Remove(frmSollec.SLUf_InpSollF2a_Mmin.Item(idItem))
        frmSollec.SLUf_InpSollF2b_Mmin.Remove(frmSollec.SLUf_InpSollF2b_Mmin.Item(idItem))
        frmSollec.SLUf_InpSollF2c_Mmin.Remove(frmSollec.SLUf_InpSollF2c_Mmin.Item(idItem))
        frmSollec.SLUf_InpSollF3a_Mmin.Remove(frmSollec.SLUf_InpSollF3a_Mmin.Item(idItem))
        frmSollec.SLUf_InpSollF3b_Mmin.Remove(frmSollec.SLUf_InpSollF3b_Mmin.Item(idItem))

        ' The Vmax group has the same six suffixes as the Mmax and Mmin groups. Leaving one out
        ' would keep a stale entry in that collection only, and it would then hold one more entry
        ' than its siblings.
        frmSollec.SLUf_InpSollF1_Vmax.Remove(frmSollec.SLUf_InpSollF1_Vmax.Item(idItem))
        frmSollec.SLUf_InpSollF2a_Vmax.Remove(frmSollec.SLUf_InpSollF2a_Vmax.Item(idItem))
        frmSollec.SLUf_InpSollF2b_Vmax.Remove(frmSollec.SLUf_InpSollF2b_Vmax.Item(idItem))
        frmSollec.SLUf_InpSollF2c_Vmax.Remove(frmSollec.SLUf_InpSollF2c_Vmax.Item(idItem))
        frmSollec.SLUf_InpSollF3a_Vmax.Remove(frmSollec.SLUf_InpSollF3a_Vmax.Item(idItem))
        frmSollec.SLUf_InpSollF3b_Vmax.Remove(frmSollec.SLUf_InpSollF3b_Vmax.Item(idItem))

        ' The Vmin group closes the SLUf block. Up to here, 25 collections have changed, counting
        ' OpzioniReport.
        frmSollec.SLUf_InpSollF1_Vmin.Remove(frmSollec.SLUf_InpSollF1_Vmin.Item(idItem))
        frmSollec.SLUf_InpSollF2a_Vmin.Remove(frmSollec.SLUf_InpSollF2a_Vmin.Item(idItem))
        frmSollec.SLUf_InpSollF2b_Vmin.Remove(frmSollec.SLUf_InpSollF2b_Vmin.Item(idItem))
        frmSollec.SLUf_InpSollF2c_Vmin.Remove(frmSollec.SLUf_InpSollF2c_Vmin.Item(idItem))
        frmSollec.SLUf_InpSollF3a_Vmin.Remove(frmSollec.SLUf_InpSollF3a_Vmin.Item(idItem))
        frmSollec.SLUf_InpSollF3b_Vmin.Remove(frmSollec.SLUf_InpSollF3b_Vmin.Item(idItem))


        ' The SLSc block has exactly the same shape as SLUf: four groups of six, 24 collections in
        ' all, in the same suffix order.
        frmSollec.SLSc_InpSollF1_Mmax.Remove(frmSollec.SLSc_InpSollF1_Mmax.Item(idItem))
        frmSollec.SLSc_InpSollF2a_Mmax.Remove(frmSollec.SLSc_InpSollF2a_Mmax.Item(idItem))
        frmSollec.SLSc_InpSollF2b_Mmax.Remove(frmSollec.SLSc_InpSollF2b_Mmax.Item(idItem))
        frmSollec.SLSc_InpSollF2c_Mmax.Remove(frmSollec.SLSc_InpSollF2c_Mmax.Item(idItem))
        frmSollec.SLSc_InpSollF3a_Mmax.Remove(frmSollec.SLSc_InpSollF3a_Mmax.Item(idItem))
        frmSollec.SLSc_InpSollF3b_Mmax.Remove(frmSollec.SLSc_InpSollF3b_Mmax.Item(idItem))

        ' Each call repeats the Item lookup on its own collection rather than reusing one fetched
        ' element. Every collection holds its own entry object for the section, so the element
        ' found in one list is not the one to remove from another.
        frmSollec.SLSc_InpSollF1_Mmin.Remove(frmSollec.SLSc_InpSollF1_Mmin.Item(idItem))
        frmSollec.SLSc_InpSollF2a_Mmin.Remove(frmSollec.SLSc_InpSollF2a_Mmin.Item(idItem))
        frmSollec.SLSc_InpSollF2b_Mmin.Remove(frmSollec.SLSc_InpSollF2b_Mmin.Item(idItem))
        frmSollec.SLSc_InpSollF2c_Mmin.Remove(frmSollec.SLSc_InpSollF2c_Mmin.Item(idItem))
        frmSollec.SLSc_InpSollF3a_Mmin.Remove(frmSollec.SLSc_InpSollF3a_Mmin.Item(idItem))
        frmSollec.SLSc_InpSollF3b_Mmin.Remove(frmSollec.SLSc_InpSollF3b_Mmin.Item(idItem))

        ' The SLSc Vmax group uses the same six suffixes and the same idItem as above.
        frmSollec.SLSc_InpSollF1_Vmax.Remove(frmSollec.SLSc_InpSollF1_Vmax.Item(idItem))
        frmSollec.SLSc_InpSollF2a_Vmax.Remove(frmSollec.SLSc_InpSollF2a_Vmax.Item(idItem))
        frmSollec.SLSc_InpSollF2b_Vmax.Remove(frmSollec.SLSc_InpSollF2b_Vmax.Item(idItem))
        frmSollec.SLSc_InpSollF2c_Vmax.Remove(frmSollec.SLSc_InpSollF2c_Vmax.Item(idItem))
        frmSollec.SLSc_InpSollF3a_Vmax.Remove(frmSollec.SLSc_InpSollF3a_Vmax.Item(idItem))
        frmSollec.SLSc_InpSollF3b_Vmax.Remove(frmSollec.SLSc_InpSollF3b_Vmax.Item(idItem))

        ' This is the last SLSc group. After it, 49 of the 101 collections have had their entry
        ' removed.
        frmSollec.SLSc_InpSollF1_Vmin.Remove(frmSollec.SLSc_InpSollF1_Vmin.Item(idItem))
        frmSollec.SLSc_InpSollF2a_Vmin.Remove(frmSollec.SLSc_InpSollF2a_Vmin.Item(idItem))
        frmSollec.SLSc_InpSollF2b_Vmin.Remove(frmSollec.SLSc_InpSollF2b_Vmin.Item(idItem))
        frmSollec.SLSc_InpSollF2c_Vmin.Remove(frmSollec.SLSc_InpSollF2c_Vmin.Item(idItem))
        frmSollec.SLSc_InpSollF3a_Vmin.Remove(frmSollec.SLSc_InpSollF3a_Vmin.Item(idItem))
        frmSollec.SLSc_InpSollF3b_Vmin.Remove(frmSollec.SLSc_InpSollF3b_Vmin.Item(idItem))

        ' The SLF block differs from the other three: F3b is split into two collections per group.
        ' This gives seven collections per group and 28 in the block instead of 24.
        frmSollec.SLF_InpSollF1_Mmax.Remove(frmSollec.SLF_InpSollF1_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF2a_Mmax.Remove(frmSollec.SLF_InpSollF2a_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF2b_Mmax.Remove(frmSollec.SLF_InpSollF2b_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF2c_Mmax.Remove(frmSollec.SLF_InpSollF2c_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF3a_Mmax.Remove(frmSollec.SLF_InpSollF3a_Mmax.Item(idItem))
        ' Under Mmax, F3b is split into a _Mmax and a _Mmin variant. Both must lose their entry,
        ' or one of them would keep an extra section compared with its siblings.
        frmSollec.SLF_InpSollF3b_Mmax_Mmax.Remove(frmSollec.SLF_InpSollF3b_Mmax_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF3b_Mmax_Mmin.Remove(frmSollec.SLF_InpSollF3b_Mmax_Mmin.Item(idItem))

        ' The Mmin group follows the same seven-collection pattern, and its F3b pair is again
        ' suffixed _Mmax and _Mmin.
        frmSollec.SLF_InpSollF1_Mmin.Remove(frmSollec.SLF_InpSollF1_Mmin.Item(idItem))
        frmSollec.SLF_InpSollF2a_Mmin.Remove(frmSollec.SLF_InpSollF2a_Mmin.Item(idItem))
        frmSollec.SLF_InpSollF2b_Mmin.Remove(frmSollec.SLF_InpSollF2b_Mmin.Item(idItem))
        frmSollec.SLF_InpSollF2c_Mmin.Remove(frmSollec.SLF_InpSollF2c_Mmin.Item(idItem))
        frmSollec.SLF_InpSollF3a_Mmin.Remove(frmSollec.SLF_InpSollF3a_Mmin.Item(idItem))
        ' The two F3b variants of the Mmin group are removed one after the other, in the same
        ' order used in the Clear and Rename methods.
        frmSollec.SLF_InpSollF3b_Mmin_Mmax.Remove(frmSollec.SLF_InpSollF3b_Mmin_Mmax.Item(idItem))
        frmSollec.SLF_InpSollF3b_Mmin_Mmin.Remove(frmSollec.SLF_InpSollF3b_Mmin_Mmin.Item(idItem))

        ' In the V groups, the split F3b collections are suffixed _Vmax and _Vmin rather than
        ' _Mmax and _Mmin.
        frmSollec.SLF_InpSollF1_Vmax.Remove(frmSollec.SLF_InpSollF1_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF2a_Vmax.Remove(frmSollec.SLF_InpSollF2a_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF2b_Vmax.Remove(frmSollec.SLF_InpSollF2b_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF2c_Vmax.Remove(frmSollec.SLF_InpSollF2c_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF3a_Vmax.Remove(frmSollec.SLF_InpSollF3a_Vmax.Item(idItem))
        ' Both F3b variants under Vmax need their entry removed, just as under the M groups.
        frmSollec.SLF_InpSollF3b_Vmax_Vmax.Remove(frmSollec.SLF_InpSollF3b_Vmax_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF3b_Vmax_Vmin.Remove(frmSollec.SLF_InpSollF3b_Vmax_Vmin.Item(idItem))

        ' The Vmin group ends the SLF block, which brings the total to 77 collections handled.
        frmSollec.SLF_InpSollF1_Vmin.Remove(frmSollec.SLF_InpSollF1_Vmin.Item(idItem))
        frmSollec.SLF_InpSollF2a_Vmin.Remove(frmSollec.SLF_InpSollF2a_Vmin.Item(idItem))
        frmSollec.SLF_InpSollF2b_Vmin.Remove(frmSollec.SLF_InpSollF2b_Vmin.Item(idItem))
        frmSollec.SLF_InpSollF2c_Vmin.Remove(frmSollec.SLF_InpSollF2c_Vmin.Item(idItem))
        frmSollec.SLF_InpSollF3a_Vmin.Remove(frmSollec.SLF_InpSollF3a_Vmin.Item(idItem))
        ' These are the last two split collections. No other prefix has a doubled F3b.
        frmSollec.SLF_InpSollF3b_Vmin_Vmax.Remove(frmSollec.SLF_InpSollF3b_Vmin_Vmax.Item(idItem))
        frmSollec.SLF_InpSollF3b_Vmin_Vmin.Remove(frmSollec.SLF_InpSollF3b_Vmin_Vmin.Item(idItem))

        ' The SLSf block returns to the six-per-group shape used by SLUf and SLSc.
        frmSollec.SLSf_InpSollF1_Mmax.Remove(frmSollec.SLSf_InpSollF1_Mmax.Item(idItem))
        frmSollec.SLSf_InpSollF2a_Mmax.Remove(frmSollec.SLSf_InpSollF2a_Mmax.Item(idItem))
        frmSollec.SLSf_InpSollF2b_Mmax.Remove(frmSollec.SLSf_InpSollF2b_Mmax.Item(idItem))
        frmSollec.SLSf_InpSollF2c_Mmax.Remove(frmSollec.SLSf_InpSollF2c_Mmax.Item(idItem))
        frmSollec.SLSf_InpSollF3a_Mmax.Remove(frmSollec.SLSf_InpSollF3a_Mmax.Item(idItem))
        frmSollec.SLSf_InpSollF3b_Mmax.Remove(frmSollec.SLSf_InpSollF3b_Mmax.Item(idItem))

        ' The Mmin group of SLSf uses the same six suffixes and repeats the same Item-then-Remove
        ' step.
        frmSollec.SLSf_InpSollF1_Mmin.Remove(frmSollec.SLSf_InpSollF1_Mmin.Item(idItem))
        frmSollec.SLSf_InpSollF2a_Mmin.Remove(frmSollec.SLSf_InpSollF2a_Mmin.Item(idItem))
        frmSollec.SLSf_InpSollF2b_Mmin.Remove(frmSollec.SLSf_InpSollF2b_Mmin.Item(idItem))
        frmSollec.SLSf_InpSollF2c_Mmin.Remove(frmSollec.SLSf_InpSollF2c_Mmin.Item(idItem))
        frmSollec.SLSf_InpSollF3a_Mmin.Remove(frmSollec.SLSf_InpSollF3a_Mmin.Item(idItem))
        frmSollec.SLSf_InpSollF3b_Mmin.Remove(frmSollec.SLSf_InpSollF3b_Mmin.Item(idItem))

        ' The SLSf Vmax group has six collections, in the same order as in the other blocks.
        frmSollec.SLSf_InpSollF1_Vmax.Remove(frmSollec.SLSf_InpSollF1_Vmax.Item(idItem))
        frmSollec.SLSf_InpSollF2a_Vmax.Remove(frmSollec.SLSf_InpSollF2a_Vmax.Item(idItem))
        frmSollec.SLSf_InpSollF2b_Vmax.Remove(frmSollec.SLSf_InpSollF2b_Vmax.Item(idItem))
        frmSollec.SLSf_InpSollF2c_Vmax.Remove(frmSollec.SLSf_InpSollF2c_Vmax.Item(idItem))
        frmSollec.SLSf_InpSollF3a_Vmax.Remove(frmSollec.SLSf_InpSollF3a_Vmax.Item(idItem))
        frmSollec.SLSf_InpSollF3b_Vmax.Remove(frmSollec.SLSf_InpSollF3b_Vmax.Item(idItem))

        ' This is the final group. Once it finishes without an exception, all 101 collections have
        ' shrunk by one entry together.
        frmSollec.SLSf_InpSollF1_Vmin.Remove(frmSollec.SLSf_InpSollF1_Vmin.Item(idItem))
        frmSollec.SLSf_InpSollF2a_Vmin.Remove(frmSollec.SLSf_InpSollF2a_Vmin.Item(idItem))
        frmSollec.SLSf_InpSollF2b_Vmin.Remove(frmSollec.SLSf_InpSollF2b_Vmin.Item(idItem))
        frmSollec.SLSf_InpSollF2c_Vmin.Remove(frmSollec.SLSf_InpSollF2c_Vmin.Item(idItem))
        frmSollec.SLSf_InpSollF3a_Vmin.Remove(frmSollec.SLSf_InpSollF3a_Vmin.Item(idItem))
        frmSollec.SLSf_InpSollF3b_Vmin.Remove(frmSollec.SLSf_InpSollF3b_Vmin.Item(idItem))

    End Sub

    ''' <summary>
    ''' Empties every collection without using any index, so it cannot fail on a bad idItem the way
    ''' Remove and Rename can. Afterwards every collection holds zero entries, which is a matched
    ''' state for the next sections to be added in step. It visits the same 101 collections in the
    ''' same order as RemoveClassiInpSoll.
    ''' </summary>
    Public Sub ClearClassiInpSoll()
        'rimuove tutti gli elementi all'interno delle varie classi sulle sollecitazioni
        frmReport.OpzioniReport.Clear()

        ' The SLUf block is cleared in the same four groups of six, Mmax, Mmin, Vmax and Vmin, as
        ' in the removal method.
        frmSollec.SLUf_InpSollF1_Mmax.Clear()
        frmSollec.SLUf_InpSollF2a_Mmax.Clear()
        frmSollec.SLUf_InpSollF2b_Mmax.Clear()
        frmSollec.SLUf_InpSollF2c_Mmax.Clear()
        frmSollec.SLUf_InpSollF3a_Mmax.Clear()
        frmSollec.SLUf_InpSollF3b_Mmax.Clear()

        frmSollec.SLUf_InpSollF1_Mmin.Clear()
        frmSollec.SLUf_InpSollF2a_Mmin.Clear()
        frmSollec.SLUf_InpSollF2b_Mmin.Clear()
        frmSollec.SLUf_InpSollF2c_Mmin.Clear()
        frmSollec.SLUf_InpSollF3a_Mmin.Clear()
        frmSollec.SLUf_InpSollF3b_Mmin.Clear()

        ' Clearing the Vmax and Vmin groups follows the same suffix order. Skipping one here would
        ' leave old sections in that collection while its siblings start empty.
        frmSollec.SLUf_InpSollF1_Vmax.Clear()
        frmSollec.SLUf_InpSollF2a_Vmax.Clear()
        frmSollec.SLUf_InpSollF2b_Vmax.Clear()
        frmSollec.SLUf_InpSollF2c_Vmax.Clear()
        frmSollec.SLUf_InpSollF3a_Vmax.Clear()
        frmSollec.SLUf_InpSollF3b_Vmax.Clear()

        frmSollec.SLUf_InpSollF1_Vmin.Clear()
        frmSollec.SLUf_InpSollF2a_Vmin.Clear()
        frmSollec.SLUf_InpSollF2b_Vmin.Clear()
        frmSollec.SLUf_InpSollF2c_Vmin.Clear()
        frmSollec.SLUf_InpSollF3a_Vmin.Clear()
        frmSollec.SLUf_InpSollF3b_Vmin.Clear()

        ' The SLSc block is emptied with the same 24 collections that RemoveClassiInpSoll and
        ' RenameClassiInpSoll touch.
        frmSollec.SLSc_InpSollF1_Mmax.Clear()
        frmSollec.SLSc_InpSollF2a_Mmax.Clear()
        frmSollec.SLSc_InpSollF2b_Mmax.Clear()
        frmSollec.SLSc_InpSollF2c_Mmax.Clear()
        frmSollec.SLSc_InpSollF3a_Mmax.Clear()
        frmSollec.SLSc_InpSollF3b_Mmax.Clear()

        frmSollec.SLSc_InpSollF1_Mmin.Clear()
        frmSollec.SLSc_InpSollF2a_Mmin.Clear()
        frmSollec.SLSc_InpSollF2b_Mmin.Clear()
        frmSollec.SLSc_InpSollF2c_Mmin.Clear()
        frmSollec.SLSc_InpSollF3a_Mmin.Clear()
        frmSollec.SLSc_InpSollF3b_Mmin.Clear()

        frmSollec.SLSc_InpSollF1_Vmax.Clear()
        frmSollec.SLSc_InpSollF2a_Vmax.Clear()
        frmSollec.SLSc_InpSollF2b_Vmax.Clear()
        frmSollec.SLSc_InpSollF2c_Vmax.Clear()
        frmSollec.SLSc_InpSollF3a_Vmax.Clear()
        frmSollec.SLSc_InpSollF3b_Vmax.Clear()

        frmSollec.SLSc_InpSollF1_Vmin.Clear()
        frmSollec.SLSc_InpSollF2a_Vmin.Clear()
        frmSollec.SLSc_InpSollF2b_Vmin.Clear()
        frmSollec.SLSc_InpSollF2c_Vmin.Clear()
        frmSollec.SLSc_InpSollF3a_Vmin.Clear()
        frmSollec.SLSc_InpSollF3b_Vmin.Clear()


        ' The SLF block again has seven collections per group, because F3b is split into two
        ' variants that must each be cleared.
        frmSollec.SLF_InpSollF1_Mmax.Clear()
        frmSollec.SLF_InpSollF2a_Mmax.Clear()
        frmSollec.SLF_InpSollF2b_Mmax.Clear()
        frmSollec.SLF_InpSollF2c_Mmax.Clear()
        frmSollec.SLF_InpSollF3a_Mmax.Clear()
        frmSollec.SLF_InpSollF3b_Mmax_Mmax.Clear()
        frmSollec.SLF_InpSollF3b_Mmax_Mmin.Clear()

        frmSollec.SLF_InpSollF1_Mmin.Clear()
        frmSollec.SLF_InpSollF2a_Mmin.Clear()
        frmSollec.SLF_InpSollF2b_Mmin.Clear()
        frmSollec.SLF_InpSollF2c_Mmin.Clear()
        frmSollec.SLF_InpSollF3a_Mmin.Clear()
        frmSollec.SLF_InpSollF3b_Mmin_Mmax.Clear()
        frmSollec.SLF_InpSollF3b_Mmin_Mmin.Clear()

        ' The V groups of SLF clear the F3b pair suffixed _Vmax and _Vmin.
        frmSollec.SLF_InpSollF1_Vmax.Clear()
        frmSollec.SLF_InpSollF2a_Vmax.Clear()
        frmSollec.SLF_InpSollF2b_Vmax.Clear()
        frmSollec.SLF_InpSollF2c_Vmax.Clear()
        frmSollec.SLF_InpSollF3a_Vmax.Clear()
        frmSollec.SLF_InpSollF3b_Vmax_Vmax.Clear()
        frmSollec.SLF_InpSollF3b_Vmax_Vmin.Clear()


        frmSollec.SLF_InpSollF1_Vmin.Clear()
        frmSollec.SLF_InpSollF2a_Vmin.Clear()
        frmSollec.SLF_InpSollF2b_Vmin.Clear()
        frmSollec.SLF_InpSollF2c_Vmin.Clear()
        frmSollec.SLF_InpSollF3a_Vmin.Clear()
        frmSollec.SLF_InpSollF3b_Vmin_Vmax.Clear()
        frmSollec.SLF_InpSollF3b_Vmin_Vmin.Clear()

        ' The SLSf block is cleared last. When this group ends, OpzioniReport and all 100 input
        ' collections are empty.
        frmSollec.SLSf_InpSollF1_Mmax.Clear()
        frmSollec.SLSf_InpSollF2a_Mmax.Clear()
        frmSollec.SLSf_InpSollF2b_Mmax.Clear()
        frmSollec.SLSf_InpSollF2c_Mmax.Clear()
        frmSollec.SLSf_InpSollF3a_Mmax.Clear()
        frmSollec.SLSf_InpSollF3b_Mmax.Clear()

        frmSollec.SLSf_InpSollF1_Mmin.Clear()
        frmSollec.SLSf_InpSollF2a_Mmin.Clear()
        frmSollec.SLSf_InpSollF2b_Mmin.Clear()
        frmSollec.SLSf_InpSollF2c_Mmin.Clear()
        frmSollec.SLSf_InpSollF3a_Mmin.Clear()
        frmSollec.SLSf_InpSollF3b_Mmin.Clear()

        frmSollec.SLSf_InpSollF1_Vmax.Clear()
        frmSollec.SLSf_InpSollF2a_Vmax.Clear()
        frmSollec.SLSf_InpSollF2b_Vmax.Clear()
        frmSollec.SLSf_InpSollF2c_Vmax.Clear()
        frmSollec.SLSf_InpSollF3a_Vmax.Clear()
        frmSollec.SLSf_InpSollF3b_Vmax.Clear()

        frmSollec.SLSf_InpSollF1_Vmin.Clear()
        frmSollec.SLSf_InpSollF2a_Vmin.Clear()
        frmSollec.SLSf_InpSollF2b_Vmin.Clear()
        frmSollec.SLSf_InpSollF2c_Vmin.Clear()
        frmSollec.SLSf_InpSollF3a_Vmin.Clear()
        frmSollec.SLSf_InpSollF3b_Vmin.Clear()

    End Sub

    ''' <summary>
    ''' Renames one section everywhere by writing NewName into the NomeSezione of the entry that
    ''' Item(idItem) returns from each collection. Entries are changed in place, so no collection
    ''' gains or loses an entry and their counts stay equal. NewName is stored as given, without
    ''' checks. A failing lookup partway through leaves the earlier collections renamed and the
    ''' later ones unchanged.
    ''' </summary>
    Public Sub RenameClassiInpSoll(ByVal idItem As Integer, ByVal NewName As String)
        'rinomina tutti gli elementi idItem all'interno delle varie classi sulle sollecitazioni
        frmReport.OpzioniReport.Item(idItem).NomeSezione = NewName

        ' In the SLUf block, the entry of each of the 24 collections is renamed in the same suffix
        ' order used by Remove and Clear.
        frmSollec.SLUf_InpSollF1_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2b_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2c_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3b_Mmax.Item(idItem).NomeSezione = NewName

        frmSollec.SLUf_InpSollF1_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2b_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2c_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3b_Mmin.Item(idItem).NomeSezione = NewName

        ' Example: if idItem picks the second of three sections, only that entry's NomeSezione
        ' changes in each collection, and the other two sections keep their names.
        frmSollec.SLUf_InpSollF1_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2b_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2c_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3b_Vmax.Item(idItem).NomeSezione = NewName

        frmSollec.SLUf_InpSollF1_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2b_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF2c_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLUf_InpSollF3b_Vmin.Item(idItem).NomeSezione = NewName

        ' The SLSc block receives the same NewName, so the section name stays the same across all
        ' four prefixes.
        frmSollec.SLSc_InpSollF1_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2b_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2c_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3b_Mmax.Item(idItem).NomeSezione = NewName

        frmSollec.SLSc_InpSollF1_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2b_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2c_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3b_Mmin.Item(idItem).NomeSezione = NewName

        frmSollec.SLSc_InpSollF1_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2b_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2c_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3b_Vmax.Item(idItem).NomeSezione = NewName

        frmSollec.SLSc_InpSollF1_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2b_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF2c_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSc_InpSollF3b_Vmin.Item(idItem).NomeSezione = NewName


        ' In the SLF block, both F3b variants of every group must be renamed, or one would keep
        ' the old section name while its pair shows the new one.
        frmSollec.SLF_InpSollF1_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2b_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2c_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Mmax_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Mmax_Mmin.Item(idItem).NomeSezione = NewName

        frmSollec.SLF_InpSollF1_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2b_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2c_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Mmin_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Mmin_Mmin.Item(idItem).NomeSezione = NewName

        ' The V groups of SLF rename the F3b pair suffixed _Vmax and _Vmin, as in the other two
        ' methods.
        frmSollec.SLF_InpSollF1_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2b_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2c_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Vmax_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Vmax_Vmin.Item(idItem).NomeSezione = NewName


        frmSollec.SLF_InpSollF1_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2b_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF2c_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Vmin_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLF_InpSollF3b_Vmin_Vmin.Item(idItem).NomeSezione = NewName

        ' SLSf is renamed last. Its six-per-group layout matches SLUf and SLSc.
        frmSollec.SLSf_InpSollF1_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2b_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2c_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3a_Mmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3b_Mmax.Item(idItem).NomeSezione = NewName

        frmSollec.SLSf_InpSollF1_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2b_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2c_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3a_Mmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3b_Mmin.Item(idItem).NomeSezione = NewName

        frmSollec.SLSf_InpSollF1_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2b_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2c_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3a_Vmax.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3b_Vmax.Item(idItem).NomeSezione = NewName

        ' This is the last group renamed. After it, all 101 collections carry NewName for the
        ' section idItem selects.
        frmSollec.SLSf_InpSollF1_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2b_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF2c_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3a_Vmin.Item(idItem).NomeSezione = NewName
        frmSollec.SLSf_InpSollF3b_Vmin.Item(idItem).NomeSezione = NewName

    End Sub

#End Region


End Class
