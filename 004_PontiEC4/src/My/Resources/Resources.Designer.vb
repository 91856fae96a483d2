Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Partial Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PontiEC4.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnalysisError() As String
            Get
                Return ResourceManager.GetString("AnalysisError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType0() As String
            Get
                Return ResourceManager.GetString("BoltConnectType0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType1() As String
            Get
                Return ResourceManager.GetString("BoltConnectType1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType2() As String
            Get
                Return ResourceManager.GetString("BoltConnectType2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType3() As String
            Get
                Return ResourceManager.GetString("BoltConnectType3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType4() As String
            Get
                Return ResourceManager.GetString("BoltConnectType4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BoltConnectType5() As String
            Get
                Return ResourceManager.GetString("BoltConnectType5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg0() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg1() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg2() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg3() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg4() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg5() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg6() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg7() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_Msg8() As String
            Get
                Return ResourceManager.GetString("CProtezione_Msg8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_NoTeldezoLicence() As String
            Get
                Return ResourceManager.GetString("CProtezione_NoTeldezoLicence", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CProtezione_NoLorvilorLicence() As String
            Get
                Return ResourceManager.GetString("CProtezione_NoLorvilorLicence", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DbSteelDefaultXml() As String
            Get
                Return ResourceManager.GetString("DbSteelDefaultXml", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DxfCreated() As String
            Get
                Return ResourceManager.GetString("DxfCreated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DxfNotCreated() As String
            Get
                Return ResourceManager.GetString("DxfNotCreated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterBmp() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterBmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterCSV() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterCSV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterDOC() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterDOC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterDxf() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterDxf", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterOUT() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterOUT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterRTF() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterRTF", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterVbs() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterVbs", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FileDialog_FilterXls() As String
            Get
                Return ResourceManager.GetString("FileDialog_FilterXls", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FilterDialog_FilterXML() As String
            Get
                Return ResourceManager.GetString("FilterDialog_FilterXML", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeRectangularAligned_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeRectangularAligned_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeRectangularStaggered1_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeRectangularStaggered1_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeRectangularStaggered2_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeRectangularStaggered2_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeTrapezoidalAligned_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeTrapezoidalAligned_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeTrapezoidalStaggered1_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeTrapezoidalStaggered1_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FlangeTrapezoidalStaggered2_bmp() As String
            Get
                Return ResourceManager.GetString("FlangeTrapezoidalStaggered2_bmp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore0() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore1() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore10() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore11() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore11", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore12() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore12", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore13() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore13", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore14() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore14", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore15() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore15", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore16() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore16", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore17() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore17", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore18() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore18", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore19() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore19", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore2() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore20() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore20", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore21() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore21", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore22() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore22", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore23() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore23", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore24() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore24", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore25() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore25", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore26() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore26", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore27() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore27", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore28() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore28", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore29() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore29", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore3() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore30() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore30", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore31() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore31", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore32() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore32", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore33() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore33", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore34() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore34", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore35() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore35", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore36() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore36", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore37() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore37", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore38() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore38", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore39() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore39", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore4() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore40() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore40", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore41() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore41", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore42() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore42", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore5() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore6() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore7() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore8() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgErrore9() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgErrore9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_MsgReport0() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_MsgReport0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_NoDraw() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_NoDraw", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_ReportExtension() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_ReportExtension", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_Tip1() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_Tip1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_Tip2() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_Tip2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnections_Tip3() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnections_Tip3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsCategA() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsCategA", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsCategB() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsCategB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsCategC() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsCategC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg0() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg1() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg10() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg100() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg100", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg101() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg101", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg102() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg102", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg103() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg103", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg104() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg104", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg105() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg105", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg106() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg106", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg107() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg107", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg107a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg107a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg108() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg108", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg109() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg109", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg11() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg11", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg110() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg110", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg110a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg110a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg111() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg111", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg112() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg112", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg113() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg113", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg114() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg114", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg115() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg115", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg116() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg116", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg117() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg117", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg118() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg118", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg119() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg119", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg12() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg12", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg120() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg120", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg121() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg121", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg122() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg122", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg123() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg123", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg124() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg124", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg125() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg125", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg126() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg126", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg127() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg127", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg128() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg128", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg129() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg129", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg13() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg13", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg130() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg130", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg131() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg131", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg131a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg131a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg131b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg131b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg131c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg131c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg131d() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg131d", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg132() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg132", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg132a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg132a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg132b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg132b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg133() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg133", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg133a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg133a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg133b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg133b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg133c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg133c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg133d() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg133d", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg134() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg134", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg135() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg135", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg136() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg136", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg137() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg137", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg138() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg138", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg139() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg139", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg14() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg14", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg140() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg140", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg141() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg141", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg142() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg142", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg142a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg142a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg142b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg142b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg143() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg143", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg144() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg144", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg144a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg144a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg144b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg144b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg144c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg144c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg145() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg145", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg145a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg145a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg146() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg146", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg147() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg147", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg148() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg148", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg149() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg149", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg149a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg149a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg149b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg149b", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg149c() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg149c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg15() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg15", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg150() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg150", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg151() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg151", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg152() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg152", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg153() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg153", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg154() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg154", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg155() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg155", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg156() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg156", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg156a() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg156a", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FormBoltedConnectionsOut_Msg156b() As String
            Get
                Return ResourceManager.GetString("FormBoltedConnectionsOut_Msg156b", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
