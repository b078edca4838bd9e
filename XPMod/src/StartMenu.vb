''' <summary>
''' Start menu click handlers: each one carries out one action, then hides the menu and sets the
''' start button image back to the first image in StartButtonImages, so the taskbar shows the closed
''' state. Folder entries go through MainForm.OpenFolder. The control panel entry shows mySettings
''' and restacks MainForm's panels. Two entries start external programs, and turning off shows
''' LogOff. All shared state lives on MainForm and its taskbar.
''' </summary>
Public Class StartMenu

    Private Sub TurnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TurnOff.Click
        LogOff.Show()
        Me.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    Private Sub BackgroundImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundImage.Click
        ' All folder entries open into MainForm.FirstFreeFolder with the same three False flags.
        MainForm.OpenFolder("My Computer", MainForm.FirstFreeFolder, False, False, False)
        Me.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    ''' <summary>
    ''' Each BringToFront call puts its control above the ones already raised, so the call order
    ''' sets the stacking: the desktop is lowest, then My Computer and the folders, then settings
    ''' and the start menu, with the taskbar last and on top of all.
    ''' </summary>
    Private Sub ControlPanelIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlPanelIcon.Click
        MainForm.mySettings.Visible = True
        MainForm.myDesktop.BringToFront()
        MainForm.myMyComputer.BringToFront()
        MainForm.myFolder3.BringToFront()
        MainForm.myFolder2.BringToFront()
        MainForm.myFolder1.BringToFront()
        MainForm.mySettings.BringToFront()
        MainForm.myStartMenu.BringToFront()
        MainForm.myTaskBar.BringToFront()
        MainForm.myStartMenu.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    Private Sub InternetIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetIcon.Click
        ' Any failure to start the program is dropped by the empty Catch, so the menu still closes
        ' and the button image still resets.
        Try
            Process.Start("\windows\iexplore.exe", "")
        Catch ex As Exception
        End Try

        MainForm.myStartMenu.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    Private Sub WMPIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WMPIcon.Click
        Try
            Process.Start("\windows\wmplayer.lnk", "")
        Catch ex As Exception

        End Try

        MainForm.myStartMenu.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    Private Sub MyDocumentsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyDocumentsButton.Click
        MainForm.OpenFolder("My Documents", MainForm.FirstFreeFolder, False, False, False)
        MainForm.myStartMenu.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub

    Private Sub AllProgramsIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllProgramsIcon.Click
        MainForm.OpenFolder("Applications", MainForm.FirstFreeFolder, False, False, False)
        MainForm.myStartMenu.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)
    End Sub


End Class
