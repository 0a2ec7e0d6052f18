' Holds part of Form1's event handlers, plus a ListView comparer that orders rows by the text of
' one column. Most handlers read the "Operation Center x64 Platform" settings with GetSetting and
' keep going past runtime errors through On Error Resume Next. Several timers run as one-shot
' steps: their Tick handler disables the timer first and then does the deferred work.
' Form2.Fenster.Text records which file list is active ("1" for ListView1, otherwise ListView2).
' The opacity fade-in relies on the mft counter rising once per Timer35 tick.
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be given to a ListView as its ListViewItemSorter, so that sorting follows the subitem at
    ''' index col.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements System.Collections.IComparer

        ''' <summary>
        ''' The subitem index to compare. The parameterless constructor uses 0, which is the item's
        ''' own text.
        ''' </summary>
        Private col As Integer

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        ''' <summary>
        ''' Returns negative, zero or positive from a culture-sensitive, case-sensitive
        ''' String.Compare. An index past the subitem count, or an argument that is not a
        ''' ListViewItem, throws.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

    ''' <summary>
    ''' Hover highlight, applied only on Windows 11 while Form64.isOn.Text is "0". An unset Design
    ''' setting falls back to "Dunkelgrau", which is one of the three designs that qualify.
    ''' </summary>
    Private Sub ToolStripButton2_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton2.MouseEnter
        On Error Resume Next
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Dunkelgrau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Blau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Schwarz" Then Me.ToolStripButton2.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Undoes the MouseEnter colour by restoring white text under the same conditions.
    ''' </summary>
    Private Sub ToolStripButton2_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton2.MouseLeave
        On Error Resume Next
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Dunkelgrau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Blau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Schwarz" Then Me.ToolStripButton2.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Same hover behaviour as ToolStripButton2, for ToolStripButton15.
    ''' </summary>
    Private Sub ToolStripButton15_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseEnter
        On Error Resume Next
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Dunkelgrau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Blau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Schwarz" Then Me.ToolStripButton15.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ToolStripButton15_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseLeave
        On Error Resume Next
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Dunkelgrau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Blau" Or GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Design", [default]:="Dunkelgrau") = "Schwarz" Then Me.ToolStripButton15.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Fade-in step: each tick adds one to mft and sets Opacity to mft/10, so mft 5 gives 0.5. At
    ''' mft 10 the timer stops.
    ''' </summary>
    Private Sub Timer35_Tick(sender As Object, e As EventArgs) Handles Timer35.Tick
        On Error Resume Next
        mft = mft + 1
        If mft = 10 Then
            ' On the final step, a Main_Windows_transparent setting of 1 caps opacity at 0.99
            ' instead of 1.0.
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Main_Windows_transparent", [default]:=0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If
        Else
            Me.Opacity = mft / 10
        End If
        If mft = 10 Then Timer35.Enabled = False
    End Sub

    ''' <summary>
    ''' Reacts only to a left click, and only when the Show_Year setting is nonzero.
    ''' </summary>
    Private Sub Jahreszahl_MouseDown(sender As Object, e As MouseEventArgs) Handles Jahreszahl.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If GetSetting(appName:="Operation Center x64 Platform", section:="Settings", key:="Show_Year", [default]:=0) <> 0 Then
                Me.Cursor = Cursors.WaitCursor
                checkHideMenu()
                ' The executable path is wrapped in quotes so that a directory containing spaces
                ' remains one argument. Timer3 is enabled after execStr is set.
                execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /calendar"
                Timer3.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the list marked as active before delegating to
    ''' NeuEinlesenToolStripMenuItem_Click. Any Fenster value other than "1" is normalised to "2".
    ''' </summary>
    Private Sub NeuEinlesenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem1.Click
        On Error Resume Next
        If Form2.Fenster.Text = "1" Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        Call Me.NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Clicking these labels passes focus to their associated controls.
    ''' </summary>
    Private Sub Label5_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown
        On Error Resume Next
        ListView3.Focus()
    End Sub

    Private Sub Label6_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label6.MouseDown
        On Error Resume Next
        ListView4.Focus()
    End Sub

    Private Sub Label7_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label7.MouseDown
        On Error Resume Next
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' One-shot: builds a path from the active list's location text plus the first selected item's
    ''' text and passes it to Quickview. A list with no selection raises an error at Item(0).
    ''' </summary>
    Private Sub Timer37_Tick(sender As Object, e As EventArgs) Handles Timer37.Tick
        On Error Resume Next
        Timer37.Enabled = False
        If Form2.Fenster.Text = "2" Then
            Dim tg As String = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
            Quickview(tg, 0)
        Else
            Dim tg As String = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            Quickview(tg, 0)
        End If
    End Sub

    ''' <summary>
    ''' Disabled before restartApp is called, so the restart is requested only once per enable.
    ''' </summary>
    Private Sub Timer38_Tick(sender As Object, e As EventArgs) Handles Timer38.Tick
        On Error Resume Next
        Timer38.Enabled = False
        restartApp()
    End Sub

    ''' <summary>
    ''' Hovering the toolbar text box stops Timer14 and starts Timer13.
    ''' </summary>
    Private Sub ToolStripTextBox1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripTextBox1.MouseEnter
        On Error Resume Next
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub

End Class
