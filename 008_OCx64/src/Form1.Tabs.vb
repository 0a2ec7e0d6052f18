' Handles the two-button tab strips above ListView1 and ListView2, where each list can hold a
' first and a second tab. tab1_tab and tab2_tab record the state: 0 means one tab, 1 means the
' first tab is shown and 2 means the second. The tabXSave and tabXLoad calls swap list state
' through slots 0 and 1. Whenever a tab becomes active, colours come from Form2 swatches,
' overridden by the "Design" registry setting, and c2 marks the active button. The close handlers
' rely on tab1_tab2close and tab2_tab2close, which MouseDown sets just before the context menu
' opens.
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches ListView1 to its second tab, or only refocuses the list if that tab is already
    ''' shown.
    ''' </summary>
    Private Sub Tab1b_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab1b.MouseDown
        On Error Resume Next
        ' Set before the Left-button test so that a right-click, which opens the close menu, still
        ' records that the close targets the second tab.
        tab1_tab2close = 2
        If e.Button = MouseButtons.Left Then
            ' The second tab is already active, so no state is swapped; the handler only refocuses
            ' the list.
            If tab1_tab = 2 Then
                hideMenus()
                Form2.Fenster.Text = "1"
                ListView1.Focus()
                Exit Sub
            End If
            ' The save must come before the load: slot 0 keeps the first tab's list contents
            ' before slot 1 replaces them.
            tab1Save(0)
            tab1Load(1)
            ' c1 starts as the inactive colour and c2 as the active one. Each matching "Design"
            ' value below overrides them, and GetSetting falls back to "Dunkelgrau" when nothing
            ' is stored.
            Dim c1 As Color = Form2.backCol2.BackColor
            Dim c2 As Color = Form2.backCol3.BackColor
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                c2 = Color.FromArgb(68, 70, 73)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                c1 = Color.FromArgb(24, 24, 24)
                c2 = Color.FromArgb(48, 48, 48)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                c1 = Color.FromArgb(110, 125, 173)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
                c1 = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                c1 = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                c1 = Color.FromArgb(244, 244, 244)
            End If
            ' The primary button gets the inactive colour and the second button the active colour,
            ' matching tab1_tab = 2.
            Tab1.BackColor = c1
            Tab1b.BackColor = c2
            tab1_tab = 2
        End If
    End Sub

    ''' <summary>
    ''' Closes ListView1's second tab and returns the strip to one "Tab +" button.
    ''' </summary>
    Private Sub TabschließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabschließenToolStripMenuItem.Click
        On Error Resume Next
        Tab1.Text = "Tab +"
        Tab1b.Visible = False
        resizingTabs()
        Me.Refresh()
        ' Reloads only when the closed tab is the one on screen. Example: tab1_tab = 1 and a
        ' right-click on Tab1b (tab1_tab2close = 2) give 1 ≠ 2, so the code jumps to 10 and the
        ' list keeps showing the first tab.
        If tab1_tab = tab1_tab2close Then
        Else
            GoTo 10
        End If
        ' Closing the active second tab restores slot 0, the first tab. Closing the active first
        ' tab loads slot 1, so the second tab's contents survive as the only tab.
        If tab1_tab2close = 2 Then
            tab1Load(0)
        Else
            tab1Load(1)
        End If
10:
        ' Only c1 is needed here, because with one tab the primary button takes the inactive
        ' colour.
        Dim c1 As Color = Form2.backCol2.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            c1 = Color.FromArgb(24, 24, 24)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            c1 = Color.FromArgb(110, 125, 173)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            c1 = Color.FromArgb(244, 244, 244)
        End If
        Tab1.BackColor = c1
        hideMenus()
        Form2.Fenster.Text = "1"
        ListView1.Focus()
        ' Marks the strip as having one tab, which tab2click's "Tab +" branch depends on when the
        ' next tab is opened.
        tab1_tab = 0
    End Sub


    ''' <summary>
    ''' Records the first tab as the close target on any mouse button, then switches tabs only on a
    ''' left click.
    ''' </summary>
    Private Sub Tab2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab2.MouseDown
        On Error Resume Next
        tab2_tab2close = 1
        If e.Button = MouseButtons.Left Then
            tab2click()
        End If
    End Sub

    ''' <summary>
    ''' Handles a click on Tab2. With one tab open it creates the second tab; with two tabs it
    ''' switches back to the first.
    ''' </summary>
    Sub tab2click()
        On Error Resume Next
        ' The first tab is already active, so the handler only refocuses ListView2.
        If tab2_tab = 1 Then
            hideMenus()
            Form2.Fenster.Text = "2"
            ListView2.Focus()
            Exit Sub
        End If
        ' The colours resolve the same way as in the Tab1b and Tab2b handlers: c1 is inactive and
        ' c2 is active.
        Dim c1 As Color = Form2.backCol2.BackColor
        Dim c2 As Color = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
            c2 = Color.FromArgb(68, 70, 73)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            c1 = Color.FromArgb(24, 24, 24)
            c2 = Color.FromArgb(48, 48, 48)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            c1 = Color.FromArgb(110, 125, 173)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            c1 = Color.FromArgb(244, 244, 244)
        End If
        ' With one tab open, a click opens a second tab and makes it active (tab2_tab = 2).
        If Tab2.Text = "Tab +" Then
            ' Both slots receive the current list, so the new second tab starts as a copy of the
            ' first.
            tab2Save(0)
            tab2Save(1)
            Tab2b.Top = Tab2.Top
            Tab2b.Visible = True
            Tab2.Text = "Tab 1"
            resizingTabs()
            Tab2.BackColor = c1
            Tab2b.BackColor = c2
            hideMenus()
            Form2.Fenster.Text = "2"
            ListView2.Focus()
            tab2_tab = 2
            Exit Sub
        End If
        ' Saves the second tab into slot 1 before slot 0 restores the first tab into ListView2.
        tab2Save(1)
        tab2Load(0)
        ' The colours are reversed from the second-tab case because the primary button is now
        ' active.
        Tab2.BackColor = c2
        Tab2b.BackColor = c1
        hideMenus()
        Form2.Fenster.Text = "2"
        ListView2.Focus()
        tab2_tab = 1
    End Sub

    ''' <summary>
    ''' Mirrors Tab1b_MouseDown for ListView2, using tab2Save(0) and tab2Load(1) to show the second
    ''' tab.
    ''' </summary>
    Private Sub Tab2b_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab2b.MouseDown
        On Error Resume Next
        ' Set before the button test so a right-click that opens ContextMenuStrip5 targets the
        ' second tab.
        tab2_tab2close = 2
        If e.Button = MouseButtons.Left Then
            If tab2_tab = 2 Then
                hideMenus()
                Form2.Fenster.Text = "2"
                ListView2.Focus()
                Exit Sub
            End If
            tab2Save(0)
            tab2Load(1)
            Dim c1 As Color = Form2.backCol2.BackColor
            Dim c2 As Color = Form2.backCol3.BackColor
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                c2 = Color.FromArgb(68, 70, 73)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                c1 = Color.FromArgb(24, 24, 24)
                c2 = Color.FromArgb(48, 48, 48)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                c1 = Color.FromArgb(110, 125, 173)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
                c1 = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                c1 = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                c1 = Color.FromArgb(244, 244, 244)
            End If
            Tab2.BackColor = c1
            Tab2b.BackColor = c2
            tab2_tab = 2
        End If
    End Sub

    ''' <summary>
    ''' Closes ListView2's second tab, using the same reload rule as the Tab1 close handler.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        On Error Resume Next
        Tab2.Text = "Tab +"
        Tab2b.Visible = False
        resizingTabs()
        Me.Refresh()
        ' Example: tab2_tab = 2 and tab2_tab2close = 2 match, so tab2Load(0) brings back the first
        ' tab. Any mismatch skips the reload because the surviving tab is already on screen.
        If tab2_tab = tab2_tab2close Then
        Else
            GoTo 10
        End If
        If tab2_tab2close = 2 Then
            tab2Load(0)
        Else
            tab2Load(1)
        End If
10:
        ' Only c1 is applied below, to give the single remaining button its inactive colour.
        Dim c1 As Color = Form2.backCol2.BackColor
        Dim c2 As Color = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            c1 = Color.FromArgb(24, 24, 24)
            c2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            c1 = Color.FromArgb(110, 125, 173)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            c1 = Color.FromArgb(244, 244, 244)
        End If
        Tab2.BackColor = c1
        hideMenus()
        Form2.Fenster.Text = "2"
        ListView2.Focus()
        tab2_tab = 0
    End Sub

    ''' <summary>
    ''' Suppresses the close menu while Tab1 reads "Tab +", meaning no second tab exists to close.
    ''' </summary>
    Private Sub ContextMenuStrip4_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip4.Opening
        On Error Resume Next
        If Tab1.Text = "Tab +" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Suppresses the close menu while Tab2 reads "Tab +", so ToolStripMenuItem1 only runs when two
    ''' tabs are open.
    ''' </summary>
    Private Sub ContextMenuStrip5_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip5.Opening
        On Error Resume Next
        If Tab2.Text = "Tab +" Then
            e.Cancel = True
        End If
    End Sub
End Class
