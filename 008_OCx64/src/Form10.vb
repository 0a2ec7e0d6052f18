''' <summary>
''' Form10 is an update check dialog. initForm sets the texts for the language and the colours for
''' the dark theme, then restarts Timer1. Timer1 fires once, asks Form1 to fetch the data file, and
''' reads the newest date from Form2.updateDateTempField. If the fetch failed or no date arrived, it
''' shows an error. Otherwise it compares that date with the stored Update setting and shows the
''' download link when a newer version exists.
''' </summary>
Public Class Form10

    ''' <summary>
    ''' Only setRetrieveDataFailed and unsetRetrieveDataFailed write this flag, and a value of 1
    ''' makes the timer show the failure text.
    ''' </summary>
    Dim retrieveDataFailed = 0

    Public Sub setRetrieveDataFailed()
        retrieveDataFailed = 1
    End Sub

    Public Sub unsetRetrieveDataFailed()
        retrieveDataFailed = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ' Die Datendatei wird erst geholt, wenn das Fenster sichtbar ist.
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The field is cleared first, so an empty field after the fetch means that no date arrived
        ' and that no date from an earlier check is used.
        Form2.updateDateTempField.Text = ""
        Form1.getDataFile(0)
        Form1.pushRetrieveDataStatus()
        Me.Cursor = Cursors.Arrow

        ' Longer_Timeout = 9 holt nichts, das zählt wie ein fehlgeschlagener Abruf.
        If retrieveDataFailed = 1 Or Form2.updateDateTempField.Text = "" Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "Failed to retrieve data. Check if there is an Internet connection."
            Else
                Label1.Text = "Fehler beim Abruf von Daten. Prüfen Sie, ob eine Internetverbindung besteht."
            End If
            Exit Sub
        End If

        Dim neuestes As Date, dieses As Date
        ' Both dates use the fixed dd.MM.yyyy pattern with the invariant culture, so the result
        ' does not depend on the user's regional settings.
        neuestes = Date.ParseExact(Form2.updateDateTempField.Text, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        dieses = Date.ParseExact(GetSetting("Operation Center x64 Platform", "Boot", "Update", ""), "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)

        ' Only a strictly newer date shows the link, and an equal date counts as up to date.
        If neuestes > dieses Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "A new version from " + Form2.updateDateTempField.Text + " is available."
            Else
                Label1.Text = "Eine neue Version vom " + Form2.updateDateTempField.Text + " ist verfügbar."
            End If
            LinkLabel1.Visible = True
        Else
            If Form2.lang.Text = "1" Then
                Label1.Text = "Operation Center is up to date."
            Else
                Label1.Text = "Operation Center ist auf dem neuesten Stand."
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Shell("explorer.exe ""https://www.vendor.example/operationcenter/download.php?lang=en""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe ""https://www.vendor.example/operationcenter/download.php?lang=de""", AppWinStyle.NormalFocus)
        End If
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next

        LinkLabel1.Visible = False
        If Form2.lang.Text = "1" Then
            Me.Text = "Check for Updates"
            Label1.Text = "Searching for updates..."
            LinkLabel1.Text = "Download new version"
            Button1.Text = "Close"
        Else
            ' In German only Label1 is set here, so the other texts keep the values from the
            ' designer.
            Label1.Text = "Es wird nach Aktualisierungen gesucht..."
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Switching Timer1 off and on again restarts its interval, so each initForm call schedules
        ' one new check.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

End Class
