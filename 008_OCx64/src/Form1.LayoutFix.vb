' Re-applies the main window layout: calls resizing(2), shows the menu strip, sets the stacking
' order of the header, navigation and mover controls, hides the menu unless a saved setting says
' otherwise, places the window panels by Nav's width, and pads Dateifenster2 to clear Line10.
Imports System.Drawing.Drawing2D
Imports System.Net.NetworkInformation
Imports System.Timers
Imports Microsoft.Win32
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub layout1Correction()
        '**Layout1-Korrektur
        On Error Resume Next
        resizing(2)
        Dim fw As Integer = Me.Width
        MenuStrip1.Visible = True

        ' Each SendToBack puts its control behind the earlier ones, so this call order sets the
        ' stacking.
        Me.Line1.SendToBack()
        Me.Nav.SendToBack()
        Me.showMenuBar.SendToBack()

        MenuStrip1.SendToBack()

        Me.Header.SendToBack()
        Me.Mover_T.SendToBack()
        ' The setting defaults to 0, so the menu stays hidden unless it was saved as 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
        Else
            MenuStrip1.Visible = False
        End If
        Me.Line10.Visible = True
        ' With Nav 200 wide and windowPanel 100 wide, Fix(112) gives Left = 88.
        windowPanel.Left = Nav.Width - Fix(windowPanel.Width * 1.12)
        windowPanel0.Left = windowPanel.Left
        Me.Mover_L.SendToBack()
        Me.Mover_R.SendToBack()
        Me.Dateifenster2.Padding = New Padding(Dateifenster1.Padding.Left, Dateifenster1.Padding.Top, Dateifenster1.Padding.Right, Dateifenster1.Padding.Bottom + Line10.Height)
        fw = Me.Width
    End Sub

End Class
