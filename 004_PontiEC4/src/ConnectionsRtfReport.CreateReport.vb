' Writes a localized RTF calculation report for a list of bolted connections, where each
' connection is described by a top-flange, a bottom-flange and a web CConnection at the same list
' index. CreateReportConnection first copies its inputs into module-level fields (RepSettings,
' ConnectTopFl, ConnectBotFl, ConnectWeb, Materials). Only then does it call the other writers of
' this partial module, most of which are given just the stream, a connection index and a font
' size. It switches My.Resources to the requested culture, builds a legend array keyed by index,
' and writes the legend and common-data pages. It then writes one section per connection that has
' at least one report option enabled. The file is closed and the resource culture restored in a
' Finally block, and the completion message box is reached only when writing ends without an
' exception.
Imports System.Globalization
Imports System.IO
Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Expects inp_ConnectBotFl, inp_ConnectWeb and OpzRep to hold at least as many items as
    ''' inp_ConnectTopFl, because all four are read with the same index in the connection loop.
    ''' inpLanguage selects the report language: 0 is Italian, 1 French and 2 English; any other
    ''' value keeps the en-GB default.
    ''' </summary>
    Public Sub CreateReportConnection(ByVal ReportName As String, ByVal inp_ConnectTopfl As List(Of CConnection), ByVal inp_ConnectBotFl As List(Of CConnection), ByVal inp_ConnectWeb As List(Of CConnection), ByVal inp_Materials As CConnectMaterials, OpzRep As List(Of CReportConnectOptions), ByVal inpLanguage As Integer, InpRepSettings As CReportSettings)
        ' The settings must be stored before any writer runs, since the titles and tables below
        ' read fonts and sizes from the module-level RepSettings rather than from the parameter.
        RepSettings = InpRepSettings

        ' en-GB is the fallback, so an inpLanguage such as 5 or -1 matches no Case and the report
        ' is written in English.
        Dim MyCulture As CultureInfo = CultureInfo.GetCultureInfo("en-GB")

        Select Case inpLanguage
            Case 0 : MyCulture = CultureInfo.GetCultureInfo("it-IT")
            Case 1 : MyCulture = CultureInfo.GetCultureInfo("fr-FR")
            Case 2 : MyCulture = CultureInfo.GetCultureInfo("en-GB")
        End Select
        ' Every My.Resources string fetched after this line, including all legend texts and
        ' section titles, comes from MyCulture. The setting is shared by the whole application,
        ' which is why the Finally block resets it.
        My.Resources.Culture = MyCulture

        ' The lists are stored as references, not copied, so the writers below see exactly the
        ' objects the caller passed.
        ConnectTopFl = inp_ConnectTopfl
        ConnectBotFl = inp_ConnectBotFl
        ConnectWeb = inp_ConnectWeb
        Materials = inp_Materials


        ' The three arrays declared here are indexed by the combination number i (0 to 3) used in
        ' the per-connection loop, in the fixed order Mmax, Mmin, Vmax, Vmin. Reordering one of
        ' them without the others would mislabel the sections.
        Dim ForceMomentName(3) As String
        ForceMomentName(0) = "Comb. Mmax"
        ForceMomentName(1) = "Comb. Mmin"
        ForceMomentName(2) = "Comb. Vmax"
        ForceMomentName(3) = "Comb. Vmin"

        ' Letters D to G prefix the four per-combination headings, following the "A" and "B"
        ' prefixes written for each connection's input and limit-check sections.
        Dim ForceMomRes(3) As String
        ForceMomRes(0) = "D "
        ForceMomRes(1) = "E "
        ForceMomRes(2) = "F "
        ForceMomRes(3) = "G "

        Dim ListForceMomentsRes(3) As ForceMomentsRefType
        ListForceMomentsRes(0) = ForceMomentsRefType.Mmax
        ListForceMomentsRes(1) = ForceMomentsRefType.Mmin
        ListForceMomentsRes(2) = ForceMomentsRefType.Vmax
        ListForceMomentsRes(3) = ForceMomentsRefType.Vmin


        'Creazione legenda unificata
        Dim leg(199) As String
        'Input data:------------------------------------------------
        leg(61) = My.Resources.FormBoltedConnectionsOut_Msg61
        ' Legend entries are stored at fixed slots between 61 and 199 of a 200-slot array, and
        ' slots below 61 stay Nothing. The slot numbers are the keys that the WriteTableLeg*
        ' writers select by, so moving an entry means updating every index list that refers to it.
        leg(62) = My.Resources.FormBoltedConnectionsOut_Msg62
        leg(63) = My.Resources.FormBoltedConnectionsOut_Msg63
        ' Most entries join a symbol string returned by a helper such as d0() with the localized
        ' description that follows it.
        leg(64) = d0() & My.Resources.FormBoltedConnectionsOut_Msg64
        leg(65) = Anomb() & My.Resources.FormBoltedConnectionsOut_Msg65
        leg(66) = Aresb() & My.Resources.FormBoltedConnectionsOut_Msg66
        leg(67) = AVb() & My.Resources.FormBoltedConnectionsOut_Msg67
        leg(68) = fyb() & My.Resources.FormBoltedConnectionsOut_Msg68
        leg(69) = fub() & My.Resources.FormBoltedConnectionsOut_Msg69
        leg(70) = fy() & My.Resources.FormBoltedConnectionsOut_Msg70
        ' Slots 70 and 71 share the fy() symbol, and slots 72 and 73 share fu(); only the appended
        ' description tells the two rows of each pair apart.
        leg(71) = fy() & My.Resources.FormBoltedConnectionsOut_Msg71
        leg(72) = fu() & My.Resources.FormBoltedConnectionsOut_Msg72
        leg(73) = fu() & My.Resources.FormBoltedConnectionsOut_Msg73
        leg(74) = My.Resources.FormBoltedConnectionsOut_Msg74
        leg(75) = Ap() & My.Resources.FormBoltedConnectionsOut_Msg75
        leg(76) = Anp() & My.Resources.FormBoltedConnectionsOut_Msg76
        leg(77) = Jnp() & My.Resources.FormBoltedConnectionsOut_Msg77
        ' Slots 174, 175 and 176 are filled out of numeric order. Their place in the printed table
        ' comes from the index list passed to WriteTableLegInputData, which puts 174 after 77 and
        ' then 78, 176, 175.
        leg(174) = "A " & My.Resources.FormBoltedConnectionsOut_Msg175
        leg(78) = Anet() & My.Resources.FormBoltedConnectionsOut_Msg78
        leg(176) = Aneti() & "  (i = 1.. N)" & My.Resources.FormBoltedConnectionsOut_Msg780
        leg(175) = Jnet() & My.Resources.FormBoltedConnectionsOut_Msg176
        leg(79) = GammaM2() & My.Resources.FormBoltedConnectionsOut_Msg79
        leg(80) = GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg80
        leg(81) = GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg81

        'Dimensional limits check:
        leg(83) = "Check " & e1() & ": " & "true " & My.Resources.FormBoltedConnectionsOut_Msg83 & " " & e1ChkEq() & " " & My.Resources.FormBoltedConnectionsOut_Msg84 & " false" 'e1 >= e1min 
        ' Slots 83 to 87 share one pattern, "Check <symbol>: true <Msg83> <condition> <Msg84>
        ' false". For e2, for example, the condition text comes from e2ChkEq().
        leg(84) = "Check " & e2() & ": " & "true " & My.Resources.FormBoltedConnectionsOut_Msg83 & " " & e2ChkEq() & " " & My.Resources.FormBoltedConnectionsOut_Msg84 & " false" 'e2 >= e2min 
        leg(85) = "Check " & p1() & ": " & "true " & My.Resources.FormBoltedConnectionsOut_Msg83 & " " & p1ChkEq() & " " & My.Resources.FormBoltedConnectionsOut_Msg84 & " false" 'p1 >= p1min
        leg(86) = "Check " & p2() & ": " & "true " & My.Resources.FormBoltedConnectionsOut_Msg83 & " " & p2ChkEq() & " " & My.Resources.FormBoltedConnectionsOut_Msg84 & " false" 'p2 >= p2min 
        ' L has no symbol helper, so both its name and its condition "L min <= L" are literal
        ' text.
        leg(87) = "Check " & "L" & ": " & "true " & My.Resources.FormBoltedConnectionsOut_Msg83 & " " & "L min <= L " & My.Resources.FormBoltedConnectionsOut_Msg84 & " false" 'L min <= L  
        leg(88) = My.Resources.FormBoltedConnectionsOut_Msg88 & e1() & ", " & e2() & ", " & p1() & ", " & p2() & ", " & "L"
        leg(89) = My.Resources.FormBoltedConnectionsOut_Msg89
        leg(90) = My.Resources.FormBoltedConnectionsOut_Msg90
        ' Slots 91 to 96 each pair a demand-over-resistance ratio symbol with its description.
        leg(91) = FvEd_Div_FvRd() & My.Resources.FormBoltedConnectionsOut_Msg91
        leg(92) = FbEd_Div_FbRd() & My.Resources.FormBoltedConnectionsOut_Msg92
        leg(93) = VEd_Div_VpyRd() & My.Resources.FormBoltedConnectionsOut_Msg93
        leg(94) = N_MEd_Div_N_MpRd() & My.Resources.FormBoltedConnectionsOut_Msg94
        leg(95) = FvEd_Div_FsRd() & My.Resources.FormBoltedConnectionsOut_Msg95
        leg(96) = NMEd_Div_NMRd() & My.Resources.FormBoltedConnectionsOut_Msg96
        leg(97) = My.Resources.FormBoltedConnectionsOut_Msg97 & NEd() & ", " & MEd() & ", " & VEd() & " " & My.Resources.FormBoltedConnectionsOut_Msg97a

        leg(98) = NEd() & My.Resources.FormBoltedConnectionsOut_Msg98
        leg(99) = MEd() & My.Resources.FormBoltedConnectionsOut_Msg99
        leg(100) = VEd() & My.Resources.FormBoltedConnectionsOut_Msg100
        leg(101) = My.Resources.FormBoltedConnectionsOut_Msg101
        leg(102) = AlphaV() & My.Resources.FormBoltedConnectionsOut_Msg102
        leg(103) = Betap() & My.Resources.FormBoltedConnectionsOut_Msg103
        leg(104) = Mb() & My.Resources.FormBoltedConnectionsOut_Msg104
        leg(105) = Jb() & My.Resources.FormBoltedConnectionsOut_Msg105
        ' Slots 106 to 111 describe the bolt force components. 106 and 109 append the action
        ' symbol they derive from (VEd, NEd). 107 and 110 append Mb together with the xmaxb or
        ' ymaxb lever arm.
        leg(106) = V1b() & My.Resources.FormBoltedConnectionsOut_Msg106 & VEd()
        leg(107) = V2b() & My.Resources.FormBoltedConnectionsOut_Msg107 & Mb() & "; " & xmaxb() & "  " & My.Resources.FormBoltedConnectionsOut_Msg107a
        leg(108) = Vb() & My.Resources.FormBoltedConnectionsOut_Msg108
        leg(109) = H1b() & My.Resources.FormBoltedConnectionsOut_Msg109 & NEd()
        leg(110) = H2b() & My.Resources.FormBoltedConnectionsOut_Msg110 & Mb() & "; " & ymaxb() & "  " & My.Resources.FormBoltedConnectionsOut_Msg110a
        leg(111) = Hb() & My.Resources.FormBoltedConnectionsOut_Msg111
        leg(112) = FvEd() & My.Resources.FormBoltedConnectionsOut_Msg112
        leg(113) = FvRd() & My.Resources.FormBoltedConnectionsOut_Msg113
        leg(114) = cuFvLeg() & My.Resources.FormBoltedConnectionsOut_Msg114

        leg(115) = My.Resources.FormBoltedConnectionsOut_Msg115

        ' Slots 116 to 123 pair each bearing factor symbol with its equation helper. Slots 116,
        ' 118 and 122 also append the e1 or e2 equation text that the factor depends on.
        leg(116) = Alphabed_long() & ": " & Alphabed_long_eq() & My.Resources.FormBoltedConnectionsOut_Msg116 & e1_eq_web()
        leg(117) = Alphabin_long() & ": " & Alphabin_long_eq() & My.Resources.FormBoltedConnectionsOut_Msg117
        leg(118) = k1ed_long() & ": " & k1ed_long_eq() & My.Resources.FormBoltedConnectionsOut_Msg118 & e2_eq_flanges()
        leg(119) = k1in_long() & ": " & k1in_long_eq() & My.Resources.FormBoltedConnectionsOut_Msg119
        leg(120) = Alphabed_transv() & ": " & Alphabed_transv_eq() & My.Resources.FormBoltedConnectionsOut_Msg120
        leg(121) = Alphabin_transv() & ": " & Alphabin_transv_eq() & My.Resources.FormBoltedConnectionsOut_Msg121
        leg(122) = k1ed_transv() & ": " & k1ed_transv_eq() & My.Resources.FormBoltedConnectionsOut_Msg122 & e1_eq_web()
        leg(123) = k1in_transv() & ": " & k1in_transv_eq() & My.Resources.FormBoltedConnectionsOut_Msg123
        ' Slots 124 to 127 all reuse FbRd_eq() and Msg124 and differ only in which alpha and k1
        ' symbols are appended. Slots 125 to 127 each add their own closing message.
        leg(124) = FbRd_Alphabed_k1ed_long() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabed_long() & ", " & k1ed_long()
        leg(125) = FbRd_Alphabed_k1in_long() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabed_long() & ", " & k1in_long() & My.Resources.FormBoltedConnectionsOut_Msg125
        leg(126) = FbRd_Alphabin_k1ed_long() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabin_long() & ", " & k1ed_long() & My.Resources.FormBoltedConnectionsOut_Msg126
        leg(127) = FbRd_Alphabin_k1in_long() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabin_long() & ", " & k1in_long() & My.Resources.FormBoltedConnectionsOut_Msg127

        leg(128) = FbRd_min_long() & My.Resources.FormBoltedConnectionsOut_Msg128
        leg(129) = FbRd_max_long() & My.Resources.FormBoltedConnectionsOut_Msg129
        leg(130) = FbRd_tot_long() & My.Resources.FormBoltedConnectionsOut_Msg130
        ' Slot 131 interleaves FvEd() and Hb() twice each between five message fragments, so the
        ' fragments and helpers must stay in this order.
        leg(131) = FbEd_1b_long() & My.Resources.FormBoltedConnectionsOut_Msg131 & FvEd() & My.Resources.FormBoltedConnectionsOut_Msg131a & FvEd() & My.Resources.FormBoltedConnectionsOut_Msg131b & Hb() & My.Resources.FormBoltedConnectionsOut_Msg131c & Hb() & My.Resources.FormBoltedConnectionsOut_Msg131d

        ' Plastic_chk_eq() is inserted twice with the same "(long.-transv.)" suffix, once after
        ' Msg132 and once after Msg132a.
        leg(132) = My.Resources.FormBoltedConnectionsOut_Msg132 & Plastic_chk_eq() & " (long.-transv.)" & My.Resources.FormBoltedConnectionsOut_Msg132a & Plastic_chk_eq() & " (long.-transv.)" & My.Resources.FormBoltedConnectionsOut_Msg132b

        ' The cuFbLong entry is assembled from five equation helpers alternating with four message
        ' fragments.
        leg(133) = cuFbLong() & My.Resources.FormBoltedConnectionsOut_Msg133 & cuFbLong_eq1() & My.Resources.FormBoltedConnectionsOut_Msg133a & cuFbLong_eq2() & My.Resources.FormBoltedConnectionsOut_Msg133b & cuFbLong_eq3() & My.Resources.FormBoltedConnectionsOut_Msg133c & cuFbLong_eq4() & My.Resources.FormBoltedConnectionsOut_Msg133d & cuFbLong_eq5()

        '---Da qui-----------------------------------------------------
        leg(134) = FbRd_Alphabed_k1ed_transv() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabed_transv() & ", " & k1ed_transv() & My.Resources.FormBoltedConnectionsOut_Msg134
        ' Slots 134 to 137 are the transverse versions of 124 to 127, built with the transverse
        ' alpha and k1 symbols.
        leg(135) = FbRd_Alphabed_k1in_transv() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabed_transv() & ", " & k1in_transv() & My.Resources.FormBoltedConnectionsOut_Msg135
        leg(136) = FbRd_Alphabin_k1ed_transv() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabin_transv() & ", " & k1ed_transv() & My.Resources.FormBoltedConnectionsOut_Msg136
        leg(137) = FbRd_Alphabin_k1in_transv() & ": " & FbRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg124 & Alphabin_transv() & ", " & k1in_transv() & My.Resources.FormBoltedConnectionsOut_Msg137

        leg(138) = FbRd_min_transv() & My.Resources.FormBoltedConnectionsOut_Msg138
        leg(139) = FbRd_max_transv() & My.Resources.FormBoltedConnectionsOut_Msg139
        leg(140) = FbRd_tot_transv() & My.Resources.FormBoltedConnectionsOut_Msg140
        ' Slot 141 borrows the Msg131c and Msg131d fragments from the longitudinal entry 131, uses
        ' Vb() in place of Hb(), and ends with Msg134.
        leg(141) = FbEd_1b_transv() & My.Resources.FormBoltedConnectionsOut_Msg141 & Vb() & My.Resources.FormBoltedConnectionsOut_Msg131c & Vb() & My.Resources.FormBoltedConnectionsOut_Msg131d & My.Resources.FormBoltedConnectionsOut_Msg134

        ' The transverse utilization entry uses three equation helpers, while the longitudinal one
        ' at slot 133 uses five, and it ends with Msg134 like the other transverse entries.
        leg(142) = cuFbTransv() & My.Resources.FormBoltedConnectionsOut_Msg142 & cuFbTransv_eq1() & My.Resources.FormBoltedConnectionsOut_Msg142a & cuFbTransv_eq2() & My.Resources.FormBoltedConnectionsOut_Msg142b & cuFbTransv_eq3() & My.Resources.FormBoltedConnectionsOut_Msg134
        '---A qui-----------------------------------------------------
        leg(143) = My.Resources.FormBoltedConnectionsOut_Msg143

        ' Slot 144 embeds GammaM0(), which is not among the partial safety factor entries 79 to 81
        ' of the input legend.
        leg(144) = NpyRd() & My.Resources.FormBoltedConnectionsOut_Msg144 & NpyRd_eq1() & My.Resources.FormBoltedConnectionsOut_Msg144a & NpyRd_eq2() & My.Resources.FormBoltedConnectionsOut_Msg144b & GammaM0() & My.Resources.FormBoltedConnectionsOut_Msg144c
        leg(145) = NpuRd() & ": " & NpuRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg145
        leg(146) = NpNetRd() & ": " & NpNetRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg145a
        ' The symbol from Wnp() is stored in slot 147 with description Msg146. From here to slot
        ' 158, slot numbers and message numbers differ by one.
        leg(147) = Wnp() & My.Resources.FormBoltedConnectionsOut_Msg146
        leg(148) = MpyRd() & My.Resources.FormBoltedConnectionsOut_Msg147
        leg(149) = fypRed() & ": " & fypRed_eq2() & My.Resources.FormBoltedConnectionsOut_Msg148 & fypRed_eq1()
        ' The cuNp entry joins four equation helpers, in the order eq1, eq5, eq2, eq3, with their
        ' message fragments.
        leg(150) = cuNp() & My.Resources.FormBoltedConnectionsOut_Msg149 & cuNp_eq1() & My.Resources.FormBoltedConnectionsOut_Msg149a & cuNp_eq5() & My.Resources.FormBoltedConnectionsOut_Msg149c & cuNp_eq2() & My.Resources.FormBoltedConnectionsOut_Msg149b & cuNp_eq3()
        leg(151) = cuMp() & ": " & cuMp_eq() & My.Resources.FormBoltedConnectionsOut_Msg150
        leg(152) = cuNMp_eq() & My.Resources.FormBoltedConnectionsOut_Msg151
        leg(153) = VpyRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg152
        leg(154) = cuVp_eq() & My.Resources.FormBoltedConnectionsOut_Msg153
        leg(155) = My.Resources.FormBoltedConnectionsOut_Msg154
        leg(156) = FpCd_eq() & My.Resources.FormBoltedConnectionsOut_Msg155
        ' FsRd_eq() names GammaM3() twice with different trailing text.
        leg(157) = FsRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg156 & GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg156a & GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg156b
        leg(158) = cuFs_eq() & My.Resources.FormBoltedConnectionsOut_Msg157
        leg(159) = My.Resources.FormBoltedConnectionsOut_Msg158
        leg(160) = Npl_Rd_eq() & My.Resources.FormBoltedConnectionsOut_Msg177
        leg(161) = Nu_Rd_eq() & My.Resources.FormBoltedConnectionsOut_Msg178

        ' Slot 162 holds the per-part Nu_Rd version, between the whole-section entries 161 and
        ' 163.
        leg(162) = Nu_Rdi_eq() & My.Resources.FormBoltedConnectionsOut_Msg178a

        leg(163) = Nnet_Rd_eq() & My.Resources.FormBoltedConnectionsOut_Msg159
        leg(164) = NnetRdi_eq() & My.Resources.FormBoltedConnectionsOut_Msg159a  '(i = 1 .. N)
        leg(165) = Mnet_Rd_eq() & My.Resources.FormBoltedConnectionsOut_Msg180   '(i = 1 .. N)
        leg(166) = Wnet_eq() & My.Resources.FormBoltedConnectionsOut_Msg181    'Wnet = Wnet_top + Wnet_bot + Wnet_web    
        leg(167) = fykRed_eq() & My.Resources.FormBoltedConnectionsOut_Msg182     'fykRed= 1,25*fy/ E (predefinito 1.25)
        leg(168) = VplnetRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg183 'VplnetRd = VplnetRd_top + VplnetRd_bot + VplnetRd_web 
        leg(169) = cuNpl_eq() & My.Resources.FormBoltedConnectionsOut_Msg179a ' (i = 1 .. N)
        leg(170) = cuNTensCatAB_eq() & My.Resources.FormBoltedConnectionsOut_Msg179
        leg(171) = cuNTensCatC_eq() & My.Resources.FormBoltedConnectionsOut_Msg160
        leg(172) = cuNM_eq() & My.Resources.FormBoltedConnectionsOut_Msg184 '(i = 1 .. N)
        leg(173) = cuVnet_eq() & My.Resources.FormBoltedConnectionsOut_Msg185


        ' Slots 177 to 179 continue after 174 to 176, which are used by the input-data legend
        ' above.
        leg(177) = NEd_i() & My.Resources.FormBoltedConnectionsOut_Msg179b

        leg(178) = cuN_i_TensCatAB_eq() & My.Resources.FormBoltedConnectionsOut_Msg179c

        leg(179) = cuN_i_TensCatC_eq() & My.Resources.FormBoltedConnectionsOut_Msg179d


        'Fatigue:
        leg(180) = Dsigc() & My.Resources.FormBoltedConnectionsOut_Msg180a
        ' Slots 180 to 186 hold the fatigue input symbols. They are listed at the end of the
        ' input-data legend index list.
        leg(181) = Dtauc() & My.Resources.FormBoltedConnectionsOut_Msg181a
        leg(182) = Dsigf() & My.Resources.FormBoltedConnectionsOut_Msg182a
        leg(183) = Dtauf() & My.Resources.FormBoltedConnectionsOut_Msg183a
        leg(184) = GammaFf() & My.Resources.FormBoltedConnectionsOut_Msg184a
        leg(185) = GammaMf() & My.Resources.FormBoltedConnectionsOut_Msg185a
        leg(186) = Lambdai() & My.Resources.FormBoltedConnectionsOut_Msg186a

        leg(187) = DsigEd_div_DsigRd() & My.Resources.FormBoltedConnectionsOut_Msg187
        leg(188) = DsigEdp_div_DsigRdp() & My.Resources.FormBoltedConnectionsOut_Msg188
        leg(189) = DtauEd_div_DtauRd() & My.Resources.FormBoltedConnectionsOut_Msg189

        ' Slots 190 to 192 describe the max/min action pairs used by the fatigue checks.
        leg(190) = NEdMaxMin() & My.Resources.FormBoltedConnectionsOut_Msg190
        leg(191) = MEdMaxMin() & My.Resources.FormBoltedConnectionsOut_Msg191
        leg(192) = VEdMaxMin() & My.Resources.FormBoltedConnectionsOut_Msg192

        'Note:
        leg(193) = My.Resources.FormBoltedConnectionsOut_Msg193

        ' Slots 194 to 199 hold the fatigue stress equations: 194 to 196 for normal stress and 197
        ' to 199 for shear stress.
        leg(194) = DsigEd_eq() & My.Resources.FormBoltedConnectionsOut_Msg194
        leg(195) = DsigRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg195
        leg(196) = cuFatSig_eq() & My.Resources.FormBoltedConnectionsOut_Msg196

        leg(197) = DtauEd_eq() & My.Resources.FormBoltedConnectionsOut_Msg197
        leg(198) = DtauRd_eq() & My.Resources.FormBoltedConnectionsOut_Msg198
        leg(199) = cuFatTau_eq() & My.Resources.FormBoltedConnectionsOut_Msg199

        ' The writer is opened through RTF_Utils and is released only by RTF_Utils.close in the
        ' Finally block.
        Dim str As StreamWriter
        ' The file is created before the Try. If createFile throws, the Finally block does not
        ' run, so neither the close nor the culture reset happens, and the exception reaches the
        ' caller.
        str = RTF_Utils.createFile(ReportName, Now, "A4", "Portrait", "Arial", 8)
        Try
        RTF_Utils.setFontFormatting(str, "Arial")

        ' The four margin values are passed straight to RTF_Utils in the order it expects.
        RTF_Utils.setMargins(str, 0.6, 0.3, 0.9, 0.6)

        'Report SLU:
        RTF_Utils.newLine(str)
        ' Main headings take their font name, size and style from the Title1 group of RepSettings,
        ' and subheadings from Title2 or Title3.
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg58, RepSettings.Title1_FontName, RepSettings.Title1_FontSize, RepSettings.Title1_FontStyle, "LEFT") 'Margini
        RTF_Utils.newLine(str)
        ' This overload takes four flags in place of the font settings; the introductory text is
        ' justified.
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg59, False, False, False, False, "JUSTIFY")

        RTF_Utils.newLine(str) : RTF_Utils.newLine(str)

        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg60, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Legenda
        RTF_Utils.newLine(str)
        ' The index list sets both which legend rows appear and their order. A new input symbol
        ' must be added to this list as well as to the leg array to be printed.
        WriteTableLegInputData(str, leg, {61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 174, 78, 176, 175, 79, 80, 81, 180, 181, 182, 183, 184, 185, 186}, RepSettings.LegFontSize)

        RTF_Utils.newLine(str)
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg82, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Legenda
        RTF_Utils.newLine(str)
        ' This writer and the next two receive the whole leg array and the legend font size, and
        ' choose their own entries inside.
        WriteTableLegDimLim(str, leg, RepSettings.LegFontSize)

        RTF_Utils.newLine(str)
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg87, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Legenda
        RTF_Utils.newLine(str)
        WriteTableLegResSum(str, leg, RepSettings.LegFontSize)

        RTF_Utils.newLine(str)
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg96a, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Legenda
        RTF_Utils.newLine(str)
        WriteTableLegResDet(str, leg, RepSettings.LegFontSize)

        'Note:
        RTF_Utils.newPage(str)

        ' The common data page starts on a fresh page, after the legend pages.
        RTF_Utils.newLine(str)
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg164, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Dati input comuni:
        RTF_Utils.newLine(str)

        ' The common data tables take no connection index, unlike the per-connection tables below.
        WriteTableInputCommonData(str, RepSettings.ResFontSize)
        WriteTableInputCommonDataMaterial(str, RepSettings.ResFontSize)

        'Report:
        RTF_Utils.newPage(str)
        ' The report heading uses the results font settings (ResFontName, ResFontSize,
        ' Res_FontStyle) and is justified.
        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg161, RepSettings.ResFontName, RepSettings.ResFontSize, RepSettings.Res_FontStyle, "JUSTIFY") 'Report:
        RTF_Utils.newLine(str) : RTF_Utils.newLine(str)
        ' The base font is set back to Arial 8 before the per-connection sections.
        RTF_Utils.setFontFormatting(str, "Arial", 8)

        ' Loops over the top-flange list, and the same conn index is used for OpzRep, ConnectWeb
        ' and ConnectBotFl. A shorter list in any of those raises an index error partway through
        ' the file. An empty top-flange list still produces the legend and common-data pages.
        For conn = 0 To ConnectTopFl.Count - 1


            ' A connection with every report option off is skipped entirely, with no heading,
            ' images or page break.
            If OpzRep(conn).IsAnyOptionTrue Then
                'Scrivo relazione connessione i-esima:
                RTF_Utils.writeLine(str, CStr(conn + 1) & " " & My.Resources.FormBoltedConnectionsOut_Msg54 & " " & ConnectTopFl(conn).Nome, RepSettings.Title1_FontName, RepSettings.Title1_FontSize, RepSettings.Title1_FontStyle, "LEFT") 'CONNESSIONE nn:
                ' The heading number is conn + 1, so the first connection in the list is shown as
                ' number 1.
                RTF_Utils.newLine(str)


                ' The descriptions default to a single space, so a distribution type with no
                ' matching Case leaves blank text and inserts no image.
                Dim DistribTypeDescrTopFl As String = " "
                Dim DistribTypeDescrBotFl As String = " "
                Dim DistribTypeDescrWeb As String = " "

                ' The top flange handles all six distribution types. The image file name comes
                ' from a resource string and is looked up under the Bmp folder of the application
                ' path.
                Select Case ConnectTopFl(conn).DistrType
                    Case CConnection.DistributionType.RectangularAligned
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularAligned_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType0
                    Case CConnection.DistributionType.RectangularStaggered_1
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularStaggered1_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType1
                    Case CConnection.DistributionType.RectangularStaggered_2
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularStaggered2_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType2
                    Case CConnection.DistributionType.TrapezoidalAligned
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalAligned_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType3
                    Case CConnection.DistributionType.TrapezoidalStaggered_1
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalStaggered1_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType4
                    Case CConnection.DistributionType.TrapezoidalStaggered_2
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalStaggered2_bmp, 3)
                        DistribTypeDescrTopFl = My.Resources.FormBoltedConnectionsOut_Msg167 & ": Distr. " & My.Resources.BoltConnectType5
                End Select

                ' The web has images only for the RectangularAligned and RectangularStaggered_1
                ' types. Any other web type gets no picture and a blank description.
                Select Case ConnectWeb(conn).DistrType
                    Case CConnection.DistributionType.RectangularAligned
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.WebRectangularAligned_bmp, 3)
                        DistribTypeDescrWeb = My.Resources.FormBoltedConnectionsOut_Msg168 & ": Distr. " & My.Resources.BoltConnectType0
                    Case CConnection.DistributionType.RectangularStaggered_1
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.WebRectangularStaggered_bmp, 3)
                        DistribTypeDescrWeb = My.Resources.FormBoltedConnectionsOut_Msg168 & ": Distr. " & My.Resources.BoltConnectType1
                End Select

                ' The top-flange and web descriptions are written together on one line after both
                ' images, with fixed runs of spaces between them.
                RTF_Utils.newLine(str)
                RTF_Utils.writeLine(str, "        " & DistribTypeDescrTopFl & "               " & DistribTypeDescrWeb, False, False, False, False, "LEFT")


                ' The bottom flange uses the same six cases and images as the top flange, but its
                ' own caption, Msg169.
                Select Case ConnectBotFl(conn).DistrType
                    Case CConnection.DistributionType.RectangularAligned
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularAligned_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType0
                    Case CConnection.DistributionType.RectangularStaggered_1
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularStaggered1_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType1
                    Case CConnection.DistributionType.RectangularStaggered_2
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeRectangularStaggered2_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType2
                    Case CConnection.DistributionType.TrapezoidalAligned
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalAligned_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType3
                    Case CConnection.DistributionType.TrapezoidalStaggered_1
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalStaggered1_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType4
                    Case CConnection.DistributionType.TrapezoidalStaggered_2
                        RTF_Utils.appendImage(str, My.Forms.FormPrincipale.RefAppPath & "/Bmp/" & My.Resources.FlangeTrapezoidalStaggered2_bmp, 3)
                        DistribTypeDescrBotFl = My.Resources.FormBoltedConnectionsOut_Msg169 & ": Distr. " & My.Resources.BoltConnectType5
                End Select
                RTF_Utils.newLine(str)
                ' The bottom-flange description is written on its own line after its image.
                RTF_Utils.writeLine(str, "        " & DistribTypeDescrBotFl, False, False, False, False, "LEFT")

                RTF_Utils.newLine(str) : RTF_Utils.newLine(str)
                ' Section A holds the input data tables for this connection.
                RTF_Utils.writeLine(str, "A " & My.Resources.FormBoltedConnectionsOut_Msg11, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Dati input:
                RTF_Utils.newLine(str)

                'Tabella input dim bulloni    
                WriteTable1GeneralData(str, conn, RepSettings.ResFontSize)

                'Tabella dimensioni piastra
                WriteTable2GeneralData(str, conn, RepSettings.ResFontSize)
                ' Both input tables use the results font size and are written back to back,
                ' separated by a single blank line from section B.
                RTF_Utils.newLine(str)

                'Note:
                RTF_Utils.writeLine(str, "B " + My.Resources.FormBoltedConnectionsOut_Msg42, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Check limiti dimensionali:
                ' Section B lists the dimensional limit checks for this connection.
                RTF_Utils.newLine(str)
                WriteTableDimLim(str, conn, RepSettings.ResFontSize)

                RTF_Utils.newLine(str)
                ' The summary tables heading carries no letter prefix.
                RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg55, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Tabelle riepilogative:
                RTF_Utils.newLine(str)
                ' The category is always read from the first connection, not from the current one.
                ' Every connection is therefore reported with the resistance layout of
                ' ConnectTopFl(0).
                WriteTableResSummary(str, conn, ConnectTopFl(0).Materials.IdCategory, RepSettings.ResFontSize)


                'Tabella check verifiche a fatica
                RTF_Utils.newLine(str)
                ' The fatigue summary also receives the first connection's category, and the
                ' detail table selection further down reads the same value.
                WriteTableFatSummary(str, conn, ConnectTopFl(0).Materials.IdCategory, RepSettings.ResFontSize)

                ' The four combination sections follow, in the order Mmax, Mmin, Vmax, Vmin.
                RTF_Utils.newLine(str)


                ' The flag is declared once outside the loop but assigned on every pass, because
                ' the Select covers each value of i from 0 to 3.
                Dim IsIForceMomentChecked As Boolean
                For i = 0 To 3
                    Select Case i
                        Case 0 : IsIForceMomentChecked = OpzRep(conn).IsMmax
                        Case 1 : IsIForceMomentChecked = OpzRep(conn).IsMmin
                        Case 2 : IsIForceMomentChecked = OpzRep(conn).IsVmax
                        Case 3 : IsIForceMomentChecked = OpzRep(conn).IsVmin

                    End Select
                    ' For i = 2 with IsVmax set, the heading reads "F " followed by Msg56, then ":
                    ' Comb. Vmax". An unchecked combination writes nothing and adds no blank line.
                    If IsIForceMomentChecked = True Then
                        RTF_Utils.writeLine(str, ForceMomRes(i) & My.Resources.FormBoltedConnectionsOut_Msg56 & ": " & ForceMomentName(i), RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, "LEFT") 'Combinazione: ...
                        RTF_Utils.newLine(str)
                        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg56a, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, "LEFT") 'Verifica delle tensioni:
                        ' The stress check table is written right after its subheading, on the
                        ' line that follows the break.
                        RTF_Utils.newLine(str) : WriteTableResDetailStress(str, conn, i, RepSettings.ResFontSize)

                        ' The subheading for the damaged-section resistance tables is followed by
                        ' a set of tables that depends on the category.
                        RTF_Utils.writeLine(str, My.Resources.FormBoltedConnectionsOut_Msg57, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, "LEFT") 'Resistenza delle sez. danneggiate:

                        RTF_Utils.newLine(str)

                        ' Category 0 writes the shear, bearing and plate tables. Category 1 adds
                        ' the slip table. Category 2 writes bearing, plate and slip but no shear
                        ' table. Any other value writes none of these, but the N-M and fatigue
                        ' tables are still written.
                        Select Case ConnectTopFl(0).Materials.IdCategory
                            Case 0
                                WriteTableResDetailShearRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailBearingRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailPlatesRes(str, conn, i, RepSettings.ResFontSize)
                            Case 1
                                WriteTableResDetailShearRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailBearingRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailPlatesRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailSlipRes(str, conn, i, RepSettings.ResFontSize)
                            Case 2
                                WriteTableResDetailBearingRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailPlatesRes(str, conn, i, RepSettings.ResFontSize)
                                WriteTableResDetailSlipRes(str, conn, i, RepSettings.ResFontSize)
                        End Select

                        ' The N-M component table is written for every category.
                        WriteTableResDetailNMcomponent(str, conn, i, RepSettings.ResFontSize)

                        ' The fatigue detail receives the combination index shifted by 12, so
                        ' combinations 0 to 3 arrive as 12 to 15.
                        WriteTableFatDetail(str, conn, i + 12, RepSettings.ResFontSize)
                        RTF_Utils.newLine(str)
                    End If
                Next
                ' The test uses the loop index, not the last reported connection. A reported
                ' connection is therefore still followed by a page break when only skipped
                ' connections come after it.
                If conn < ConnectTopFl.Count - 1 Then RTF_Utils.newPage(str)
            End If
        Next

        Finally
        ' Closing here runs even when a table writer throws, so the RTF file is not left open.
        RTF_Utils.close(str)
        ' Resource lookups go back to the thread's current culture once the file is closed. This
        ' happens on every path, so the message box below is shown in that culture.
        My.Resources.Culture = System.Globalization.CultureInfo.CurrentCulture
        End Try
        ' The message box is reached only when the whole report was written without an exception.
        ' It shows the output path in parentheses on a second line and uses the application's
        ' product name as its title.
        MsgBox(My.Resources.FormOutRiepilogo_msg9 & vbLf & "(" & ReportName & ")", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Application.ProductName)
    End Sub

End Module
