' Keeps integer flags on the main form and reacts to its activation, deactivation and closing.
' Activation can restart Form23's timers, and closing runs Ende once for this form instance.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub setOpenBuyPage()
        openBuyPage = 1
    End Sub

    Public Sub unsetOpenBuyPage()
        openBuyPage = 0
    End Sub

    Public Sub pushRetrieveDataStatus()
        On Error Resume Next
        ' Only the value 1 marks a failure; any other value clears Form10's flag.
        If retrieveDataFailed = 1 Then
            Form10.setRetrieveDataFailed()
        Else
            Form10.unsetRetrieveDataFailed()
        End If
    End Sub

    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        ' Disabling then enabling Timer1 restarts its interval, and this happens only while Timer2
        ' is not running.
        If quickviewOn2ndScreen = 1 Then
            If Not Form23.Timer2.Enabled Then
                Form23.Timer2.Enabled = True
                Form23.Activate()
                Form23.Timer1.Enabled = False
                Form23.Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Taste = 0
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Ende ends with Application.Exit, which under Mono closes this window again.
        Static inEnde As Integer
        ' inEnde is never reset, so the repeated close event returns here without running Ende
        ' again.
        If inEnde = 1 Then Exit Sub
        inEnde = 1
        Ende()
    End Sub

    Public Sub unsetLater()
        later = 0
    End Sub

End Class
