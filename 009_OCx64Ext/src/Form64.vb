''' <summary>
''' Dialog for choosing a capture delay, which is kept in the VB registry settings under
''' Capture_Delay. The Load handler is empty, so the list, captions and saved choice appear only
''' once initForm runs. OK saves the chosen index, Cancel closes without saving, and Help starts
''' ochelp.exe.
''' </summary>
Public Class Form64

    Private Sub Form64_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub initForm()


        'Comboboxeinträge generieren, um die Verzögerung anzeigen zu lassen

        On Error Resume Next

        ' Clearing first lets initForm run again without doubling entries. The setting stores a
        ' list index, so both languages must keep the same item order: index 4 means 5 seconds in
        ' either.
        ComboBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ComboBox1.Items.Add("none")
            ComboBox1.Items.Add("1 second")
            ComboBox1.Items.Add("2 seconds")
            ComboBox1.Items.Add("3 seconds")
            ComboBox1.Items.Add("5 seconds")
            ComboBox1.Items.Add("10 seconds")
            Me.Text = "Set Delay"
            Label1.Text = "Delay:"
            Button2.Text = "Cancel"
        Else
            ComboBox1.Items.Add("keine")
            ComboBox1.Items.Add("1 Sekunde")
            ComboBox1.Items.Add("2 Sekunden")
            ComboBox1.Items.Add("3 Sekunden")
            ComboBox1.Items.Add("5 Sekunden")
            ComboBox1.Items.Add("10 Sekunden")
        End If

        ' With no saved value, the default 0 selects the first entry, which is no delay.
        ComboBox1.SelectedIndex = GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0)

        If Form60.isOn.Text = "1" Then
            BackColor = Form60.BackColor
        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", ComboBox1.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes so that spaces in the install folder survive, and 18 is
        ' passed as the argument.
        Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 18", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
End Class
