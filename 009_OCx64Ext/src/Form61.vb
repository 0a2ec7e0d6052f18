''' <summary>
''' Removes the item at position 1 of the window's system menu, with &amp;H400 making the index a
''' position, then redraws the menu bar with DrawMenuBar.
''' </summary>
Public Class Form61
    Public Declare Function GetSystemMenu Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Public Declare Function RemoveMenu Lib "user32" (ByVal hmenu As Integer, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Sub preventMoving()
        On Error Resume Next
        Dim X As IntPtr = Nothing
        X = GetSystemMenu(Handle, False)
        RemoveMenu(X.ToInt32, 1, &H2 Or &H400)
        X = Handle
        DrawMenuBar(X.ToInt32)
    End Sub

End Class
