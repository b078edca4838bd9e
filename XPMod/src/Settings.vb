' Loads user preferences from the registry key held in SplashForm.mySettingsPath into this form's
' radio buttons and check boxes, writes them back, and restyles the desktop form held in
' MainForm.myDesktop to match. LoadSettings fills the controls and records the install directory.
' The Apply button runs SaveSettings and then ApplySettings. The startup check box copies the
' loader executable into the startup folder or deletes it from there. A tap near the top-right
' corner of either background image hides this form and shows the desktop again; each MouseDown
' handler stores the tap position that the matching Click handler then tests.
Imports System
Imports System.Reflection
Imports Microsoft.Win32
Imports Microsoft.WindowsMobile.Status
Imports System.IO

Public Class Settings
    'This form shows you the current settings and allows you to change them

    Private MouseX As Integer
    ''' <summary>
    ''' Together with MouseX, holds the last press position on a background image, in that image's
    ''' coordinates. The Click handlers get only plain EventArgs with no position, so MouseDown must
    ''' store it first.
    ''' </summary>
    Private MouseY As Integer

    ''' <summary>
    ''' The copy's source comes from the InstalledDir registry value, which LoadSettings writes, so
    ''' LoadSettings has to run before this box is clicked.
    ''' </summary>
    Private Sub chkStartup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartup.Click
        'Add or remove source in Startup folder
        If chkStartup.CheckState = CheckState.Checked Then
            ' The two-argument File.Copy does not overwrite, so copying onto an existing file
            ' throws. The error is shown in a message box, and the box stays checked.
            Try
                'Add file to startup folder
                File.Copy(SplashForm.mySettingsPath.GetValue("InstalledDir") + "\XPModLoader.exe", "\windows\startup\XPModLoader.exe")

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        Else
            'Remove file from startup folder
            File.Delete("\windows\startup\XPModLoader.exe")

        End If
    End Sub

    ''' <summary>
    ''' Saving runs before applying, so the choices are already stored even if ApplySettings throws
    ''' part-way.
    ''' </summary>
    Public Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        'Apply and save changes
        SaveSettings()
        ApplySettings()

    End Sub

    Private Sub BackgroundImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackgroundImage.Click
        'Back to desktop
        If MouseY < 0.057777777777777775 * Screen.PrimaryScreen.Bounds.Height And MouseX > 0.95 * Screen.PrimaryScreen.Bounds.Width Then
            Me.Visible = False
            MainForm.myDesktop.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Reuses the narrow handler with Nothing arguments. That works because the handler reads only
    ''' the stored fields, which BackgroundImageWide_MouseDown fills.
    ''' </summary>
    Private Sub BackgroundImageWide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackgroundImageWide.Click
        'Back to desktop
        BackgroundImage_Click(Nothing, Nothing)

    End Sub
    Private Sub BackgroundImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundImage.MouseDown
        'These variables are used to determine whether the Back button is hit
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub BackgroundImageWide_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundImageWide.MouseDown
        'These variables are used to determine whether the Back button is hit
        MouseX = e.X
        MouseY = e.Y

    End Sub

    ''' <summary>
    ''' The strings written here are the exact ones LoadSettings compares against, so changing one
    ''' means changing both.
    ''' </summary>
    Sub SaveSettings()
        'Save the settings to the system registry
        'Modify Start->Settings->System->Memory settings
        If rdbMyDocsMyDevice.Checked = True Then
            SplashForm.mySettingsPath.SetValue("MyDocsLocation", "MyDevice")
        Else
            SplashForm.mySettingsPath.SetValue("MyDocsLocation", "StorageCard")
        End If

        If rdbDoubleClickActivation.Checked = True Then
            SplashForm.mySettingsPath.SetValue("DesktopActivation", "DoubleClick")
        Else
            SplashForm.mySettingsPath.SetValue("DesktopActivation", "SingleClick")
        End If

        ' If none of the three view buttons is checked, nothing is written and the old DefaultView
        ' value stays.
        If rdbDefaultViewDetails.Checked = True Then
            SplashForm.mySettingsPath.SetValue("DefaultView", "Details")
        ElseIf rdbDefaultViewSmall.Checked = True Then
            SplashForm.mySettingsPath.SetValue("DefaultView", "SmallIcons")
        ElseIf rdbDefaultViewLarge.Checked = True Then
            SplashForm.mySettingsPath.SetValue("DefaultView", "LargeIcons")
        End If

        If rdbScreenAngle90.Checked = True Then
            SplashForm.mySettingsPath.SetValue("ViewAngle", "Angle90")
        Else
            SplashForm.mySettingsPath.SetValue("ViewAngle", "Angle270")
        End If

        ' Stored as the text "True" or "False" so that CBool in LoadSettings can parse it back.
        If chkShowBIOS.Checked = True Then
            SplashForm.mySettingsPath.SetValue("ShowBIOS", "True")
        Else
            SplashForm.mySettingsPath.SetValue("ShowBIOS", "False")
        End If


        If rdbXPStyle.Checked = True Then
            SplashForm.mySettingsPath.SetValue("Style", "XP")
        Else
            SplashForm.mySettingsPath.SetValue("Style", "Classic")
        End If


    End Sub

    ''' <summary>
    ''' The startup check box is set from whether the file exists, not from a registry value.
    ''' </summary>
    Sub LoadSettings()
        'Get current settings from the system registry

        'Check whether the file is in the startup folder
        If File.Exists("\windows\startup\XPModLoader.exe") = True Then
            chkStartup.Checked = True
        Else
            chkStartup.Checked = False
        End If

        'Fill installed directory to registry
        Dim assemblyPath As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        ' InstalledDir is rewritten with the running assembly's folder on every load, and any
        ' failure is ignored.
        Try
            SplashForm.mySettingsPath.SetValue("InstalledDir", assemblyPath)
        Catch ex As Exception

        End Try


        'Modify Start->Settings->System->Memory settings
        Try
            ' One Try covers every read. An exception stops the reads that follow it and leaves
            ' those controls unchanged. A missing value compares as unequal, so it falls to the
            ' Else choice. For example, no MyDocsLocation selects StorageCard.
            If SplashForm.mySettingsPath.GetValue("MyDocsLocation") = "MyDevice" Then
                rdbMyDocsMyDevice.Checked = True
            Else
                rdbMyDocsStorageCard.Checked = True
            End If

            If SplashForm.mySettingsPath.GetValue("DesktopActivation") = "DoubleClick" Then
                rdbDoubleClickActivation.Checked = True
            Else
                rdbSingleClickActivation.Checked = True
            End If

            ' Any value other than Details or SmallIcons, including a missing one, selects large
            ' icons.
            If SplashForm.mySettingsPath.GetValue("DefaultView") = "Details" Then
                rdbDefaultViewDetails.Checked = True
            ElseIf SplashForm.mySettingsPath.GetValue("DefaultView") = "SmallIcons" Then
                rdbDefaultViewSmall.Checked = True
            Else
                rdbDefaultViewLarge.Checked = True
            End If

            If SplashForm.mySettingsPath.GetValue("ViewAngle") = "Angle90" Then
                rdbScreenAngle90.Checked = True
            Else
                rdbScreenAngle270.Checked = True
            End If

            ' A missing ShowBIOS defaults to "True". Text that CBool cannot parse throws, which
            ' skips the Style read below.
            If CBool(SplashForm.mySettingsPath.GetValue("ShowBIOS", "True")) = True Then
                chkShowBIOS.Checked = True
            Else
                chkShowBIOS.Checked = False
            End If

            If SplashForm.mySettingsPath.GetValue("Style", "XP") = "XP" Then
                rdbXPStyle.Checked = True
            Else
                rdbClassicStyle.Checked = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works only from the current control states, not from the registry, so it shows unsaved
    ''' choices as well.
    ''' </summary>
    Sub ApplySettings()
        'Apply settings in the registry

        'Set style
        If rdbXPStyle.Checked = True Then
            MainForm.myDesktop.PictureNormal.Visible = True

            ' Integer scale factor from screen height. The division is done as a Double and
            ' rounded to Integer: 320 gives 1.33, so 1; 400 gives 1.67, so 2; 480 gives 2.
            Dim iconsize As Integer = Screen.PrimaryScreen.Bounds.Height / 240
            MainForm.myDesktop.ApplicationsIcon.Width = 41 * iconsize
            MainForm.myDesktop.ApplicationsIcon.Height = 29 * iconsize
            MainForm.myDesktop.GamesIcon.Width = 41 * iconsize
            MainForm.myDesktop.GamesIcon.Height = 29 * iconsize
            MainForm.myDesktop.InternetIcon.Width = 41 * iconsize
            MainForm.myDesktop.InternetIcon.Height = 34 * iconsize
            MainForm.myDesktop.MyComputerIcon.Width = 41 * iconsize
            MainForm.myDesktop.MyComputerIcon.Height = 29 * iconsize
            MainForm.myDesktop.MyDocumentsIcon.Width = 41 * iconsize
            MainForm.myDesktop.MyDocumentsIcon.Height = 29 * iconsize
            MainForm.myDesktop.RecycleBinIcon.Width = 41 * iconsize
            MainForm.myDesktop.RecycleBinIcon.Height = 29 * iconsize

            ' Exact Double comparison of the aspect ratio. 800 by 480 gives 1.666..., the same
            ' Double as 5/3, so the wide image lists are used; 480 by 640 is not equal and uses
            ' the normal lists.
            If Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Height = 5 / 3 Then
                MainForm.myDesktop.ApplicationsIcon.Image = MainForm.myDesktop.NormalIconWideImageList.Images(4)
                MainForm.myDesktop.GamesIcon.Image = MainForm.myDesktop.NormalIconWideImageList.Images(5)
                MainForm.myDesktop.InternetIcon.Image = MainForm.myDesktop.NormalIconWideImageList2.Images(0)
                MainForm.myDesktop.MyComputerIcon.Image = MainForm.myDesktop.NormalIconWideImageList.Images(1)
                MainForm.myDesktop.MyDocumentsIcon.Image = MainForm.myDesktop.NormalIconWideImageList.Images(0)
                MainForm.myDesktop.RecycleBinIcon.Image = MainForm.myDesktop.NormalIconWideImageList.Images(2)

            Else
                MainForm.myDesktop.ApplicationsIcon.Image = MainForm.myDesktop.NormalIconImageList.Images(4)
                MainForm.myDesktop.GamesIcon.Image = MainForm.myDesktop.NormalIconImageList.Images(5)
                MainForm.myDesktop.InternetIcon.Image = MainForm.myDesktop.NormalIconImageList2.Images(0)
                MainForm.myDesktop.MyComputerIcon.Image = MainForm.myDesktop.NormalIconImageList.Images(1)
                MainForm.myDesktop.MyDocumentsIcon.Image = MainForm.myDesktop.NormalIconImageList.Images(0)
                MainForm.myDesktop.RecycleBinIcon.Image = MainForm.myDesktop.NormalIconImageList.Images(2)
            End If


            'My documents icon
            MainForm.myDesktop.MyDocumentsIcon.Left = 0
            MainForm.myDesktop.MyDocumentsIcon.Top = 0
            'My computer icon
            MainForm.myDesktop.MyComputerIcon.Left = 0
            ' The six icons stack in one column at fixed multiples of iconsize. With iconsize 2
            ' their tops are 0, 72, 150, 224, 304 and 374.
            MainForm.myDesktop.MyComputerIcon.Top = 36 * iconsize
            'Recycle bin icon
            MainForm.myDesktop.RecycleBinIcon.Left = 0
            MainForm.myDesktop.RecycleBinIcon.Top = 75 * iconsize
            'Internet icon
            MainForm.myDesktop.InternetIcon.Left = 0
            MainForm.myDesktop.InternetIcon.Top = 112 * iconsize
            'Applications icon
            MainForm.myDesktop.ApplicationsIcon.Left = 0
            MainForm.myDesktop.ApplicationsIcon.Top = 152 * iconsize
            'Games icon
            MainForm.myDesktop.GamesIcon.Left = 0
            MainForm.myDesktop.GamesIcon.Top = 187 * iconsize


            'Hide shortcut desktop icons
            Dim iIcon As DesktopIcon
            ' XP style shows only the six fixed icons and hides every shortcut icon.
            For Each iIcon In MainForm.myDesktop.ShorcutIcons
                iIcon.Visible = False
            Next

        Else
            ' Classic style hides PictureNormal, gives every icon the same 41 by 35 size, and uses
            ' one image list whatever the aspect ratio.
            MainForm.myDesktop.PictureNormal.Visible = False

            Dim iconsize As Integer = Screen.PrimaryScreen.Bounds.Height / 240
            MainForm.myDesktop.ApplicationsIcon.Width = 41 * iconsize
            MainForm.myDesktop.ApplicationsIcon.Height = 35 * iconsize
            MainForm.myDesktop.GamesIcon.Width = 41 * iconsize
            MainForm.myDesktop.GamesIcon.Height = 35 * iconsize
            MainForm.myDesktop.InternetIcon.Width = 41 * iconsize
            MainForm.myDesktop.InternetIcon.Height = 35 * iconsize
            MainForm.myDesktop.MyComputerIcon.Width = 41 * iconsize
            MainForm.myDesktop.MyComputerIcon.Height = 35 * iconsize
            MainForm.myDesktop.MyDocumentsIcon.Width = 41 * iconsize
            MainForm.myDesktop.MyDocumentsIcon.Height = 35 * iconsize
            MainForm.myDesktop.RecycleBinIcon.Width = 41 * iconsize
            MainForm.myDesktop.RecycleBinIcon.Height = 35 * iconsize


            MainForm.myDesktop.ApplicationsIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(4)
            MainForm.myDesktop.GamesIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(5)
            ' Here Internet takes index 3 of the classic list, whereas XP style takes index 0 of a
            ' second list.
            MainForm.myDesktop.InternetIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(3)
            MainForm.myDesktop.MyComputerIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(1)
            MainForm.myDesktop.MyDocumentsIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(0)
            MainForm.myDesktop.RecycleBinIcon.Image = MainForm.myDesktop.NormalIconClassicImageList.Images(2)

            'Rearrange desktop icons
            MainForm.RearrangeShortcutsOnDesktop()

            ' The shortcuts are rearranged before they are made visible, so they appear in their
            ' new positions.
            Dim iIcon As DesktopIcon
            For Each iIcon In MainForm.myDesktop.ShorcutIcons
                iIcon.Visible = True
            Next

        End If

    End Sub

End Class
