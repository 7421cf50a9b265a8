''' <summary>
''' Declares a class whose body defines no members, so it adds no behavior.
''' </summary>
Public Class DataGridViewEx

End Class
