''' <summary>
''' Declares the Form3 class, which adds no members or handlers here.
''' </summary>
Public Class Form3

End Class
