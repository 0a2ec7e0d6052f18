' Handles closing, the Alt key and pasting for the editor form, using the form-level flags
' changed, isViewOnly, isCSV, isRichtext and pasteIn. On close, unsaved changes trigger a
' Yes/No/Cancel prompt, and the form stays open if the save leaves changed at 1. Pasting goes to
' one of four text boxes when pasteIn selects one. Otherwise it goes into the grid cell or the
' rich text box, and a lone symbol character gets a symbol font and switches the document to rich
' text.
Imports System.IO.File
Imports System.Drawing.Printing
Imports System.Threading

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' View-only documents close without a prompt because they cannot hold edits.
        If isViewOnly = 1 Then
            Return
        End If

        If changed = 1 Then
            Dim MyEx
            ' A lang value of "1" chooses the English prompt, and any other value chooses German.
            If Form3.lang.Text = "1" Then
                MyEx = MsgBox("The document has been modified since last saving." & Chr(13) & Chr(10) & "Do you want to save changes now?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Edit")
            Else
                MyEx = MsgBox("Das Dokument wurde seit dem letzten Speichern geändert." & Chr(13) & Chr(10) & "Möchten Sie die Änderungen jetzt speichern?", MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Bearbeiten")
            End If
            If MyEx = MsgBoxResult.Yes Then
                Speichern()
                ' Speichern is expected to reset changed on success, so a value still at 1 means
                ' the save did not complete and closing is cancelled.
                If changed = 1 Then
                    e.Cancel = True
                End If
            End If
            If MyEx = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        ' Keys.Menu is the Alt key. Turning Timer1 off and on again restarts its interval from
        ' zero.
        If e.KeyCode = Keys.Menu Then
            Me.CancelButton = Button3
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub


    Public Sub Einfügen()
        On Error Resume Next


        ' A nonzero pasteIn from 1 to 4 sends the paste to that text box and returns, even in
        ' view-only mode.
        If pasteIn = 1 Then
            TextBox1.Paste()
            Return
        End If

        If pasteIn = 2 Then
            TextBox2.Paste()
            Return
        End If

        If pasteIn = 3 Then
            TextBox3.Paste()
            Return
        End If

        If pasteIn = 4 Then
            TextBox4.Paste()
            Return
        End If

        If isViewOnly = 1 Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim SPos As Integer

        ' The caret position is saved before pasting so the pasted symbol can be selected again
        ' afterwards.
        SPos = RichTextBox1.SelectionStart
        hideMenus()
        If isCSV = 1 Then
            DataGridView1.CurrentCell.Value = Clipboard.GetText()
        ElseIf isRichtext = 1 Then
            ' Clipboard text starting with "{\rtf" in any letter case is treated as RTF markup.
            If LCase(Strings.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
                RichTextBox1.SelectedRtf = Clipboard.GetText()
            Else
                RichTextBox1.SelectedText = Clipboard.GetText()
            End If
        Else
            ' In plain-text mode, RTF is loaded into a helper control and only its plain text is
            ' inserted.
            If LCase(Strings.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
                Form3.insertField.Rtf = Clipboard.GetText()
                RichTextBox1.SelectedText = Form3.insertField.Text
            Else
                RichTextBox1.SelectedText = Clipboard.GetText()
            End If

        End If

        Dim dialogue As Integer
        dialogue = 0

        If Clipboard.GetText() = "📞" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "✉" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "📧" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "😊" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "😐" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "☹" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "😮" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⇦" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⇧" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⇨" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⇩" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "☑" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "☒" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "✈" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "🚗" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⛵" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⛱" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "⛭" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "👍" Then
            dialogue = 1
        End If
        If Clipboard.GetText() = "👎" Then
            dialogue = 1
        End If

        ' The paste position is traced here for an example: "✈" pasted at SPos 10 selects from 10
        ' with length Len of the text, gets the font, and leaves the caret after it. Setting
        ' isRichtext keeps the font change.
        If dialogue = 1 Then
            RichTextBox1.SelectionStart = SPos
            RichTextBox1.SelectionLength = Len(Clipboard.GetText())
            RichTextBox1.SelectionFont = New Font("Segoe UI Symbol", RichTextBox1.SelectionFont.Size)
            RichTextBox1.SelectionStart = SPos + Len(Clipboard.GetText())
            RichTextBox1.SelectionLength = 0
            isRichtext = 1
        End If

        ' Every path that reaches this line marks the document modified, including the grid paste.
        changed = 1
        Me.Cursor = Cursors.Arrow

    End Sub

End Class
