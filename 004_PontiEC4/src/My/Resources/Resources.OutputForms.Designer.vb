Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FormInpSollecitazioni_msg6() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg7() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg71() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg71", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg8() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg81() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg81", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg9() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg91() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg91", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase1() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase2a() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase2a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase2b() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase2b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase2c() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase2c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase3() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase3a() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase3a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Phase3b() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Phase3b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_ShearMax() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_ShearMax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_ShearMin() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_ShearMin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_TemplateXls() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_TemplateXls", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda1_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormLambda1_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda1_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormLambda1_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda1_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormLambda1_MsgErrore2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr0() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr1() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr2() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr3() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr4() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr5a() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr5a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr5b() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr5b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormLambda2_MsgErr6() As String
            Get
                Return ResourceManager.GetString("FormLambda2_MsgErr6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOptions_Msg0() As String
            Get
                Return ResourceManager.GetString("FormOptions_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOptions_Msg1() As String
            Get
                Return ResourceManager.GetString("FormOptions_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOptions_Msg2() As String
            Get
                Return ResourceManager.GetString("FormOptions_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOptions_Msg3() As String
            Get
                Return ResourceManager.GetString("FormOptions_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOptions_Msg4() As String
            Get
                Return ResourceManager.GetString("FormOptions_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutDTequiv_Msg0() As String
            Get
                Return ResourceManager.GetString("FormOutDTequiv_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutDTequiv_Msg1() As String
            Get
                Return ResourceManager.GetString("FormOutDTequiv_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutDTequiv_Msg2() As String
            Get
                Return ResourceManager.GetString("FormOutDTequiv_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutDTequiv_Msg3() As String
            Get
                Return ResourceManager.GetString("FormOutDTequiv_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg0() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg1() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg10() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg100() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg100", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg101() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg102() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg103() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg103", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg104() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg105() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg105", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg106() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg106", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg107() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg107", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg108() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg108", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg109() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg109", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg11() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg110() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg111() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg112() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg112", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg113() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg113", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg114() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg114", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg115() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg115", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg116() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg116", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg117() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg117", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg118() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg118", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg119() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg119", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg12() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg120() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg120", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg121() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg121", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg122() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg122", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg123() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg123", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg124() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg124", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg125() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg125", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg126() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg126", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg127() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg127", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg128() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg128", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg13() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg14() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg15() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg16() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg17() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg18() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg19() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg2() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg20() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg21() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg22() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg23() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg24() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg25() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg26() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg27() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg28() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg29() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg3() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg30() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg31() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg32() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg33() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg35() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg36() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg37() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg38() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg39() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg4() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg40() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg41() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg42() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg43() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg44() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg45() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg46() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg47() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg48() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg49() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg5() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg50() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg51() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg52() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg52", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg53() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg53", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg54() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg54", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg55() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg55", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg56() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg56", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg57() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg57", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg58() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg58", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg59() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg59", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg6() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg60() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg60", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg61() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg61", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg62() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg62", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg63() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg63", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg64() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg64", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg65() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg65", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg66() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg66", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg67() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg67", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg68() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg68", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg69() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg69", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg7() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg70() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg70", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg71() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg71", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg72() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg72", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg73() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg73", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg74() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg74", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg75() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg75", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg78() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg78", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg79() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg79", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg8() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg80() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg80", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg81() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg81", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg9() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg94() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg94", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg95() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg95", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg96() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg96", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg98() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg98", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_Msg99() As String
            Get
                Return ResourceManager.GetString("FormOutput_Msg99", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_MsgTabExp() As String
            Get
                Return ResourceManager.GetString("FormOutput_MsgTabExp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb0() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb1() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb10() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb11() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb12() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb13() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb14() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb15() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb16() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb17() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb18() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb19() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb2() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb3() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb4() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb5() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb6() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb7() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb8() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutput_StrComb9() As String
            Get
                Return ResourceManager.GetString("FormOutput_StrComb9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg1() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg2() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg3() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg4() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg5() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg6() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg7() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg8() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_msg9() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombFat0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombFat0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombFat1() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombFat1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombFat2() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombFat2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombFat3() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombFat3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEc0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEc0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEc1() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEc1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEc2() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEc2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEc3() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEc3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEfr0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEfr0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEfr1() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEfr1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEfr2() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEfr2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSLEfr3() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSLEfr3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSlu0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSlu0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSlu1() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSlu1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSlu2() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSlu2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogo_StringCombSlu3() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogo_StringCombSlu3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogoDatiInput_msg0() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogoDatiInput_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormOutRiepilogoDatiInput_msg01() As String
            Get
                Return ResourceManager.GetString("FormOutRiepilogoDatiInput_msg01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LockedLocal() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LockedLocal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess1() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess10() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess11() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess12() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess12", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
