''' <summary>
''' Empty class body that declares no members or handlers here.
''' </summary>
Public Class Form41

End Class
