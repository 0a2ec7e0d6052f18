' Windows Forms form class, shared with a designer-generated part, that declares the form's
' controls, cleans up its component container on disposal, and holds a set of private state
' fields. The constructor calls InitializeComponent; until some code assigns them, every
' WithEvents control field is Nothing. Dispose frees the components container before handing off
' to the base form. The state fields get their values only where the declarations themselves give
' one, so the rest start out as Nothing, Color.Empty or the default of their type.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the container throws, so
        ' the form's own resources are released either way.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then. The container may also be Nothing if it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls, so it has
            ' to run on every path, including when disposing is False.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets event handlers attach to these controls with Handles clauses and lets
    ''' other code in the assembly reach them directly.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents Button3 As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenmitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents UmbenennenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Timer2 As Timer
    Friend WithEvents heightReduced As Panel
    Friend WithEvents heightFull As Panel
    Friend WithEvents searchBackground As PictureBox
    Friend WithEvents Lupe As PictureBox
    Friend WithEvents VerknüpfungAufDemDesktopErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateinameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeschreibungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents infoPanel As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents Timer3 As Timer
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents Label15 As Label
    Friend WithEvents Timer4 As Timer
    Friend WithEvents indexPanel As Panel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents Timer5 As Timer
    Friend WithEvents cacheField As RichTextBox
    Friend WithEvents AnwendungAlsLesezeichenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Line4 As Panel
    Friend WithEvents Line3 As Panel
    Friend WithEvents Line1 As Panel
    Friend WithEvents Line2 As Panel

    ''' <summary>
    ''' Fields declared with Dim and no As clause are typed Object. They start as Nothing and take
    ''' whatever value is later assigned to them, with late-bound conversions wherever they are
    ''' used.
    ''' </summary>
    Dim abbruch
    Dim abbruchIndex
    ''' <summary>
    ''' Color is a structure, so until it is assigned this field holds Color.Empty rather than
    ''' Nothing.
    ''' </summary>
    Private activeColor As Color
    Dim DriveWatcher As String
    ''' <summary>
    ''' With no As clause this field is an Object holding a boxed Integer 0, not a typed Integer.
    ''' </summary>
    Dim insideHiddenChange = 0
    Dim LastColumn
    Dim LastColumnSO
    Dim lastFontSize
    Dim oldHeight
    Dim selPath As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so this path is set before
    ''' InitializeComponent. Example: if MyDocuments is D:\Docs, WorkDir becomes D:\Docs\Operation
    ''' Center x64 Platform\User\ with a trailing backslash, so a file name can be appended
    ''' directly. Nothing here creates the directory.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' The initializers for WorkDir and insideHiddenChange run before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
