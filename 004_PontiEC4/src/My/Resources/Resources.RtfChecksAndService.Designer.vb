Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property RtfSectionStress_47() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_00() As String
            Get
                Return ResourceManager.GetString("RtfShear_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_01() As String
            Get
                Return ResourceManager.GetString("RtfShear_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_02() As String
            Get
                Return ResourceManager.GetString("RtfShear_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_03() As String
            Get
                Return ResourceManager.GetString("RtfShear_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_04() As String
            Get
                Return ResourceManager.GetString("RtfShear_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_05() As String
            Get
                Return ResourceManager.GetString("RtfShear_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_06() As String
            Get
                Return ResourceManager.GetString("RtfShear_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_07() As String
            Get
                Return ResourceManager.GetString("RtfShear_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_08() As String
            Get
                Return ResourceManager.GetString("RtfShear_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_09() As String
            Get
                Return ResourceManager.GetString("RtfShear_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_10() As String
            Get
                Return ResourceManager.GetString("RtfShear_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_11() As String
            Get
                Return ResourceManager.GetString("RtfShear_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_12() As String
            Get
                Return ResourceManager.GetString("RtfShear_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_13() As String
            Get
                Return ResourceManager.GetString("RtfShear_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_14() As String
            Get
                Return ResourceManager.GetString("RtfShear_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_15() As String
            Get
                Return ResourceManager.GetString("RtfShear_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_16() As String
            Get
                Return ResourceManager.GetString("RtfShear_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_17() As String
            Get
                Return ResourceManager.GetString("RtfShear_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_18() As String
            Get
                Return ResourceManager.GetString("RtfShear_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfShear_19() As String
            Get
                Return ResourceManager.GetString("RtfShear_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_00() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_01() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_02() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_03() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_04() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_05() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_06() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_07() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_08() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_09() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_10() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_11() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_12() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_13() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_14() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_15() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_16() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_17() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_18() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_19() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_20() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_21() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_22() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_23() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_24() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_25() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_26() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_27() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_28() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_29() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_30() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSLUClassFlexStr_301() As String
            Get
                Return ResourceManager.GetString("RtfSLUClassFlexStr_301", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_0() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_1() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_10() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_11() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_12() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_2() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_3() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_4() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_5() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_6() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_7() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_8() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStiffeners_9() As String
            Get
                Return ResourceManager.GetString("RtfStiffeners_9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_01() As String
            Get
                Return ResourceManager.GetString("RtfStuds_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_02() As String
            Get
                Return ResourceManager.GetString("RtfStuds_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_03() As String
            Get
                Return ResourceManager.GetString("RtfStuds_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_04() As String
            Get
                Return ResourceManager.GetString("RtfStuds_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_05() As String
            Get
                Return ResourceManager.GetString("RtfStuds_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_06() As String
            Get
                Return ResourceManager.GetString("RtfStuds_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_07() As String
            Get
                Return ResourceManager.GetString("RtfStuds_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_08() As String
            Get
                Return ResourceManager.GetString("RtfStuds_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_09() As String
            Get
                Return ResourceManager.GetString("RtfStuds_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_10() As String
            Get
                Return ResourceManager.GetString("RtfStuds_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_11() As String
            Get
                Return ResourceManager.GetString("RtfStuds_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_12() As String
            Get
                Return ResourceManager.GetString("RtfStuds_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_13() As String
            Get
                Return ResourceManager.GetString("RtfStuds_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_14() As String
            Get
                Return ResourceManager.GetString("RtfStuds_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_15() As String
            Get
                Return ResourceManager.GetString("RtfStuds_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_16a() As String
            Get
                Return ResourceManager.GetString("RtfStuds_16a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_16b() As String
            Get
                Return ResourceManager.GetString("RtfStuds_16b", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_17() As String
            Get
                Return ResourceManager.GetString("RtfStuds_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_18() As String
            Get
                Return ResourceManager.GetString("RtfStuds_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_19() As String
            Get
                Return ResourceManager.GetString("RtfStuds_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_20() As String
            Get
                Return ResourceManager.GetString("RtfStuds_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_21() As String
            Get
                Return ResourceManager.GetString("RtfStuds_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_22() As String
            Get
                Return ResourceManager.GetString("RtfStuds_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_23() As String
            Get
                Return ResourceManager.GetString("RtfStuds_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_24() As String
            Get
                Return ResourceManager.GetString("RtfStuds_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_25() As String
            Get
                Return ResourceManager.GetString("RtfStuds_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_26() As String
            Get
                Return ResourceManager.GetString("RtfStuds_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_27() As String
            Get
                Return ResourceManager.GetString("RtfStuds_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_28() As String
            Get
                Return ResourceManager.GetString("RtfStuds_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_29() As String
            Get
                Return ResourceManager.GetString("RtfStuds_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_30() As String
            Get
                Return ResourceManager.GetString("RtfStuds_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_31() As String
            Get
                Return ResourceManager.GetString("RtfStuds_31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_32() As String
            Get
                Return ResourceManager.GetString("RtfStuds_32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_33() As String
            Get
                Return ResourceManager.GetString("RtfStuds_33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_34() As String
            Get
                Return ResourceManager.GetString("RtfStuds_34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_35() As String
            Get
                Return ResourceManager.GetString("RtfStuds_35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_36() As String
            Get
                Return ResourceManager.GetString("RtfStuds_36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_37() As String
            Get
                Return ResourceManager.GetString("RtfStuds_37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_38() As String
            Get
                Return ResourceManager.GetString("RtfStuds_38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_39() As String
            Get
                Return ResourceManager.GetString("RtfStuds_39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_40() As String
            Get
                Return ResourceManager.GetString("RtfStuds_40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_41() As String
            Get
                Return ResourceManager.GetString("RtfStuds_41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_42() As String
            Get
                Return ResourceManager.GetString("RtfStuds_42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfStuds_43() As String
            Get
                Return ResourceManager.GetString("RtfStuds_43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfWebBreating_00() As String
            Get
                Return ResourceManager.GetString("RtfWebBreating_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfWebBreating_01() As String
            Get
                Return ResourceManager.GetString("RtfWebBreating_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfWebBreating_02() As String
            Get
                Return ResourceManager.GetString("RtfWebBreating_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg0() As String
            Get
                Return ResourceManager.GetString("Service_Msg0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg1() As String
            Get
                Return ResourceManager.GetString("Service_Msg1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg10() As String
            Get
                Return ResourceManager.GetString("Service_Msg10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg11() As String
            Get
                Return ResourceManager.GetString("Service_Msg11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg12() As String
            Get
                Return ResourceManager.GetString("Service_Msg12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg13() As String
            Get
                Return ResourceManager.GetString("Service_Msg13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg14() As String
            Get
                Return ResourceManager.GetString("Service_Msg14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg15() As String
            Get
                Return ResourceManager.GetString("Service_Msg15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg16() As String
            Get
                Return ResourceManager.GetString("Service_Msg16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg17() As String
            Get
                Return ResourceManager.GetString("Service_Msg17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg18() As String
            Get
                Return ResourceManager.GetString("Service_Msg18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg19() As String
            Get
                Return ResourceManager.GetString("Service_Msg19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg2() As String
            Get
                Return ResourceManager.GetString("Service_Msg2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg20() As String
            Get
                Return ResourceManager.GetString("Service_Msg20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg21() As String
            Get
                Return ResourceManager.GetString("Service_Msg21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg22() As String
            Get
                Return ResourceManager.GetString("Service_Msg22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg23() As String
            Get
                Return ResourceManager.GetString("Service_Msg23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg24() As String
            Get
                Return ResourceManager.GetString("Service_Msg24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg25() As String
            Get
                Return ResourceManager.GetString("Service_Msg25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg26() As String
            Get
                Return ResourceManager.GetString("Service_Msg26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg27() As String
            Get
                Return ResourceManager.GetString("Service_Msg27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg28() As String
            Get
                Return ResourceManager.GetString("Service_Msg28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg29() As String
            Get
                Return ResourceManager.GetString("Service_Msg29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg3() As String
            Get
                Return ResourceManager.GetString("Service_Msg3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg30() As String
            Get
                Return ResourceManager.GetString("Service_Msg30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg31() As String
            Get
                Return ResourceManager.GetString("Service_Msg31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg32() As String
            Get
                Return ResourceManager.GetString("Service_Msg32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg33() As String
            Get
                Return ResourceManager.GetString("Service_Msg33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg34() As String
            Get
                Return ResourceManager.GetString("Service_Msg34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg35() As String
            Get
                Return ResourceManager.GetString("Service_Msg35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg36() As String
            Get
                Return ResourceManager.GetString("Service_Msg36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg37() As String
            Get
                Return ResourceManager.GetString("Service_Msg37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg38() As String
            Get
                Return ResourceManager.GetString("Service_Msg38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg39() As String
            Get
                Return ResourceManager.GetString("Service_Msg39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg4() As String
            Get
                Return ResourceManager.GetString("Service_Msg4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg40() As String
            Get
                Return ResourceManager.GetString("Service_Msg40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg41() As String
            Get
                Return ResourceManager.GetString("Service_Msg41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg42() As String
            Get
                Return ResourceManager.GetString("Service_Msg42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg43() As String
            Get
                Return ResourceManager.GetString("Service_Msg43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg44() As String
            Get
                Return ResourceManager.GetString("Service_Msg44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg45() As String
            Get
                Return ResourceManager.GetString("Service_Msg45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg46() As String
            Get
                Return ResourceManager.GetString("Service_Msg46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg47() As String
            Get
                Return ResourceManager.GetString("Service_Msg47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg48() As String
            Get
                Return ResourceManager.GetString("Service_Msg48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg49() As String
            Get
                Return ResourceManager.GetString("Service_Msg49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg5() As String
            Get
                Return ResourceManager.GetString("Service_Msg5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg50() As String
            Get
                Return ResourceManager.GetString("Service_Msg50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg51() As String
            Get
                Return ResourceManager.GetString("Service_Msg51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg52() As String
            Get
                Return ResourceManager.GetString("Service_Msg52", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg53() As String
            Get
                Return ResourceManager.GetString("Service_Msg53", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg54() As String
            Get
                Return ResourceManager.GetString("Service_Msg54", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg55() As String
            Get
                Return ResourceManager.GetString("Service_Msg55", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg56() As String
            Get
                Return ResourceManager.GetString("Service_Msg56", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg57() As String
            Get
                Return ResourceManager.GetString("Service_Msg57", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg58() As String
            Get
                Return ResourceManager.GetString("Service_Msg58", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg6() As String
            Get
                Return ResourceManager.GetString("Service_Msg6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg7() As String
            Get
                Return ResourceManager.GetString("Service_Msg7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg8() As String
            Get
                Return ResourceManager.GetString("Service_Msg8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service_Msg9() As String
            Get
                Return ResourceManager.GetString("Service_Msg9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShrinkageLabel() As String
            Get
                Return ResourceManager.GetString("ShrinkageLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StatusErrorMess() As String
            Get
                Return ResourceManager.GetString("StatusErrorMess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TemplatesFolder() As String
            Get
                Return ResourceManager.GetString("TemplatesFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TempVariationLabel() As String
            Get
                Return ResourceManager.GetString("TempVariationLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WebRectangularAligned_bmp() As String
            Get
                Return ResourceManager.GetString("WebRectangularAligned_bmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WebRectangularStaggered_bmp() As String
            Get
                Return ResourceManager.GetString("WebRectangularStaggered_bmp", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
