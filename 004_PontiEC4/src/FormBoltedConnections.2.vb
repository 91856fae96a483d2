Partial Public Class FormBoltedConnections
    Inherits System.Windows.Forms.Form


End Class
