' Runs a desktop-style shell on a Windows Mobile device. At load it fits the designed layout to
' the screen's shape and stacks the desktop, settings, My Computer, three folder windows, start
' menu and taskbar. It then loads desktop shortcuts and settings, and hides icons whose backing
' folders (storage card, start menu) are missing. OpenFolder is the navigation path: it picks a
' folder window, records history, lists a named place or a literal directory with sizes and icons,
' then marks that window's taskbar button active and restacks the panels. Desktop icon positions
' are kept in myDesktop.IconPosition as "Left,Top" text: ShowDesktop seeds defaults for the
' built-in icons, and the shortcut methods read positions back. Timers poll the G-sensor and
' battery, and end the trial for an unregistered copy.
Imports Microsoft.Win32
Imports System.IO
Imports GSensorSDK
Imports Microsoft.WindowsCE.Forms
Imports System.Reflection
Imports Microsoft.WindowsMobile.Status

''' <summary>
''' Child panels are layered by BringToFront calls in a fixed order, with the last call ending on
''' top; Load and each window branch of OpenFolder finish with the start menu and then the taskbar,
''' so those two sit above the windows afterwards.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' theFiles and theFolders hold the most recent listing from OpenFolder, whichever window it
    ''' filled; each open replaces them, and a failed Storage Card open clears their elements in
    ''' place.
    ''' </summary>
    Public theFiles() As FileInfo
    Public theFolders() As DirectoryInfo
    Public FileAddressToBeOperated As String = ""
    Public FileToBeOperated As String = ""
    Public FileOperation As String = "Copy"
    ''' <summary>
    ''' Only compared by reference in OpenFolder; while it is left Nothing, a caller passing Nothing
    ''' as the target window gets the first free folder window.
    ''' </summary>
    Public FirstFreeFolder As Folder

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An unregistered copy starts the trial timer; its first tick shows the trial message and
        ' hides this form (see TimerTrial_Tick).
        If LicenseManager.CheckIfRegistered() = False Then
            TimerTrail.Enabled = True
        End If

        ' ShowDesktop runs before the resize branch below, so any default icon position it seeds
        ' into IconPosition is the designed layout, before scaling.
        ShowDesktop()

        Dim ScreenRatio As Double = Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Height
        ' Three layouts: a ratio of exactly 5/3 (such as 800 by 480) switches to the wide images
        ' and stretches panels to the screen width; exactly 4/3 (such as 320 by 240) keeps the
        ' designed layout untouched; any other ratio scales by a whole-number multiplier.
        If ScreenRatio = 5 / 3 Then

            'Enlarging from QVGA to WVGA
            myDesktop.Width = Screen.PrimaryScreen.Bounds.Width
            myDesktop.PictureNormal.Width = myDesktop.Width
            myDesktop.ApplicationsIcon.Image = myDesktop.NormalIconWideImageList.Images.Item(4)
            myDesktop.GamesIcon.Image = myDesktop.NormalIconWideImageList.Images.Item(5)
            myDesktop.InternetIcon.Image = myDesktop.NormalIconWideImageList2.Images.Item(0)
            myDesktop.MyComputerIcon.Image = myDesktop.NormalIconWideImageList.Images.Item(1)
            myDesktop.MyDocumentsIcon.Image = myDesktop.NormalIconWideImageList.Images.Item(0)
            myDesktop.RecycleBinIcon.Image = myDesktop.NormalIconWideImageList.Images.Item(2)

            myFolder1.Width = Screen.PrimaryScreen.Bounds.Width
            myFolder1.PictureNormal.Visible = False
            myFolder1.PictureWide.Visible = True
            myFolder2.PictureNormal.Visible = False
            myFolder2.PictureWide.Visible = True
            myFolder3.PictureNormal.Visible = False
            myFolder3.PictureWide.Visible = True
            myFolder1.ContentList.Width = Screen.PrimaryScreen.Bounds.Width - myFolder1.ContentList.Left
            ' Column 0 takes the list width less 130 and the size column gets 100, leaving 30
            ' pixels unassigned; folder windows 2 and 3 copy these widths after the branch.
            myFolder1.ContentList.Columns.Item(0).Width = myFolder1.ContentList.Width - 130
            myFolder1.ContentList.Columns.Item(1).Width = 100
            ' The Double product is converted back to an Integer width on assignment, so a
            ' 160-pixel title becomes 200.
            myFolder1.lblTitle.Width = myFolder1.lblTitle.Width * 1.25

            myMyComputer.Width = Screen.PrimaryScreen.Bounds.Width
            myMyComputer.PictureNormal.Visible = False
            myMyComputer.PictureWide.Visible = True

            mySettings.Width = Screen.PrimaryScreen.Bounds.Width
            mySettings.SettingsTab.Width = Screen.PrimaryScreen.Bounds.Width - mySettings.SettingsTab.Left
            mySettings.BackgroundImage.Visible = False
            mySettings.BackgroundImageWide.Visible = True

            myTaskBar.Width = Screen.PrimaryScreen.Bounds.Width
            myTaskBar.BackgroundImage.Width = myTaskBar.BackgroundImage.Width * 1.25
            myTaskBar.Time.Left = myTaskBar.Width - myTaskBar.Time.Width
            ' Places the battery icon a fixed distance from the right edge, scaled by screen
            ' height over 240: on an 800 by 480 screen, 480 / 240 * 34 = 68, so Left becomes 800 -
            ' 68 = 732.
            myTaskBar.imgBattery.Left = myTaskBar.Width - ((Screen.PrimaryScreen.Bounds.Height / 240) * 34)
            myTaskBar.BatteryPercentage.Left = myTaskBar.Width - ((Screen.PrimaryScreen.Bounds.Height / 240) * 34)

        ElseIf ScreenRatio <> 4 / 3 Then

            'Enlarging from QVGA to vga
            Dim oldCoordinatesToNewCoordinatesMultiplier As Integer = ((Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Height) * (4 / 3)) * (16 / 9)

            'Enlarging Desktop
            myDesktop.Width = Screen.PrimaryScreen.Bounds.Width
            myDesktop.PictureNormal.Width = myDesktop.Width

            ' The multiplier was stored as an Integer, so it is rounded: on a 480 by 640 screen,
            ' 480 / 640 = 0.75, times 4/3 is 1, times 16/9 is about 1.78, stored as 2, so widths
            ' and lefts in this branch are doubled.
            myDesktop.ApplicationsIcon.Width = myDesktop.ApplicationsIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.GamesIcon.Width = myDesktop.GamesIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.InternetIcon.Width = myDesktop.InternetIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.MyComputerIcon.Width = myDesktop.MyComputerIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.MyDocumentsIcon.Width = myDesktop.MyDocumentsIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.RecycleBinIcon.Width = myDesktop.RecycleBinIcon.Width * oldCoordinatesToNewCoordinatesMultiplier

            ' Lefts are scaled as well as widths so that the gaps between controls grow by the
            ' same factor as the controls themselves.
            myDesktop.Left = myDesktop.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.PictureNormal.Left = myDesktop.PictureNormal.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.ApplicationsIcon.Left = myDesktop.ApplicationsIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.GamesIcon.Left = myDesktop.GamesIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.InternetIcon.Left = myDesktop.InternetIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.MyComputerIcon.Left = myDesktop.MyComputerIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.MyDocumentsIcon.Left = myDesktop.MyDocumentsIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myDesktop.RecycleBinIcon.Left = myDesktop.RecycleBinIcon.Left * oldCoordinatesToNewCoordinatesMultiplier

            'Enlarging Folder1
            myFolder1.Width = Screen.PrimaryScreen.Bounds.Width
            myFolder1.PictureNormal.Width = myFolder1.PictureNormal.Width * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.ContentList.Left = myFolder1.ContentList.Left * oldCoordinatesToNewCoordinatesMultiplier
            ' The list is stretched from its already scaled Left to the right edge of the screen,
            ' so this line must follow the Left update above it.
            myFolder1.ContentList.Width = Screen.PrimaryScreen.Bounds.Width - myFolder1.ContentList.Left
            myFolder1.ContentList.Columns.Item(0).Width = myFolder1.ContentList.Width - 130
            myFolder1.ContentList.Columns.Item(1).Width = 100
            myFolder1.UpButton.Width = myFolder1.UpButton.Width * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.ViewButton.Width = myFolder1.ViewButton.Width * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.lblTitle.Width = myFolder1.lblTitle.Width * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.txtAddress.Width = myFolder1.txtAddress.Width * oldCoordinatesToNewCoordinatesMultiplier

            myFolder1.GoButton.Left = myFolder1.GoButton.Left * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.Left = myFolder1.Left * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.PictureNormal.Left = myFolder1.PictureNormal.Left * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.UpButton.Left = myFolder1.UpButton.Left * oldCoordinatesToNewCoordinatesMultiplier
            myFolder1.ViewButton.Left = myFolder1.ViewButton.Left * oldCoordinatesToNewCoordinatesMultiplier

            'enlarging my computer
            myMyComputer.Width = Screen.PrimaryScreen.Bounds.Width
            myMyComputer.PictureNormal.Width = myMyComputer.PictureNormal.Width * oldCoordinatesToNewCoordinatesMultiplier
            ' The selected-state icons copy size and position from the unselected ones, read
            ' before those are scaled on the lines below; moving these four lines after them would
            ' apply the multiplier twice.
            myMyComputer.CIconSelected.Width = myMyComputer.CIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.DIconSelected.Width = myMyComputer.DIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.CIconSelected.Left = myMyComputer.CIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.DIconSelected.Left = myMyComputer.DIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.CIcon.Width = myMyComputer.CIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.DIcon.Width = myMyComputer.DIcon.Width * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.CIcon.Left = myMyComputer.CIcon.Left * oldCoordinatesToNewCoordinatesMultiplier
            myMyComputer.DIcon.Left = myMyComputer.DIcon.Left * oldCoordinatesToNewCoordinatesMultiplier

            'enlarging settings
            mySettings.Width = Screen.PrimaryScreen.Bounds.Width
            mySettings.SettingsTab.Left = mySettings.SettingsTab.Left * oldCoordinatesToNewCoordinatesMultiplier
            mySettings.SettingsTab.Width = mySettings.Width - mySettings.SettingsTab.Left
            mySettings.SettingsTab.TabPages.Item(0).Width = mySettings.Width - mySettings.SettingsTab.TabPages.Item(0).Width
            mySettings.SettingsTab.TabPages.Item(1).Width = mySettings.Width - mySettings.SettingsTab.TabPages.Item(1).Width
            mySettings.SettingsTab.TabPages.Item(2).Width = mySettings.Width - mySettings.SettingsTab.TabPages.Item(2).Width
            mySettings.BackgroundImage.Width = mySettings.Width

            'enlarging Taskabar
            myTaskBar.Width = Screen.PrimaryScreen.Bounds.Width
            myTaskBar.BackgroundImage.Width = myTaskBar.BackgroundImage.Width * oldCoordinatesToNewCoordinatesMultiplier
            myTaskBar.Time.Left = myTaskBar.Width - myTaskBar.Time.Width
            myTaskBar.imgBattery.Left = myTaskBar.Width - ((Screen.PrimaryScreen.Bounds.Height / 240) * 34)
            myTaskBar.BatteryPercentage.Left = myTaskBar.Width - ((Screen.PrimaryScreen.Bounds.Height / 240) * 34)

        End If

        ' Folder windows 2 and 3 copy folder 1's sizes, which is why this runs after the branch;
        ' in the 4/3 case they copy the designed values unchanged.
        myFolder2.Width = myFolder1.Width
        myFolder2.ContentList.Width = myFolder1.ContentList.Width
        myFolder2.ContentList.Columns.Item(0).Width = myFolder1.ContentList.Columns.Item(0).Width
        myFolder2.ContentList.Columns.Item(1).Width = myFolder1.ContentList.Columns.Item(1).Width
        myFolder2.lblTitle.Width = myFolder1.lblTitle.Width

        myFolder3.Width = myFolder1.Width
        myFolder3.ContentList.Width = myFolder1.ContentList.Width
        myFolder3.ContentList.Columns.Item(0).Width = myFolder1.ContentList.Columns.Item(0).Width
        myFolder3.ContentList.Columns.Item(1).Width = myFolder1.ContentList.Columns.Item(1).Width
        myFolder3.lblTitle.Width = myFolder1.lblTitle.Width

        ' Each BringToFront moves a panel to the top, so the stack ends with the taskbar
        ' uppermost, the start menu just below it, and the desktop lowest.
        myDesktop.BringToFront()
        mySettings.BringToFront()
        myMyComputer.BringToFront()
        myFolder3.BringToFront()
        myFolder2.BringToFront()
        myFolder1.BringToFront()
        myStartMenu.BringToFront()
        myTaskBar.BringToFront()

        AddShortcutsToDesktop()
        mySettings.LoadSettings()
        mySettings.ApplySettings()

        'Check for ext card
        'the following throws an error if registry not set (Mini SD has not been inserted)
        Try
            Dim CardFolder
            Dim StorageCardProfile As RegistryKey
            ' If the card profile key is missing, OpenSubKey returns Nothing and GetValue throws;
            ' the Catch then hides the storage card icons, the same as when the folder named in
            ' the key does not exist. A Folder value of "Storage Card" is checked as "\Storage
            ' Card".
            StorageCardProfile = Registry.LocalMachine.OpenSubKey("System\StorageManager\Profiles\SDMemory", False)
            CardFolder = "\" + StorageCardProfile.GetValue("Folder")
            If Not Directory.Exists(CardFolder) Then
                myMyComputer.DIconSelected.Visible = False
                myMyComputer.DIcon.Visible = False
            End If
        Catch ex As Exception
            myMyComputer.DIconSelected.Visible = False
            myMyComputer.DIcon.Visible = False
        End Try

        'Get Windows path from registry
        Dim ShellFolders As RegistryKey
        ' OpenSubKey returns Nothing rather than throwing when the key is missing, so the failure
        ' surfaces on the first GetValue inside the Try and lands in the Catch.
        ShellFolders = Registry.LocalMachine.OpenSubKey("System\Explorer\Shell Folders", False)
        Try
            ' Three outcomes: with both the start menu and its programs folder present, everything
            ' stays shown; with the start menu but no programs folder, the Applications and Games
            ' icons are hidden but All Programs stays enabled; with no start menu, or on any
            ' error, All Programs is disabled too.
            If Directory.Exists(ShellFolders.GetValue("Windows") + "\start menu") = True Then
                If Directory.Exists(ShellFolders.GetValue("Windows") + "\start menu\programs") = False Then
                    myDesktop.ApplicationsIcon.Visible = False
                    myDesktop.GamesIcon.Visible = False
                End If
            Else
                myDesktop.ApplicationsIcon.Visible = False
                myDesktop.GamesIcon.Visible = False
                myStartMenu.AllProgramsIcon.Enabled = False
            End If
        Catch ex As Exception
            myDesktop.ApplicationsIcon.Visible = False
            myDesktop.GamesIcon.Visible = False
            myStartMenu.AllProgramsIcon.Enabled = False
        End Try

    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The clock timer is stopped before IconPosition is closed and released, and nothing may
        ' use IconPosition after the form closes.
        myTaskBar.TimeTimer.Enabled = False
        myDesktop.IconPosition.Close()
        myDesktop.IconPosition = Nothing
    End Sub

    Private Sub TimerOrientation_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerOrientation.Tick
        ' Each tick makes a new sensor object, reads X twice and disposes the object. After CInt
        ' rounding, X above 7 selects 90 degrees, below -7 selects 270, and anything between keeps
        ' the current choice: 7.6 rounds to 8 and selects 90, while 7.4 rounds to 7 and changes
        ' nothing. Any failure, such as a device without the sensor, is swallowed.
        Dim GSensor As HTCGSensor
        Try
            GSensor = New HTCGSensor
            If CInt(GSensor.GetGVector.X) > 7 Then
                mySettings.rdbScreenAngle90.Checked = True
            ElseIf CInt(GSensor.GetGVector.X) < -7 Then
                mySettings.rdbScreenAngle270.Checked = True
            End If
            GSensor.Dispose()
            GSensor = Nothing
        Catch ex As Exception

        End Try

        ' The radio button decides the orientation, so a choice made in settings is also reapplied
        ' on every tick; anything other than 90 degrees is applied as 270.
        Try
            If mySettings.rdbScreenAngle90.Checked Then
                SystemSettings.ScreenOrientation = ScreenOrientation.Angle90
            Else
                SystemSettings.ScreenOrientation = ScreenOrientation.Angle270
            End If
        Catch ex As Exception

        End Try

        Try
            ' Battery text is refreshed on the same tick as orientation; a failed read leaves the
            ' previous text in place.
            myTaskBar.BatteryPercentage.Text = (CInt(SystemState.PowerBatteryStrength) + 19).ToString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerTrial_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTrail.Tick
        ' Disabling first stops the timer from firing again while the message box waits for the
        ' user, so the message appears only once.
        TimerTrail.Enabled = False
        MsgBox("Trial time is now over, please register to continue using this application", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Trial version")

        ' The main form is hidden, not closed, and the registration form is shown from its default
        ' instance.
        Me.Visible = False
        RegistrationForm.Show()

    End Sub

    ''' <summary>
    ''' Loads PathToBeOpened into a folder window. The path is either a display name (My Computer,
    ''' My Documents, Recycle Bin, Applications, Games, My Device, Storage Card) or a literal
    ''' directory path. Back marks a return to an earlier place, Forward a move to a later one, and
    ''' Up a fresh start; if Back and Forward are both set, Back's branch is taken and Forward is
    ''' ignored.
    ''' </summary>
    Public Sub OpenFolder(ByVal PathToBeOpened As String, ByVal TargetWindow As Folder, Optional ByVal Back As Boolean = False, Optional ByVal Forward As Boolean = False, Optional ByVal Up As Boolean = False)

        ' Paths read back from the file system may use "/"; the address, title and Up work on the
        ' device's "\".
        PathToBeOpened = PathToBeOpened.Replace("/", "\")

        ' Passing the same reference as FirstFreeFolder means "use the first window whose taskbar
        ' button is hidden." With all three buttons shown, nothing is opened.
        If TargetWindow Is FirstFreeFolder Then
            ' A window counts as free when its taskbar button is hidden, and the first such window
            ' in 1, 2, 3 order is chosen.
            If myTaskBar.TaskButton1.Visible = False Then
                TargetWindow = myFolder1
            ElseIf myTaskBar.TaskButton2.Visible = False Then
                TargetWindow = myFolder2
            ElseIf myTaskBar.TaskButton3.Visible = False Then
                TargetWindow = myFolder3
            Else
                MsgBox("Close some minimized items first", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Taskbar Full")
                Exit Sub
            End If
        End If

        'manage history
        If Up = False Then
            ' Records the location being left. Normal navigation pushes it onto History and clears
            ' Future; Forward also pushes onto History but keeps Future; Back pushes it onto
            ' Future instead. Nothing is recorded when the window has no location yet, as on its
            ' first open.
            If Back = False And TargetWindow.OpenedLocation <> "" Then
                TargetWindow.History.Add(TargetWindow.OpenedLocation)
                TargetWindow.BackButton.Visible = True
                If Forward = False Then
                    TargetWindow.Future.Clear()
                    TargetWindow.ForwardButton.Visible = False
                End If
            ElseIf Back = True And TargetWindow.OpenedLocation <> "" Then
                TargetWindow.Future.Add(TargetWindow.OpenedLocation)
            End If
        Else
            ' Up empties both lists and hides both buttons; apart from this, the method only adds
            ' history entries.
            TargetWindow.Future.Clear()
            TargetWindow.ForwardButton.Visible = False
            TargetWindow.History.Clear()
            TargetWindow.BackButton.Visible = False
        End If

        'determine view
        If mySettings.rdbDefaultViewDetails.Checked = True Then
            TargetWindow.ContentList.View = View.Details
        ElseIf mySettings.rdbDefaultViewSmall.Checked = True Then
            TargetWindow.ContentList.View = View.SmallIcon
        Else
            TargetWindow.ContentList.View = View.LargeIcon
        End If

        ' The default view from settings is applied on every open. The list is cleared before the
        ' path is examined, so a case that lists nothing (Recycle Bin, or a failed Storage Card)
        ' leaves the window empty.
        TargetWindow.ContentList.Items.Clear()

        Dim FileNames As New ArrayList
        Dim FolderNames As New ArrayList

        Dim FileItem As String, FolderItem As String, i As Integer
        Dim AddressText As String

        Dim SizeList As ArrayList

        ' Names put in HiddenItemsList are dropped from the folder list below by exact match on
        ' the entry's own name, not its full path.
        Dim HiddenItemsList As New ArrayList
        Dim ShellFolders As RegistryKey

        ShellFolders = Registry.LocalMachine.OpenSubKey("System\Explorer\Shell Folders", False)
        HiddenItemsList.Add("\")       'My Device
        myDesktop.Visible = False
        TargetWindow.Visible = True
        Dim theFile As FileInfo, theFolder As DirectoryInfo
        Select Case PathToBeOpened
            ' My Computer shows its own panel instead of a listing; the target window is hidden,
            ' yet it still gets the title and an active taskbar button below.
            Case "My Computer"
                TargetWindow.Visible = False
                myMyComputer.Visible = True
                myMyComputer.BringToFront()
                myDesktop.Visible = False
            Case "My Documents"
                ' With the card option, the path is "\" + the card folder name + the device My
                ' Documents path. Where no card was ever inserted, its profile key is missing and
                ' the device My Documents path is used alone.
                If mySettings.rdbMyDocsMyDevice.Checked = True Then
                    theFolders = New System.IO.DirectoryInfo(ShellFolders.GetValue("My Documents")).GetDirectories()
                    theFiles = New System.IO.DirectoryInfo(ShellFolders.GetValue("My Documents")).GetFiles()
                    AddressText = ShellFolders.GetValue("My Documents")
                Else
                    Dim StorageCardProfile As RegistryKey
                    Dim CardFolder
                    StorageCardProfile = Registry.LocalMachine.OpenSubKey("System\StorageManager\Profiles\SDMemory", False)
                    CardFolder = If(StorageCardProfile Is Nothing, "", "\" + StorageCardProfile.GetValue("Folder"))
                    theFolders = New System.IO.DirectoryInfo(CardFolder + ShellFolders.GetValue("My Documents")).GetDirectories()
                    theFiles = New System.IO.DirectoryInfo(CardFolder + ShellFolders.GetValue("My Documents")).GetFiles()
                    AddressText = CardFolder + ShellFolders.GetValue("My Documents")
                End If
            ' Recycle Bin lists nothing: AddressText stays unset and the listing block below is
            ' skipped, so the window shows an empty list titled Recycle Bin.
            Case "Recycle Bin"

            ' Both the display name and the literal start menu path land here and are renamed to
            ' Applications, so the title reads Applications. The listing and address come from
            ' start menu\programs, with the Settings and Programs names hidden.
            Case "Applications", "\windows\start menu"
                PathToBeOpened = "Applications"

                theFolders = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu").GetDirectories()
                theFolders = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu\programs").GetDirectories()
                theFiles = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu").GetFiles()
                theFiles = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu\programs").GetFiles()

                HiddenItemsList.Add("Settings")
                HiddenItemsList.Add("Programs")

                AddressText = ShellFolders.GetValue("Windows") + "\start menu\programs"

            ' Games lists the games subfolder under the Windows start menu programs, and
            ' PathToBeOpened keeps the name Games for the title.
            Case "Games"
                theFolders = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu\programs\games").GetDirectories()
                theFiles = New System.IO.DirectoryInfo(ShellFolders.GetValue("Windows") + "\start menu\programs\games").GetFiles()

                AddressText = ShellFolders.GetValue("Windows") + "\start menu\programs\games"

            ' My Device and "\" both list the root. The storage card folder name (stored without a
            ' leading backslash) and the Windows folder name are hidden: a Windows value of
            ' "\Windows" becomes "Windows" after Substring(1), matching the entry's Name.
            ' AddressText is "\", so going back to this location re-enters this case.
            Case "My Device", "\"
                PathToBeOpened = "My Device"
                theFolders = New System.IO.DirectoryInfo("\").GetDirectories()
                theFiles = New System.IO.DirectoryInfo("\").GetFiles()
                Try
                    Dim StorageCardProfile As RegistryKey
                    Dim CardFolder
                    StorageCardProfile = Registry.LocalMachine.OpenSubKey("System\StorageManager\Profiles\SDMemory", False)
                    ' Without a card profile key, GetValue throws and the card folder is simply
                    ' not added to the hidden names.
                    CardFolder = StorageCardProfile.GetValue("Folder")
                    HiddenItemsList.Add(CardFolder)
                Catch ex As Exception

                End Try
                HiddenItemsList.Add(ShellFolders.GetValue("Windows").ToString.Substring(1))
                AddressText = "\"


            ' On any failure reading the card, the previous listing's arrays are emptied in place
            ' (elements set to Nothing), and the inner Try covers arrays that were never assigned.
            ' The listing loop below then stops at the first Nothing element or finds none, so the
            ' window shows an empty list addressed Storage Card.
            Case "Storage Card"
                Try
                    Dim StorageCardProfile As RegistryKey
                    Dim CardFolder
                    StorageCardProfile = Registry.LocalMachine.OpenSubKey("System\StorageManager\Profiles\SDMemory", False)
                    CardFolder = "\" + StorageCardProfile.GetValue("Folder")
                    theFolders = New System.IO.DirectoryInfo(CardFolder).GetDirectories()
                    theFiles = New System.IO.DirectoryInfo(CardFolder).GetFiles()
                    AddressText = CardFolder
                Catch ex As Exception
                    Try
                        Array.Clear(theFiles, 0, theFiles.Count)
                        Array.Clear(theFolders, 0, theFolders.Count)
                    Catch ex2 As Exception

                    End Try
                    AddressText = "Storage Card"

                End Try

            ' This Case value is read from the registry at run time. Opening the Windows folder
            ' itself, when no earlier case matches, reopens My Device in the same window instead.
            Case ShellFolders.GetValue("Windows")
                OpenFolder("My Device", TargetWindow)
                Exit Sub
            ' Any other text is taken as a directory path. If it does not exist, GetDirectories
            ' throws and the exception reaches the caller after the history has been updated and
            ' the list cleared.
            Case Else

                theFolders = New System.IO.DirectoryInfo(PathToBeOpened).GetDirectories()
                theFiles = New System.IO.DirectoryInfo(PathToBeOpened).GetFiles()
                For Each theFile In theFiles
                    TargetWindow.txtAddress.Text = theFile.DirectoryName
                    Exit For
                Next
                AddressText = PathToBeOpened
        End Select

        If PathToBeOpened <> "My Computer" And PathToBeOpened <> "Recycle Bin" Then

            ' OpenedLocation becomes the address text, which is what the next navigation from this
            ' window pushes into History or Future.
            TargetWindow.txtAddress.Text = AddressText
            TargetWindow.OpenedLocation = AddressText

            'load files and folders (with no icons)

            'folder names
            Try
                ' One Try covers both loops, so a failure on a folder entry also skips every file
                ' name.
                For Each theFolder In theFolders
                    FolderNames.Add(theFolder.Name)
                Next
                'file names
                For Each theFile In theFiles
                    FileNames.Add(theFile.Name)
                Next
            Catch ex As Exception

            End Try

            '(remove hidden items start)
            For Each tempitem As String In HiddenItemsList
                ' ArrayList.Remove deletes the first matching entry and does nothing when the name
                ' is absent, so each hidden name costs one search of FolderNames.
                Try
                    FolderNames.Remove(tempitem)
                Catch ex As Exception
                    Try
                        FileNames.Remove(tempitem)
                    Catch ex2 As Exception

                    End Try
                End Try
            Next
            HiddenItemsList = Nothing
            '(remove hidden items end)

            'sort folders and files
            FolderNames.Sort()
            ' SizeList is built in FileNames order and read by index i below, so sorting must
            ' happen before the sizes are built.
            FileNames.Sort()

            'load sizes of files

            SizeList = New ArrayList

            ' Sizes are matched back to their FileInfo by name with a linear search, so a folder
            ' of n files takes up to n squared comparisons. 1 to 499 bytes show as bytes (300
            ' becomes 300B); below 1048576 they show as kilobytes rounded to two places (1536
            ' becomes 1.5K); anything larger shows as megabytes (2621440 becomes 2.5M). A
            ' zero-length file fails the first test and shows as 0K.
            For Each FileItem In FileNames
                For Each theFile In theFiles
                    If FileItem = theFile.Name Then

                        If theFile.Length > 0 And theFile.Length < 500 Then
                            SizeList.Add(theFile.Length.ToString + "B")
                        ElseIf theFile.Length < 1048576 Then
                            SizeList.Add(Math.Round((theFile.Length / 1024), 2).ToString + "K")
                        Else
                            SizeList.Add(Math.Round((theFile.Length / (1024 * 1024)), 2).ToString + "M")

                        End If
                        Exit For
                    End If
                Next

            Next

            'place folder names
            For Each FolderItem In FolderNames
                ' Folders are added before files, each with an empty size column and image 0.
                TargetWindow.ContentList.Items.Add(New ListViewItem(FolderItem.ToString))
                TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).SubItems.Add("")
                TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 0
            Next

            'place file names
            i = 0
            For Each FileItem In FileNames
                TargetWindow.ContentList.Items.Add(New ListViewItem(FileItem.ToString))
                ' SizeList(i) lines up with FileItem because both follow the sorted FileNames
                ' order; i advances once per file at the bottom of the loop.
                TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).SubItems.Add(CStr(SizeList(i)))

                ' The icon is chosen from the last four characters, lowercased, which is why
                ' four-letter extensions such as docx and html appear without the dot. The .db and
                ' .vb cases build a label from the character just before the dot, so pim.db yields
                ' m.db and matches, and form.vb likewise. Audio and video share image 5, and
                ' anything unmatched gets image 1.
                Select Case Strings.Right(FileItem.ToString, 4).ToLower

                    Case ".exe"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 2
                    Case ".lnk"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 14
                    Case ".dll", Strings.Right(FileItem.ToString, 4).Substring(0, 1).ToLower & ".db"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 3
                    Case ".bmp", ".jpg", "jpeg", ".png", ".gif"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 4
                    Case ".mp3", ".mid", ".wav", ".wma"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 5
                    Case ".3gp", ".flv", ".mp4", ".avi", ".vob", ".wmv"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 5
                    Case ".doc", "docx"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 6
                    Case ".xls", "xlsx"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 7
                    Case ".ppt", "pptx", ".pps", "ppsx"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 8
                    Case ".txt", ".log", ".inf", Strings.Right(FileItem.ToString, 4).Substring(0, 1).ToLower & ".vb"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 9
                    Case "html", ".htm", ".mht"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 10
                    Case ".pdf"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 11
                    Case ".zip", ".rar", ".tar"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 12
                    Case ".cab"
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 13
                    Case Else
                        TargetWindow.ContentList.Items(TargetWindow.ContentList.Items.Count - 1).ImageIndex = 1
                End Select

                i += 1
            Next

            i = 0
            SizeList = Nothing

        End If

        ' Reduces a path to its last segment for the title by dropping leading characters until no
        ' backslash remains: \Storage Card\Music becomes Music. A path ending in a backslash is
        ' reduced to an empty title.
        If PathToBeOpened.Contains("\") Then
            While PathToBeOpened.Contains("\")
                PathToBeOpened = PathToBeOpened.Substring(1)
            End While
        End If

        TargetWindow.lblTitle.Text = PathToBeOpened

        ' The target's taskbar button is shown and marked active with image 0 and the darker title
        ' color, while the other two get image 1 and the lighter color. The target is brought
        ' above the other folder windows, and My Computer, the start menu and the taskbar are then
        ' raised over it in that order.
        If TargetWindow Is myFolder1 Then
            myTaskBar.TaskButton1.Visible = True
            myTaskBar.TaskTitle1.Visible = True
            myTaskBar.TaskButton1.Image = myTaskBar.TaskButtonImages.Images(0)
            myTaskBar.TaskButton2.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskButton3.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskTitle1.BackColor = Color.FromArgb(24, 81, 189)
            myTaskBar.TaskTitle2.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle3.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle1.Text = PathToBeOpened
            myDesktop.BringToFront()
            mySettings.BringToFront()
            myFolder3.BringToFront()
            myFolder2.BringToFront()
            myFolder1.BringToFront()
            myMyComputer.BringToFront()
            myStartMenu.BringToFront()
            myTaskBar.BringToFront()
        ElseIf TargetWindow Is myFolder2 Then
            myTaskBar.TaskButton2.Visible = True
            myTaskBar.TaskTitle2.Visible = True
            myTaskBar.TaskButton1.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskButton2.Image = myTaskBar.TaskButtonImages.Images(0)
            myTaskBar.TaskButton3.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskTitle1.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle2.BackColor = Color.FromArgb(24, 81, 189)
            myTaskBar.TaskTitle3.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle2.Text = PathToBeOpened
            myDesktop.BringToFront()
            mySettings.BringToFront()
            myFolder3.BringToFront()
            myFolder1.BringToFront()
            myFolder2.BringToFront()
            myMyComputer.BringToFront()
            myStartMenu.BringToFront()
            myTaskBar.BringToFront()
        ElseIf TargetWindow Is myFolder3 Then
            myTaskBar.TaskButton3.Visible = True
            myTaskBar.TaskTitle3.Visible = True
            myTaskBar.TaskButton1.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskButton2.Image = myTaskBar.TaskButtonImages.Images(1)
            myTaskBar.TaskButton3.Image = myTaskBar.TaskButtonImages.Images(0)
            myTaskBar.TaskTitle1.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle2.BackColor = Color.FromArgb(57, 130, 247)
            myTaskBar.TaskTitle3.BackColor = Color.FromArgb(24, 81, 189)
            myTaskBar.TaskTitle3.Text = PathToBeOpened
            myDesktop.BringToFront()
            mySettings.BringToFront()
            myFolder2.BringToFront()
            myFolder1.BringToFront()
            myFolder3.BringToFront()
            myMyComputer.BringToFront()
            myStartMenu.BringToFront()
            myTaskBar.BringToFront()
        End If

        ' The detail labels repeat the title, and the menu is revalidated and the taskbar buttons
        ' relaid out after every open, including My Computer and Recycle Bin.
        TargetWindow.lblName.Text = TargetWindow.lblTitle.Text
        TargetWindow.lblType.Text = "File Folder"
        TargetWindow.ValidateMenu()

        'manage taskdock
        myTaskBar.ReLocateButtons()

    End Sub

    ''' <summary>
    ''' Returns to the bare desktop: the folder windows and My Computer are hidden and the start
    ''' menu closed, while the taskbar buttons of open windows and the settings panel are left as
    ''' they are.
    ''' </summary>
    Public Sub ShowDesktop()
        myDesktop.Visible = True
        myDesktop.DeselectAllIcons()
        myMyComputer.Visible = False
        myStartMenu.Visible = False
        myTaskBar.StartButton.Image = myTaskBar.StartButtonImages.Images(0)
        myFolder1.Visible = False
        myFolder2.Visible = False
        myFolder3.Visible = False

        ' Positions are stored as "Left,Top" text such as "12,40". Only a key that reads back
        ' empty is seeded, so this method never overwrites a position that is already saved.
        If myDesktop.IconPosition.GetValue("Applications") = "" Then
            myDesktop.IconPosition.SetValue("Applications", myDesktop.ApplicationsIcon.Left.ToString + "," + myDesktop.ApplicationsIcon.Top.ToString)
        End If
        If myDesktop.IconPosition.GetValue("Games") = "" Then
            myDesktop.IconPosition.SetValue("Games", myDesktop.GamesIcon.Left.ToString + "," + myDesktop.GamesIcon.Top.ToString)
        End If
        If myDesktop.IconPosition.GetValue("InternetExplorer") = "" Then
            myDesktop.IconPosition.SetValue("InternetExplorer", myDesktop.InternetIcon.Left.ToString + "," + myDesktop.InternetIcon.Top.ToString)
        End If
        If myDesktop.IconPosition.GetValue("MyComputer") = "" Then
            myDesktop.IconPosition.SetValue("MyComputer", myDesktop.MyComputerIcon.Left.ToString + "," + myDesktop.MyComputerIcon.Top.ToString)
        End If
        If myDesktop.IconPosition.GetValue("MyDocuments") = "" Then
            myDesktop.IconPosition.SetValue("MyDocuments", myDesktop.MyDocumentsIcon.Left.ToString + "," + myDesktop.MyDocumentsIcon.Top.ToString)
        End If
        If myDesktop.IconPosition.GetValue("RecycleBin") = "" Then
            myDesktop.IconPosition.SetValue("RecycleBin", myDesktop.RecycleBinIcon.Left.ToString + "," + myDesktop.RecycleBinIcon.Top.ToString)
        End If
    End Sub

    Public Sub AddShortcutsToDesktop()
        'check if the desktop folder exists, if not, create
        If Not Directory.Exists(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) + "\Desktop") Then
            Directory.CreateDirectory(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) + "\Desktop")
        End If
        ' Shortcuts live in a Desktop folder beside the executable, created just above when absent
        ' so that GetFiles has a folder to read.
        Dim DesktopShortcuts() As FileInfo = New System.IO.DirectoryInfo(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) + "\Desktop").GetFiles()
        Dim ShortcutIcon As DesktopIcon
        Dim Position As String
        For Each theFile In DesktopShortcuts
            ' Each icon gets a control name of "di" plus a random number. Its label is the file
            ' name without the extension, so Notes.lnk becomes Notes, and that label is the key
            ' for its saved position.
            ShortcutIcon = New DesktopIcon("di" + New Random().Next().ToString())
            myDesktop.Controls.Add(ShortcutIcon)
            ShortcutIcon.Label = theFile.Name.Substring(0, theFile.Name.Length - theFile.Extension.Length)
            ' A shortcut without a saved position uses the desktop's current MouseX and MouseY.
            ' The text is parsed twice: trimming from the end until it ends in a comma gives Left
            ' ("120,45" to "120,"), and trimming from the start until it begins with a comma gives
            ' Top (",45"). The value must contain a comma, or the trim empties the string and
            ' Substring throws.
            Position = myDesktop.IconPosition.GetValue(ShortcutIcon.Label, myDesktop.MouseX.ToString + "," + myDesktop.MouseY.ToString)
            While Not Position.EndsWith(",")
                Position = Position.Substring(0, Position.Length - 1)
            End While
            ShortcutIcon.Left = Position.Substring(0, Position.Length - 1)
            Position = myDesktop.IconPosition.GetValue(ShortcutIcon.Label, myDesktop.MouseX.ToString + "," + myDesktop.MouseY.ToString)
            While Not Position.StartsWith(",")
                Position = Position.Substring(1)
            End While
            ShortcutIcon.Top = Position.Substring(1)
        Next
        DesktopShortcuts = Nothing
        ShortcutIcon = Nothing
        Position = Nothing
    End Sub

    Public Sub RearrangeShortcutsOnDesktop()
        Dim DesktopShortcuts() As FileInfo = New System.IO.DirectoryInfo(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) + "\Desktop").GetFiles()
        Dim Position As String
        ' Repositions the existing shortcut icons from IconPosition with the same comma parsing as
        ' AddShortcutsToDesktop; no icons are added or removed.
        For Each ShortcutIcon As DesktopIcon In myDesktop.ShorcutIcons
            Position = myDesktop.IconPosition.GetValue(ShortcutIcon.Label, myDesktop.MouseX.ToString + "," + myDesktop.MouseY.ToString)
            While Not Position.EndsWith(",")
                Position = Position.Substring(0, Position.Length - 1)
            End While
            ShortcutIcon.Left = Position.Substring(0, Position.Length - 1)
            Position = myDesktop.IconPosition.GetValue(ShortcutIcon.Label, myDesktop.MouseX.ToString + "," + myDesktop.MouseY.ToString)
            While Not Position.StartsWith(",")
                Position = Position.Substring(1)
            End While
            ShortcutIcon.Top = Position.Substring(1)
        Next

        ' Built-in icons default to "0,0", so one with no saved entry moves to the top-left corner
        ' of the desktop.
        Position = myDesktop.IconPosition.GetValue("MyDocuments", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.MyDocumentsIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("MyDocuments", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.MyDocumentsIcon.Top = Position.Substring(1)

        Position = myDesktop.IconPosition.GetValue("MyComputer", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.MyComputerIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("MyComputer", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.MyComputerIcon.Top = Position.Substring(1)

        Position = myDesktop.IconPosition.GetValue("RecycleBin", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.RecycleBinIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("RecycleBin", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.RecycleBinIcon.Top = Position.Substring(1)


        Position = myDesktop.IconPosition.GetValue("InternetExplorer", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.InternetIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("InternetExplorer", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.InternetIcon.Top = Position.Substring(1)


        Position = myDesktop.IconPosition.GetValue("Applications", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.ApplicationsIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("Applications", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.ApplicationsIcon.Top = Position.Substring(1)

        Position = myDesktop.IconPosition.GetValue("Games", "0,0")
        While Not Position.EndsWith(",")
            Position = Position.Substring(0, Position.Length - 1)
        End While
        myDesktop.GamesIcon.Left = Position.Substring(0, Position.Length - 1)
        Position = myDesktop.IconPosition.GetValue("Games", "0,0")
        While Not Position.StartsWith(",")
            Position = Position.Substring(1)
        End While
        myDesktop.GamesIcon.Top = Position.Substring(1)


        DesktopShortcuts = Nothing
        Position = Nothing

    End Sub

End Class
