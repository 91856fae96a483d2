Imports AlhaCAD.WinForm.EventArgs
Imports AlhaDesigner
Imports QuadeTro

Partial Public Class FormInpSollecitazioni
    Inherits System.Windows.Forms.Form


End Class
