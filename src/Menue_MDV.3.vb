Partial Public Class Menue_MDV
    Inherits System.Windows.Forms.Form

End Class
