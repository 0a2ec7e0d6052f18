' Computes MD5 and SHA-256 for each file listed in Form51's list view and writes uppercase hex
' into its columns 6 and 7. initForm resets abbruch and starts Timer1, whose single tick does all
' the hashing after the dialog is shown. The timer loop, the Cancel button and FormClosing all
' share abbruch: it is 0 while hashing and 1 once cancelled or done.
Imports System.Security.Cryptography
Imports System.Text
Public Class Form65
    Dim abbruch
    Public Sub initForm()
        On Error Resume Next

        abbruch = 0

        If Form1.lang.Text = "1" Then
            Me.Text = "Show MD5 & SHA256"
            Label1.Text = "Calculating the checksums..."
            Button1.Text = "Cancel"
        End If

        If Form60.isOn.Text = "1" Then
            BackColor = Form60.BackColor
        End If
        Timer1.Enabled = True

    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Timer1.Enabled = False

        ' Zero-width checksum columns are widened from colMeasure, and SHA-256 gets 1.8 times that
        ' width, e.g. 100 becomes 180.
        If Form51.ListView1.Columns(6).Width = 0 Then
            Form51.ListView1.Columns(6).Width = CInt(Form51.colMeasure.Width)
        End If

        If Form51.ListView1.Columns(7).Width = 0 Then
            Form51.ListView1.Columns(7).Width = Fix(Form51.colMeasure.Width * 1.8)
        End If

        For i = 0 To Form51.ListView1.Items.Count - 1
            Form51.ListView1.Items(i).SubItems(6).Text = ""
            Form51.ListView1.Items(i).SubItems(7).Text = ""
        Next

        Form51.Refresh()

        For i = 0 To Form51.ListView1.Items.Count - 1
            Dim md5 As New MD5CryptoServiceProvider()
            Err.Clear()

            ' The path is the folder in subitem 1 plus the file name. If opening fails, Resume
            ' Next skips the later lines, Err.Number stays set, and the cell stays empty.
            Dim stream As New System.IO.FileStream(Form51.ListView1.Items(i).SubItems(1).Text & Form51.ListView1.Items(i).Text, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            md5.ComputeHash(stream)
            stream.Close()
            Dim hash As Byte() = md5.Hash
            Dim sb As New StringBuilder
            For Each b As Byte In hash
                ' Two hex digits per byte give 32 characters for MD5 and 64 for SHA-256.
                sb.Append(String.Format("{0:X2}", b))
            Next
            Form51.ListView1.Items(i).SubItems(6).Text = If(Err.Number = 0, sb.ToString, "")

            Dim sha As New SHA256CryptoServiceProvider()
            Err.Clear()
            stream = New System.IO.FileStream(Form51.ListView1.Items(i).SubItems(1).Text & Form51.ListView1.Items(i).Text, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            sha.ComputeHash(stream)
            stream.Close()
            hash = sha.Hash
            sb = New StringBuilder
            For Each b As Byte In hash
                sb.Append(String.Format("{0:X2}", b))
            Next
            Form51.ListView1.Items(i).SubItems(7).Text = If(Err.Number = 0, sb.ToString, "")

            ' Lets a Cancel click or close request run between files, and the loop stops after the
            ' current file.
            Application.DoEvents()

            If abbruch = 1 Then
                Exit For
            End If
        Next
        abbruch = 1
        Me.Close()
    End Sub

    Private Sub Form65_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If abbruch = 1 Then
            Exit Sub
        ElseIf abbruch = 0 Then
            abbruch = 1
            e.Cancel = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    Private Sub Form65_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
