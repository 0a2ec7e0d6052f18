''' <summary>
''' Hidden work lists of the web page import (page text, all found images, blocked paths).
''' </summary>
Public Class Form41
End Class
