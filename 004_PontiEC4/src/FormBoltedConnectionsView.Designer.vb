<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBoltedConnectionsView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub 'Dispose

    Friend WithEvents PicViewConnection As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer. 
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBoltedConnectionsView))
        Me.PicViewConnection = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.MnuFile = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbExportDxf = New System.Windows.Forms.ToolStripButton()
        Me.TsbResize = New System.Windows.Forms.ToolStripButton()
        Me.SaveImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PicViewConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuFile.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicViewConnection
        '
        Me.PicViewConnection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicViewConnection.BackColor = System.Drawing.Color.White
        Me.PicViewConnection.Location = New System.Drawing.Point(1, 52)
        Me.PicViewConnection.Name = "PicViewConnection"
        Me.PicViewConnection.Size = New System.Drawing.Size(1003, 587)
        Me.PicViewConnection.TabIndex = 0
        Me.PicViewConnection.TabStop = False
        Me.PicViewConnection.WaitOnLoad = True
        '
        'MnuFile
        '
        Me.MnuFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.MnuFile.Location = New System.Drawing.Point(0, 0)
        Me.MnuFile.Name = "MnuFile"
        Me.MnuFile.Size = New System.Drawing.Size(1016, 24)
        Me.MnuFile.TabIndex = 3
        Me.MnuFile.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.SaveImageToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportToolStripMenuItem.Text = "Export dxf"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbExportDxf, Me.TsbResize})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbExportDxf
        '
        Me.TsbExportDxf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbExportDxf.Image = CType(resources.GetObject("TsbExportDxf.Image"), System.Drawing.Image)
        Me.TsbExportDxf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbExportDxf.Name = "TsbExportDxf"
        Me.TsbExportDxf.Size = New System.Drawing.Size(23, 22)
        Me.TsbExportDxf.Text = "ToolStripButton1"
        '
        'TsbResize
        '
        Me.TsbResize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbResize.Image = CType(resources.GetObject("TsbResize.Image"), System.Drawing.Image)
        Me.TsbResize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbResize.Name = "TsbResize"
        Me.TsbResize.Size = New System.Drawing.Size(23, 22)
        Me.TsbResize.Text = "ToolStripButton1"
        '
        'SaveImageToolStripMenuItem
        '
        Me.SaveImageToolStripMenuItem.Name = "SaveImageToolStripMenuItem"
        Me.SaveImageToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveImageToolStripMenuItem.Text = "Save Image"
        '
        'FormBoltedConnectionsView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 644)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PicViewConnection)
        Me.Controls.Add(Me.MnuFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MnuFile
        Me.Name = "FormBoltedConnectionsView"
        Me.Text = "Draw connection"
        CType(Me.PicViewConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuFile.ResumeLayout(False)
        Me.MnuFile.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MnuFile As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbExportDxf As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbResize As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
