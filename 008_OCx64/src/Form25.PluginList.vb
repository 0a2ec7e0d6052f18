' Lists plug-in files from the Plug-Ins folder under the user's Documents, and closes the dialog
' from two buttons. loadPlugInList rebuilds ListBox2 from each file's second line; Button2 has
' Form1 reload plug-ins only when reloadPlugins equals 1, and Button1 runs Apply before closing.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Dim reloadPlugins
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents ListBox2 As ListBox

    Sub loadPlugInList()

        On Error Resume Next
        Dim dirpath As String
        Dim tmppath As String
        Dim oca1 As String
        Dim readOk As Boolean
        dirpath = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        ListBox2.Items.Clear()

        tmppath = Dir$(dirpath & "*.ocpl*", vbNormal)
        Do Until tmppath = ""
            Err.Clear()
            FileOpen(1, dirpath & tmppath, OpenMode.Input)
            oca1 = LineInput(1)
            ' The second read overwrites the first, so a file's second line is what gets listed.
            oca1 = LineInput(1)
            ' A file with fewer than two lines fails to read, so it is skipped.
            readOk = (Err.Number = 0)
            FileClose(1)
            If readOk And (LCase(Strings.Right(tmppath, 5)) = ".ocpl" Or LCase(Strings.Right(tmppath, 9)) = ".ocpl_dea") Then
                ListBox2.Items.Add(oca1)
            End If

            tmppath = Dir() ' Get next entry
        Loop

        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If reloadPlugins = 1 Then Form1.LoadPlugins()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Call Apply()
        Me.Close()
    End Sub


End Class
