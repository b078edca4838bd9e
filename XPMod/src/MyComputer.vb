''' <summary>
''' Shows two drive icons over a title-bar picture and reads each click on that picture by where the
''' mouse last went down. The MouseDown handlers store the press point, and PictureNormal_Click
''' compares it with fractions of the primary screen size to choose between hiding the panel,
''' clicking the highlighted taskbar button, or clearing the selection. Activating an icon plays a
''' sound and calls MainForm.OpenFolder for the taskbar slot titled "My Computer". It then hides
''' MainForm.myMyComputer, zeroes the stored point and re-runs the click handler to clear the
''' selection.
''' </summary>
Public Class MyComputer

    ''' <summary>
    ''' These hold the last press point in the picture's own coordinates, but PictureNormal_Click
    ''' measures them against primary-screen sizes.
    ''' </summary>
    Dim MouseX, MouseY As Integer

    Private Sub CIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIcon.DoubleClick
        Call CIcon_Activate()
    End Sub

    Private Sub DIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIcon.DoubleClick
        Call DIcon_Activate()
    End Sub

    Private Sub CIconSelected_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIconSelected.DoubleClick
        Call CIcon_Activate()
    End Sub

    Private Sub DIconSelected_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIconSelected.DoubleClick
        Call DIcon_Activate()
    End Sub

    Private Sub AdvancedFileExplorerIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedFileExplorerIcon.Click
        ' The sender and args are ignored, so the result depends only on the stored MouseX and
        ' MouseY.
        Call PictureNormal_Click(Nothing, Nothing)
    End Sub

    Private Sub PictureNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureNormal.Click
        Dim TestColor As Color
        ' On an 800x600 screen the limits are Y < 34.67 and X > 760. A press at (770, 20) takes
        ' this branch.
        If MouseY < (0.057777777777777775 * Screen.PrimaryScreen.Bounds.Height) And MouseX > (0.95 * Screen.PrimaryScreen.Bounds.Width) Then
            Me.Visible = False
            ' The colour 24, 81, 189 marks the highlighted taskbar title. Slots are checked in the
            ' order 1, 2, 3 and only the first match is hidden. If none matches, the panel is
            ' still hidden and the desktop shown.
            TestColor = Color.FromArgb(24, 81, 189)
            If TestColor = MainForm.myTaskBar.TaskTitle1.BackColor Then
                MainForm.myTaskBar.TaskButton1.Visible = False
                MainForm.myTaskBar.TaskTitle1.Visible = False
            ElseIf TestColor = MainForm.myTaskBar.TaskTitle2.BackColor Then
                MainForm.myTaskBar.TaskButton2.Visible = False
                MainForm.myTaskBar.TaskTitle2.Visible = False
            ElseIf TestColor = MainForm.myTaskBar.TaskTitle3.BackColor Then
                MainForm.myTaskBar.TaskButton3.Visible = False
                MainForm.myTaskBar.TaskTitle3.Visible = False
            End If
            MainForm.myDesktop.Visible = True
        ElseIf MouseY < (0.057777777777777775 * Screen.PrimaryScreen.Bounds.Height) And MouseX > (0.89375 * Screen.PrimaryScreen.Bounds.Width) And MouseX < (0.95 * Screen.PrimaryScreen.Bounds.Width) Then
            TestColor = Color.FromArgb(24, 81, 189)
            If TestColor = MainForm.myTaskBar.TaskTitle1.BackColor Then
                ' This calls the taskbar's own click handler directly, so its effect is whatever
                ' that handler does.
                MainForm.myTaskBar.TaskButton1_Click(Nothing, Nothing)
            ElseIf TestColor = MainForm.myTaskBar.TaskTitle2.BackColor Then
                MainForm.myTaskBar.TaskButton2_Click(Nothing, Nothing)
            ElseIf TestColor = MainForm.myTaskBar.TaskTitle3.BackColor Then
                MainForm.myTaskBar.TaskButton3_Click(Nothing, Nothing)
            End If
        Else
            DeselectAllIcons()
            MainForm.myStartMenu.Visible = False
        End If
    End Sub

    Private Sub PictureWide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureWide.Click
        Call PictureNormal_Click(Nothing, Nothing)
    End Sub

    Private Sub PictureNormal_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureNormal.MouseDown
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub PictureWide_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureWide.MouseDown
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub CIconSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIconSelected.Click
        Call CIcon_Activate()
    End Sub

    Private Sub DIconSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIconSelected.Click
        Call DIcon_Activate()
    End Sub

    Private Sub CIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIcon.Click
        ' Selection is shown only by stacking order. Plain icons are raised first, then the
        ' clicked icon's selected picture is raised over them.
        DeselectAllIcons()
        CIconSelected.BringToFront()
    End Sub

    Private Sub DIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIcon.Click
        DeselectAllIcons()
        DIconSelected.BringToFront()
    End Sub

    ''' <summary>
    ''' Raising both plain icons hides any selected picture, which clears the selection.
    ''' </summary>
    Friend Sub DeselectAllIcons()
        CIcon.BringToFront()
        DIcon.BringToFront()
    End Sub

    Private Sub CIcon_Activate()
        ' Any failure while setting the sound path or playing it is swallowed, so the folder still
        ' opens.
        Try
            SplashForm.WindowsSound.SoundLocation = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Sounds\Start.bik"
            SplashForm.WindowsSound.Play()
        Catch ex As Exception
        End Try
        ' A slot needs both the title "My Computer" and the highlight colour. If none qualifies,
        ' no folder opens but the rest of the steps still run.
        If (MainForm.myTaskBar.TaskTitle1.Text = "My Computer") And MainForm.myTaskBar.TaskTitle1.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("My Device", MainForm.myFolder1, False, False, False)
        ElseIf (MainForm.myTaskBar.TaskTitle2.Text = "My Computer") And MainForm.myTaskBar.TaskTitle2.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("My Device", MainForm.myFolder2, False, False, False)
        ElseIf (MainForm.myTaskBar.TaskTitle3.Text = "My Computer") And MainForm.myTaskBar.TaskTitle3.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("My Device", MainForm.myFolder3, False, False, False)
        End If
        MainForm.myMyComputer.Visible = False
        ' Zeroing the point makes the next call fail both screen tests, since 0 is never above a
        ' positive width fraction. It therefore deselects the icons and hides the start menu.
        MouseX = 0
        MouseY = 0
        Call PictureNormal_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the same steps as CIcon_Activate but opens "Storage Card".
    ''' </summary>
    Private Sub DIcon_Activate()
        Try
            SplashForm.WindowsSound.SoundLocation = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Sounds\Start.bik"
            SplashForm.WindowsSound.Play()
        Catch ex As Exception
        End Try
        If (MainForm.myTaskBar.TaskTitle1.Text = "My Computer") And MainForm.myTaskBar.TaskTitle1.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("Storage Card", MainForm.myFolder1, False, False, False)
        ElseIf (MainForm.myTaskBar.TaskTitle2.Text = "My Computer") And MainForm.myTaskBar.TaskTitle2.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("Storage Card", MainForm.myFolder2, False, False, False)
        ElseIf (MainForm.myTaskBar.TaskTitle3.Text = "My Computer") And MainForm.myTaskBar.TaskTitle3.BackColor = Color.FromArgb(24, 81, 189) Then
            MainForm.OpenFolder("Storage Card", MainForm.myFolder3, False, False, False)
        End If
        MainForm.myMyComputer.Visible = False
        MouseX = 0
        MouseY = 0
        Call PictureNormal_Click(Nothing, Nothing)
    End Sub
End Class
