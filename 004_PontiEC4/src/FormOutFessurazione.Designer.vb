<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOutFessurazione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutFessurazione))
        Me.DGVFess = New System.Windows.Forms.DataGridView()
        Me.Sezione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.z0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Act = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Asmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Asreale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkAmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fi_p = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmacRara = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stato_F_NF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fistar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigSAmm71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigSAmm72 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkCarichiIndiretti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigsMaxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ds_tensStiff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigDSig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkSigCarichiDiretti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sezione1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuFessurazione = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        CType(Me.DGVFess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuFessurazione.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVFess
        '
        Me.DGVFess.AccessibleDescription = Nothing
        Me.DGVFess.AccessibleName = Nothing
        resources.ApplyResources(Me.DGVFess, "DGVFess")
        Me.DGVFess.BackgroundImage = Nothing
        Me.DGVFess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFess.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sezione, Me.z0, Me.kc, Me.Act, Me.Asmin, Me.Asreale, Me.ChkAmin, Me.fi_p, Me.SigmacRara, Me.Stato_F_NF, Me.SigS, Me.Fistar, Me.SigSAmm71, Me.SigSAmm72, Me.ChkCarichiIndiretti, Me.SigsMaxFreq, Me.Ds_tensStiff, Me.SigDSig, Me.ChkSigCarichiDiretti, Me.Sezione1})
        Me.DGVFess.ContextMenuStrip = Me.CMnuFessurazione
        Me.DGVFess.Font = Nothing
        Me.DGVFess.Name = "DGVFess"
        Me.DGVFess.ReadOnly = True
        '
        'Sezione
        '
        resources.ApplyResources(Me.Sezione, "Sezione")
        Me.Sezione.Name = "Sezione"
        Me.Sezione.ReadOnly = True
        '
        'z0
        '
        resources.ApplyResources(Me.z0, "z0")
        Me.z0.Name = "z0"
        Me.z0.ReadOnly = True
        '
        'kc
        '
        resources.ApplyResources(Me.kc, "kc")
        Me.kc.Name = "kc"
        Me.kc.ReadOnly = True
        '
        'Act
        '
        resources.ApplyResources(Me.Act, "Act")
        Me.Act.Name = "Act"
        Me.Act.ReadOnly = True
        '
        'Asmin
        '
        resources.ApplyResources(Me.Asmin, "Asmin")
        Me.Asmin.Name = "Asmin"
        Me.Asmin.ReadOnly = True
        '
        'Asreale
        '
        resources.ApplyResources(Me.Asreale, "Asreale")
        Me.Asreale.Name = "Asreale"
        Me.Asreale.ReadOnly = True
        '
        'ChkAmin
        '
        resources.ApplyResources(Me.ChkAmin, "ChkAmin")
        Me.ChkAmin.Name = "ChkAmin"
        Me.ChkAmin.ReadOnly = True
        '
        'fi_p
        '
        resources.ApplyResources(Me.fi_p, "fi_p")
        Me.fi_p.Name = "fi_p"
        Me.fi_p.ReadOnly = True
        '
        'SigmacRara
        '
        resources.ApplyResources(Me.SigmacRara, "SigmacRara")
        Me.SigmacRara.Name = "SigmacRara"
        Me.SigmacRara.ReadOnly = True
        '
        'Stato_F_NF
        '
        resources.ApplyResources(Me.Stato_F_NF, "Stato_F_NF")
        Me.Stato_F_NF.Name = "Stato_F_NF"
        Me.Stato_F_NF.ReadOnly = True
        '
        'SigS
        '
        resources.ApplyResources(Me.SigS, "SigS")
        Me.SigS.Name = "SigS"
        Me.SigS.ReadOnly = True
        '
        'Fistar
        '
        resources.ApplyResources(Me.Fistar, "Fistar")
        Me.Fistar.Name = "Fistar"
        Me.Fistar.ReadOnly = True
        '
        'SigSAmm71
        '
        resources.ApplyResources(Me.SigSAmm71, "SigSAmm71")
        Me.SigSAmm71.Name = "SigSAmm71"
        Me.SigSAmm71.ReadOnly = True
        '
        'SigSAmm72
        '
        resources.ApplyResources(Me.SigSAmm72, "SigSAmm72")
        Me.SigSAmm72.Name = "SigSAmm72"
        Me.SigSAmm72.ReadOnly = True
        '
        'ChkCarichiIndiretti
        '
        resources.ApplyResources(Me.ChkCarichiIndiretti, "ChkCarichiIndiretti")
        Me.ChkCarichiIndiretti.Name = "ChkCarichiIndiretti"
        Me.ChkCarichiIndiretti.ReadOnly = True
        '
        'SigsMaxFreq
        '
        resources.ApplyResources(Me.SigsMaxFreq, "SigsMaxFreq")
        Me.SigsMaxFreq.Name = "SigsMaxFreq"
        Me.SigsMaxFreq.ReadOnly = True
        '
        'Ds_tensStiff
        '
        resources.ApplyResources(Me.Ds_tensStiff, "Ds_tensStiff")
        Me.Ds_tensStiff.Name = "Ds_tensStiff"
        Me.Ds_tensStiff.ReadOnly = True
        '
        'SigDSig
        '
        resources.ApplyResources(Me.SigDSig, "SigDSig")
        Me.SigDSig.Name = "SigDSig"
        Me.SigDSig.ReadOnly = True
        '
        'ChkSigCarichiDiretti
        '
        resources.ApplyResources(Me.ChkSigCarichiDiretti, "ChkSigCarichiDiretti")
        Me.ChkSigCarichiDiretti.Name = "ChkSigCarichiDiretti"
        Me.ChkSigCarichiDiretti.ReadOnly = True
        '
        'Sezione1
        '
        resources.ApplyResources(Me.Sezione1, "Sezione1")
        Me.Sezione1.Name = "Sezione1"
        Me.Sezione1.ReadOnly = True
        '
        'CMnuFessurazione
        '
        Me.CMnuFessurazione.AccessibleDescription = Nothing
        Me.CMnuFessurazione.AccessibleName = Nothing
        resources.ApplyResources(Me.CMnuFessurazione, "CMnuFessurazione")
        Me.CMnuFessurazione.BackgroundImage = Nothing
        Me.CMnuFessurazione.Font = Nothing
        Me.CMnuFessurazione.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaToolStripMenuItem})
        Me.CMnuFessurazione.Name = "CMnuFessurazione"
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.AccessibleDescription = Nothing
        Me.CopiaToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.CopiaToolStripMenuItem, "CopiaToolStripMenuItem")
        Me.CopiaToolStripMenuItem.BackgroundImage = Nothing
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleDescription = Nothing
        Me.PictureBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.BackgroundImage = Nothing
        Me.PictureBox2.Font = Nothing
        Me.PictureBox2.ImageLocation = Nothing
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox5)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.PictureBox4)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.AccessibleDescription = Nothing
        Me.PictureBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.BackgroundImage = Nothing
        Me.PictureBox6.Font = Nothing
        Me.PictureBox6.ImageLocation = Nothing
        Me.PictureBox6.InitialImage = Nothing
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.AccessibleDescription = Nothing
        Me.PictureBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.BackgroundImage = Nothing
        Me.PictureBox5.Font = Nothing
        Me.PictureBox5.ImageLocation = Nothing
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.AccessibleDescription = Nothing
        Me.PictureBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.BackgroundImage = Nothing
        Me.PictureBox3.Font = Nothing
        Me.PictureBox3.ImageLocation = Nothing
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.AccessibleDescription = Nothing
        Me.PictureBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.BackgroundImage = Nothing
        Me.PictureBox4.Font = Nothing
        Me.PictureBox4.ImageLocation = Nothing
        Me.PictureBox4.InitialImage = Nothing
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'FormOutFessurazione
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGVFess)
        Me.Font = Nothing
        Me.Name = "FormOutFessurazione"
        CType(Me.DGVFess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuFessurazione.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVFess As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents CMnuFessurazione As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sezione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents z0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Act As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Asmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Asreale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkAmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fi_p As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigmacRara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stato_F_NF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fistar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigSAmm71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigSAmm72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkCarichiIndiretti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigsMaxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ds_tensStiff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SigDSig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkSigCarichiDiretti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sezione1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
