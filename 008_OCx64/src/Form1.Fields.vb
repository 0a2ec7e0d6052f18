' Holds the form's instance-wide state, which every part of this partial class shares, and
' supplies its constructor and disposal. Field initializers run before the constructor body calls
' InitializeComponent.
Imports Microsoft.Win32.SafeHandles

Partial Public Class Form1
    Inherits Form

#Region "Deklarationen"

    Dim order As Object = 1

    ''' <summary>
    ''' Fields declared without a type are Object, so these hold boxed Integers, not typed Integers.
    ''' </summary>
    Dim Taste = 0
    Dim dontHideMainBarNow = 0
    Dim leaveQuickview = 0

    Dim mft = 0
    Dim wasShown = 0

    Dim form51isReg = 0

    Dim LastColumn = 0
    Dim LastColumnSO = 0
    Dim LastColumn2 = 0
    Dim LastColumnSO2 = 0

    Dim isRestarting = 0
    Dim vorgangAktiv = 0

    Dim highContrast = 0

    Dim tooLong = 0

    Dim openBuyPage = 0

    Dim toolTipQV As New ToolTip
    Dim lastTabinfoTimer = -99

    Dim runCorrectCommand = 0

    ''' <summary>
    ''' Primary screen size captured once, when the form is constructed, for example "1920x1080".
    ''' </summary>
    Dim oldRes As String = My.Computer.Screen.Bounds.Width.ToString() + "x" + My.Computer.Screen.Bounds.Height.ToString()

    Dim retrieveDataFailed = 0
    Dim cancelFolderSizes = 0
    Dim canDeleteCmdProcess = 1

    ''' <summary>
    ''' An upper bound of 30000 gives 30001 elements, indexed 0 to 30000.
    ''' </summary>
    Dim tab2_contents(30000), tab2_contents0(30000) As String
    Dim tab1_contents(30000), tab1_contents0(30000) As String

    Dim tab1_index As String = ""
    Dim tab1_indexb As String = ""
    Dim tab2_index As String = ""
    Dim tab2_indexb As String = ""

    Dim tab1_tab = 0
    Dim tab2_tab = 0

    Dim status1_copy As String = ""
    Dim status2_copy As String = ""

    Dim offerOpen = 0
    Dim offerShown = 0

    Dim later = 1

    Dim fullDate = 0
    Dim insideTextField = 0
    Dim isMaximized = 0

    Dim lastQuickviewDn As String = ":/?"
    Dim maskSlot As String = "*.*"

    Dim navContainerFenster = 0
    Dim navOpenedByKey = 0

    Dim oldLoc_b As String = ""
    Dim oldLoc As String = ""

    Dim quickviewOn2ndScreen = 0
    Dim quickviewPreviewLimit = 0
    Dim scrollViaKeys = 0
    Dim SE_NoticeThisSessionSet = 0
    Dim showOldLoc = 0
    Dim showBattStatus = 0
    Dim showYear = 0
    Dim startDragIn = 0
    Dim startUpCompleted = 0
    Dim startUpFullyCompleted = 0

    Dim SwitchCur = 0
    Dim SwitchDir(1) As String
    ''' <summary>
    ''' Two rows, matching the two-element SwitchDir, each with 100000 slots.
    ''' </summary>
    Dim SwitchData(1, 99999) As String

    Dim tab1_tab2close = 0
    Dim tab2_tab2close = 0

    Dim minimizedLast = 0
    Dim noRefreshSoundNow = 0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so that base disposal still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
