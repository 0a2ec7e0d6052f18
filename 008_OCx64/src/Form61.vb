''' <summary>
''' Marks files that look identical in the two folders listed on Form1. Entries with the same name
''' and FileLen in both list views are hashed through Form2.CalculateMD5, and matching entries are
''' selected, first in ListView1 and then in ListView2. initForm resets the shared abbruch flag and
''' starts Timer1, whose single tick runs the whole scan. Cancel and the close box only set abbruch,
''' which the scan polls after each outer item.
''' </summary>
Public Class Form61
    ''' <summary>
    ''' Scan state shared by the handlers: 0 while running, 1 once cancel is requested, 2 when the
    ''' form may close.
    ''' </summary>
    Private abbruch
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first so the tick runs the scan only once, even while DoEvents pumps
        ' messages inside the loops.
        Timer1.Enabled = False
        Dim sum1, sum2 As String
        Dim anzg As Integer = 0
        Dim i, iv, v, w, y, z As Integer
        ' Clearing every selection first leaves only the items found identical in this run
        ' selected.
        For i = 0 To Form1.ListView1.Items.Count - 1
            Form1.ListView1.Items(i).Selected = False
        Next i
        For iv = 0 To Form1.ListView2.Items.Count - 1
            Form1.ListView2.Items(iv).Selected = False
        Next iv
        ' A pair is hashed only when the names match and FileLen agrees, so files of different
        ' size are rejected without being read.
        For v = 0 To Form1.ListView1.Items.Count - 1
            For w = 0 To Form1.ListView2.Items.Count - 1
                If Form1.ListView1.Items(v).Text = Form1.ListView2.Items(w).Text Then
                    If FileLen(Form2.Location.Text & Form1.ListView1.Items(v).Text) = FileLen(Form2.Location_b.Text & Form1.ListView2.Items(w).Text) Then
                        If Len(Form1.ListView1.Items(v).Text) > 0 And Form1.ListView1.Items(v).Text <> ".." Then
                            If Form2.lang.Text = "1" Then
                                Label1.Text = "Comparing " + Form1.ListView1.Items(v).Text + "..."
                            Else
                                Label1.Text = "Vergleiche " + Form1.ListView1.Items(v).Text + "..."
                            End If
                        End If
                        Me.Refresh()
                        ' For a path it cannot open (a folder) CalculateMD5 still writes "00" over the
                        ' seeded "x" and "y", so only a 32-character MD5 counts as equal.
                        Form2.MD5.Text = "x"
                        Form2.CalculateMD5(Form2.Location.Text & Form1.ListView1.Items(v).Text)
                        sum1 = Form2.MD5.Text
                        Form2.MD5.Text = "y"
                        Form2.CalculateMD5(Form2.Location_b.Text & Form1.ListView2.Items(w).Text)
                        sum2 = Form2.MD5.Text
                        If sum1 = sum2 And Len(sum1) = 32 Then
                            ' The ".." parent entry is never marked, even when its hashes match.
                            If Form1.ListView1.Items(v).Text = ".." Then
                            Else
                                Form1.ListView1.Items(v).Selected = True
                                ' anzg only chooses the final message; a file identical in both
                                ' folders adds one in each pass, so it counts two.
                                anzg = anzg + 1
                            End If
                        End If
                    Else
                        If Form2.lang.Text = "1" Then
                            Label1.Text = "Comparing the contents of both folders..."
                        Else
                            Label1.Text = "Der Inhalt beider Ordner wird verglichen..."
                        End If
                        Me.Refresh()
                    End If
                End If
            Next w
            ' Handles pending clicks so Button1 or the close box can set abbruch to 1 between
            ' outer items; the check then leaves both passes and skips the result message.
            Application.DoEvents()
            If abbruch = 1 Then GoTo 10
        Next v
        ' The same test runs in the other direction so the matching entries in ListView2 get
        ' selected too; both hashes are computed again.
        For y = 0 To Form1.ListView2.Items.Count - 1
            For z = 0 To Form1.ListView1.Items.Count - 1
                If Form1.ListView2.Items(y).Text = Form1.ListView1.Items(z).Text Then
                    If FileLen(Form2.Location_b.Text & Form1.ListView2.Items(y).Text) = FileLen(Form2.Location.Text & Form1.ListView1.Items(z).Text) Then
                        If Len(Form1.ListView2.Items(y).Text) > 0 And Form1.ListView2.Items(y).Text <> ".." Then
                            If Form2.lang.Text = "1" Then
                                Label1.Text = "Comparing " + Form1.ListView2.Items(y).Text + "..."
                            Else
                                Label1.Text = "Vergleiche " + Form1.ListView2.Items(y).Text + "..."
                            End If
                        End If
                        Me.Refresh()
                        Form2.MD5.Text = "x"
                        Form2.CalculateMD5(Form2.Location_b.Text & Form1.ListView2.Items(y).Text)
                        sum1 = Form2.MD5.Text
                        Form2.MD5.Text = "y"
                        Form2.CalculateMD5(Form2.Location.Text & Form1.ListView1.Items(z).Text)
                        sum2 = Form2.MD5.Text
                        If sum1 = sum2 And Len(sum1) = 32 Then
                            If Form1.ListView2.Items(y).Text = ".." Then
                            Else
                                Form1.ListView2.Items(y).Selected = True
                                anzg = anzg + 1
                            End If
                        End If
                    Else
                        If Form2.lang.Text = "1" Then
                            Label1.Text = "Comparing the contents of both folders..."
                        Else
                            Label1.Text = "Der Inhalt beider Ordner wird verglichen..."
                        End If
                    End If
                End If
            Next z
            Application.DoEvents()
            If abbruch = 1 Then GoTo 10
        Next y
        If anzg = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("No identical objects were found.", vbOKOnly + vbInformation, "Compare Folders")
            Else
                MsgBox("Es wurden keine identischen Objekte gefunden.", vbOKOnly + vbInformation, "Ordner vergleichen")
            End If
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("Obviously identical objects were marked.", vbOKOnly + vbInformation, "Compare Folders")
            Else
                MsgBox("Offensichtlich identische Objekte wurden markiert.", vbOKOnly + vbInformation, "Ordner vergleichen")
            End If
        End If
10:
        ' Reached after a normal finish as well as after a cancel; only the cancel path warns and
        ' calls Form1.setFolderSizesCancel.
        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbOKOnly + vbCritical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbOKOnly + vbCritical, Me.Text)
            End If
            Form1.setFolderSizesCancel()
        End If
        ' Set before Me.Close so Form61_FormClosing, which intercepts only while abbruch is 0,
        ' lets this close through.
        abbruch = 2
        Me.Close()
    End Sub
    Public Sub initForm()
        On Error Resume Next
        ' Reset so a 1 or 2 left from an earlier run neither cancels the new scan at once nor lets
        ' the close box bypass the cancel request.
        abbruch = 0
        If Form2.lang.Text = "1" Then
            Me.Text = "Compare Folders"
            Me.Label1.Text = "Comparing the contents of both folders..."
            Me.Button1.Text = "Cancel"
        Else
            Me.Label1.Text = "Der Inhalt beider Ordner wird verglichen..."
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Enabled = True
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub
    Private Sub Form61_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' While the scan runs, closing is refused and turned into a cancel request; the scan then
        ' reports it and closes the form itself.
        If abbruch = 0 Then
            abbruch = 1
            e.Cancel = True
        End If
    End Sub
    Private Sub Form61_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
