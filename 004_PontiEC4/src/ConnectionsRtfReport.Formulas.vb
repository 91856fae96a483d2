' Builds the RTF text of formula symbols and equations for the connections report; no function
' computes a number, and each returns a markup fragment. Symbol functions return a name with its
' subscript written as \sub ... \nosupersub. The _eq functions join those symbols with operators,
' constants and units, so changing a symbol function changes every equation built from it. Greek
' letters depend on RTF_Utils.getFontTableID("symbol") supplying the font-table index placed after
' \f. Longitudinal and transverse variants mirror each other, with the spacing terms swapped.
Imports System.Math
Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

    'N.B. enum moved to module otherwise with a specific RTF standardconnectionsreport call didn't display correctly
    Public Enum ForceMomentsRefType
        Mmax
        Mmin
        Vmax
        Vmin
    End Enum

    ''' <summary>
    ''' Inside the braces, the letter a is drawn in the Symbol font as a Greek alpha. The group
    ''' braces limit the font switch to that one character, so the subscript after it is in the
    ''' normal font. Alphab, Alphabed, Alphabin and their long/transv variants use the same pattern.
    ''' </summary>
    Public Function AlphaV() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub V\nosupersub"
    End Function

    ''' <summary>
    ''' Same pattern as AlphaV, with b, which the Symbol font renders as beta.
    ''' </summary>
    Public Function Betap() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "b}\sub p\nosupersub"
    End Function

    ''' <summary>
    ''' Each symbol in the _eq strings is followed by two spaces because RTF takes the first space
    ''' after a control word such as \nosupersub as its delimiter; only the second is shown. This
    ''' renders as beta_p = 9*d/..., and "(&lt;=1)" is printed text only, with no limit applied
    ''' here.
    ''' </summary>
    Public Function Betap_eq() As String
        Return Betap() & "  = 9*d/(8*d+3*t\sub p\nosupersub) (<=1)"
    End Function

    ''' <summary>
    ''' Symbol functions end with \nosupersub so that appended text returns to the baseline. Text
    ''' appended directly must start with a space or a non-letter, otherwise RTF reads the letters
    ''' as part of that control word.
    ''' </summary>
    Public Function Mb() As String
        Return "M\sub b\nosupersub"
    End Function

    ''' <summary>
    ''' The bars around MEd and VEd are literal characters in the printed equation, not a computed
    ''' absolute value.
    ''' </summary>
    Public Function Mb_eq() As String
        Return Mb() & "  = |" & MEd() & "|+|" & VEd() & "|*u (N*m)"
    End Function

    Public Function Jb() As String
        Return "J\sub b\nosupersub"
    End Function

    Public Function V1b() As String
        Return "V\sub 1b\nosupersub"
    End Function

    Public Function V1b_eq() As String
        Return V1b() & "  = |" & VEd() & "|/Nb (N)"
    End Function

    Public Function V2b() As String
        Return "V\sub 2b\nosupersub"
    End Function

    ''' <summary>
    ''' V2b_eq and H2b_eq both use Mb/Jb and differ only in the lever coordinate: xmaxb for V and
    ''' ymaxb for H.
    ''' </summary>
    Public Function V2b_eq() As String
        Return V2b() & "  = " & Mb() & "/" & Jb() & "*" & xmaxb() & "  (N)"
    End Function

    Public Function Vb() As String
        Return "V\sub b\nosupersub"
    End Function

    ''' <summary>
    ''' Expands to "V\sub b\nosupersub  = V\sub 1b\nosupersub+V\sub 2b\nosupersub  (N)", which
    ''' renders as V_b = V_1b+V_2b (N). The + can follow \nosupersub directly because a non-letter
    ''' ends the control word.
    ''' </summary>
    Public Function Vb_eq() As String
        Return Vb() & "  = " & V1b() & "+" & V2b() & "  (N)"
    End Function

    Public Function H1b() As String
        Return "H\sub 1b\nosupersub"
    End Function

    ''' <summary>
    ''' H1b_eq divides NEd by Nb where V1b_eq divides VEd, so H1b/H2b/Hb mirror V1b/V2b/Vb for the
    ''' other force component.
    ''' </summary>
    Public Function H1b_eq() As String
        Return H1b() & "  = |" & NEd() & "|/Nb (N)"
    End Function

    Public Function H2b() As String
        Return "H\sub 2b\nosupersub"
    End Function

    Public Function H2b_eq() As String
        Return H2b() & "  = " & Mb() & "/" & Jb() & "*" & ymaxb() & "  (N)"
    End Function

    Public Function Hb() As String
        Return "H\sub b\nosupersub"
    End Function

    Public Function Hb_eq() As String
        Return Hb() & "  = " & H1b() & "+" & H2b() & "  (N)"
    End Function

    Public Function cuFvLeg() As String
        Return "cu\sub Fv\nosupersub"
    End Function

    ''' <summary>
    ''' The right-hand side comes entirely from FvEd_Div_FvRd.
    ''' </summary>
    Public Function cuFv_eq() As String
        Return cuFvLeg() & "  = " & FvEd_Div_FvRd()
    End Function

    Public Function xmaxb() As String
        Return "x\sub maxb\nosupersub"
    End Function

    Public Function ymaxb() As String
        Return "y\sub maxb\nosupersub"
    End Function

    Public Function Alphab() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b\nosupersub"
    End Function

    Public Function Alphabed() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,ed\nosupersub"
    End Function

    ''' <summary>
    ''' In the long/transv labels, the space after "ed" sits inside the subscript and is printed.
    ''' The space after \nosupersub is eaten as a delimiter, so the suffix word is separated only by
    ''' the subscripted space.
    ''' </summary>
    Public Function Alphabed_long() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,ed \nosupersub long."
    End Function


    ''' <summary>
    ''' The longitudinal edge alpha prints the minimum of e1/(3*d0), fub/fu and 1.
    ''' Alphabed_transv_eq is identical except that e2 replaces e1.
    ''' </summary>
    Public Function Alphabed_long_eq() As String
        Return "min[" & e1() & "/(3*" & d0() & ");" & fub() & "/" & fu() & ";1]"
    End Function

    Public Function e1_eq_web() As String
        Return e1() & "=min[" & e1I() & ";" & e1II() & "]"
    End Function

    Public Function Alphabin() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,in\nosupersub"
    End Function


    Public Function Alphabin_long() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,in \nosupersub long."
    End Function

    ''' <summary>
    ''' The inner-bolt alpha subtracts 0.25 from p1/(3*d0); the transverse version swaps p1 for p2.
    ''' </summary>
    Public Function Alphabin_long_eq() As String
        Return "min[" & p1() & "/(3*" & d0() & ")-0.25;" & fub() & "/" & fu() & ";1]"
    End Function

    Public Function k1() As String
        Return "k\sub 1\nosupersub"
    End Function

    Public Function k1ed() As String
        Return "k\sub 1,ed\nosupersub"
    End Function

    Public Function k1ed_long() As String
        Return "k\sub 1,ed \nosupersub long."
    End Function

    ''' <summary>
    ''' For k1 the distances are swapped relative to alpha: the longitudinal k1 uses e2 and p2, and
    ''' the transverse k1 uses e1 and p1. Edge terms use the factor 2.8 and inner terms 1.4, each
    ''' less 1.7 and capped at 2.5.
    ''' </summary>
    Public Function k1ed_long_eq() As String
        Return "min[2.8*" & e2() & "/" & d0() & " -1.7;2.5]"
    End Function

    ''' <summary>
    ''' e1_eq_web and e2_eq_flanges each print the governing distance as the minimum of two
    ''' candidates.
    ''' </summary>
    Public Function e2_eq_flanges() As String
        Return e2() & "=min[" & e2I() & ";" & e2II() & "]"
    End Function

    Public Function k1in() As String
        Return "k\sub 1,in\nosupersub"
    End Function

    Public Function k1in_long() As String
        Return "k\sub 1,in \nosupersub long."
    End Function

    Public Function k1in_long_eq() As String
        Return "min[1.4*" & p2() & "/" & d0() & " -1.7;2.5]"
    End Function

    Public Function Alphabed_transv() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,ed \nosupersub transv."
    End Function

    Public Function Alphabed_transv_eq() As String
        Return "min[" & e2() & "/(3*" & d0() & ");" & fub() & "/" & fu() & ";1]"
    End Function

    Public Function Alphabin_transv() As String
        Return "{\f" & RTF_Utils.getFontTableID("symbol") & "a}\sub b,in \nosupersub transv."
    End Function

    Public Function Alphabin_transv_eq() As String
        Return "min[" & p2() & "/(3*" & d0() & ")-0.25;" & fub() & "/" & fu() & ";1]"
    End Function
    Public Function k1ed_transv() As String
        Return "k\sub 1,ed \nosupersub transv."
    End Function

    Public Function k1ed_transv_eq() As String
        Return "min[2.8*" & e1() & "/" & d0() & " -1.7;2.5]"
    End Function

    Public Function k1in_transv() As String
        Return "k\sub 1,in \nosupersub transv."
    End Function

    Public Function k1in_transv_eq() As String
        Return "min[1.4*" & p1() & "/" & d0() & " -1.7;2.5]"
    End Function


    ''' <summary>
    ''' These labels name each pairing of an edge or inner alpha with an edge or inner k1, four per
    ''' direction, followed by the direction word. The min, max and tot labels instead put the
    ''' qualifier into FbRd's subscript.
    ''' </summary>
    Public Function FbRd_Alphabed_k1ed_long() As String
        Return FbRd() & "(" & Alphabed() & "," & k1ed() & ") long."
    End Function

    Public Function FbRd_Alphabed_k1in_long() As String
        Return FbRd() & "(" & Alphabed() & "," & k1in() & ") long."
    End Function

    Public Function FbRd_Alphabin_k1ed_long() As String
        Return FbRd() & "(" & Alphabin() & "," & k1ed() & ") long."
    End Function

    Public Function FbRd_Alphabin_k1in_long() As String
        Return FbRd() & "(" & Alphabin() & "," & k1in() & ") long."
    End Function

    Public Function FbRd_min_long() As String
        Return FbRd() & "\sub ,min \nosupersub long."
    End Function

    Public Function FbRd_max_long() As String
        Return FbRd() & "\sub ,max \nosupersub long."
    End Function

    Public Function FbRd_tot_long() As String
        Return FbRd() & "\sub ,tot \nosupersub long."
    End Function

    Public Function FbRd_Alphabed_k1ed_transv() As String
        Return FbRd() & "(" & Alphabed() & "," & k1ed() & ") transv."
    End Function

    Public Function FbRd_Alphabed_k1in_transv() As String
        Return FbRd() & "(" & Alphabed() & "," & k1in() & ") transv."
    End Function

    Public Function FbRd_Alphabin_k1ed_transv() As String
        Return FbRd() & "(" & Alphabin() & "," & k1ed() & ") transv."
    End Function

    Public Function FbRd_Alphabin_k1in_transv() As String
        Return FbRd() & "(" & Alphabin() & "," & k1in() & ") transv."
    End Function

    Public Function FbRd_min_transv() As String
        Return FbRd() & "\sub ,min \nosupersub transv."
    End Function

    Public Function FbRd_max_transv() As String
        Return FbRd() & "\sub ,max \nosupersub transv."
    End Function

    Public Function FbRd_tot_transv() As String
        Return FbRd() & "\sub ,tot \nosupersub transv."
    End Function


    ''' <summary>
    ''' No direction suffix is added, so the same expression serves the longitudinal and transverse
    ''' cases; the direction is carried only by the labels above.
    ''' </summary>
    Public Function FbRd_eq() As String
        Return k1() & "*" & Alphab() & "*" & fu() & "*d*t/" & GammaM2()
    End Function

    Public Function FbEd_1b_long() As String
        Return FbEd() & "\sub ,1b \nosupersub long."
    End Function

    Public Function FbEd_1b_transv() As String
        Return FbEd() & "\sub ,1b \nosupersub transv."
    End Function

    ''' <summary>
    ''' Printed as FvRd&gt;=FbRd,max; the comparison is text and nothing is checked here.
    ''' </summary>
    Public Function Plastic_chk_eq() As String
        Return FvRd() & ">=" & FbRd() & "\sub ,max \nosupersub"
    End Function

    Public Function cuFbLong() As String
        Return "cu\sub Fb\nosupersub = " & FbEd() & "/" & FbRd() & "  long."
    End Function

    ''' <summary>
    ''' cuFbLong_eq1 to eq4 divide NEd or Hb by the total longitudinal resistance, with eq1 and eq2
    ''' carrying an extra /2. eq5 divides the single-bolt force by the minimum resistance. The
    ''' transverse set below repeats this with Vb.
    ''' </summary>
    Public Function cuFbLong_eq1() As String
        Return NEd() & "/2/" & FbRd_tot_long()
    End Function

    Public Function cuFbLong_eq2() As String
        Return Hb() & "/2/" & FbRd_tot_long()
    End Function
    Public Function cuFbLong_eq3() As String
        Return NEd() & "/" & FbRd_tot_long()
    End Function

    Public Function cuFbLong_eq4() As String
        Return Hb() & "/" & FbRd_tot_long()
    End Function

    Public Function cuFbLong_eq5() As String
        Return FbEd_1b_long() & "/" & FbRd_min_long()
    End Function

    Public Function cuFbTransv() As String
        Return "cu\sub Fb\nosupersub = " & FbEd() & "/" & FbRd() & "  transv."
    End Function

    Public Function cuFbTransv_eq1() As String
        Return Vb() & "/2/" & FbRd_tot_transv()
    End Function

    Public Function cuFbTransv_eq2() As String
        Return Vb() & "/" & FbRd_tot_transv()
    End Function

    Public Function cuFbTransv_eq3() As String
        Return FbEd_1b_transv() & "/" & FbRd_min_transv()
    End Function

    Public Function NpyRd() As String
        Return "N\sub pyRd\nosupersub"
    End Function

    ''' <summary>
    ''' NpyRd_eq1 and NpyRd_eq2 differ only in the area symbol, Ap versus Anp; NpNetRd_eq prints the
    ''' same expression as NpyRd_eq2.
    ''' </summary>
    Public Function NpyRd_eq1() As String
        Return Ap() & "*" & fyp() & "/" & GammaM0()
    End Function

    Public Function NpyRd_eq2() As String
        Return Anp() & "*" & fyp() & "/" & GammaM0()
    End Function

    Public Function NpuRd() As String
        Return "N\sub puRd\nosupersub"
    End Function

    ''' <summary>
    ''' The ultimate-strength text uses 0.9 and GammaM2, while the yield formulas next to it use
    ''' GammaM0.
    ''' </summary>
    Public Function NpuRd_eq() As String
        Return "0.9*" & Anp() & "*" & fup() & "/" & GammaM2()
    End Function

    Public Function NpNetRd() As String
        Return "N\sub pNetRd\nosupersub"
    End Function

    Public Function NpNetRd_eq() As String
        Return Anp() & "*" & fyp() & "/" & GammaM0()
    End Function

    Public Function Wnp() As String
        Return "W\sub np\nosupersub"
    End Function

    Public Function MpyRd() As String
        Return "M\sub pyRd\nosupersub"
    End Function

    Public Function MpyRd_eq() As String
        Return Wnp() & "*" & fyp() & "/" & GammaM0()
    End Function

    Public Function fypRed() As String
        Return "f\sub ypRed\nosupersub"
    End Function

    ''' <summary>
    ''' fypRed_eq1 prints the condition |VEd|/VpyRd&gt;0.5, and fypRed_eq2 prints the reduced
    ''' strength with the square written as \super 2\nosupersub. At a ratio of 0.75 that printed
    ''' formula gives (1-(1.5-1)^2)*fyp = 0.75*fyp.
    ''' </summary>
    Public Function fypRed_eq1() As String
        Return "|" & VEd() & "|/" & VpyRd() & ">0.5"
    End Function

    Public Function fypRed_eq2() As String
        Return "(1-(2*|" & VEd() & "|/" & VpyRd() & " -1)\super 2\nosupersub)*" & fyp()
    End Function

    Public Function cuNp() As String
        Return "cu\sub Np\nosupersub"
    End Function

    Public Function cuN() As String
        Return "cu\sub N\nosupersub "
    End Function

    ''' <summary>
    ''' cuNp_eq1 prints the larger of two ratios, while cuNp_eq4 and cuNp_eq5 add NpNetRd as a third
    ''' term and produce identical text. cuNp_eq2 and cuNp_eq3 use |NEd| against NpyRd alone, with
    ''' eq3 scaled by fyp/fypRed.
    ''' </summary>
    Public Function cuNp_eq1() As String
        Return "max(" & NEd() & "/" & NpyRd() & "," & NEd() & "/" & NpuRd() & ")"
    End Function

    Public Function cuNp_eq5() As String
        Return "max(" & NEd() & "/" & NpyRd() & "," & NEd() & "/" & NpuRd() & "," & NEd() & "/" & NpNetRd() & ")"
    End Function

    Public Function cuNp_eq2() As String
        Return "|" & NEd() & "|/" & NpyRd()
    End Function

    Public Function cuNp_eq3() As String
        Return "|" & NEd() & "|/" & NpyRd() & "*(" & fyp() & "/" & fypRed() & ")"
    End Function

    Public Function cuNp_eq4() As String
        Return "max(" & NEd() & "/" & NpyRd() & "," & NEd() & "/" & NpuRd() & "," & NEd() & "/" & NpNetRd() & ")"
    End Function

    Public Function cuMp() As String
        Return "cu\sub Mp\nosupersub"
    End Function

    ''' <summary>
    ''' The factor fyp/fypRed raises the printed utilisation by the same ratio by which fypRed
    ''' lowers the yield strength.
    ''' </summary>
    Public Function cuMp_eq() As String
        Return "|" & MEd() & "|/" & MpyRd() & "*(" & fyp() & "/" & fypRed() & ")"
    End Function

    ''' <summary>
    ''' The interaction is printed as the plain sum of the axial and bending ratios.
    ''' </summary>
    Public Function cuNMp_eq() As String
        Return "cu\sub NMp\nosupersub  = " & cuNp() & "+" & cuMp()
    End Function

    ''' <summary>
    ''' Embeds the whole NpyRd_eq2 expression and divides it by 3^0.5, written inline rather than
    ''' through sqrt3.
    ''' </summary>
    Public Function VpyRd_eq() As String
        Return VpyRd() & "  = " & NpyRd_eq2() & "/(3\super 0.5\nosupersub)"
    End Function

    Public Function cuVp_eq() As String
        Return "cu\sub Vp\nosupersub  = |" & VEd() & "|/" & VpyRd()
    End Function

    Public Function FpCd() As String
        Return "F\sub pCd\nosupersub"
    End Function

    ''' <summary>
    ''' These formulas chain: FsRd_eq names FpCd, whose own text is 0.7*fub*Aresb, and cuFs_eq
    ''' divides FvEd by FsRd.
    ''' </summary>
    Public Function FpCd_eq() As String
        Return FpCd() & "  = 0.7*" & fub() & "*" & Aresb()
    End Function

    Public Function ks() As String
        Return "k\sub s\nosupersub"
    End Function

    Public Function FsRd_eq() As String
        Return FsRd() & "  = " & ks() & "*" & mu() & "*" & FpCd() & "/" & GammaM3()
    End Function

    Public Function cuFs_eq() As String
        Return "cu\sub Fs\nosupersub = " & FvEd() & "/" & FsRd()
    End Function

    ''' <summary>
    ''' From here the net-section symbols are mostly written as literal RTF inside each _eq string
    ''' rather than by calling the matching symbol function. Editing Npl_Rd, Mnet_Rd, Wnet or
    ''' VplnetRd therefore does not change the equations that print those names.
    ''' </summary>
    Public Function Npl_Rd() As String
        Return "N\sub pl,Rd\nosupersub "
    End Function

    Public Function Npl_Rd_eq() As String
        Return "N\sub pl,Rd\nosupersub = A*f\sub yk\nosupersub/" & GammaM0()
    End Function

    Public Function Nu_Rd() As String
        Return "N\sub u,Rd\nosupersub"
    End Function

    Public Function Nu_Rd_eq() As String
        Return "N\sub u,Rd\nosupersub  = 0.9 " & Anet() & "*f\sub u\nosupersub/" & GammaM2()
    End Function

    ''' <summary>
    ''' The _i variants put Aneti and an i subscript into the same formula to give the per-part
    ''' version.
    ''' </summary>
    Public Function Nu_Rdi_eq() As String
        Return "N\sub u,Rd,i\nosupersub  = 0.9 " & Aneti() & "*f\sub u\nosupersub/" & GammaM2()
    End Function

    Public Function Nnet_Rd_eq() As String
        Return "N\sub net,Rd\nosupersub  = " & Anet() & "*f\sub yk\nosupersub/" & GammaM0()
    End Function

    Public Function NnetRdi_eq() As String
        Return "N\sub netRd,i\nosupersub  = " & Aneti() & "*f\sub yk\nosupersub/" & GammaM0()
    End Function

    Public Function Mnet_Rd_eq() As String
        Return "M\sub net,Rd\nosupersub = W\sub net\nosupersub *f\sub ykRed\nosupersub/" & GammaM0()
    End Function

    Public Function Mnet_Rd() As String
        Return "M\sub net,Rd\nosupersub"
    End Function

    Public Function Wnet_eq() As String
        Return "W\sub net \nosupersub = J\sub net \nosupersub /(h\sub w \nosupersub /2) "
    End Function

    Public Function Wnet() As String
        Return "W\sub net \nosupersub "
    End Function

    ''' <summary>
    ''' Both sides are printed divided by GammaM0, and fykRed returns that left-hand side including
    ''' the /GammaM0.
    ''' </summary>
    Public Function fykRed_eq() As String
        Return "f\sub ykRed \nosupersub/" & GammaM0() & "  = [1-(2*V\sub Ed \nosupersub /V\sub plnetRd \nosupersub -1)\super 2\nosupersub ]*f\sub yk\nosupersub/" & GammaM0()
    End Function

    Public Function fykRed() As String
        Return "f\sub ykRed \nosupersub/" & GammaM0()
    End Function

    ''' <summary>
    ''' The only formula here that uses sqrt3 for 3^0.5.
    ''' </summary>
    Public Function VplnetRd_eq() As String
        Return "V\sub plnetRd \nosupersub = A\sub net \nosupersub *f\sub yk \nosupersub /" & GammaM0() & "/" & sqrt3()
    End Function

    Public Function VplnetRd() As String
        Return "V\sub plnetRd \nosupersub "
    End Function

    Public Function sqrt3() As String
        Return "3\super 0.5 \nosupersub"
    End Function

    Public Function cuNM_eq() As String
        Return "cu\sub NM\nosupersub  = N\sub Ed\nosupersub /N\sub netRd \nosupersub + M\sub Ed\nosupersub /M\sub netRd\nosupersub "
    End Function

    Public Function cuNM() As String
        Return "cu\sub NM\nosupersub"
    End Function

    Public Function cuVnet_eq() As String
        Return "cu\sub Vnet \nosupersub  = V\sub Ed \nosupersub /V\sub plnetRd\nosupersub "
    End Function

    Public Function cuVnet() As String
        Return "cu\sub Vnet \nosupersub"
    End Function

    ''' <summary>
    ''' The category C text takes the minimum of three resistances, adding Nnet,Rd, while
    ''' cuNTensCatAB_eq uses only Npl,Rd and Nu,Rd. The _i versions print the maximum of the
    ''' separate ratios instead of a minimum resistance.
    ''' </summary>
    Public Function cuNTensCatC_eq() As String
        Return "cu\sub N\nosupersub  = " & NEd() & "/min[N\sub pl,Rd\nosupersub , N\sub u,Rd\nosupersub , N\sub net,Rd\nosupersub ]"
    End Function

    Public Function cuNTensCatAB_eq() As String
        Return "cu\sub N\nosupersub  = " & NEd() & "/min[N\sub pl,Rd \nosupersub , N\sub u,Rd \nosupersub ]"
    End Function

    Public Function cuN_i_TensCatAB_eq() As String
        Return "cu\sub N,i\nosupersub  = max[" & NEd() & "/N\sub pl,Rd \nosupersub ;" & NEd_i() & "/ N\sub u,Rd,i \nosupersub ]"
    End Function

    Public Function cuN_i_TensCatC_eq() As String
        Return "cu\sub N,i\nosupersub  = max[" & NEd() & "/N\sub pl,Rd \nosupersub ;" & NEd_i() & "/ N\sub u,Rd,i \nosupersub ;" & NEd_i() & "/ N\sub net,Rd,i \nosupersub  ]"
    End Function

    Public Function cuNpl_eq() As String
        Return "cu\sub N\nosupersub  = " & NEd() & "/N\sub pl,Rd\nosupersub "
    End Function

    Public Function cuNnet_eq() As String
        Return "cu\sub Nnet\nosupersub  = " & NEd() & "/N\sub netRd\nosupersub"
    End Function

    ''' <summary>
    ''' Unit labels carry their own leading spaces: N_per_mm2 one, and mm2, mm3 and mm4 two, the
    ''' first of which is printed since it follows no control word.
    ''' </summary>
    Public Function N_per_mm2() As String
        Return " (N/mm\super 2\nosupersub)"
    End Function

    Public Function mm2() As String
        Return "  (mm\super 2\nosupersub)"
    End Function

    Public Function mm3() As String
        Return "  (mm\super 3\nosupersub)"
    End Function

    Public Function mm4() As String
        Return "  (mm\super 4\nosupersub)"
    End Function

End Module
