Public Class Form53
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Search Index"
            Label1.Text = "The search index is being updated..."
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds WorkDir ~indexedsearch.tmp from the files of the documents folder, as line pairs
    ''' folder\ and name, and stamps the day in Settings\Search_Index_Date.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Refresh()
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Output)
        Form3.Close()
        Form3.Action.Text = "11"
        Form3.dirPath.Text = FileIO.SpecialDirectories.MyDocuments & "\"
        Form3.txtSearchSpec.Text = "*"
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)
        SaveSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", DateString)
        Close()
    End Sub
End Class
