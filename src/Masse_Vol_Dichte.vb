''' <summary>
''' Declares a class whose body here holds no members or logic.
''' </summary>
Class Masse_Vol_Dichte

End Class
