''' <summary>
''' Lets the user pick an RSS feed from ListBox1 and saves the matching address, taken from the
''' record at the same index in ListBox2, as the RSS_URL setting before closing.
''' </summary>
Public Class Form5
    Public Sub initForm()
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Me.Text = "Interesting RSS feeds"
            Label1.Text = "Choose an RSS feed:"
            Button2.Text = "Cancel"
        End If
        ' Selecting the first item means Button1 can save at once; an empty list is left with no
        ' selection.
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        Me.ActiveControl = ListBox1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' ListBox2 holds the four fields of the same record joined by "}": the name, then the
        ' address of the feed.
        Dim felder() As String = Split(ListBox2.Items(ListBox1.SelectedIndex).ToString, "}")
        ' The address is the second "}"-separated field, so ListBox2 must list its records in the
        ' same order as ListBox1.
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_URL", felder(1))
        Me.Close()
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        ' A double click saves the same way as the confirm button.
        Button1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
