''' <summary>
''' Empty form. Form17 sets its background image to the captured screen.
''' </summary>
Public Class Form19

End Class
