' The FTP client's drive label, navigation menu, header paths, background jobs, end signal and help, driven on the
' private display of Part003Ftp.
Public Class Part003MoreTests
    ''' <summary>
    ''' Pointer x positions of the left (local) and right (server) panes, handed to SelectRows,
    ''' Click and DoubleClick.
    ''' </summary>
    Const L As Integer = Part003Ftp.LeftX, R As Integer = Part003Ftp.RightX

    ''' <summary>The colour of one screen pixel of the private display, e.g. "109,140,170".</summary>
    Shared Function Pixel(f As Part003Ftp, x As Integer, y As Integer) As String
        ' ImageMagick's convert takes a 1x1 crop of the root window at x,y and prints each channel
        ' scaled from 0..1 to 0..255 with rounding, so a channel of 0.5 gives int(127.5+0.5) =
        ' 128.
        Return f.Run("convert", "x:root[1x1+" & x & "+" & y & "] -format ""%[fx:int(255*r+0.5)],%[fx:int(255*g+0.5)],%[fx:int(255*b+0.5)]"" info:")
    End Function

    ''' <summary>The active pane's header shows the high-contrast colour.</summary>
    Shared Function Contrast(f As Part003Ftp) As Boolean
        ' Both pane headers are sampled at y 218, at x 560 and x 1150, because either pane may be
        ' the active one.
        Return Pixel(f, 560, 218) = "109,140,170" OrElse Pixel(f, 1150, 218) = "109,140,170"
    End Function

    Shared Function Opacity(f As Part003Ftp) As String
        ' xdotool lists matching window ids one per line, and only the first is asked for its
        ' opacity property.
        Return f.Run("xprop", "-id " & f.Xdo("search --name ""^FTP$""").Split(CChar(vbLf))(0) & " _NET_WM_WINDOW_OPACITY")
    End Function

    Function Traced(f As Part003Ftp, text As String) As Boolean
        ' f.Output is read under its lock, and both texts are lowered, so "ochelp.exe" matches
        ' OCHelp.exe in the trace.
        Return Scratch.WaitFor(Function()
                                   SyncLock f.Output
                                       Return f.Output.ToString().ToLower().Contains(text.ToLower())
                                   End SyncLock
                               End Function)
    End Function

    ''' <summary>Opens the navigation menu of a pane by moving over its "Weitere Optionen".</summary>
    Sub OpenNav(f As Part003Ftp, x As Integer)
        ' Hovering at y 201 opens the menu; the tests pass 165 for the left pane and 738 for the
        ' server pane.
        f.Xdo("mousemove " & x & " 201")
        Assert.True(f.Shown("^Netzlaufwerk verbinden$", 10000), f.Names())
    End Sub

    <Fact>
    Public Sub DriveLabels_ShowTheRootDriveWithItsLabel()
        Using f As New Part003Ftp()
            ' Ready's first array seeds the local folder and the second the server folder; a
            ' trailing slash marks a folder, as sd/ becomes /sd/ below.
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            Assert.True(f.Shown("^/ \[/\]$"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub NavigationMenu_OpensOnHoverAndClosesWhenThePointerLeaves()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            OpenNav(f, 165)
            f.Xdo("mousemove 900 600")
            ' An empty search result means no visible window bears the menu item's name any more.
            Assert.True(Scratch.WaitFor(Function() f.Xdo("search --onlyvisible --name ""^Netzlaufwerk verbinden$""") = ""), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub UpButton_LeavesTheServerFolder()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"sd/", "s.txt"}), f.Names())
            f.DoubleClick(R, Part003Ftp.Row(0))
            Assert.True(f.Shown("^/sd/$"), f.Names())
            OpenNav(f, 738)
            f.Over("^ToolStrip8$", 15, 21, True)
            Assert.True(f.Shown("^/$"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub ListButton_SwitchesTheServerPaneToAListAndSavesIt()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            OpenNav(f, 738)
            f.Over("^ToolStrip8$", 73, 21, True)
            ' The list choice is stored at once: the setting turns to "0" while the window stays
            ' open.
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "Window2_List_FTP") = "0"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub NetworkDrive_StartsTheWindowsDialog()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            OpenNav(f, 165)
            f.Over("^Netzlaufwerk verbinden$", 20, 8, True)
            Assert.True(Scratch.WaitFor(Function() f.S.WindowsPrograms().Contains("SHHelpShortcuts_RunDLL Connect")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub CopyAndInsertPath_TheHeaderMenuReturnsToTheCopiedFolder()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"d1/"}, {"s.txt"}), f.Names())
            Threading.Thread.Sleep(1000)
            ' y 218 is the header row that Contrast samples as well.
            f.Click(300, 218, 3)
            f.Click(350, 231)
            f.SelectRows(L, 1)
            f.Keys("Return")
            ' Entering d1 moves LastDirectory_FTP into it; the later header item must bring it
            ' back to LocalWin, the folder whose path was copied before.
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "LastDirectory_FTP") = f.LocalWin & "d1\"), f.Names())
            Threading.Thread.Sleep(1000)
            f.Click(300, 218, 3)
            f.Click(350, 252)
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "LastDirectory_FTP") = f.LocalWin), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Polling_AppliesHighContrastWhileRunning()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            ' The default design must not show the contrast colour, so the later change can only
            ' come from the setting being polled while the client runs.
            Assert.False(Contrast(f), f.Names())
            f.S.SetSetting("Settings", "High_Contrast", "1")
            Assert.True(Scratch.WaitFor(Function() Contrast(f), 20000), Pixel(f, 560, 218) & " " & Pixel(f, 1150, 218) & " " & f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub DesignAtStart_ShowsHighContrast()
        Using f As New Part003Ftp()
            ' The setting is changed before Ready, so the design must be applied at start rather
            ' than by polling.
            f.S.SetSetting("Settings", "High_Contrast", "1")
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            Assert.True(Scratch.WaitFor(Function() Contrast(f), 10000), Pixel(f, 560, 218) & " " & Pixel(f, 1150, 218) & " " & f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub FadeIn_EndsAtTheTransparentOpacity()
        Using f As New Part003Ftp()
            f.S.SetSetting("Settings", "Main_Windows_transparent", "1")
            f.Start()
            ' The fade-in is polled until it ends; 0.99 × 4294967295 is 4252017622.05, so matching
            ' the prefix 42520176 allows for rounding in the last digits.
            Assert.True(f.Shown("FTP-Server"), f.Names())
            ' 0.99 of the full opacity 0xFFFFFFFF.
            Assert.True(Scratch.WaitFor(Function() Opacity(f).Contains("= 42520176")), Opacity(f) & f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub EndSignal_AnUploadOverSevenSecondsCallsTheSuccessSignal()
        Using f As New Part003Ftp()
            f.TraceShell = True
            ' The same name on both sides makes the upload ask about overwriting; keeping that
            ' question open for 8 seconds stretches the job past seven seconds before Yes.
            Assert.True(f.Ready({"l.txt"}, {"l.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Keys("F5")
            Assert.True(f.Shown("^Datei existiert bereits$"), f.Names())
            Threading.Thread.Sleep(8000)
            f.Press("Yes")
            Assert.True(Traced(f, "OCx64-x86-Ext.exe"" /msge"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Help_F1InTheMainWindowStartsTheHelp()
        Using f As New Part003Ftp()
            f.TraceShell = True
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            ' A click inside the left pane puts the pointer on the main window before F1.
            f.Click(L, 600)
            f.Keys("F1")
            Assert.True(Traced(f, "ochelp.exe"" 10"), f.Output.ToString() & f.Names())
        End Using
    End Sub
End Class
