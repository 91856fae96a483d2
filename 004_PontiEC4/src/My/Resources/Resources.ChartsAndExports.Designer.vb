Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg99() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg99", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg0() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg1() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg2() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg3() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg4() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg5() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg6() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg7() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCalcBeff_ErrMsg8() As String
            Get
                Return ResourceManager.GetString("FormCalcBeff_ErrMsg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormClonaSollecitazioni_Msg1() As String
            Get
                Return ResourceManager.GetString("FormClonaSollecitazioni_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCloneFatigueDetails_Msg1() As String
            Get
                Return ResourceManager.GetString("FormCloneFatigueDetails_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCloneFatigueDetails_Msg2() As String
            Get
                Return ResourceManager.GetString("FormCloneFatigueDetails_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_Msg1() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_Msg2() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_Msg3() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_Msg4() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_Msg5() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormCreaFileTipoInpSoll_TemplateFile() As String
            Get
                Return ResourceManager.GetString("FormCreaFileTipoInpSoll_TemplateFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormDBSteel_msg1() As String
            Get
                Return ResourceManager.GetString("FormDBSteel_msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol00() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol01() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol02() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol03() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol04() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol05() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol06() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol07() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol08() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol09() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol10() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol11() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol12() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol13() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol14() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol15() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol16() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol17() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol18() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol19() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol20() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol21() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol22() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol23() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol24() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol25() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol26() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol27() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol28() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol29() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol30() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol31() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol32() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegFatigueCol33() As String
            Get
                Return ResourceManager.GetString("FormEditSegFatigueCol33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg1() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg2() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg3() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg4() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg5() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEditSegmentsByGrid_Msg6() As String
            Get
                Return ResourceManager.GetString("FormEditSegmentsByGrid_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg0() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg1() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg2() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg3() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg4() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg5() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaRitiroLorvilor_Msg6() As String
            Get
                Return ResourceManager.GetString("FormEsportaRitiroLorvilor_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg0() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg1() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg10() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg11() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg2() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg3() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg4() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg5() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg6() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg7() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg8() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormEsportaSezioniLorvilor_Msg9() As String
            Get
                Return ResourceManager.GetString("FormEsportaSezioniLorvilor_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGetPCId_Msg0() As String
            Get
                Return ResourceManager.GetString("FormGetPCId_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg0() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg1() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg10() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg11() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg12() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg13() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg14() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg15() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg16() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg17() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg18() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg19() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg2() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg20() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg21() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg22() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg23() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg24() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg25() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg26() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg27() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg28() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg29() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg3() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg30() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg31() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg32() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg33() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg34() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg35() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg36() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg37() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg38() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg39() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg4() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg40() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg41() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg42() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg43() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg44() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg45() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg46() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg47() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg48() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg49() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg5() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg50() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg51() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg52() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg52", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg53() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg53", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg54() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg54", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg55() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg55", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg56() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg56", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg57() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg57", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg58() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg58", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg59() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg59", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg6() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg60() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg60", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg61() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg61", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg62() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg62", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg63() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg63", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg64() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg64", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg65() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg65", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg66() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg66", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg67() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg67", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg68() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg68", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg69() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg69", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg7() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg70() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg70", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg71() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg71", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg72() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg72", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg73() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg73", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg74() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg74", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg75() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg75", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg76() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg76", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg77() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg77", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg78() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg78", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg79() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg79", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg8() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg80() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg80", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg81() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg81", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_msg82() As String
            Get
                Return ResourceManager.GetString("FormGrafici_msg82", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_msg83() As String
            Get
                Return ResourceManager.GetString("FormGrafici_msg83", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg84() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg84", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg85() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg85", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg86() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg86", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg87() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg87", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg88() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg88", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg89() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg89", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg9() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg90() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg90", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg91() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg91", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg92() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg92", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg93() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg93", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_Msg94() As String
            Get
                Return ResourceManager.GetString("FormGrafici_Msg94", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgEnvelope0() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgEnvelope0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgEnvelope1() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgEnvelope1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgEnvelope2() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgEnvelope2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgEnvelope3() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgEnvelope3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase0() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase1() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase2() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase3() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase4() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgFase5() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgFase5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollPlot0() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollPlot0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollPlot1() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollPlot1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollPlot2() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollPlot2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollPlot3() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollPlot3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollRif0() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollRif0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollRif1() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollRif1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollRif2() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollRif2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrafici_MsgSollRif3() As String
            Get
                Return ResourceManager.GetString("FormGrafici_MsgSollRif3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrigliaInpShearLag_ErrPaste() As String
            Get
                Return ResourceManager.GetString("FormGrigliaInpShearLag_ErrPaste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrigliaInpShearLag_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormGrigliaInpShearLag_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormGrigliaInpShearLag_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormGrigliaInpShearLag_MsgErrore1", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
