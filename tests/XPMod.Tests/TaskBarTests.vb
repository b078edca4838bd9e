''' <summary>
''' The start menu, the taskbar and the orientation timer.
''' </summary>
Public Class TaskBarTests

    ''' <summary>
    ''' Tap raises mouse down, mouse up and then click, so each tap on the start button toggles the
    ''' menu. The third tap reopens it so that its entries are tapped from an open menu.
    ''' </summary>
    <Fact>
    Public Sub TheStartMenuOpensClosesAndStartsItsEntries()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim menu As XP_Mod.StartMenu = main.myStartMenu
                Tap(main.myTaskBar.StartButton)
                Assert.True(menu.Visible)
                Tap(main.myTaskBar.StartButton)
                Assert.False(menu.Visible)
                Tap(main.myTaskBar.StartButton)
                Tap(menu.MyDocumentsButton)
                Assert.False(menu.Visible)
                ' My Documents opens in the first folder window, with the path in its address box,
                ' and picking it closes the menu.
                Assert.Equal("\Storage Card\My Documents", main.myFolder1.txtAddress.Text)
                Tap(menu.BackgroundImage)
                Assert.True(main.myMyComputer.Visible)
                Tap(menu.AllProgramsIcon)
                Assert.Equal("Applications", main.myFolder3.lblTitle.Text)
                Tap(menu.ControlPanelIcon)
                Assert.True(main.mySettings.Visible)
                Tap(menu.InternetIcon)
                ' Both entries are tapped before either check, so the two programs may reach the
                ' log in either order. Each check searches the whole log.
                Tap(menu.WMPIcon)
                AssertStarted("iexplore.exe")
                AssertStarted("wmplayer.lnk")
                Tap(menu.TurnOff)
                Assert.True(XP_Mod.My.MyProject.Forms.LogOff.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTaskbarShowsTimeAndBatteryAndOneButtonPerWindow()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim bar As XP_Mod.TaskBar = main.myTaskBar
                Tick(bar.TimeTimer)
                Assert.Equal(Format(Now, "hh:mm"), bar.Time.Text)
                ' FreshDevice leaves the battery at VeryHigh, so the lower level shows that the
                ' reading follows the state.
                Microsoft.WindowsMobile.Status.SystemState.PowerBatteryStrength = Microsoft.WindowsMobile.Status.BatteryLevel.Low
                ' The orientation timer, not TimeTimer, refreshes the battery figure, and Low
                ' shows as "40".
                Tick(main.TimerOrientation)
                Assert.Equal("40", bar.BatteryPercentage.Text)
                ' Holding a press on the bar's background enlarges the clock from 4 to 8 points,
                ' and releasing the press shrinks it back.
                Raise(bar.BackgroundImage, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                Assert.Equal(8.0F, bar.Time.Font.Size)
                Raise(bar.BackgroundImage, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                Assert.Equal(4.0F, bar.Time.Font.Size)

                ' Each OpenFolder call takes the window that FirstFreeFolder reports, so three
                ' folders fill all three task buttons. A fourth is refused with a message, which
                ' is answered OK.
                For Each place As String In {NewFolder(), NewFolder(), NewFolder()}
                    main.OpenFolder(place, main.FirstFreeFolder)
                Next
                Assert.True(bar.TaskButton1.Visible And bar.TaskButton2.Visible And bar.TaskButton3.Visible)
                Assert.Equal({"Close some minimized items first"}, Answering("OK", Sub() main.OpenFolder(NewFolder(), main.FirstFreeFolder)))

                ' The first tap brings the first folder forward over the last one opened. A second
                ' tap on the same button minimizes it, which leaves the desktop showing.
                Tap(bar.TaskButton1)
                Assert.True(main.myFolder1.Visible)
                Assert.False(main.myFolder3.Visible)
                Tap(bar.TaskButton1)
                Assert.True(main.myDesktop.Visible)
                Assert.False(main.myFolder1.Visible)

                Tap(bar.TaskButton2)
                ' The tap at (310, 5) lands in the top right of the title picture, which closes
                ' the window and removes its task button.
                Tap(main.myFolder2.PictureNormal, 310, 5)
                Assert.False(main.myFolder2.Visible Or bar.TaskButton2.Visible)
                ' The buttons close up: button 3 moves into the slot 75 pixels right of button 1,
                ' where button 2 was.
                Assert.Equal(bar.TaskButton1.Left + 75, bar.TaskButton3.Left)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheGSensorTurnsTheScreenWhenTiltedPastSeven()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                ' X = 8 is past the threshold of 7, so the screen turns to 90 degrees and the
                ' settings radio button follows.
                GSensorSDK.HTCGSensor.Vector.X = 8
                Tick(main.TimerOrientation)
                Assert.True(main.mySettings.rdbScreenAngle90.Checked)
                Assert.Equal(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle90, Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation)
                ' X = 3 lies within ±7, so the tick keeps the current orientation rather than
                ' returning to 0.
                GSensorSDK.HTCGSensor.Vector.X = 3
                Tick(main.TimerOrientation)
                Assert.Equal(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle90, Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation)
                ' X = -8 is past the threshold on the other side, which gives 270 degrees.
                GSensorSDK.HTCGSensor.Vector.X = -8
                Tick(main.TimerOrientation)
                Assert.True(main.mySettings.rdbScreenAngle270.Checked)
                Assert.Equal(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle270, Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation)
            End Sub)
    End Sub

End Class
