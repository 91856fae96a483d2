Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funzionalità di salvataggio automatico My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentDirectory() As String
            Get
                Return CType(Me("CurrentDirectory"),String)
            End Get
            Set
                Me("CurrentDirectory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFase1() As Boolean
            Get
                Return CType(Me("IsCheckedFase1"),Boolean)
            End Get
            Set
                Me("IsCheckedFase1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFase2a() As Boolean
            Get
                Return CType(Me("IsCheckedFase2a"),Boolean)
            End Get
            Set
                Me("IsCheckedFase2a") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFase2b() As Boolean
            Get
                Return CType(Me("IsCheckedFase2b"),Boolean)
            End Get
            Set
                Me("IsCheckedFase2b") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFase2c() As Boolean
            Get
                Return CType(Me("IsCheckedFase2c"),Boolean)
            End Get
            Set
                Me("IsCheckedFase2c") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFase3() As Boolean
            Get
                Return CType(Me("IsCheckedFase3"),Boolean)
            End Get
            Set
                Me("IsCheckedFase3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedFaseCracked() As Boolean
            Get
                Return CType(Me("IsCheckedFaseCracked"),Boolean)
            End Get
            Set
                Me("IsCheckedFaseCracked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsWslabConstMax() As Boolean
            Get
                Return CType(Me("IsWslabConstMax"),Boolean)
            End Get
            Set
                Me("IsWslabConstMax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsWslabConstMin() As Boolean
            Get
                Return CType(Me("IsWslabConstMin"),Boolean)
            End Get
            Set
                Me("IsWslabConstMin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsWslabConstAverage() As Boolean
            Get
                Return CType(Me("IsWslabConstAverage"),Boolean)
            End Get
            Set
                Me("IsWslabConstAverage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsExportAllSections() As Boolean
            Get
                Return CType(Me("IsExportAllSections"),Boolean)
            End Get
            Set
                Me("IsExportAllSections") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsAsTapered() As Boolean
            Get
                Return CType(Me("IsAsTapered"),Boolean)
            End Get
            Set
                Me("IsAsTapered") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsCheckedRitiro() As Boolean
            Get
                Return CType(Me("IsCheckedRitiro"),Boolean)
            End Get
            Set
                Me("IsCheckedRitiro") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsRegressionTestMenu() As Boolean
            Get
                Return CType(Me("IsRegressionTestMenu"),Boolean)
            End Get
            Set
                Me("IsRegressionTestMenu") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property Body_FontName() As String
            Get
                Return CType(Me("Body_FontName"),String)
            End Get
            Set
                Me("Body_FontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Body_FontSize() As Integer
            Get
                Return CType(Me("Body_FontSize"),Integer)
            End Get
            Set
                Me("Body_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property Title1_FontName() As String
            Get
                Return CType(Me("Title1_FontName"),String)
            End Get
            Set
                Me("Title1_FontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property Title1_FontSize() As Integer
            Get
                Return CType(Me("Title1_FontSize"),Integer)
            End Get
            Set
                Me("Title1_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Title1_IdFontStyle() As Integer
            Get
                Return CType(Me("Title1_IdFontStyle"),Integer)
            End Get
            Set
                Me("Title1_IdFontStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Title1_IsUnderline() As Boolean
            Get
                Return CType(Me("Title1_IsUnderline"),Boolean)
            End Get
            Set
                Me("Title1_IsUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Title2_FontSize() As Integer
            Get
                Return CType(Me("Title2_FontSize"),Integer)
            End Get
            Set
                Me("Title2_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property Title2_IdFontStyle() As Integer
            Get
                Return CType(Me("Title2_IdFontStyle"),Integer)
            End Get
            Set
                Me("Title2_IdFontStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Title2_IsUnderline() As Boolean
            Get
                Return CType(Me("Title2_IsUnderline"),Boolean)
            End Get
            Set
                Me("Title2_IsUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property Title3_FontName() As String
            Get
                Return CType(Me("Title3_FontName"),String)
            End Get
            Set
                Me("Title3_FontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Title3_FontSize() As Integer
            Get
                Return CType(Me("Title3_FontSize"),Integer)
            End Get
            Set
                Me("Title3_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Title3_IdFontStyle() As Integer
            Get
                Return CType(Me("Title3_IdFontStyle"),Integer)
            End Get
            Set
                Me("Title3_IdFontStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Title3_IsUnderline() As Boolean
            Get
                Return CType(Me("Title3_IsUnderline"),Boolean)
            End Get
            Set
                Me("Title3_IsUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property Title2_FontName() As String
            Get
                Return CType(Me("Title2_FontName"),String)
            End Get
            Set
                Me("Title2_FontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property LegFontName() As String
            Get
                Return CType(Me("LegFontName"),String)
            End Get
            Set
                Me("LegFontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property ResFontName() As String
            Get
                Return CType(Me("ResFontName"),String)
            End Get
            Set
                Me("ResFontName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property idReportLanguage() As Integer
            Get
                Return CType(Me("idReportLanguage"),Integer)
            End Get
            Set
                Me("idReportLanguage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MRUsedFile0() As String
            Get
                Return CType(Me("MRUsedFile0"),String)
            End Get
            Set
                Me("MRUsedFile0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MRUsedFile1() As String
            Get
                Return CType(Me("MRUsedFile1"),String)
            End Get
            Set
                Me("MRUsedFile1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MRUsedFile2() As String
            Get
                Return CType(Me("MRUsedFile2"),String)
            End Get
            Set
                Me("MRUsedFile2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MRUsedFile3() As String
            Get
                Return CType(Me("MRUsedFile3"),String)
            End Get
            Set
                Me("MRUsedFile3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_ULS() As Double
            Get
                Return CType(Me("UrRif_ULS"),Double)
            End Get
            Set
                Me("UrRif_ULS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_SLSstress() As Double
            Get
                Return CType(Me("UrRif_SLSstress"),Double)
            End Get
            Set
                Me("UrRif_SLSstress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_ULSStuds() As Double
            Get
                Return CType(Me("UrRif_ULSStuds"),Double)
            End Get
            Set
                Me("UrRif_ULSStuds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_SLSStuds() As Double
            Get
                Return CType(Me("UrRif_SLSStuds"),Double)
            End Get
            Set
                Me("UrRif_SLSStuds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_FatigueStuds() As Double
            Get
                Return CType(Me("UrRif_FatigueStuds"),Double)
            End Get
            Set
                Me("UrRif_FatigueStuds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_FatigeStructure() As Double
            Get
                Return CType(Me("UrRif_FatigeStructure"),Double)
            End Get
            Set
                Me("UrRif_FatigeStructure") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_FaitgueBars() As Double
            Get
                Return CType(Me("UrRif_FaitgueBars"),Double)
            End Get
            Set
                Me("UrRif_FaitgueBars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")>  _
        Public Property UrRif_WebBreathing() As Double
            Get
                Return CType(Me("UrRif_WebBreathing"),Double)
            End Get
            Set
                Me("UrRif_WebBreathing") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsTabulateStresses() As Boolean
            Get
                Return CType(Me("IsTabulateStresses"),Boolean)
            End Get
            Set
                Me("IsTabulateStresses") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsEccPMS_G() As Boolean
            Get
                Return CType(Me("IsEccPMS_G"),Boolean)
            End Get
            Set
                Me("IsEccPMS_G") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsEccESTR_G() As Boolean
            Get
                Return CType(Me("IsEccESTR_G"),Boolean)
            End Get
            Set
                Me("IsEccESTR_G") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsEcc0() As Boolean
            Get
                Return CType(Me("IsEcc0"),Boolean)
            End Get
            Set
                Me("IsEcc0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsGirder() As Boolean
            Get
                Return CType(Me("IsGirder"),Boolean)
            End Get
            Set
                Me("IsGirder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsExportMaterial() As Boolean
            Get
                Return CType(Me("IsExportMaterial"),Boolean)
            End Get
            Set
                Me("IsExportMaterial") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsFlangesWeb() As Boolean
            Get
                Return CType(Me("IsFlangesWeb"),Boolean)
            End Get
            Set
                Me("IsFlangesWeb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsComposite() As String
            Get
                Return CType(Me("IsComposite"),String)
            End Get
            Set
                Me("IsComposite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentXMLdb() As String
            Get
                Return CType(Me("CurrentXMLdb"),String)
            End Get
            Set
                Me("CurrentXMLdb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsDBSteelMenuImportVisible() As String
            Get
                Return CType(Me("IsDBSteelMenuImportVisible"),String)
            End Get
            Set
                Me("IsDBSteelMenuImportVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsBridgeWizardSections() As Boolean
            Get
                Return CType(Me("IsBridgeWizardSections"),Boolean)
            End Get
            Set
                Me("IsBridgeWizardSections") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsExportOneSections() As Boolean
            Get
                Return CType(Me("IsExportOneSections"),Boolean)
            End Get
            Set
                Me("IsExportOneSections") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsVisibleStructuralSteel() As Boolean
            Get
                Return CType(Me("IsVisibleStructuralSteel"),Boolean)
            End Get
            Set
                Me("IsVisibleStructuralSteel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsVisibleSlabConcrete() As Boolean
            Get
                Return CType(Me("IsVisibleSlabConcrete"),Boolean)
            End Get
            Set
                Me("IsVisibleSlabConcrete") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsVisibleSectionsX() As Boolean
            Get
                Return CType(Me("IsVisibleSectionsX"),Boolean)
            End Get
            Set
                Me("IsVisibleSectionsX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsVisibleReinforcingBars() As Boolean
            Get
                Return CType(Me("IsVisibleReinforcingBars"),Boolean)
            End Get
            Set
                Me("IsVisibleReinforcingBars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsVisibleStuds() As Boolean
            Get
                Return CType(Me("IsVisibleStuds"),Boolean)
            End Get
            Set
                Me("IsVisibleStuds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsVisibleVerticalStiffeners() As Boolean
            Get
                Return CType(Me("IsVisibleVerticalStiffeners"),Boolean)
            End Get
            Set
                Me("IsVisibleVerticalStiffeners") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsVisibleLongirtudinalStiffeners() As Boolean
            Get
                Return CType(Me("IsVisibleLongirtudinalStiffeners"),Boolean)
            End Get
            Set
                Me("IsVisibleLongirtudinalStiffeners") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsVisibleDetailCategoriesData() As Boolean
            Get
                Return CType(Me("IsVisibleDetailCategoriesData"),Boolean)
            End Get
            Set
                Me("IsVisibleDetailCategoriesData") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.PontiEC4.My.MySettings
            Get
                Return Global.PontiEC4.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
