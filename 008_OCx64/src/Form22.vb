''' <summary>
''' Launches the selected file with parameters typed by the user. initform takes the path of the
''' active pane's item only when exactly one is selected, and leaves it empty otherwise. Button1
''' starts it with Shell, putting the path in quotes and appending the parameters unchanged.
''' </summary>
Public Class Form22
    Dim programm As String

    ''' <summary>Takes the selected file of the active pane.</summary>
    Public Sub initform()
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' The path is reset so one from an earlier use is not kept when the selection does not
        ' qualify.
        programm = ""
        If Form2.Fenster.Text = "2" Then
            If Form1.ListView2.SelectedItems.Count = 1 Then programm = Form2.Location_b.Text & Form1.ListView2.SelectedItems(0).Text
        Else
            If Form1.ListView1.SelectedItems.Count = 1 Then programm = Form2.Location.Text & Form1.ListView1.SelectedItems(0).Text
        End If
        Label1.Text = programm
        TextBox1.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Open and Pass Parameters"
            Label2.Text = "Parameters:"
            Button1.Text = "Open"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A path that is empty or no longer exists closes the dialog without a message.
        If My.Computer.FileSystem.FileExists(programm) = False Then Me.Close() : Exit Sub
        ' Under On Error Resume Next, clearing first means the check below sees only an error
        ' raised by Shell.
        Err.Clear()
        Shell("""" & programm & """ " & TextBox1.Text, AppWinStyle.NormalFocus)
        ' If starting fails, the dialog stays open so the parameters can be changed and the start
        ' tried again.
        If Err.Number > 0 Then
            If Form2.lang.Text = "1" Then MsgBox("The program could not be started.", vbCritical, Me.Text) Else MsgBox("Das Programm konnte nicht gestartet werden.", vbCritical, Me.Text)
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
