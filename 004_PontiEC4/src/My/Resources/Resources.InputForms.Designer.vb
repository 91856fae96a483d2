Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FormHeightVariation_ErrMsg0() As String
            Get
                Return ResourceManager.GetString("FormHeightVariation_ErrMsg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormHeightVariation_ErrMsg1() As String
            Get
                Return ResourceManager.GetString("FormHeightVariation_ErrMsg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormHeightVariation_ErrMsg2() As String
            Get
                Return ResourceManager.GetString("FormHeightVariation_ErrMsg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow0() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow1() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow10() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow11() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow12() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow2() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow3() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow4() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow5() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow6() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow7() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow8() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueCodeReferenceRow9() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueCodeReferenceRow9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow0() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow1() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow10() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow11() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow12() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow12a() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow12a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow12b() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow12b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow13() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow14() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow15() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow2() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow3() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow4() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow5() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow6() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow7() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow8() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormImpFatigueHeaderRow9() As String
            Get
                Return ResourceManager.GetString("FormImpFatigueHeaderRow9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInfo_LorvilorDongle() As String
            Get
                Return ResourceManager.GetString("FormInfo_LorvilorDongle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInfo_LorvilorLicence() As String
            Get
                Return ResourceManager.GetString("FormInfo_LorvilorLicence", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInfo_ParallelPort() As String
            Get
                Return ResourceManager.GetString("FormInfo_ParallelPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInfo_SentinelHard() As String
            Get
                Return ResourceManager.GetString("FormInfo_SentinelHard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpFaticaSaldature_msg0() As String
            Get
                Return ResourceManager.GetString("FormInpFaticaSaldature_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpFaticaSaldature_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormInpFaticaSaldature_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpFaticaSaldature_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormInpFaticaSaldature_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore10() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore11() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore12() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore13() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore14() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore15() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore16() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore17() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore18() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore19() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore20() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore3() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore36() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore37() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore4() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore5() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore57() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore57", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore58() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore58", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore59() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore59", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore6() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore60() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore60", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore61() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore61", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore62() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore62", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore63() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore63", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore64() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore64", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore65() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore65", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore66() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore66", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore67() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore67", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore68() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore68", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore69() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore69", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore7() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore70() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore70", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore71() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore71", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore72() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore72", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore73() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore73", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore74() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore74", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore75() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore75", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore76() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore76", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore77() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore77", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore78() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore78", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore79() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore79", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore8() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore80() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore80", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgErrore9() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgErrore9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo0() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo10() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo11() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo12() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo13() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo14() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo15() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo17() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo2() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo3() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo4() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo5() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo6() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo7() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo8() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_MsgInfo9() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_MsgInfo9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp0() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp1() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp2() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp3() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp4() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp5() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp6() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp7() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp8() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeometria_StringGrp9() As String
            Get
                Return ResourceManager.GetString("FormInpGeometria_StringGrp9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeomGriglia_ErrPaste() As String
            Get
                Return ResourceManager.GetString("FormInpGeomGriglia_ErrPaste", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeomGriglia_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormInpGeomGriglia_MsgErrore0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeomGriglia_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormInpGeomGriglia_MsgErrore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpGeomGriglia_MsgInfo0() As String
            Get
                Return ResourceManager.GetString("FormInpGeomGriglia_MsgInfo0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg1() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg10() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg11() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg12() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg13() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg14() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg15() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg16() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg17() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg18() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg19() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg2() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg20() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg21() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg22() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg23() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg24() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg25() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg26() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg27() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg28() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg29() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg3() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg30() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg31() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg32() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg33() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg34() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg35() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg36() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg37() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg4() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg5() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg6() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg7() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg8() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpMateriali_Msg9() As String
            Get
                Return ResourceManager.GetString("FormInpMateriali_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_BarMsg() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_BarMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Cracked() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Cracked", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_LS0() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_LS0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_LS1() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_LS1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_LS2() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_LS2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_LS3() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_LS3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_ModInfoSheet() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_ModInfoSheet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_MomentMax() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_MomentMax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_MomentMin() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_MomentMin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg0() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg1() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg10() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg101() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg11() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg12() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_Msg13() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg14() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg15() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg16() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg17() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg18() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg19() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg2() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg20() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg21() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg22() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg23() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg3() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg4() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormInpSollecitazioni_msg5() As String
            Get
                Return ResourceManager.GetString("FormInpSollecitazioni_msg5", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
