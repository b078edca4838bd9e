''' <summary>
''' The start: SplashForm's stages, then MainForm's desktop.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormLoadsTheDesktopWithItsIconsAndTheTaskbar()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                ' These are the six desktop icons that must all be visible after loading.
                Dim icons() As PictureBox = {main.myDesktop.MyDocumentsIcon, main.myDesktop.MyComputerIcon, main.myDesktop.RecycleBinIcon, main.myDesktop.InternetIcon, main.myDesktop.ApplicationsIcon, main.myDesktop.GamesIcon}
                Assert.True(main.myDesktop.Visible)
                Assert.All(icons, Sub(icon) Assert.True(icon.Visible))
                Assert.True(main.myTaskBar.Visible)
                ' The taskbar is a 15-pixel strip at the bottom of a 240-pixel-high screen: 225 +
                ' 15 = 240.
                Assert.Equal(New Rectangle(0, 225, 320, 15), main.myTaskBar.Bounds)
                Assert.Equal(320, main.myDesktop.Width)
                ' Or joins every window, so each one must be hidden at start.
                Assert.False(main.myFolder1.Visible Or main.myFolder2.Visible Or main.myFolder3.Visible Or main.myMyComputer.Visible Or main.mySettings.Visible Or main.myStartMenu.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSplashShowsBiosThenLoadingThenLogonThenTheMainWindow()
        OnUiThread(
            Sub()
                ' The default instance is used because that is the one the splash hands over to,
                ' alongside the default MainForm.
                Dim splash As XP_Mod.SplashForm = XP_Mod.My.MyProject.Forms.SplashForm
                splash.Show()
                Assert.True(splash.lblBootUp.Visible)
                Assert.False(splash.WindowsLoading.Visible Or splash.lblVersion.Visible)
                ' Each TimerSplash tick advances one stage. The first moves from the boot label to
                ' the loading screen and starts TimerLoad.
                Tick(splash.TimerSplash)
                Assert.True(splash.WindowsLoading.Visible And splash.TimerLoad.Enabled)
                Dim barLeft As Integer = splash.LoadingWindows.Left
                Tick(splash.TimerLoad)
                ' Each TimerLoad tick slides the loading bar one pixel right.
                Assert.Equal(barLeft + 1, splash.LoadingWindows.Left)
                ' The next stage is the logon screen with its labels, and it stops the loading
                ' bar.
                Tick(splash.TimerSplash)
                Assert.True(splash.WindowsLogon.Visible And splash.lblTitle.Visible And splash.lblVersion.Visible And splash.lblAuthors.Visible)
                Assert.False(splash.TimerLoad.Enabled)
                ' The sound path is the base directory with its trailing "/" trimmed, then a
                ' backslash path. For example, "/app/" gives "/app\Sounds\Startup.bik".
                Assert.Equal(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "\Sounds\Startup.bik", XP_Mod.SplashForm.WindowsSound.SoundLocation)
                ' The last tick hides the splash and shows MainForm.
                Tick(splash.TimerSplash)
                Assert.False(splash.Visible)
                Assert.True(XP_Mod.My.MyProject.Forms.MainForm.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub WithoutTheBiosScreenLoadingComesFirstAndTheViewAngleSetsTheOrientation()
        OnUiThread(
            Sub()
                ' Starting from Angle180 makes both the switch to Angle90 and the saved previous
                ' orientation visible.
                Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle180
                ' With ShowBIOS set to "False", Show skips the boot label and goes straight to
                ' loading.
                XP_Mod.SplashForm.mySettingsPath.SetValue("ShowBIOS", "False")
                XP_Mod.SplashForm.mySettingsPath.SetValue("ViewAngle", "Angle90")
                Dim splash As XP_Mod.SplashForm = XP_Mod.My.MyProject.Forms.SplashForm
                splash.Show()
                Assert.True(splash.WindowsLoading.Visible And splash.TimerLoad.Enabled)
                Assert.Equal(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle90, Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation)
                ' The orientation in force before the change is kept as an integer.
                Assert.Equal(CInt(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle180), XP_Mod.SplashForm.myPreviousScreenOrientation)
                ' With the boot stage skipped, one tick already reaches the logon screen.
                Tick(splash.TimerSplash)
                Assert.True(splash.lblVersion.Visible)
            End Sub)
    End Sub

End Class
