Partial Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    Friend WithEvents CurrSegHeightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllSegHeightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CurSegBeffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllSegBeffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetSectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FatigueDetailsCloneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkIsLam1AutoCalc As System.Windows.Forms.CheckBox
    Friend WithEvents GrbLambda1Steel As System.Windows.Forms.GroupBox
    Friend WithEvents CheckAutomaticCalculationForAllSegmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckAutomaticCalculationForAllSegmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SegmentDataGridInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
