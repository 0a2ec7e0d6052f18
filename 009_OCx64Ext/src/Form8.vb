''' <summary>
''' Prints one job, then ends the process: Drucken takes WorkDir ~print.rtf when it is newer than
''' ~print.txt or no .txt exists, else the text file; DruckenImg prints the picture named in
''' Temporary\printimg. Dokument.Print raises PrintPage once per page, and the fields Zeile and Bild
''' carry state across pages. A text page draws Courier New 10 lines while the next one fits above
''' the bottom margin, and asks for another page while lines remain. A picture is scaled by min(1,
''' width ratio, height ratio) and never enlarged: 4000 x 3000 in 650 x 900 margins gives 0.1625, so
''' 650 x 488.
''' </summary>
Public Class Form8
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    Dim WithEvents Dokument As New Printing.PrintDocument
    Dim Zeilen() As String
    Dim Zeile As Integer
    Dim Bild As Image

    ''' <summary>
    ''' Prints WorkDir ~print.txt or ~print.rtf, whichever the caller wrote last, and ends the
    ''' process.
    ''' </summary>
    Public Sub Drucken()
        On Error Resume Next
        PageSetupDialog1.PageSettings = New Printing.PageSettings
        If My.Computer.FileSystem.FileExists(WorkDir & "~print.rtf") AndAlso (Not My.Computer.FileSystem.FileExists(WorkDir & "~print.txt") OrElse FileDateTime(WorkDir & "~print.rtf") > FileDateTime(WorkDir & "~print.txt")) Then
            Dim Drucker As New PrintHandler
            Drucker.LoadFile(WorkDir & "~print.rtf", RichTextBoxStreamType.RichText)
            Drucker.PrintDocument.DocumentName = "~print.rtf"
            Drucker.StartPrinting()
        Else
            Zeilen = IO.File.ReadAllLines(WorkDir & "~print.txt", System.Text.Encoding.Default)
            Zeile = 0
            Dokument.DefaultPageSettings = PageSetupDialog1.PageSettings
            Dokument.Print()
        End If
        End
    End Sub

    ''' <summary>
    ''' Prints the picture named in Temporary\printimg, fitted into the margins, and ends the
    ''' process.
    ''' </summary>
    Public Sub DruckenImg()
        On Error Resume Next
        PageSetupDialog1.PageSettings = New Printing.PageSettings
        Bild = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(GetSetting("Operation Center x64 Platform", "Temporary", "printimg", ""))))
        Dokument.DefaultPageSettings = PageSetupDialog1.PageSettings
        Dokument.Print()
        End
    End Sub

    Private Sub Dokument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles Dokument.PrintPage
        On Error Resume Next
        If Bild IsNot Nothing Then
            Dim Faktor As Double = Math.Min(1, Math.Min(e.MarginBounds.Width / Bild.Width, e.MarginBounds.Height / Bild.Height))
            e.Graphics.DrawImage(Bild, e.MarginBounds.Left, e.MarginBounds.Top, CInt(Bild.Width * Faktor), CInt(Bild.Height * Faktor))
            Exit Sub
        End If
        Dim Schrift As New Font("Courier New", 10)
        Dim y As Single = e.MarginBounds.Top
        Do While Zeile < Zeilen.Length AndAlso y + Schrift.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
            e.Graphics.DrawString(Zeilen(Zeile), Schrift, Brushes.Black, e.MarginBounds.Left, y)
            y += Schrift.GetHeight(e.Graphics)
            Zeile += 1
        Loop
        e.HasMorePages = Zeile < Zeilen.Length
    End Sub
End Class
