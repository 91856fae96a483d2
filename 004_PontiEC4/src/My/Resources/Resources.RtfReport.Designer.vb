Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property RtfEffectiveStress_23() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_24() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_25() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_26() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_27() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_28() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_29() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_30() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_31() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_32() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_33() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_34() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_35() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfEffectiveStress_36() As String
            Get
                Return ResourceManager.GetString("RtfEffectiveStress_36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_00() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_01() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_02() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_03() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_04() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_05() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_06() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_07() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_08() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_09() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_10() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_11() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_12() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_13() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_14() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_15() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_16() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_17() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_18() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_19() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_20() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_21() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_22() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_23() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_24() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_25() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_26() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_27() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_28() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_29() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_30() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_31() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_32() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfFatigue_33() As String
            Get
                Return ResourceManager.GetString("RtfFatigue_33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfInteracDiagram_00() As String
            Get
                Return ResourceManager.GetString("RtfInteracDiagram_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfInteracDiagram_01() As String
            Get
                Return ResourceManager.GetString("RtfInteracDiagram_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfInteracDiagram_02() As String
            Get
                Return ResourceManager.GetString("RtfInteracDiagram_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_0() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_1() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_10() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_11() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_12() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_13() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_14() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_15() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_16() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_17() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_18() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_19() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_2() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_20() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_21() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_22() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_23() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_24() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_25() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_26() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_27() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_28() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_29() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_3() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_30() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_39() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_4() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_40() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_41() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_42() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_45() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_46() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_47() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_48() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_49() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_5() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_50() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_51() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_51", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_6() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_7() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_8() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfMainPropStr_9() As String
            Get
                Return ResourceManager.GetString("RtfMainPropStr_9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_00() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_01() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_02() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_03() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_04() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_05() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_06() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_07() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_08() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_09() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_10() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_11() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_12() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_13() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_14() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_15() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_16() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_17() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_18() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_19() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_20() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_21() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_22() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_23() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_24() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfPreClass_25() As String
            Get
                Return ResourceManager.GetString("RtfPreClass_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_00() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_01() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_02() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_03() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_04() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_05() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_06() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_07() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_08() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_09() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_10() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_11() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_12() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_13() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_14() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_15() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_16() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_17() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_18() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_19() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_20() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_21() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_22() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_23() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_24() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_25() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_26() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_27() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_28() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_29() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_30() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_31() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_32() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_33() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_34() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_35() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_36() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_37() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_38() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_39() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_40() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_41() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_42() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_43() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_44() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_45() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_46() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_46", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_47() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_47", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_48() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_48", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_49() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_49", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfReportConcr_50() As String
            Get
                Return ResourceManager.GetString("RtfReportConcr_50", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_00() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_01() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_02() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_03() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_04() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_05() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_06() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_07() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_08() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_09() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_10() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_11() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_12() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_13() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_14() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_15() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_16() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_17() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_18() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_19() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_20() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_21() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_22() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_23() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_24() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_25() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_26() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_27() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_28() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_29() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_30() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_31() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_32() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_33() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_34() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_35() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_36() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_37() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_38() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_38", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_39() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_39", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_40() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_40", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_41() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_41", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_42() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_42", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_43() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_43", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_44() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_44", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_45() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RtfSectionStress_46() As String
            Get
                Return ResourceManager.GetString("RtfSectionStress_46", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
