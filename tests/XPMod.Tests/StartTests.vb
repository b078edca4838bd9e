Public Class StartTests

    <Fact>
    Public Sub MainFormLoadsTheDesktopWithItsIconsAndTheTaskbar()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim icons() As PictureBox = {main.myDesktop.MyDocumentsIcon, main.myDesktop.MyComputerIcon, main.myDesktop.RecycleBinIcon, main.myDesktop.InternetIcon, main.myDesktop.ApplicationsIcon, main.myDesktop.GamesIcon}
                Assert.True(main.myDesktop.Visible)
                Assert.All(icons, Sub(icon) Assert.True(icon.Visible))
                Assert.True(main.myTaskBar.Visible)
                Assert.Equal(225, main.myTaskBar.Top)
                Assert.False(main.myFolder1.Visible Or main.myFolder2.Visible Or main.myFolder3.Visible Or main.myMyComputer.Visible Or main.mySettings.Visible Or main.myStartMenu.Visible)
            End Sub)
    End Sub

End Class
