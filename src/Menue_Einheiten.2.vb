Partial Public Class Menue_Einheiten
    Inherits System.Windows.Forms.Form

End Class
