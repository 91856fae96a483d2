Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FormPrincipale_LogMess13() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess14() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess15() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess16() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess2() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess3() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess4() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess5() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess6() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess7() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess8() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_LogMess9() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_LogMess9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg0() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg1() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg10() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg11() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg12() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg2() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg3() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg4() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg5() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg6() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg7() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg8() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_Msg9() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormPrincipale_PathFileHelp() As String
            Get
                Return ResourceManager.GetString("FormPrincipale_PathFileHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_LinguaReport0() As String
            Get
                Return ResourceManager.GetString("FormReport_LinguaReport0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_LinguaReport1() As String
            Get
                Return ResourceManager.GetString("FormReport_LinguaReport1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_LinguaReport2() As String
            Get
                Return ResourceManager.GetString("FormReport_LinguaReport2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg0() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg1() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg10() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg11() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg12() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg13() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg14() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg15() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg16() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg17() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg18() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg19() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg2() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg20() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg21() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg22() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg23() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg24() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg25() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg26() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg3() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg5() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg6() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg7() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Msg9() As String
            Get
                Return ResourceManager.GetString("FormReport_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure0() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure1() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure2() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure3() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure4() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Structure5() As String
            Get
                Return ResourceManager.GetString("FormReport_Structure5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Style1() As String
            Get
                Return ResourceManager.GetString("FormReport_Style1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Style2() As String
            Get
                Return ResourceManager.GetString("FormReport_Style2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Style3() As String
            Get
                Return ResourceManager.GetString("FormReport_Style3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormReport_Style4() As String
            Get
                Return ResourceManager.GetString("FormReport_Style4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormSetPassword_Msg0() As String
            Get
                Return ResourceManager.GetString("FormSetPassword_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormSetPassword_Msg1() As String
            Get
                Return ResourceManager.GetString("FormSetPassword_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormSetPassword_Msg2() As String
            Get
                Return ResourceManager.GetString("FormSetPassword_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormSetPassword_Msg3() As String
            Get
                Return ResourceManager.GetString("FormSetPassword_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_msg0() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_msg1() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore10() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore11() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore12() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore13() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore14() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore15() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore16() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore17() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore18() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore19() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore20() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore23() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore26() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore29() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore3() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore32() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore33() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore34() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore35() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore36() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore37() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore38() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore39() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore4() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore40() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore41() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore42() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore43() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore44() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore441() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore441", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore45() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore46() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore47() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore48() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore49() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore50() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore51() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore5() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore6() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore7() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore8() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongFlange_MsgErrore9() As String
            Get
                Return ResourceManager.GetString("FormStiffLongFlange_MsgErrore9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_msg0() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore10() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore11() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore12() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore13() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore14() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore15() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore16() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore17() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore3() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore4() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore5() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore7() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore8() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormStiffLongWeb_MsgErrore9() As String
            Get
                Return ResourceManager.GetString("FormStiffLongWeb_MsgErrore9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_msg0() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_MsgErrore2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_MsgErrore3() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_MsgErrore3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormVerticStiff_MsgErrore4() As String
            Get
                Return ResourceManager.GetString("FormVerticStiff_MsgErrore4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FrmBolConnecView_0() As String
            Get
                Return ResourceManager.GetString("FrmBolConnecView_0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FrmBolConnecView_1() As String
            Get
                Return ResourceManager.GetString("FrmBolConnecView_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FrmBolConnecView_2() As String
            Get
                Return ResourceManager.GetString("FrmBolConnecView_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Funzioni_Msg0() As String
            Get
                Return ResourceManager.GetString("Funzioni_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Funzioni_Msg1() As String
            Get
                Return ResourceManager.GetString("Funzioni_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgInfoAnalysis() As String
            Get
                Return ResourceManager.GetString("MsgInfoAnalysis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgInfoPEC4Abort() As String
            Get
                Return ResourceManager.GetString("MsgInfoPEC4Abort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgInfoPEC4AbortList() As String
            Get
                Return ResourceManager.GetString("MsgInfoPEC4AbortList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgNoCloseForm() As String
            Get
                Return ResourceManager.GetString("MsgNoCloseForm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg0() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg1() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg10() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg11() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg12() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg13() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg14() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg15() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg16() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg17() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg18() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg19() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg2() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg20() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg21() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg22() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg23() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg24() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg25() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg3() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg4() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg5() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg6() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg7() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg8() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportDoc_Msg9() As String
            Get
                Return ResourceManager.GetString("ReportDoc_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfBarsFatig01() As String
            Get
                Return ResourceManager.GetString("RtfBarsFatig01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfCombMmax() As String
            Get
                Return ResourceManager.GetString("RtfCombMmax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfCombMmin() As String
            Get
                Return ResourceManager.GetString("RtfCombMmin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfCombVmax() As String
            Get
                Return ResourceManager.GetString("RtfCombVmax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfCombVmin() As String
            Get
                Return ResourceManager.GetString("RtfCombVmin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_00() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_01() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_02() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_03() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_04() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_05() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_06() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_07() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_08() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_09() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_10() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_11() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_12() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_13() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_14() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_15() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_16() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_17() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_18() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_19() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_20() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_21() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_22() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_22", resourceCulture)
            End Get
        End Property

    End Module

End Namespace
