Partial Public Class cntHADB

    Inherits System.Windows.Forms.UserControl

End Class
