''' <summary>
''' The desktop: its six icons, the classic layout and the shortcut icons.
''' </summary>
Public Class DesktopTests

    ''' <summary>
    ''' The press at (5,5) and the release at (5+dx,5+dy) move the pointer by exactly dx,dy. With an
    ''' icon at (100,50), Drag(icon, 20, 10) is expected to leave it at (120,60).
    ''' </summary>
    Private Shared Sub Drag(ByVal icon As Control, ByVal dx As Integer, ByVal dy As Integer)
        Raise(icon, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Raise(icon, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5 + dx, 5 + dy, 0))
        Raise(icon, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5 + dx, 5 + dy, 0))
    End Sub

    ''' <summary>
    ''' Checking the radio button alone is not enough here; the Apply handler is also called so that
    ''' the desktop takes on the classic style.
    ''' </summary>
    Private Shared Sub UseClassicStyle(ByVal main As XP_Mod.MainForm)
        main.mySettings.rdbClassicStyle.Checked = True
        main.mySettings.cmdApply_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Restarts the program's main window, as a new start of the program would.
    ''' </summary>
    Private Shared Function Restart(ByVal main As XP_Mod.MainForm) As XP_Mod.MainForm
        ' Restart returns a new MainForm, so callers reassign their variable, as in main =
        ' Restart(main). Later asserts then read state rebuilt from the registry and files, not
        ' from the closed window.
        StopTimers(main)
        main.Close()
        Return StartMainForm()
    End Function

    <Fact>
    Public Sub DoubleTapsOpenTheIconsAndTheBackgroundShowsTheBareDesktop()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim desktop As XP_Mod.Desktop = main.myDesktop
                ' With double-click activation set, the single Tap below must not open My
                ' Computer. The hidden first task button shows that nothing opened.
                main.mySettings.rdbDoubleClickActivation.Checked = True
                Tap(desktop.MyComputerIcon)
                Assert.False(main.myTaskBar.TaskButton1.Visible)
                DoubleTap(desktop.MyComputerIcon)
                Assert.True(main.myMyComputer.Visible)
                Assert.Equal("My Computer", main.myTaskBar.TaskTitle1.Text)
                DoubleTap(desktop.MyDocumentsIcon)
                Assert.Equal("\Storage Card\My Documents", main.myFolder2.txtAddress.Text)
                DoubleTap(desktop.ApplicationsIcon)
                Assert.Equal("Applications", main.myFolder3.lblTitle.Text)
                Assert.Equal("\windows\start menu\programs", main.myFolder3.txtAddress.Text)
                DoubleTap(desktop.InternetIcon)
                AssertStarted("iexplore.exe")
                ' A tap on the bare background is expected to hide every folder window opened
                ' above and leave only the desktop.
                Tap(desktop.PictureNormal)
                Assert.True(desktop.Visible)
                Assert.False(main.myFolder2.Visible Or main.myFolder3.Visible Or main.myMyComputer.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub WithSingleClickActivationOneTapOpensAnIcon()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                main.mySettings.rdbSingleClickActivation.Checked = True
                Tap(main.myDesktop.GamesIcon)
                ' Games opens in the first folder window. Recycle Bin, opened while that window is
                ' still in use, is expected in the second.
                Assert.Equal("\windows\start menu\programs\games", main.myFolder1.txtAddress.Text)
                Tap(main.myDesktop.RecycleBinIcon)
                Assert.Equal("Recycle Bin", main.myFolder2.lblTitle.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClassicIconsDragStayOnTheDesktopAndComeBackAtTheirPlaces()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                UseClassicStyle(main)
                Dim games As PictureBox = main.myDesktop.GamesIcon
                games.Location = New Point(100, 50)
                Drag(games, 20, 10)
                ' The drag's new place is also saved as the text "120,60" under the Desktop key,
                ' in a value named after the icon.
                Assert.Equal(New Point(120, 60), games.Location)
                Assert.Equal("120,60", XP_Mod.SplashForm.mySettingsPath.OpenSubKey("Desktop").GetValue("Games"))
                Drag(games, 500, -500)
                ' The target (620,-440) lies off the screen, so the expected place is held at x
                ' 279 (320 minus 41) and y 0.
                Assert.Equal(New Point(320 - 41, 0), games.Location)
                ' A move with no button pressed must not drag the icon.
                Raise(games, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 40, 0))
                Assert.Equal(New Point(279, 0), games.Location)

                main = Restart(main)
                ' The clamped place was saved, so the new window puts the icon back at (279,0).
                Assert.Equal(New Point(279, 0), main.myDesktop.GamesIcon.Location)
                ' Once the icons are locked, a drag leaves the icon where it is.
                main.myDesktop.mnuLockIcons.PerformClick()
                Drag(main.myDesktop.GamesIcon, -20, 10)
                Assert.Equal(New Point(279, 0), main.myDesktop.GamesIcon.Location)
            End Sub)
    End Sub

    <Fact>
    Public Sub PastedShortcutsComeBackInClassicStyleAndOpenTheirTargets()
        Dim root As String = NewFolder()
        NewProgram(root & "/tool.exe")
        Directory.CreateDirectory(root & "/stuff/inside")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                UseClassicStyle(main)
                main.OpenFolder(root, main.myFolder1)
                For Each item As String In {"tool.exe", "stuff"}
                    Focus(main.myFolder1.ContentList, item)
                    main.myFolder1.mnuCopy.PerformClick()
                    ' Each shortcut is pasted after a right press at (100,50) or (150,50). The
                    ' check after Restart expects those points as the icons' places.
                    Raise(main.myDesktop, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, If(item = "stuff", 150, 100), 50, 0))
                    main.myDesktop.mnuPasteShortcut.PerformClick()
                Next
                Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Desktop", "stuff.lnk")))

                main = Restart(main)
                ' Sorting by label gives a fixed order: "stuff" first, "tool.exe" second.
                Dim icons As List(Of XP_Mod.DesktopIcon) = main.myDesktop.ShorcutIcons.Cast(Of XP_Mod.DesktopIcon).OrderBy(Function(icon) icon.Label).ToList()
                Assert.Equal({"stuff", "tool.exe"}, icons.Select(Function(icon) icon.Label))
                Assert.Equal({New Point(150, 50), New Point(100, 50)}, icons.Select(Function(icon) icon.Location))
                Assert.True(icons.All(Function(icon) icon.Visible))
                DoubleTap(icons(1))
                AssertStarted("tool.exe")
                DoubleTap(icons(0))
                Assert.Equal({"inside"}, Names(main.myFolder1.ContentList))

                ' Back in the XP style, the shortcuts are still loaded after a restart (Count 2),
                ' but none is shown.
                main.mySettings.rdbXPStyle.Checked = True
                main.mySettings.cmdApply_Click(Nothing, Nothing)
                main = Restart(main)
                Assert.Equal(2, main.myDesktop.ShorcutIcons.Count)
                Assert.True(main.myDesktop.ShorcutIcons.Cast(Of Control).All(Function(icon) Not icon.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub AShortcutIconSelectsOnATapDragsAndReportsADeadTarget()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                UseClassicStyle(main)
                main.mySettings.rdbDoubleClickActivation.Checked = True
                ' The target path is never created, so the pasted shortcut points at nothing.
                main.FileToBeOperated = "gone"
                main.FileAddressToBeOperated = NewFolder() & "/gone"
                main.myDesktop.mnuPasteShortcut.PerformClick()
                Dim icon As XP_Mod.DesktopIcon = main.myDesktop.ShorcutIcons(0)
                Tap(icon)
                ' A tap selects the icon, which the label's background shows by no longer matching
                ' the desktop's. A tap on another icon undoes this.
                Assert.NotEqual(main.myDesktop.BackColor, icon.lblLabel.BackColor)
                Tap(main.myDesktop.MyComputerIcon)
                Assert.Equal(main.myDesktop.BackColor, icon.lblLabel.BackColor)
                icon.Location = New Point(10, 10)
                Drag(icon, 30, 20)
                ' From (10,10), a drag of (30,20) gives "40,30", saved under the shortcut's label.
                Assert.Equal("40,30", XP_Mod.SplashForm.mySettingsPath.OpenSubKey("Desktop").GetValue("gone"))
                Assert.Equal({"Dead shortcut!"}, Answering("OK", Sub() DoubleTap(icon)))
            End Sub)
    End Sub

End Class
