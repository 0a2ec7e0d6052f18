' Makes bold the entry in the folder list that leads toward the last visited folder. The
' remembered path is kept in oldLoc_b when Form3 shows the server view ("2") and in oldLoc
' otherwise, and is reset to the current location when it does not start with it. The folder name
' one level below the current location is cut out of that path and matched against ListView2 or
' ListView1 item text.
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub setLastOpenedFolder()
        Dim x As Object
        On Error Resume Next

        ' The feature is off when this registry setting is 0, which is also the default when it is
        ' unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 0 Then
            Exit Sub
        End If

        If Form3.Fenster.Text = "2" Then
            ' Server paths have their slashes turned into backslashes, so the backslash scans
            ' below work on them too.
            If Not Strings.Left(oldLoc_b, Strings.Len(Form3.locationServer.Text)) = Form3.locationServer.Text.Replace("/", "\") Then
                oldLoc_b = Form3.locationServer.Text.Replace("/", "\")
            End If
        Else
            If Not Strings.Left(oldLoc, Strings.Len(Form3.locationLocal.Text)) = Form3.locationLocal.Text Then
                oldLoc = Form3.locationLocal.Text
            End If
        End If


        Dim loc As String = ""

        If Form3.Fenster.Text = "2" Then
            loc = oldLoc_b
        Else
            loc = oldLoc
        End If

        Dim bis As Integer = 0
        Dim end_ As String
        Dim pre As String = ""
        end_ = ""

        If Form3.Fenster.Text = "2" Then
            bis = Strings.Len(Form3.locationServer.Text)
        Else
            bis = Strings.Len(Form3.locationLocal.Text)
        End If

        ' There is nothing to highlight when the remembered path is no deeper than the current
        ' location.
        If Strings.Len(loc) <= bis Then
            Exit Sub
        End If

        ' bis moves to the first backslash past the current location. For example, current "C:\A\"
        ' and remembered "C:\A\B\C\" give bis 7 and loc "C:\A\B\".
        For x = bis + 1 To Strings.Len(loc)
            If Strings.Right(Strings.Left(loc, x), 1) = "\" Then
                bis = x
                Exit For
            End If
        Next

        loc = Strings.Left(loc, bis)

        ' Scanning back to the previous backslash (position 5 in the example) isolates the segment
        ' "B", with its backslashes removed.
        For x = bis - 1 To 1 Step -1
            If Strings.Right(Strings.Left(loc, x), 1) = "\" Then
                pre = Strings.Left(loc, x)
                end_ = Strings.Right(loc, Strings.Len(loc) - x)
                end_ = end_.Replace("\", "")
                Exit For
            End If
        Next


        If end_ = "" Then
            Exit Sub
        End If

        ' Only the first item whose text equals the segment is made bold.
        If Form3.Fenster.Text = "2" Then
            For x = 0 To Me.ListView2.Items.Count - 1
                If Me.ListView2.Items.Item(x).Text = end_ Then
                    Me.ListView2.Items.Item(x).font = New Font(ListView2.Font.Name, ListView2.Font.Size, FontStyle.Bold)
                    Exit Sub
                End If
            Next
        Else
            For x = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items.Item(x).Text = end_ Then
                    Me.ListView1.Items.Item(x).font = New Font(ListView1.Font.Name, ListView1.Font.Size, FontStyle.Bold)
                    Exit For
                End If
            Next
        End If

    End Sub

End Class
