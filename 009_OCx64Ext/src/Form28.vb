Public Class Form28

    ''' <summary>
    ''' Lists the installed applications (the shortcuts of the start menus, or the desktop entries
    ''' of the system) in Form36's list as large icons: name, then the path that starts them.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Icon = Form1.Icon
        Form36.ListView1.Items.Clear()
        Form36.ListView1.View = View.LargeIcon
        Form36.ListView1.LargeImageList = Form36.ImageList1
        For Each Ordner As String In New String() {Environment.GetFolderPath(Environment.SpecialFolder.Programs), Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms), Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\applications"}
            If Ordner <> "" AndAlso My.Computer.FileSystem.DirectoryExists(Ordner) Then
                For Each Datei As String In My.Computer.FileSystem.GetFiles(Ordner, FileIO.SearchOption.SearchAllSubDirectories, "*.lnk", "*.desktop")
                    Dim row = Form36.ListView1.Items.Add(IO.Path.GetFileNameWithoutExtension(Datei), "app.ico")
                    row.SubItems.Add(Datei)
                    Application.DoEvents()
                Next
            End If
        Next
        Close()
    End Sub
End Class
