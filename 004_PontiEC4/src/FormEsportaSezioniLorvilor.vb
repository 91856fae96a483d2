<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

#Region "Declaration"
    ''' <summary>
    ''' Both strings are private to the form, and the designer setup never assigns them, so they
    ''' start as Nothing.
    ''' </summary>
    Private SolFEM As String
    Private SepStr As String
#End Region 'Declaration

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone; components stays Nothing if the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally runs the base Dispose even if disposing the components throws, so the
            ' form's own resources are still released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEsportaSezioniLorvilor))
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.CmdNomeFileVbs = New System.Windows.Forms.Button()
        Me.LblNomeFile = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ChkFase1 = New System.Windows.Forms.CheckBox()
        Me.ChkFase2a = New System.Windows.Forms.CheckBox()
        Me.ChkFase3 = New System.Windows.Forms.CheckBox()
        Me.ChkFase2b = New System.Windows.Forms.CheckBox()
        Me.ChkFase2c = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrbPhasesToExport = New System.Windows.Forms.GroupBox()
        Me.ChkFaseCracked = New System.Windows.Forms.CheckBox()
        Me.GrbOptions = New System.Windows.Forms.GroupBox()
        Me.OptIsExportOneSections = New System.Windows.Forms.RadioButton()
        Me.OptIsAsTapered = New System.Windows.Forms.RadioButton()
        Me.OptIsExportAllSections = New System.Windows.Forms.RadioButton()
        Me.OptIsWslabConstMax = New System.Windows.Forms.RadioButton()
        Me.OptIsWslabConstMin = New System.Windows.Forms.RadioButton()
        Me.OptIsWslabConstAverage = New System.Windows.Forms.RadioButton()
        Me.GrbEccentricity = New System.Windows.Forms.GroupBox()
        Me.OptIsEcc0 = New System.Windows.Forms.RadioButton()
        Me.OptIsEccPMS_G = New System.Windows.Forms.RadioButton()
        Me.OptIsEccESTR_G = New System.Windows.Forms.RadioButton()
        Me.ChkIsExportMaterial = New System.Windows.Forms.CheckBox()
        Me.GrbSectionType = New System.Windows.Forms.GroupBox()
        Me.OptIsBridgeWizardSections = New System.Windows.Forms.RadioButton()
        Me.OptIsFlangesWeb = New System.Windows.Forms.RadioButton()
        Me.OptIsGirder = New System.Windows.Forms.RadioButton()
        Me.OptIsComposite = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GrbSlabWidthCostant = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GrbPhasesToExport.SuspendLayout()
        Me.GrbOptions.SuspendLayout()
        Me.GrbEccentricity.SuspendLayout()
        Me.GrbSectionType.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GrbSlabWidthCostant.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdOK
        '
        resources.ApplyResources(Me.CmdOK, "CmdOK")
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'CmdNomeFileVbs
        '
        resources.ApplyResources(Me.CmdNomeFileVbs, "CmdNomeFileVbs")
        Me.CmdNomeFileVbs.Name = "CmdNomeFileVbs"
        Me.CmdNomeFileVbs.UseVisualStyleBackColor = True
        '
        'LblNomeFile
        '
        Me.LblNomeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblNomeFile, "LblNomeFile")
        Me.LblNomeFile.Name = "LblNomeFile"
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'ChkFase1
        '
        resources.ApplyResources(Me.ChkFase1, "ChkFase1")
        Me.ChkFase1.Name = "ChkFase1"
        Me.ChkFase1.UseVisualStyleBackColor = True
        '
        'ChkFase2a
        '
        resources.ApplyResources(Me.ChkFase2a, "ChkFase2a")
        Me.ChkFase2a.Name = "ChkFase2a"
        Me.ChkFase2a.UseVisualStyleBackColor = True
        '
        'ChkFase3
        '
        resources.ApplyResources(Me.ChkFase3, "ChkFase3")
        Me.ChkFase3.Name = "ChkFase3"
        Me.ChkFase3.UseVisualStyleBackColor = True
        '
        'ChkFase2b
        '
        resources.ApplyResources(Me.ChkFase2b, "ChkFase2b")
        Me.ChkFase2b.Name = "ChkFase2b"
        Me.ChkFase2b.UseVisualStyleBackColor = True
        '
        'ChkFase2c
        '
        resources.ApplyResources(Me.ChkFase2c, "ChkFase2c")
        Me.ChkFase2c.Name = "ChkFase2c"
        Me.ChkFase2c.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblNomeFile)
        Me.GroupBox1.Controls.Add(Me.CmdNomeFileVbs)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GrbPhasesToExport
        '
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFaseCracked)
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFase2c)
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFase3)
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFase2b)
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFase2a)
        Me.GrbPhasesToExport.Controls.Add(Me.ChkFase1)
        resources.ApplyResources(Me.GrbPhasesToExport, "GrbPhasesToExport")
        Me.GrbPhasesToExport.Name = "GrbPhasesToExport"
        Me.GrbPhasesToExport.TabStop = False
        '
        'ChkFaseCracked
        '
        resources.ApplyResources(Me.ChkFaseCracked, "ChkFaseCracked")
        Me.ChkFaseCracked.Name = "ChkFaseCracked"
        Me.ChkFaseCracked.UseVisualStyleBackColor = True
        '
        'GrbOptions
        '
        Me.GrbOptions.Controls.Add(Me.OptIsExportOneSections)
        Me.GrbOptions.Controls.Add(Me.OptIsAsTapered)
        Me.GrbOptions.Controls.Add(Me.OptIsExportAllSections)
        resources.ApplyResources(Me.GrbOptions, "GrbOptions")
        Me.GrbOptions.Name = "GrbOptions"
        Me.GrbOptions.TabStop = False
        '
        'OptIsExportOneSections
        '
        resources.ApplyResources(Me.OptIsExportOneSections, "OptIsExportOneSections")
        Me.OptIsExportOneSections.Name = "OptIsExportOneSections"
        Me.OptIsExportOneSections.TabStop = True
        Me.OptIsExportOneSections.UseVisualStyleBackColor = True
        '
        'OptIsAsTapered
        '
        resources.ApplyResources(Me.OptIsAsTapered, "OptIsAsTapered")
        Me.OptIsAsTapered.Name = "OptIsAsTapered"
        Me.OptIsAsTapered.TabStop = True
        Me.OptIsAsTapered.UseVisualStyleBackColor = True
        '
        'OptIsExportAllSections
        '
        resources.ApplyResources(Me.OptIsExportAllSections, "OptIsExportAllSections")
        Me.OptIsExportAllSections.Name = "OptIsExportAllSections"
        Me.OptIsExportAllSections.TabStop = True
        Me.OptIsExportAllSections.UseVisualStyleBackColor = True
        '
        'OptIsWslabConstMax
        '
        resources.ApplyResources(Me.OptIsWslabConstMax, "OptIsWslabConstMax")
        Me.OptIsWslabConstMax.Name = "OptIsWslabConstMax"
        Me.OptIsWslabConstMax.TabStop = True
        Me.OptIsWslabConstMax.UseVisualStyleBackColor = True
        '
        'OptIsWslabConstMin
        '
        resources.ApplyResources(Me.OptIsWslabConstMin, "OptIsWslabConstMin")
        Me.OptIsWslabConstMin.Name = "OptIsWslabConstMin"
        Me.OptIsWslabConstMin.TabStop = True
        Me.OptIsWslabConstMin.UseVisualStyleBackColor = True
        '
        'OptIsWslabConstAverage
        '
        resources.ApplyResources(Me.OptIsWslabConstAverage, "OptIsWslabConstAverage")
        Me.OptIsWslabConstAverage.Name = "OptIsWslabConstAverage"
        Me.OptIsWslabConstAverage.TabStop = True
        Me.OptIsWslabConstAverage.UseVisualStyleBackColor = True
        '
        'GrbEccentricity
        '
        Me.GrbEccentricity.Controls.Add(Me.OptIsEcc0)
        Me.GrbEccentricity.Controls.Add(Me.OptIsEccPMS_G)
        Me.GrbEccentricity.Controls.Add(Me.OptIsEccESTR_G)
        resources.ApplyResources(Me.GrbEccentricity, "GrbEccentricity")
        Me.GrbEccentricity.Name = "GrbEccentricity"
        Me.GrbEccentricity.TabStop = False
        '
        'OptIsEcc0
        '
        resources.ApplyResources(Me.OptIsEcc0, "OptIsEcc0")
        Me.OptIsEcc0.Name = "OptIsEcc0"
        Me.OptIsEcc0.TabStop = True
        Me.OptIsEcc0.UseVisualStyleBackColor = True
        '
        'OptIsEccPMS_G
        '
        resources.ApplyResources(Me.OptIsEccPMS_G, "OptIsEccPMS_G")
        Me.OptIsEccPMS_G.Name = "OptIsEccPMS_G"
        Me.OptIsEccPMS_G.TabStop = True
        Me.OptIsEccPMS_G.UseVisualStyleBackColor = True
        '
        'OptIsEccESTR_G
        '
        resources.ApplyResources(Me.OptIsEccESTR_G, "OptIsEccESTR_G")
        Me.OptIsEccESTR_G.Name = "OptIsEccESTR_G"
        Me.OptIsEccESTR_G.TabStop = True
        Me.OptIsEccESTR_G.UseVisualStyleBackColor = True
        '
        'ChkIsExportMaterial
        '
        resources.ApplyResources(Me.ChkIsExportMaterial, "ChkIsExportMaterial")
        Me.ChkIsExportMaterial.Name = "ChkIsExportMaterial"
        Me.ChkIsExportMaterial.UseVisualStyleBackColor = True
        '
        'GrbSectionType
        '
        Me.GrbSectionType.Controls.Add(Me.OptIsBridgeWizardSections)
        Me.GrbSectionType.Controls.Add(Me.OptIsFlangesWeb)
        Me.GrbSectionType.Controls.Add(Me.OptIsGirder)
        Me.GrbSectionType.Controls.Add(Me.OptIsComposite)
        resources.ApplyResources(Me.GrbSectionType, "GrbSectionType")
        Me.GrbSectionType.Name = "GrbSectionType"
        Me.GrbSectionType.TabStop = False
        '
        'OptIsBridgeWizardSections
        '
        resources.ApplyResources(Me.OptIsBridgeWizardSections, "OptIsBridgeWizardSections")
        Me.OptIsBridgeWizardSections.Name = "OptIsBridgeWizardSections"
        Me.OptIsBridgeWizardSections.TabStop = True
        Me.OptIsBridgeWizardSections.UseVisualStyleBackColor = True
        '
        'OptIsFlangesWeb
        '
        resources.ApplyResources(Me.OptIsFlangesWeb, "OptIsFlangesWeb")
        Me.OptIsFlangesWeb.Name = "OptIsFlangesWeb"
        Me.OptIsFlangesWeb.TabStop = True
        Me.OptIsFlangesWeb.UseVisualStyleBackColor = True
        '
        'OptIsGirder
        '
        resources.ApplyResources(Me.OptIsGirder, "OptIsGirder")
        Me.OptIsGirder.Name = "OptIsGirder"
        Me.OptIsGirder.TabStop = True
        Me.OptIsGirder.UseVisualStyleBackColor = True
        '
        'OptIsComposite
        '
        resources.ApplyResources(Me.OptIsComposite, "OptIsComposite")
        Me.OptIsComposite.Name = "OptIsComposite"
        Me.OptIsComposite.TabStop = True
        Me.OptIsComposite.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkIsExportMaterial)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'GrbSlabWidthCostant
        '
        Me.GrbSlabWidthCostant.Controls.Add(Me.OptIsWslabConstAverage)
        Me.GrbSlabWidthCostant.Controls.Add(Me.OptIsWslabConstMax)
        Me.GrbSlabWidthCostant.Controls.Add(Me.OptIsWslabConstMin)
        resources.ApplyResources(Me.GrbSlabWidthCostant, "GrbSlabWidthCostant")
        Me.GrbSlabWidthCostant.Name = "GrbSlabWidthCostant"
        Me.GrbSlabWidthCostant.TabStop = False
        '
        'FormEsportaSezioniLorvilor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrbSlabWidthCostant)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GrbSectionType)
        Me.Controls.Add(Me.GrbPhasesToExport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrbOptions)
        Me.Controls.Add(Me.GrbEccentricity)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOK)
        Me.Name = "FormEsportaSezioniLorvilor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GrbPhasesToExport.ResumeLayout(False)
        Me.GrbPhasesToExport.PerformLayout()
        Me.GrbOptions.ResumeLayout(False)
        Me.GrbOptions.PerformLayout()
        Me.GrbEccentricity.ResumeLayout(False)
        Me.GrbEccentricity.PerformLayout()
        Me.GrbSectionType.ResumeLayout(False)
        Me.GrbSectionType.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GrbSlabWidthCostant.ResumeLayout(False)
        Me.GrbSlabWidthCostant.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents is what lets a Handles clause attach to these controls; dropping it breaks every
    ''' such handler.
    ''' </summary>
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    ''' <summary>
    ''' CmdNomeFileVbs and LblNomeFile are children of GroupBox1, so the locations they get from the
    ''' resources are measured from that box, not from the form.
    ''' </summary>
    Friend WithEvents CmdNomeFileVbs As System.Windows.Forms.Button
    Friend WithEvents LblNomeFile As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    ''' <summary>
    ''' The phase options are check boxes rather than radio buttons, so the six in GrbPhasesToExport
    ''' can be ticked in any combination, including none at all.
    ''' </summary>
    Friend WithEvents ChkFase1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFase2a As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFase3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFase2b As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFase2c As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrbPhasesToExport As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFaseCracked As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These three radio buttons exclude each other only because they share GrbSlabWidthCostant;
    ''' moving one into another group box changes which choices are exclusive.
    ''' </summary>
    Friend WithEvents OptIsWslabConstMax As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsWslabConstAverage As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsWslabConstMin As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' OptIsExportAllSections, OptIsAsTapered and OptIsExportOneSections form one exclusive set
    ''' because all three are children of GrbOptions.
    ''' </summary>
    Friend WithEvents OptIsExportAllSections As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsAsTapered As System.Windows.Forms.RadioButton
    Friend WithEvents GrbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents GrbEccentricity As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The eccentricity choices are a separate exclusive set because they sit in GrbEccentricity.
    ''' </summary>
    Friend WithEvents OptIsEcc0 As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsEccPMS_G As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsEccESTR_G As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' ChkIsExportMaterial is the only child of GroupBox5, so that box only frames this single
    ''' independent choice.
    ''' </summary>
    Friend WithEvents ChkIsExportMaterial As System.Windows.Forms.CheckBox
    Friend WithEvents GrbSectionType As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four section-type radio buttons exclude each other as children of GrbSectionType and do
    ''' not affect the slab-width, option or eccentricity sets.
    ''' </summary>
    Friend WithEvents OptIsFlangesWeb As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsGirder As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsComposite As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsBridgeWizardSections As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsExportOneSections As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each control takes its text, size and position from the form's resource file through
    ''' ApplyResources, keyed by the string passed, which matches its Name. If that key changes
    ''' without a matching rename of the resource entries, the control loses its layout and caption.
    ''' </summary>
    Friend WithEvents GrbSlabWidthCostant As System.Windows.Forms.GroupBox
End Class
