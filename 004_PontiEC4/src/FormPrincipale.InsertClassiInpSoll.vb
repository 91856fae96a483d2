' Registers a new section across the form's parallel per-section collections, given the section's
' name and position. It inserts a fresh COpzioniReport into frmReport.OpzioniReport and a fresh
' CSollecitazioni into each input collection of frmSollec listed below, all at the same position
' idSez. It then writes the section name into each new entry. The four families SLUf, SLSc, SLF
' and SLSf share a pattern of Mmax, Mmin, Vmax and Vmin across the variants F1, F2a, F2b, F2c, F3a
' and F3b, except that SLF splits F3b into two collections per quantity. Using one index for all
' of them keeps a section's entries at the same position in every collection.
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports hasp_net_windows
Imports PontiEC4.LicenceManager
Imports LicenceManager.NET

Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts rather than appends, so idSez can place the new section between existing ones; in a
    ''' positional list every entry already at idSez or later moves up by one, e.g. with sections A
    ''' and B at 0 and 1, idSez = 1 yields A, new, B. idSez must be a valid insertion position for
    ''' every collection touched here. The method does not test it, and if one Insert throws, the
    ''' collections filled before it keep their extra entry while the rest do not, so their
    ''' positions no longer line up. NomeSez is stored exactly as passed.
    ''' </summary>
    Public Sub InsertClassiInpSoll(ByVal NomeSez As String, ByVal idSez As Integer)

        ' The report options entry goes in at the same idSez, so a section's report options sit at
        ' the same position as its stress inputs.
        Me.frmReport.OpzioniReport.Insert(idSez, New COpzioniReport())

        ' First SLUf block holds the Mmax entries for the six variants F1, F2a, F2b, F2c, F3a and
        ' F3b, each a new CSollecitazioni. The Mmin, Vmax and Vmin blocks below repeat the same
        ' six variants, giving 24 SLUf entries.
        Me.frmSollec.SLUf_InpSollF1_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2b_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2c_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3b_Mmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLUf_InpSollF1_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2b_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2c_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3b_Mmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLUf_InpSollF1_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2b_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2c_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3b_Vmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLUf_InpSollF1_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2b_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF2c_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLUf_InpSollF3b_Vmin.Insert(idSez, New CSollecitazioni())

        ' Names are assigned only after the inserts have run. Before Insert, index idSez would
        ' address whichever entry was there before, or be out of range when idSez equals the old
        ' count, and the name would land on a neighbouring section or fail.
        Me.frmReport.OpzioniReport(idSez).NomeSezione = NomeSez

        ' Reads back the entry just inserted at idSez and tags it with the section name, so that
        ' every SLUf entry of this section carries the same NomeSezione.
        Me.frmSollec.SLUf_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLUf_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLUf_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLUf_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLUf_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez

        ' SLSc repeats the SLUf layout exactly: 24 inserts at idSez, then 24 names. Any collection
        ' added to this method needs both an Insert line and a NomeSezione line, with the Insert
        ' first.
        Me.frmSollec.SLSc_InpSollF1_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2b_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2c_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3b_Mmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSc_InpSollF1_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2b_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2c_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3b_Mmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSc_InpSollF1_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2b_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2c_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3b_Vmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSc_InpSollF1_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2b_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF2c_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSc_InpSollF3b_Vmin.Insert(idSez, New CSollecitazioni())

        ' This naming pass must match the SLSc insert block line for line. An entry named here
        ' without a matching insert would get the name of whatever section already sat at idSez.
        Me.frmSollec.SLSc_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLSc_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLSc_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLSc_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSc_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez

        ' SLF differs from the other families. F1 to F3a keep one collection per quantity, but F3b
        ' is split in two. Under Mmax and Mmin the halves are suffixed _Mmax and _Mmin, and under
        ' Vmax and Vmin they are suffixed _Vmax and _Vmin. This gives seven entries per quantity
        ' and 28 in all.
        Me.frmSollec.SLF_InpSollF1_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2b_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2c_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Mmax_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Mmax_Mmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLF_InpSollF1_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2b_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2c_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Mmin_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Mmin_Mmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLF_InpSollF1_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2b_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2c_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3a_Vmax.Insert(idSez, New CSollecitazioni())
        ' The V quantities split F3b the same way, into _Vmax and _Vmin halves.
        Me.frmSollec.SLF_InpSollF3b_Vmax_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Vmax_Vmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLF_InpSollF1_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2b_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF2c_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Vmin_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLF_InpSollF3b_Vmin_Vmin.Insert(idSez, New CSollecitazioni())

        ' The SLF naming pass covers all 28 collections, including both halves of each split F3b
        ' pair. A split collection left out here would keep whatever NomeSezione a new
        ' CSollecitazioni starts with.
        Me.frmSollec.SLF_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        ' Both halves of the Mmax F3b pair get the same name because they hold separate entries
        ' for the same section.
        Me.frmSollec.SLF_InpSollF3b_Mmax_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Mmax_Mmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLF_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Mmin_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Mmin_Mmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLF_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Vmax_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Vmax_Vmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLF_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Vmin_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLF_InpSollF3b_Vmin_Vmin(idSez).NomeSezione = NomeSez

        ' SLSf returns to the six-variant layout of SLUf and SLSc, adding another 24 entries. One
        ' call therefore creates 101 objects: one COpzioniReport and 100 CSollecitazioni.
        Me.frmSollec.SLSf_InpSollF1_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2b_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2c_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3a_Mmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3b_Mmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSf_InpSollF1_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2b_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2c_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3a_Mmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3b_Mmin.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSf_InpSollF1_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2b_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2c_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3a_Vmax.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3b_Vmax.Insert(idSez, New CSollecitazioni())

        Me.frmSollec.SLSf_InpSollF1_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2b_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF2c_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3a_Vmin.Insert(idSez, New CSollecitazioni())
        Me.frmSollec.SLSf_InpSollF3b_Vmin.Insert(idSez, New CSollecitazioni())

        ' In the last naming pass, each collection touched by the method ends the call one entry
        ' longer than before, with its new entry at idSez carrying NomeSez.
        Me.frmSollec.SLSf_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLSf_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        Me.frmSollec.SLSf_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez

        ' Vmin is the final quantity in every family, so this group is named last. An exception
        ' from any indexer before this point leaves the entries named so far with the new name and
        ' the remaining new entries without it.
        Me.frmSollec.SLSf_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        Me.frmSollec.SLSf_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez

    End Sub


End Class
