Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form


End Class
