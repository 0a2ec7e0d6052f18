''' <summary>
''' An empty form class with no members or handlers of its own.
''' </summary>
Public Class Form8

End Class
