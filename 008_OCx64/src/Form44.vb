''' <summary>
''' Lets the user pick a free drive letter and maps the folder currently shown in Form2 to it by
''' running the Windows subst command. initForm must run first: it fills the combo with the letters
''' A: to Z: that are not in use, preselects the last letter used if it is still free, and switches
''' the text to English when Form2.lang is "1". Button1 saves the chosen letter, runs subst hidden,
''' and waits in a DoEvents loop until Timer1 ticks once. It then judges success only by whether the
''' letter now appears among the system drives, and on success refreshes Form1's drive list and
''' closes.
''' </summary>
Public Class Form44

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next


        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim Ergebnis As Integer
        Dim i As Integer
        Dim Quell_Laufwerk As String

        If ComboBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive letter first.", 64, Me.Text)
            Else
                MsgBox("Wählen Sie zuerst einen Laufwerksbuchstaben aus.", 64, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Label1.Enabled = False
        Label2.Enabled = False
        Label3.Enabled = False
        ComboBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False

        Me.Refresh()


        ' Saved before subst runs, so the letter is remembered even when the mapping fails.
        SaveSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", ComboBox1.Text)

        ' Form2 keeps two locations; Fenster "2" selects Location_b, any other value selects
        ' Location.
        If Form2.Fenster.Text = "2" Then
            Quell_Laufwerk = Form2.Location_b.Text
        Else
            Quell_Laufwerk = Form2.Location.Text
        End If

        ' Strips one trailing backslash and then restores it only for a bare drive: "C:\Data\"
        ' becomes "C:\Data", while "D:\" becomes "D:" and then "D:\" again.
        If Microsoft.VisualBasic.Right(Quell_Laufwerk, 1) = "\" Then
            Quell_Laufwerk = Microsoft.VisualBasic.Left(Quell_Laufwerk, Len(Quell_Laufwerk) - 1)
        End If

        If Len(Quell_Laufwerk) = 2 Then
            Quell_Laufwerk = Quell_Laufwerk & "\"
        End If

        ' Shell returns without waiting for subst to finish, which is why the Timer1 wait follows.
        Shell("subst " & ComboBox1.Text & " """ & Quell_Laufwerk & """", vbHide)

        'Laufwerk muss verfügbar sein, danach als gemountet erkannt

        Timer1.Enabled = False
        ' Turning the timer off and on restarts its interval; the loop keeps the UI responsive
        ' until Timer1_Tick disables it.
        Timer1.Enabled = True

        Do
            My.Application.DoEvents()
        Loop Until Timer1.Enabled = False

        Me.Cursor = Cursors.Arrow

        Ergebnis = 0

        ' Drive names look like "E:\"; their first two characters upper-cased ("E:") are compared
        ' with the combo text.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            If ComboBox1.Text = UCase(Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).Name, 2)) Then Ergebnis = 1
        Next i

        Me.Cursor = Cursors.Arrow

        If Ergebnis = 1 Then
            Form1.EinlesenLaufwerke()
            If Form2.lang.Text = "1" Then
                MsgBox("Drive " & ComboBox1.Text & " was successfully created.", 64, Me.Text)
            Else
                MsgBox("Laufwerk " & ComboBox1.Text & " wurde erfolgreich erstellt.", 64, Me.Text)
            End If
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("The drive could not be created.", 16, Me.Text)
            Else
                MsgBox("Das Laufwerk konnte nicht erstellt werden.", 16, Me.Text)
            End If
            ' On failure the controls are re-enabled and the form stays open so another letter can
            ' be tried.
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
            ComboBox1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            Exit Sub
        End If

        Label1.Enabled = True
        Label2.Enabled = True
        Label3.Enabled = True
        ComboBox1.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True

        Me.Close()

    End Sub

    Public Sub initForm()
        On Error Resume Next

        Dim Neu_Versuch As Integer
        Dim i As Integer

        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("A:")
        ComboBox1.Items.Add("B:")
        ComboBox1.Items.Add("C:")
        ComboBox1.Items.Add("D:")
        ComboBox1.Items.Add("E:")
        ComboBox1.Items.Add("F:")
        ComboBox1.Items.Add("G:")
        ComboBox1.Items.Add("H:")
        ComboBox1.Items.Add("I:")
        ComboBox1.Items.Add("J:")
        ComboBox1.Items.Add("K:")
        ComboBox1.Items.Add("L:")
        ComboBox1.Items.Add("M:")
        ComboBox1.Items.Add("N:")
        ComboBox1.Items.Add("O:")
        ComboBox1.Items.Add("P:")
        ComboBox1.Items.Add("Q:")
        ComboBox1.Items.Add("R:")
        ComboBox1.Items.Add("S:")
        ComboBox1.Items.Add("T:")
        ComboBox1.Items.Add("U:")
        ComboBox1.Items.Add("V:")
        ComboBox1.Items.Add("W:")
        ComboBox1.Items.Add("X:")
        ComboBox1.Items.Add("Y:")
        ComboBox1.Items.Add("Z:")

        ' Removes every letter already present on the system, so the list holds only free letters;
        ' removing an absent item does nothing.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ComboBox1.Items.Remove(UCase(Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).Name, 2)))
        Next i

        ' Selects the first free letter by default; with no free letters this fails silently under
        ' On Error Resume Next.
        ComboBox1.SelectedIndex = 0

        Neu_Versuch = 1

        ' With no saved letter the search is skipped and the default selection stays.
        If GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "") = "" Then
            GoTo nicht_da
        End If
        For i = 0 To ComboBox1.Items.Count - 1
            If ComboBox1.Items.Item(i).ToString() = GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "") Then
                Neu_Versuch = 0
                Exit For
            End If
        Next i

        'Der letzte Laufwerksname ist noch im Combobox vorhanden und ist myme auch verfügbar

        If Neu_Versuch = 0 Then
            ' The saved letter is restored only when the loop above found it still in the free
            ' list.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "")
        End If
nicht_da:

        If Form2.lang.Text = "1" Then
            Me.Text = "Open this Folder as Drive"

            Button2.Text = "Cancel"
            Label1.Text = "You can assign a drive letter to the current folder. This will be persistent until the next restart of the PC."
            Label2.Text = "Drive letter:"
            ' Places the combo after the label with a gap equal to the label's left margin: Left
            ' 12 and Width 80 give 104.
            ComboBox1.Left = Label2.Left + Label2.Width + Label2.Left

        End If
        ' Takes Form64's background colour when its isOn flag is "1".
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        ' Focus is moved to the combo on Timer2's first tick, after initForm has returned.
        Timer2.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Stopping the timer ends the wait loop in Button1_Click.
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        ComboBox1.Focus()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder with argument 31 and does not wait
        ' for it to exit.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 31", 1, False, -1)

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form44_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
