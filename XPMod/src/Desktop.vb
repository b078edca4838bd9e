' Runs a desktop surface with six fixed icons and any pasted shortcut icons. A click shows the
' icon's selected image, and with single-click activation it also runs the double-click action,
' which opens a named folder through MainForm or starts the browser. Every MouseDown on an icon or
' on the background stores the pointer in MouseX/MouseY. The move handlers use that as the grab
' offset, and the paste command uses it as the drop point. On release an icon is clamped inside
' the desktop and its "left,top" is written to the IconPosition registry key, while
' DeselectAllIcons runs before any selected image is set.
Imports System.Reflection.Assembly
Public Class Desktop
    ''' <summary>
    ''' Opened writable so the MouseUp and paste handlers can store positions. OpenSubKey returns
    ''' Nothing when the subkey does not exist, so those SetValue calls need the key to exist before
    ''' this form is created.
    ''' </summary>
    Public IconPosition As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\caltetec\XP Modification for Pocket PCs\Desktop", True)
    ''' <summary>
    ''' DeselectAllIcons walks this list and casts each element to DesktopIcon, so every entry must
    ''' be a DesktopIcon or the loop throws InvalidCastException.
    ''' </summary>
    Public ShorcutIcons As ArrayList = New ArrayList
    ''' <summary>
    ''' MouseX and MouseY are written only by GetMousePosition, and they hold the point of whichever
    ''' MouseDown came last. That point is relative to the control that was pressed: the icon itself
    ''' for icon presses, or the form for background presses.
    ''' </summary>
    Public MouseX As Integer
    Public MouseY As Integer

    Private Sub MyDocumentsIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyDocumentsIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            ' The VB "/" operator divides as Double, so the wide image list is chosen only when
            ' the screen's ratio is exactly 5:3. For example, 800x480 gives the same Double as
            ' 500/300 and picks the wide list, while 640x480 (about 1.33) falls to the standard
            ' list.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                MyDocumentsIcon.Image = SelectedIconWideImageList.Images(0)
            Else
                MyDocumentsIcon.Image = SelectedIconImageList.Images(0)
            End If
        Else
            MyDocumentsIcon.Image = SelectedIconClassicImageList.Images(0)
        End If
        ' With single-click activation, the double-click handler is called directly. It ignores
        ' its sender and e, so passing Nothing is enough.
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            MyDocumentsIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub MyDocumentsIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyDocumentsIcon.DoubleClick
        ' The target folder is chosen by the name string, and the slot comes from
        ' MainForm.FirstFreeFolder at the moment of the click.
        MainForm.OpenFolder("My Documents", MainForm.FirstFreeFolder, False, False, False)
    End Sub

    Private Sub MyComputerIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyComputerIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                MyComputerIcon.Image = SelectedIconWideImageList.Images(1)
            Else
                MyComputerIcon.Image = SelectedIconImageList.Images(1)
            End If
        Else
            MyComputerIcon.Image = SelectedIconClassicImageList.Images(1)
        End If
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            MyComputerIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub MyComputerIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyComputerIcon.DoubleClick
        MainForm.OpenFolder("My Computer", MainForm.FirstFreeFolder, False, False, False)
    End Sub

    Private Sub RecycleBinIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecycleBinIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                RecycleBinIcon.Image = SelectedIconWideImageList.Images(2)
            Else
                RecycleBinIcon.Image = SelectedIconImageList.Images(2)
            End If
        Else
            RecycleBinIcon.Image = SelectedIconClassicImageList.Images(2)
        End If
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            RecycleBinIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub RecycleBinIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecycleBinIcon.DoubleClick
        MainForm.OpenFolder("Recycle Bin", MainForm.FirstFreeFolder, False, False, False)
    End Sub

    Private Sub InternetIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InternetIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                ' In XP style the Internet icon's images live at index 0 of the separate "2"
                ' lists. In classic style they sit at index 3 of the shared classic list, as in
                ' DeselectAllIcons.
                InternetIcon.Image = SelectedIconWideImageList2.Images(0)
            Else
                InternetIcon.Image = SelectedIconImageList2.Images(0)
            End If
        Else
            InternetIcon.Image = SelectedIconClassicImageList.Images(3)
        End If
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            InternetIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub InternetIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles InternetIcon.DoubleClick
        ' Starts the browser with an empty argument string. If the executable cannot be started,
        ' the exception from Process.Start leaves this handler, because nothing here catches it.
        Process.Start("\windows\iexplore.exe", "")
    End Sub

    Private Sub ApplicationsIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplicationsIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                ApplicationsIcon.Image = SelectedIconWideImageList.Images(4)
            Else
                ApplicationsIcon.Image = SelectedIconImageList.Images(4)
            End If
        Else
            ApplicationsIcon.Image = SelectedIconClassicImageList.Images(4)
        End If
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            ApplicationsIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub ApplicationsIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplicationsIcon.DoubleClick
        MainForm.OpenFolder("Applications", MainForm.FirstFreeFolder, False, False, False)
    End Sub

    Private Sub GamesIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GamesIcon.Click
        DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                GamesIcon.Image = SelectedIconWideImageList.Images(5)
            Else
                GamesIcon.Image = SelectedIconImageList.Images(5)
            End If
        Else
            GamesIcon.Image = SelectedIconClassicImageList.Images(5)
        End If
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            GamesIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub GamesIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GamesIcon.DoubleClick
        MainForm.OpenFolder("Games", MainForm.FirstFreeFolder, False, False, False)
    End Sub

    Private Sub PictureNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureNormal.Click
        ' Clicking the background picture or the form itself (through Desktop_Click) hands control
        ' to MainForm.ShowDesktop.
        MainForm.ShowDesktop()
    End Sub

    Private Sub Desktop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        PictureNormal_Click(Nothing, Nothing)
    End Sub

    Private Sub ApplicationsIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ApplicationsIcon.MouseDown
        ' Records the grab point inside the icon so the MouseMove handler can measure how far the
        ' pointer has moved.
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub ApplicationsIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ApplicationsIcon.MouseMove
        ' Only a pressed pointer drags: unlike the device's stylus, a mouse also moves unpressed.
        If e.Button <> MouseButtons.Left Then Return
        ' Dragging happens only in classic style with Lock Icons unchecked. In XP style, or when
        ' locked, a press-and-move leaves the icon where it is.
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            ' The icon shifts by the pointer's movement relative to the grab point. Grabbed at
            ' (10,5), a move to local (14,7) adds 4 to Left and 2 to Top. Because the icon follows
            ' the pointer, the local point returns to the grab point, so MouseX/MouseY need no
            ' update during the drag.
            ApplicationsIcon.Left = ApplicationsIcon.Left - (MouseX - e.X)
            ApplicationsIcon.Top = ApplicationsIcon.Top - (MouseY - e.Y)
            ' Raises the dragged icon so it is drawn above any icon it passes over.
            ApplicationsIcon.BringToFront()
        End If
    End Sub

    Private Sub GamesIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GamesIcon.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub GamesIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GamesIcon.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            GamesIcon.Left = GamesIcon.Left - (MouseX - e.X)
            GamesIcon.Top = GamesIcon.Top - (MouseY - e.Y)
            GamesIcon.BringToFront()
        End If
    End Sub

    Private Sub InternetIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InternetIcon.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub InternetIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InternetIcon.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            InternetIcon.Left = InternetIcon.Left - (MouseX - e.X)
            InternetIcon.Top = InternetIcon.Top - (MouseY - e.Y)
            InternetIcon.BringToFront()
        End If
    End Sub

    Private Sub MyComputerIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyComputerIcon.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub MyComputerIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyComputerIcon.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            MyComputerIcon.Left = MyComputerIcon.Left - (MouseX - e.X)
            MyComputerIcon.Top = MyComputerIcon.Top - (MouseY - e.Y)
            MyComputerIcon.BringToFront()
        End If
    End Sub

    Private Sub MyDocumentsIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyDocumentsIcon.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub MyDocumentsIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyDocumentsIcon.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            MyDocumentsIcon.Left = MyDocumentsIcon.Left - (MouseX - e.X)
            MyDocumentsIcon.Top = MyDocumentsIcon.Top - (MouseY - e.Y)
            MyDocumentsIcon.BringToFront()
        End If
    End Sub

    Private Sub RecycleBinIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecycleBinIcon.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub RecycleBinIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecycleBinIcon.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not mnuLockIcons.Checked Then
            RecycleBinIcon.Left = RecycleBinIcon.Left - (MouseX - e.X)
            RecycleBinIcon.Top = RecycleBinIcon.Top - (MouseY - e.Y)
            RecycleBinIcon.BringToFront()
        End If
    End Sub

    Private Sub ApplicationsIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ApplicationsIcon.MouseUp
        ' This is an integer scale from screen height, with VB rounding the Double result when it
        ' converts to Integer. A height of 320 gives 1.33, rounded to 1, and a height of 480 gives
        ' 2. It scales the 41x35 icon footprint used in the clamp below.
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If ApplicationsIcon.Left < 0 Then
            ApplicationsIcon.Left = 0
        ElseIf ApplicationsIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            ApplicationsIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If ApplicationsIcon.Top < 0 Then
            ApplicationsIcon.Top = 0
        ElseIf ApplicationsIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            ApplicationsIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        ' Saves the clamped position as "left,top" under the icon's value name. This runs on every
        ' release, even when the drag was blocked by the style or lock check, so an unmoved icon
        ' simply rewrites its current position.
        IconPosition.SetValue("Applications", ApplicationsIcon.Left.ToString & "," & ApplicationsIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub GamesIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GamesIcon.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If GamesIcon.Left < 0 Then
            GamesIcon.Left = 0
        ElseIf GamesIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            GamesIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If GamesIcon.Top < 0 Then
            GamesIcon.Top = 0
        ElseIf GamesIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            GamesIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        IconPosition.SetValue("Games", GamesIcon.Left.ToString & "," & GamesIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub InternetIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InternetIcon.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If InternetIcon.Left < 0 Then
            InternetIcon.Left = 0
        ElseIf InternetIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            InternetIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If InternetIcon.Top < 0 Then
            InternetIcon.Top = 0
        ElseIf InternetIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            InternetIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        ' Each icon's registry value name is fixed per handler and differs from the folder caption
        ' ("InternetExplorer", "MyComputer", "MyDocuments", "RecycleBin").
        IconPosition.SetValue("InternetExplorer", InternetIcon.Left.ToString & "," & InternetIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub MyComputerIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyComputerIcon.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If MyComputerIcon.Left < 0 Then
            MyComputerIcon.Left = 0
        ElseIf MyComputerIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            MyComputerIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If MyComputerIcon.Top < 0 Then
            MyComputerIcon.Top = 0
        ElseIf MyComputerIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            MyComputerIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        IconPosition.SetValue("MyComputer", MyComputerIcon.Left.ToString & "," & MyComputerIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub MyDocumentsIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyDocumentsIcon.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If MyDocumentsIcon.Left < 0 Then
            MyDocumentsIcon.Left = 0
        ElseIf MyDocumentsIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            MyDocumentsIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If MyDocumentsIcon.Top < 0 Then
            MyDocumentsIcon.Top = 0
        ElseIf MyDocumentsIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            MyDocumentsIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        IconPosition.SetValue("MyDocuments", MyDocumentsIcon.Left.ToString & "," & MyDocumentsIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub RecycleBinIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecycleBinIcon.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If RecycleBinIcon.Left < 0 Then
            RecycleBinIcon.Left = 0
        ElseIf RecycleBinIcon.Left > MainForm.myDesktop.Width - (41 * n) Then
            RecycleBinIcon.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If RecycleBinIcon.Top < 0 Then
            RecycleBinIcon.Top = 0
        ElseIf RecycleBinIcon.Top > MainForm.myDesktop.Height - (35 * n) Then
            RecycleBinIcon.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        IconPosition.SetValue("RecycleBin", RecycleBinIcon.Left.ToString & "," & RecycleBinIcon.Top.ToString)
        n = Nothing
    End Sub

    Private Sub mnuPasteShortcut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPasteShortcut.Click
        ' Creates the shortcut file in a Desktop folder beside the running assembly, named after
        ' MainForm.FileToBeOperated. A StreamWriter on an existing path overwrites that file.
        Dim Shortcut As IO.StreamWriter = New IO.StreamWriter(IO.Path.GetDirectoryName(GetExecutingAssembly.Location) & "\Desktop\" & MainForm.FileToBeOperated & ".lnk")
        ' Writes the target's character count, then "#", then the target in double quotes. A
        ' target of \Windows\a.exe (14 characters) is written as 14#"\Windows\a.exe".
        Shortcut.WriteLine(MainForm.FileAddressToBeOperated.Length.ToString & "#" & Chr(34) & MainForm.FileAddressToBeOperated & Chr(34))
        Shortcut.Close()
        Shortcut = Nothing

        ' The control name is "di" followed by a fresh Random value. It has no link to the label
        ' or file name.
        Dim Icon As DesktopIcon = New DesktopIcon("di" & New Random().Next.ToString)
        Me.Controls.Add(Icon)
        Icon.Label = MainForm.FileToBeOperated
        ' The new icon is placed at the last stored MouseDown point. For a paste from the
        ' background menu, that point is the form-relative press that opened the menu.
        Icon.Left = MouseX
        Icon.Top = MouseY
        ' The shortcut's position is stored under its label, the same way the fixed icons store
        ' theirs under their value names.
        IconPosition.SetValue(Icon.Label, Icon.Left.ToString & "," & Icon.Top.ToString)
        Icon.BringToFront()
        Icon = Nothing
    End Sub

    Private Sub DesktopContext_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles DesktopContext.Popup
        ' Before the context menu is shown, MainForm.myFolder1.ValidateMenu runs.
        MainForm.myFolder1.ValidateMenu()
    End Sub

    Private Sub Desktop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        GetMousePosition(e.X, e.Y)
    End Sub

    Private Sub mnuLockIcons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLockIcons.Click
        ' Flips the lock state. Every icon's MouseMove handler reads mnuLockIcons.Checked to
        ' decide whether it may drag.
        If mnuLockIcons.Checked Then
            mnuLockIcons.Checked = False
        Else
            mnuLockIcons.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Friend so other forms in the assembly can clear the desktop selection. It uses the same
    ''' style and 5:3 aspect test as the click handlers to pick matching normal images. Pasted
    ''' shortcut icons are reset only in classic style.
    ''' </summary>
    Friend Sub DeselectAllIcons()
        If MainForm.mySettings.rdbXPStyle.Checked Then
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = 500 / 300 Then
                MyDocumentsIcon.Image = NormalIconWideImageList.Images(0)
                MyComputerIcon.Image = NormalIconWideImageList.Images(1)
                RecycleBinIcon.Image = NormalIconWideImageList.Images(2)
                InternetIcon.Image = NormalIconWideImageList2.Images(0)
                ApplicationsIcon.Image = NormalIconWideImageList.Images(4)
                GamesIcon.Image = NormalIconWideImageList.Images(5)
            Else
                MyDocumentsIcon.Image = NormalIconImageList.Images(0)
                MyComputerIcon.Image = NormalIconImageList.Images(1)
                RecycleBinIcon.Image = NormalIconImageList.Images(2)
                InternetIcon.Image = NormalIconImageList2.Images(0)
                ApplicationsIcon.Image = NormalIconImageList.Images(4)
                GamesIcon.Image = NormalIconImageList.Images(5)
            End If
        Else
            MyDocumentsIcon.Image = NormalIconClassicImageList.Images(0)
            MyComputerIcon.Image = NormalIconClassicImageList.Images(1)
            RecycleBinIcon.Image = NormalIconClassicImageList.Images(2)
            InternetIcon.Image = NormalIconClassicImageList.Images(3)
            ApplicationsIcon.Image = NormalIconClassicImageList.Images(4)
            GamesIcon.Image = NormalIconClassicImageList.Images(5)
            ' Asks every shortcut icon in ShorcutIcons to drop its selected look.
            For Each Icon As DesktopIcon In ShorcutIcons
                Icon.DeselectIcon()
            Next
        End If
    End Sub

    ''' <summary>
    ''' This is the only writer of MouseX/MouseY, and it stores the coordinates exactly as the
    ''' MouseDown event reported them, relative to the control that raised the event.
    ''' </summary>
    Private Sub GetMousePosition(ByVal X As Integer, ByVal Y As Integer)
        MouseX = X
        MouseY = Y
    End Sub
End Class
