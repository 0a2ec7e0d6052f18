' Removes stale entries from hidden side files that pair names in the current folder with
' descriptions or marks, and bolds the subfolder the user last came from. Each routine takes the
' folder from Form2: Location_b when Fenster reads "2", otherwise Location. Paths are built by
' appending names directly to that text. setLastFolder reads the shared oldLoc or oldLoc_b state
' and the list items, so it needs the list already filled.
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub trimDescr()
        On Error Resume Next
        Dim i As Integer
        Dim d1, d2, d3 As String
        Dim find As Integer
        find = 0

        d1 = ""
        If Form2.Fenster.Text = "2" Then
            d1 = Form2.Location_b.Text
        Else
            d1 = Form2.Location.Text
        End If

        Err.Clear()
        ' With On Error Resume Next, a missing file only sets Err, and the check below then leaves
        ' the routine without doing anything.
        FileOpen(1, d1 & "Descriptions.oc", OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub
        ' Records are line pairs: a name relative to d1, then its description. This first pass
        ' only looks for one missing name, so the file is rewritten only when needed.
        While Not EOF(1)
            d2 = LineInput(1)
            d3 = LineInput(1)
            If File.Exists(d1 & d2) Or Directory.Exists(d1 & d2) Then

            Else
                find = 1
                Exit While
            End If
        End While
        FileClose(1)
        If find = 1 Then
            FileOpen(1, d1 & "Descriptions.oc", OpenMode.Input)
            ' Pairs whose file or folder still exists are copied to a temporary .oc_ file, which
            ' then replaces the original.
            FileOpen(2, d1 & "Descriptions.oc_", OpenMode.Output)

            While Not EOF(1)
                d2 = LineInput(1)
                d3 = LineInput(1)
                If File.Exists(d1 & d2) Or Directory.Exists(d1 & d2) Then
                    PrintLine(2, d2)
                    PrintLine(2, d3)
                End If
            End While
            FileClose(2)
            FileClose(1)
            If File.Exists(d1 & "Descriptions.oc_") Then
                ' The attribute is reset to normal before deletion, and the new file is hidden
                ' again after the move.
                SetAttr(d1 & "Descriptions.oc", vbNormal)
                File.Delete(d1 & "Descriptions.oc")
                ' If no entry survived, the empty temporary file is deleted and no side file is
                ' left.
                If FileLen(d1 & "Descriptions.oc_") = 0 Then
                    File.Delete(d1 & "Descriptions.oc_")
                Else
                    File.Move(d1 & "Descriptions.oc_", d1 & "Descriptions.oc")
                    SetAttr(d1 & "Descriptions.oc", vbHidden)
                End If
            End If
        End If
    End Sub
    Public Sub trimCateg()
        On Error Resume Next
        Dim i As Integer
        Dim d1, d2 As String
        Dim find As Integer
        find = 0

        d1 = ""
        If Form2.Fenster.Text = "2" Then
            d1 = Form2.Location_b.Text
        Else
            d1 = Form2.Location.Text
        End If

        Err.Clear()
        FileOpen(1, d1 & "Categorization.oc", OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub
        While Not EOF(1)
            d2 = LineInput(1)
            ' Each line is a name followed by one trailing character, which Left(d2, Len(d2) - 1)
            ' strips before the existence test, so "Photos1" tests "Photos".
            If File.Exists(d1 & Strings.Left(d2, Len(d2) - 1)) Or Directory.Exists(d1 & Strings.Left(d2, Len(d2) - 1)) Then

            Else
                find = 1
                Exit While
            End If
        End While
        FileClose(1)
        If find = 1 Then
            FileOpen(1, d1 & "Categorization.oc", OpenMode.Input)
            FileOpen(2, d1 & "Categorization.oc_", OpenMode.Output)
            While Not EOF(1)
                d2 = LineInput(1)
                If File.Exists(d1 & Strings.Left(d2, Len(d2) - 1)) Or Directory.Exists(d1 & Strings.Left(d2, Len(d2) - 1)) Then
                    PrintLine(2, d2)
                End If
            End While
            FileClose(2)
            FileClose(1)
            If File.Exists(d1 & "Categorization.oc_") Then
                SetAttr(d1 & "Categorization.oc", vbNormal)
                File.Delete(d1 & "Categorization.oc")
                If FileLen(d1 & "Categorization.oc_") = 0 Then
                    File.Delete(d1 & "Categorization.oc_")
                Else
                    File.Move(d1 & "Categorization.oc_", d1 & "Categorization.oc")
                    SetAttr(d1 & "Categorization.oc", vbHidden)
                End If
            End If
        End If
    End Sub

    Public Sub setLastFolder()
        On Error Resume Next
        ' A showOldLoc of 0 turns the highlighting off.
        If showOldLoc = 0 Then Exit Sub
        Dim hU, ii, hU2, i As Object
        If Form2.Fenster.Text = "2" Then
            ' The remembered path is kept only while it starts with the current folder. Otherwise
            ' it is reset to that folder, and the length check below then exits.
            If Strings.Left(oldLoc_b, Len(Form2.Location_b.Text)) = Form2.Location_b.Text Then
            Else
                oldLoc_b = Form2.Location_b.Text
            End If
        Else
            If Strings.Left(oldLoc, Len(Form2.Location.Text)) = Form2.Location.Text Then
            Else
                oldLoc = Form2.Location.Text
            End If
        End If
        Dim str As String
        str = ""
        If Form2.Fenster.Text = "2" Then
            str = oldLoc_b
        Else
            str = oldLoc
        End If

        Dim res As String
        Dim ale As String
        res = ""
        ale = ""
        Dim le As Integer
        le = 0
        If Form2.Fenster.Text = "2" Then
            le = Len(Form2.Location_b.Text)
        Else
            le = Len(Form2.Location.Text)
        End If

        If Len(str) <= le Then Exit Sub
        ' This cuts str at the first backslash after the current folder. For example, with folder
        ' "C:\A\" (length 5) and remembered "C:\A\B\C\", the backslash at i=7 gives str "C:\A\B\".
        For i = le + 1 To Len(str)
            If Strings.Right(Strings.Left(str, i), 1) = "\" Then
                le = i
                Exit For
            End If
        Next
        str = Strings.Left(str, le)

        ' This scans back from before the trailing backslash. In the example, i=5 finds one, so
        ' ale is Right(str, 2) = "B\", and with the backslash removed it becomes "B".
        For i = le - 1 To 1 Step -1
            If Strings.Right(Strings.Left(str, i), 1) = "\" Then
                res = Strings.Left(str, i)
                ale = Strings.Right(str, Len(str) - i)
                ale = ale.Replace("\", "")
                Exit For
            End If
        Next
        If ale = "" Then Exit Sub
        ' Only the first item whose text equals that name is bolded, in whichever list matches the
        ' active location.
        If Form2.Fenster.Text = "2" Then
            For ii = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(ii).Text = ale Then
                    ListView2.Items.Item(ii).font = New Font(ListView2.Font.Name, ListView2.Font.Size, Drawing.FontStyle.Bold)
                    Exit For
                End If
            Next
        Else
            For ii = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(ii).Text = ale Then
                    ListView1.Items.Item(ii).font = New Font(ListView1.Font.Name, ListView1.Font.Size, Drawing.FontStyle.Bold)
                    Exit For
                End If
            Next
        End If
    End Sub
End Class
