' Designer-side part of a Windows Forms window. It declares the form's state fields and its
' control fields: two ListView panes with column headers, title and status labels, three
' PictureBox action buttons, navigation labels, two timers and a menu. It also disposes the
' component container together with the form. Control fields hold Nothing until the constructor's
' InitializeComponent call runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Erforderliche Designervariable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Class-level fields declared without an As clause are typed Object, because type inference
    ''' applies only to locals. These 0 flags therefore hold boxed Integers, and comparisons or
    ''' arithmetic on them are late-bound. Fields with no initializer start as Nothing.
    ''' </summary>
    Dim connectionWasHere = 0
    Dim execStr As String
    Dim highContrast = 0
    Dim highContrastOld = 0
    Dim labelEditOld As String
    Dim LastColumn = 0
    Dim LastColumnSO = 0
    Dim LastColumn2 = 0
    Dim LastColumnSO2 = 0
    Dim lastFontSize
    Dim mft = 0
    Dim navContainerFenster = 0
    Dim navOpenedByKey = 0
    Dim noRefreshSoundNow = 0
    ''' <summary>
    ''' The $ suffix types these as String; they start empty rather than Nothing, unlike secPath0.
    ''' </summary>
    Dim oldLoc_b$ = ""
    Dim oldLoc$ = ""
    Dim playDragLeaveSound
    Dim scrollViaKeys = 0
    Dim secPath0 As String
    Dim secPath1$ = "/"
    Dim serverFail = 0
    Dim startDragIn
    Dim startExtSignalTimer
    Dim startUpCompleted = 0
    Dim status1_copy As String
    Dim status2_copy As String
    Dim Taste = 0
    Dim tooLong = 0

    ''' <summary>
    ''' The control fields below are declared without New, so InitializeComponent must run before
    ''' anything touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose, not on the finalizer path, and
            ' the container stays Nothing when the form holds no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new instance to a field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Dateifenster2 As Panel
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents Header_Buffer_2 As Panel
    Friend WithEvents HeaderTitle2 As Label
    Friend WithEvents Status2 As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Dateifenster1 As Panel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents Header_Buffer_1 As Panel
    Friend WithEvents HeaderTitle1 As Label
    Friend WithEvents Status1 As Label
    Friend WithEvents Panel14 As Panel
    ''' <summary>
    ''' These act as buttons only through their mouse events; a PictureBox cannot take keyboard
    ''' focus, so Enter or Space cannot press them.
    ''' </summary>
    Friend WithEvents buttonDelete As PictureBox
    Friend WithEvents buttonDownload As PictureBox
    Friend WithEvents buttonUpload As PictureBox
    ''' <summary>
    ''' A Forms Timer raises Tick on the UI thread, so its handlers may touch controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents nav2F As Label
    Friend WithEvents nav1C As Label
    Friend WithEvents nav1B As Label
    Friend WithEvents nav1A As Label
    Friend WithEvents nav1F As Label
    Friend WithEvents Timer8 As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ShortkeysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents NeuerOrdnerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As ToolStripMenuItem
End Class
