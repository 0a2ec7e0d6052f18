' Declares the window's controls, dialogs, timers and menu items as WithEvents fields, together
' with a block of untyped state fields, and releases the component container when the form is
' disposed. Control runs from the constructor, which calls InitializeComponent, to Dispose at the
' end of the form's life. In between, these fields are the shared state that the event handlers of
' this partial class read and change. The state fields start at 0, an empty string or Nothing, and
' any code that tests them sees those values until it assigns them.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets methods of this class attach to the control's events with a
    ''' Handles clause. Assigning a new instance to the field moves those handlers onto it, and the
    ''' field stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Button7 As Button
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button3 As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Nav As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton20 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ViewMenu As Panel
    Friend WithEvents ToolStrip6 As ToolStrip
    Friend WithEvents SeitenbreiteBegrenzenToolStripMenuItem As ToolStripButton
    Friend WithEvents SyntaxHervorhebungToolStripButton As ToolStripButton
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Abstand_unten As Panel
    Friend WithEvents StatusanzeigeToolStripButton As ToolStripButton
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents DateiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpeichernunterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer5 As Timer
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents AusschneidenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RückgängigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents SuchenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents EigenschaftenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents OhneFormatierungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripSeparator
    Friend WithEvents professionalBar As Panel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStripButton13 As ToolStripButton
    Friend WithEvents Line3 As Panel
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ToolStripButton16 As ToolStripButton
    Friend WithEvents ToolStripButton18 As ToolStripButton
    Friend WithEvents ToolStripButton17 As ToolStripButton
    Friend WithEvents AnsichtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AugenschonendeFarbpaletteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LesemodusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Button10 As Button
    Friend WithEvents Timer7 As Timer
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents WiederholenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripSeparator
    Friend WithEvents WiederholenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SymboleUndEmojisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ErsetzenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GeheZuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents StatusanzeigeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProfessionelleBearbeitungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents limiterLeft As Panel
    Friend WithEvents limiterRight As Panel
    Friend WithEvents statusLabel As Label
    Friend WithEvents AufOffeneKlammernPrüfenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer8 As Timer
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents u8Label As Panel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents Label14 As Label
    Friend WithEvents WeitersuchenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StrgYToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Fields declared with Dim and no As clause are typed Object. The 0 or empty string here is
    ''' therefore boxed, and every comparison or arithmetic on these fields is resolved at run time.
    ''' For example, changed = 0 stores an Integer inside an Object, not a Boolean.
    ''' </summary>
    Dim changed = 0
    Dim commandCopy As String = ""
    ''' <summary>
    ''' Fields without an initializer, such as this one, start as Nothing rather than 0. In a
    ''' late-bound comparison Nothing acts as the other operand's default, so Nothing = 0 and
    ''' Nothing = "" both evaluate to True.
    ''' </summary>
    Dim currRowBefore0
    Dim currRowBefore
    Dim dateiName = ""
    Dim freshWindow = 0
    Dim insertOn = 0
    Dim isCSV = 0
    Dim isDocx = 0
    Dim isRichtext = 0
    Dim isUTF8 = 0
    Dim isViewOnly = 0
    ''' <summary>
    ''' lastFontArt, loadDesignDone, myWindowState and noSyntaxUpdateNeeded also start as Nothing. A
    ''' test such as loadDesignDone = True is therefore False until a value is assigned, because
    ''' Nothing converts to False.
    ''' </summary>
    Dim lastFontArt
    Dim loadDesignDone
    Dim mft = 0
    Dim myWindowState
    Dim noSyntaxUpdateNeeded
    Dim notNow = 0
    Dim pasteIn = 0
    Dim Taste = 0
    Dim oldX
    Dim oldY

    ''' <summary>
    ''' The constructor's only step is InitializeComponent, so any other construction-time work
    ''' lives in that method or in later event handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form's Dispose runs even if disposing the container
        ' throws, so the window handle and child controls are still released.
        Try
            ' The managed container is touched only when disposing is True, meaning a call through
            ' Dispose rather than finalization. The null check skips the call when components is
            ' Nothing, since this file never assigns it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base class apply the same
            ' managed-versus-finalizer distinction to its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
