' Declares the control references and form-level state fields of a Windows Forms form, as one part
' of a partial class whose other parts must supply the setup and event code. Every control field
' is Friend WithEvents, so a handler declared with a Handles clause on it is detached from the old
' object and attached to the new one whenever the field is reassigned. The Dim fields are private
' to the class and hold state shared between its methods. None is initialized here, so every
' String and Object starts as Nothing and every Integer as zero until other code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds no container until some code assigns one, so any use of it has to allow for Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents InZIPArchivPackenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ToolStripButton36 As ToolStripButton
    Friend WithEvents ToolStripButton37 As ToolStripButton
    Friend WithEvents USBLink As Label
    Friend WithEvents DateienVonUSBGerätHerunterladenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As ToolStripSeparator
    Friend WithEvents DateilisteExportierenToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The numbered timers are independent fields, and nothing here ties one timer's interval or
    ''' enabled state to another's.
    ''' </summary>
    Friend WithEvents Timer29 As Timer
    Friend WithEvents BatteriestandToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Layout5ToolStripButton As ToolStripButton
    Friend WithEvents Timer30 As Timer
    Friend WithEvents ToolStripButton38 As ToolStripButton
    Friend WithEvents Timer31 As Timer
    Friend WithEvents VerlaufMenu As Panel
    Friend WithEvents ToolStrip6 As ToolStrip
    ''' <summary>
    ''' Twenty buttons, Verlauf0 through Verlauf19, are declared as separate fields rather than an
    ''' array, so code that walks them must name each field or look the controls up by name.
    ''' </summary>
    Friend WithEvents Verlauf0 As ToolStripButton
    Friend WithEvents Verlauf1 As ToolStripButton
    Friend WithEvents Verlauf2 As ToolStripButton
    Friend WithEvents Verlauf3 As ToolStripButton
    Friend WithEvents Verlauf4 As ToolStripButton
    Friend WithEvents Verlauf5 As ToolStripButton
    Friend WithEvents Verlauf6 As ToolStripButton
    Friend WithEvents Verlauf7 As ToolStripButton
    Friend WithEvents Verlauf8 As ToolStripButton
    Friend WithEvents Verlauf9 As ToolStripButton
    Friend WithEvents Verlauf10 As ToolStripButton
    Friend WithEvents Verlauf11 As ToolStripButton
    Friend WithEvents Verlauf12 As ToolStripButton
    Friend WithEvents Verlauf13 As ToolStripButton
    Friend WithEvents Verlauf14 As ToolStripButton
    Friend WithEvents Verlauf15 As ToolStripButton
    Friend WithEvents Verlauf16 As ToolStripButton
    Friend WithEvents Verlauf17 As ToolStripButton
    Friend WithEvents Verlauf18 As ToolStripButton
    Friend WithEvents Verlauf19 As ToolStripButton
    Friend WithEvents ToolStripButton39 As ToolStripButton
    Friend WithEvents LesezeichenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerlaufToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InZIPArchivPackenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents FreischaltcodeeingebenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents wavePanel As PictureBox
    Friend WithEvents NavCDrv28 As ToolStripButton
    Friend WithEvents FreischaltcodekaufenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnwendungAlsLesezeichenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox11 As PictureBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents tabInfo1 As Label
    Friend WithEvents tabInfo2 As Label
    Friend WithEvents ContextMenuStrip9 As ContextMenuStrip
    Friend WithEvents AusblendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlsAdministratorAusführenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer32 As Timer
    Friend WithEvents SHA256ZeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As ToolStripMenuItem
    Friend WithEvents SymboleUndEmojisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As ToolStripSeparator
    Friend WithEvents leftSpacer As Panel
    Friend WithEvents NavCDrv30 As ToolStripButton
    Friend WithEvents NavCDrv29 As ToolStripButton
    Friend WithEvents ToolStripMenuItem29 As ToolStripSeparator
    Friend WithEvents DownloadsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BilderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As ToolStripSeparator
    Friend WithEvents WeitereBibliothekenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MusikToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VideosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton40 As ToolStripButton
    Friend WithEvents ToolStripButton41 As ToolStripButton
    Friend WithEvents ToolStripButton42 As ToolStripButton
    Friend WithEvents ToolStripButton19 As ToolStripButton
    Friend WithEvents BewertungImMicrosoftStoreSchreibenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TestenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer12 As Timer
    Friend WithEvents Timer33 As Timer
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents taskSel5 As Label
    Friend WithEvents ToolStripMenuItem31 As ToolStripSeparator
    Friend WithEvents VereinfachteAuswahlToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The numbering of these column headers carries no ordering, and the order the columns appear
    ''' in is set wherever they are added to a list view.
    ''' </summary>
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents SicherentfernenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As ToolStripSeparator
    Friend WithEvents NotizzettelToDosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip10 As ContextMenuStrip
    Friend WithEvents StatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TastenbelegungToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Button2 As Button
    Friend WithEvents ToolStripMenuItem33 As ToolStripSeparator
    Friend WithEvents EinfacheListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DetaillierteListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer34 As Timer
    Friend WithEvents WeiterempfehlenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer35 As Timer
    Friend WithEvents ToolStripMenuItem34 As ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Timer36 As Timer
    Friend WithEvents Timer37 As Timer
    Friend WithEvents Timer38 As Timer

    ''' <summary>
    ''' A String left as Nothing compares equal to an empty string with the = operator, but calling
    ''' a member such as Length on it throws.
    ''' </summary>
    Dim ddStartFenster As String

    ''' <summary>
    ''' Fields typed Object are late-bound: value types stored in them are boxed, and operators and
    ''' member calls on them are resolved at run time, which needs Option Strict Off.
    ''' </summary>
    Dim playDragLeaveSound As Object

    Dim quickviewCurrCellContent As String
    Dim quickviewCurrRow As Object
    Dim mouseMoveUpY As Object


    ''' <summary>
    ''' These late-bound fields may end up holding numbers, booleans or references, and nothing here
    ''' restricts which.
    ''' </summary>
    Dim stillWorkingMD5 As Object
    Dim insideQuitting As Object
    Dim startExtSignalTimer As Object
    Dim imageList1 As ImageList
    Dim navHeight As Object
    Dim navHeight0 As Object

    ''' <summary>
    ''' Starts as Nothing, so code that splits or searches it before the first assignment must check
    ''' for Nothing.
    ''' </summary>
    Dim laufwerksListe As String

    Dim tbCopy As String
    Dim labelEditOld As String
    ''' <summary>
    ''' Each tab-related name with and without a trailing 0 is a separate field; nothing here keeps
    ''' such a pair in step, so code that updates one must update the other itself.
    ''' </summary>
    Dim rememberSelected0 As Object
    Dim rememberSelected1 As Object
    Dim tab1_location As String
    Dim tab2_location As String
    Dim secPath0 As String
    Dim secPath1 As String
    Dim tab1_location0 As String
    Dim tab2_location0 As String
    Dim diaSchauIntervall As Object
    Dim diaSchauEffekt As Object

    Dim execStr As String

    Dim selfDiagError As Object

    ''' <summary>
    ''' Integer fields start at zero, so a maximum read before any assignment is 0, not an unset
    ''' marker.
    ''' </summary>
    Dim tab1_max As Integer
    Dim tab1_max0 As Integer
    Dim tab2_max As Integer
    Dim tab2_max0 As Integer

    ''' <summary>
    ''' Late-bound like the other Object fields, so a type mismatch in how it is used surfaces as a
    ''' run-time exception rather than at build time.
    ''' </summary>
    Dim MoveResize As Object

    Dim myWindowState As Object


    ''' <summary>
    ''' Read in arithmetic before being set, a late-bound Nothing acts as zero: Nothing + 5 yields
    ''' 5, so a first position delta is measured from 0.
    ''' </summary>
    Dim oldX0 As Object
    Dim oldX As Object
    Dim oldY As Object

    ''' <summary>
    ''' Kept as String, so any comparison against it is a text comparison, not a numeric one: "9"
    ''' sorts after "10".
    ''' </summary>
    Dim oldScreenBounds As String

End Class
