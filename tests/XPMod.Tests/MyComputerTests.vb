''' <summary>
''' My Computer and Settings.
''' </summary>
Public Class MyComputerTests

    <Fact>
    Public Sub ADriveSelectsOnATapAndOpensOnASecondOne()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim computer As XP_Mod.MyComputer = main.myMyComputer
                ' Opening "My Computer" shows the MyComputer view instead of a directory listing
                ' in a folder slot.
                main.OpenFolder("My Computer", main.FirstFreeFolder)
                ' With And, both operands are evaluated, and both the view and its D drive icon
                ' must be visible.
                Assert.True(computer.Visible And computer.DIcon.Visible)
                Tap(computer.CIcon)
                ' In WinForms a lower child index means nearer the front, so after one tap the
                ' selected image must cover the plain C icon.
                Assert.True(computer.Controls.GetChildIndex(computer.CIconSelected) < computer.Controls.GetChildIndex(computer.CIcon))
                ' A second tap, this time on the selected image, opens the drive: My Computer
                ' hides and myFolder1 shows the device root "\".
                Tap(computer.CIconSelected)
                Assert.False(computer.Visible)
                Assert.Equal("\", main.myFolder1.txtAddress.Text)
                ' The root listing must show My Documents but leave out the windows and Storage
                ' Card entries.
                Dim device() As String = Names(main.myFolder1.ContentList)
                Assert.Contains("My Documents", device)
                Assert.DoesNotContain("windows", device)
                Assert.DoesNotContain("Storage Card", device)

                ' The folder's My Computer label returns to the drive view, so the D icon can be
                ' reached again.
                Tap(main.myFolder1.lblMyComputer)
                ' The D drive opens as "\Storage Card" on a double tap, and that listing is
                ' expected to hold My Documents as well.
                DoubleTap(computer.DIcon)
                Assert.Equal("\Storage Card", main.myFolder1.txtAddress.Text)
                Assert.Contains("My Documents", Names(main.myFolder1.ContentList))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTitleBarMinimisesToItsOwnTaskButtonAndCloses()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim computer As XP_Mod.MyComputer = main.myMyComputer
                ' An ordinary directory takes the first free folder slot, so My Computer lands in
                ' the second slot and owns TaskTitle2 and TaskButton2.
                main.OpenFolder(NewFolder(), main.FirstFreeFolder)
                main.OpenFolder("My Computer", main.FirstFreeFolder)
                Assert.Equal("My Computer", main.myTaskBar.TaskTitle2.Text)
                ' On the 320-pixel-wide title bar, a tap at x 290 hits the minimise button, and x
                ' 310, at the far right, hits close.
                Tap(computer.PictureNormal, 290, 5)
                ' Minimising hides My Computer and the other folder too, leaving the desktop and
                ' My Computer's task button.
                Assert.False(computer.Visible Or main.myFolder1.Visible)
                Assert.True(main.myDesktop.Visible And main.myTaskBar.TaskButton2.Visible)
                Tap(main.myTaskBar.TaskButton2)
                Assert.True(computer.Visible)
                ' Closing removes My Computer's task button, while the first folder's button
                ' stays.
                Tap(computer.PictureNormal, 310, 5)
                Assert.False(computer.Visible Or main.myTaskBar.TaskButton2.Visible)
                Assert.True(main.myTaskBar.TaskButton1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowWhatIsStoredAndApplySavesAndApplies()
        ' This is the key the application reads at start-up, so every value must be written before
        ' StartMainForm.
        Dim stored As Microsoft.Win32.RegistryKey = XP_Mod.SplashForm.mySettingsPath
        Dim startup As String = "/windows/startup/XPModLoader.exe"
        OnUiThread(
            Sub()
                ' Each pair is a value name followed by the string stored under it.
                For Each value As String() In {({"MyDocsLocation", "MyDevice"}), ({"DesktopActivation", "DoubleClick"}), ({"DefaultView", "SmallIcons"}), ({"ViewAngle", "Angle90"}), ({"ShowBIOS", "False"}), ({"Style", "Classic"})}
                    stored.SetValue(value(0), value(1))
                Next
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim settings As XP_Mod.Settings = main.mySettings
                ' Each radio button must reflect its stored string; And makes every one of them
                ' count.
                Assert.True(settings.rdbMyDocsMyDevice.Checked And settings.rdbDoubleClickActivation.Checked And settings.rdbDefaultViewSmall.Checked And settings.rdbScreenAngle90.Checked And settings.rdbClassicStyle.Checked)
                Assert.False(settings.chkShowBIOS.Checked Or main.myDesktop.PictureNormal.Visible)
                ' DoubleClick activation means a single tap on a desktop icon opens nothing.
                Tap(main.myDesktop.MyDocumentsIcon)
                Assert.False(main.myFolder1.Visible)
                DoubleTap(main.myDesktop.MyDocumentsIcon)
                Assert.Equal("\My Documents", main.myFolder1.txtAddress.Text)
                ' The stored SmallIcons default view is applied to newly opened folders.
                Assert.Equal(View.SmallIcon, main.myFolder1.ContentList.View)

                Tap(main.myStartMenu.ControlPanelIcon)
                settings.rdbXPStyle.Checked = True
                settings.rdbMyDocsStorageCard.Checked = True
                settings.chkShowBIOS.Checked = True
                ' Apply writes the choices back as plain strings: rdbXPStyle gives "XP",
                ' rdbMyDocsStorageCard gives "StorageCard", and the check box gives "True".
                settings.cmdApply.PerformClick()
                Assert.Equal({"XP", "StorageCard", "True"}, {stored.GetValue("Style"), stored.GetValue("MyDocsLocation"), stored.GetValue("ShowBIOS")})
                ' The desktop layout changes at once on Apply, seen here in the My Computer icon's
                ' height.
                Assert.Equal(29, main.myDesktop.MyComputerIcon.Height)

                ' The check box is driven through OnClick. The first click creates the loader in
                ' the startup folder and the second deletes it, so the handler toggles.
                Raise(settings.chkStartup, "OnClick", EventArgs.Empty)
                Assert.True(File.Exists(startup), "startup")
                Raise(settings.chkStartup, "OnClick", EventArgs.Empty)
                Assert.False(File.Exists(startup))

                ' As on other windows, a tap at x 310 near the top right closes Settings and
                ' brings back the desktop.
                Tap(settings.BackgroundImage, 310, 5)
                Assert.False(settings.Visible)
                Assert.True(main.myDesktop.Visible, "desktop")
            End Sub)
    End Sub

End Class
