''' <summary>
''' Declares no members of its own, so it adds no behavior.
''' </summary>
Public Class QuickPlayEncoder

End Class
