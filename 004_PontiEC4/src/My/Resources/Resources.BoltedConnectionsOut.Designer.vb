Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg157() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg157", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg158() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg158", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg159() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg159", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg159a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg159a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg16() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg160() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg160", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg161() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg161", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg162() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg162", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg163() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg163", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg164() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg164", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg165() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg165", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg166() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg166", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg166a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg166a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg167() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg167", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg168() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg168", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg169() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg169", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg16a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg16a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg17() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg170() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg170", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg171() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg171", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg172() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg172", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg173() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg173", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg174() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg174", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg175() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg175", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg176() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg176", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg177() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg177", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg178() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg178", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg178a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg178a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg179() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg179", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg179a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg179a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg179b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg179b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg179c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg179c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg179d() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg179d", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg18() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg180() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg180", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg180a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg180a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg181() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg181", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg181a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg181a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg182() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg182", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg182a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg182a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg183() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg183", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg183a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg183a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg184() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg184", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg184a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg184a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg185() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg185", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg185a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg185a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg186a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg186a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg187() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg187", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg188() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg188", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg189() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg189", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg19() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg190() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg190", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg191() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg191", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg192() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg192", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg193() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg193", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg194() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg194", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg195() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg195", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg196() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg196", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg197() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg197", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg198() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg198", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg199() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg199", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg199a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg199a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg2() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg20() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg200() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg200", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg201() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg201", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg202() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg202", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg21() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg22() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg23() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg24() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg25() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg26() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg27() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg28() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg28a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg28a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg28b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg28b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg28c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg28c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg29() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg3() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg30() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg31() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg32() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg33() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg34() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg34a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg34a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg34b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg34b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg35() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg36() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg36a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg36a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg37() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg37a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg37a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg38() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg38a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg38a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg39() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg39a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg39a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg4() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg40() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg40a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg40a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg41() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg41a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg41a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg42() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg43() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg44() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg45() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg46() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg47() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg48() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg49() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg4a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg4a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg5() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg50() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg51() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg52() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg52", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg53() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg53", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg53a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg53a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg54() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg54", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg55() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg55", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg56() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg56", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg56a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg56a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg57() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg57", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg58() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg58", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg59() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg59", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg5a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg5a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg6() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg60() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg60", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg61() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg61", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg62() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg62", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg63() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg63", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg64() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg64", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg65() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg65", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg66() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg66", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg67() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg67", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg68() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg68", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg69() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg69", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg6a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg6a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg7() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg70() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg70", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg71() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg71", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg72() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg72", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg73() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg73", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg74() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg74", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg75() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg75", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg76() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg76", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg77() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg77", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg78() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg78", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg780() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg780", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg79() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg79", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg7a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg7a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg8() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg80() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg80", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg81() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg81", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg82() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg82", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg83() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg83", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg84() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg84", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg85() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg85", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg87() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg87", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg88() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg88", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg89() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg89", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg9() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg90() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg90", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg91() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg91", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg92() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg92", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg93() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg93", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg94() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg94", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg95() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg95", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg96() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg96", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg96a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg96a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg97() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg97", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg97a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg97a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormBoltedConnectionsOut_Msg98() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg98", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
