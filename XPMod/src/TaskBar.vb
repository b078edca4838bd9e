''' <summary>
''' Drives a simulated taskbar on MainForm with a clock label, a start button that toggles the start
''' menu, and three task buttons, each paired with a title label. Each task button toggles its own
''' window. A light blue title (57,130,247) marks an inactive slot and a dark blue one (24,81,189)
''' marks the active slot. Clicking the active slot hides the folder windows and My Computer and
''' shows the desktop. Title clicks and background-image mouse events forward to the matching
''' handlers. Button positions change only when ReLocateButtons runs, so callers run it after
''' changing which task buttons are Visible.
''' </summary>
Public Class TaskBar
#Region "Time"

    ''' <summary>
    ''' Refreshes the clock text as hours and minutes on each tick. How often that happens depends
    ''' on the timer's Interval.
    ''' </summary>
    Private Sub TimeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeTimer.Tick
        Time.Text = Format(Now, "hh:mm")
    End Sub
#End Region
#Region "Start Button"
    ''' <summary>
    ''' Flips start menu visibility on each click. Image 0 shows while the menu is hidden and image
    ''' 1 while it is open, so the button picture follows the menu state.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        If MainForm.myStartMenu.Visible = True Then
            MainForm.myStartMenu.Visible = False
            StartButton.Image = StartButtonImages.Images.Item(0)
        Else
            MainForm.myStartMenu.Visible = True
            StartButton.Image = StartButtonImages.Images.Item(1)
        End If
    End Sub

#End Region
#Region "Mouse Interaction"
    ''' <summary>
    ''' Pressing the taskbar enlarges the clock to 8 pt, moves it to 2 px from the top and brings it
    ''' in front of sibling controls such as the battery indicator.
    ''' </summary>
    Private Sub TaskBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Time.Top = 2
        ' Keeps the old font so it can be disposed once the label has switched to the new one,
        ' since a new Font object is created on every press and release.
        Dim replacedFont As System.Drawing.Font = Time.Font
        Time.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Regular)
        replacedFont.Dispose()
        Time.BringToFront()
    End Sub

    ''' <summary>
    ''' Releasing restores the small 4 pt clock at about a third of the bar height. For example,
    ''' Height 30 gives 30*33/100 = 9.9, which rounds to 10. The battery icon and percentage are
    ''' then raised back above the clock.
    ''' </summary>
    Private Sub TaskBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Time.Top = Math.Round(Me.Height * 33 / 100)
        Dim replacedFont As System.Drawing.Font = Time.Font
        Time.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        replacedFont.Dispose()
        imgBattery.BringToFront()
        BatteryPercentage.BringToFront()
    End Sub
    ''' <summary>
    ''' Forwards presses on the background image control so the clock reacts as if the taskbar
    ''' itself were pressed. The target handler ignores its arguments, so Nothing is passed.
    ''' </summary>
    Private Sub BackgroundImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundImage.MouseDown
        TaskBar_MouseDown(Nothing, Nothing)
    End Sub


    Private Sub BackgroundImage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundImage.MouseUp
        TaskBar_MouseUp(Nothing, Nothing)
    End Sub
    Private Sub BackgroundImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundImage.Click

    End Sub
#End Region
#Region "TaskButton Click"
    ''' <summary>
    ''' The title's back color holds the toggle state. If it is light blue, slot 1 becomes active:
    ''' it shows the My Computer window when the title reads "My Computer", otherwise folder 1.
    ''' Folders 2 and 3 are hidden, button 1 gets image 0 and a dark title, and the others are
    ''' reset. If it is dark blue, all folders and My Computer are hidden, the desktop is shown, and
    ''' every button and title is reset.
    ''' </summary>
    Public Sub TaskButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskButton1.Click
        If MainForm.myTaskBar.TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247) Then
            If TaskTitle1.Text <> "My Computer" Then
                MainForm.myFolder1.Visible = True
            Else
                MainForm.myMyComputer.Visible = True
            End If
            MainForm.myFolder2.Visible = False
            MainForm.myFolder3.Visible = False
            TaskButton1.Image = TaskButtonImages.Images.Item(0)
            TaskButton2.Image = TaskButtonImages.Images.Item(1)
            TaskButton3.Image = TaskButtonImages.Images.Item(1)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(24, 81, 189)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            ' Each BringToFront puts its control on top, so this order sets the z-order from back
            ' to front. The desktop ends at the back, folder 1 sits just under the start menu, and
            ' the taskbar ends on top of everything.
            MainForm.myDesktop.BringToFront()
            MainForm.mySettings.BringToFront()
            MainForm.myMyComputer.BringToFront()
            MainForm.myFolder3.BringToFront()
            MainForm.myFolder2.BringToFront()
            MainForm.myFolder1.BringToFront()
            MainForm.myStartMenu.BringToFront()
            MainForm.myTaskBar.BringToFront()
        Else
            MainForm.myFolder1.Visible = False
            MainForm.myFolder2.Visible = False
            MainForm.myFolder3.Visible = False
            MainForm.myMyComputer.Visible = False
            MainForm.myDesktop.Visible = True
            TaskButton1.Image = TaskButtonImages.Images.Item(1)
            TaskButton2.Image = TaskButtonImages.Images.Item(1)
            TaskButton3.Image = TaskButtonImages.Images.Item(1)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as TaskButton1 but for slot 2. Here folder 1 is hidden before the slot 2 window
    ''' is shown, and folder 2 is raised last among the folders.
    ''' </summary>
    Public Sub TaskButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskButton2.Click
        If MainForm.myTaskBar.TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247) Then
            MainForm.myFolder1.Visible = False
            If TaskTitle2.Text <> "My Computer" Then
                MainForm.myFolder2.Visible = True
            Else
                MainForm.myMyComputer.Visible = True
            End If
            MainForm.myFolder3.Visible = False
            TaskButton1.Image = TaskButtonImages.Images.Item(1)
            TaskButton2.Image = TaskButtonImages.Images.Item(0)
            TaskButton3.Image = TaskButtonImages.Images.Item(1)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(24, 81, 189)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            MainForm.myDesktop.BringToFront()
            MainForm.mySettings.BringToFront()
            MainForm.myMyComputer.BringToFront()
            MainForm.myFolder3.BringToFront()
            MainForm.myFolder1.BringToFront()
            MainForm.myFolder2.BringToFront()
            MainForm.myStartMenu.BringToFront()
            MainForm.myTaskBar.BringToFront()
        Else
            MainForm.myFolder1.Visible = False
            MainForm.myFolder2.Visible = False
            MainForm.myFolder3.Visible = False
            MainForm.myMyComputer.Visible = False
            MainForm.myDesktop.Visible = True
            TaskButton1.Image = TaskButtonImages.Images.Item(1)
            TaskButton2.Image = TaskButtonImages.Images.Item(1)
            TaskButton3.Image = TaskButtonImages.Images.Item(1)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
        End If


    End Sub

    ''' <summary>
    ''' Same toggle for slot 3. It hides folders 1 and 2 and raises folder 3 last among the folders,
    ''' so it sits over the other windows and below the start menu.
    ''' </summary>
    Public Sub TaskButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskButton3.Click
        If MainForm.myTaskBar.TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247) Then
            MainForm.myFolder1.Visible = False
            MainForm.myFolder2.Visible = False
            If TaskTitle3.Text <> "My Computer" Then
                MainForm.myFolder3.Visible = True
            Else
                MainForm.myMyComputer.Visible = True
            End If
            TaskButton1.Image = TaskButtonImages.Images.Item(1)
            TaskButton2.Image = TaskButtonImages.Images.Item(1)
            TaskButton3.Image = TaskButtonImages.Images.Item(0)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(24, 81, 189)
            MainForm.myDesktop.BringToFront()
            MainForm.mySettings.BringToFront()
            MainForm.myMyComputer.BringToFront()
            MainForm.myFolder2.BringToFront()
            MainForm.myFolder1.BringToFront()
            MainForm.myFolder3.BringToFront()
            MainForm.myStartMenu.BringToFront()
            MainForm.myTaskBar.BringToFront()
        Else
            MainForm.myFolder1.Visible = False
            MainForm.myFolder2.Visible = False
            MainForm.myFolder3.Visible = False
            MainForm.myMyComputer.Visible = False
            MainForm.myDesktop.Visible = True
            TaskButton1.Image = TaskButtonImages.Images.Item(1)
            TaskButton2.Image = TaskButtonImages.Images.Item(1)
            TaskButton3.Image = TaskButtonImages.Images.Item(1)
            TaskTitle1.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle2.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
            TaskTitle3.BackColor = System.Drawing.Color.FromArgb(57, 130, 247)
        End If

    End Sub

    ''' <summary>
    ''' The title labels forward to their button handlers, so clicking the text behaves the same as
    ''' clicking the button image.
    ''' </summary>
    Private Sub TaskTitle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskTitle1.Click
        TaskButton1_Click(Nothing, Nothing)

    End Sub

    Private Sub TaskTitle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskTitle2.Click
        TaskButton2_Click(Nothing, Nothing)

    End Sub


    Private Sub TaskTitle3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskTitle3.Click
        TaskButton3_Click(Nothing, Nothing)

    End Sub

#End Region
    ''' <summary>
    ''' Lays out task buttons and titles left to right starting from slot 1, whose position is never
    ''' changed here. Each later visible slot goes 75 * multiplier pixels after the previous visible
    ''' one, so hidden slots leave no gap.
    ''' </summary>
    Public Sub ReLocateButtons()
        Dim VisibleButtons As Integer = 0
        Dim TaskButtonWidthMultiplier As Integer = 1
        ' The multiplier scales the 75-pixel spacing to the screen width, using a 320 divisor for
        ' 4:3 screens and 400 otherwise. The Double result is converted to Integer on assignment.
        ' For example, 1024x768 gives 1024/320 = 3.2, stored as 3, which makes the spacing 225 px.
        If Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Height = 4 / 3 Then
            TaskButtonWidthMultiplier = Screen.PrimaryScreen.Bounds.Width / 320
        Else
            TaskButtonWidthMultiplier = Screen.PrimaryScreen.Bounds.Width / 400
        End If
        ' VisibleButtons holds one decimal digit per button: hundreds for button 3, tens for button
        ' 2, ones for button 1. For example, only buttons 2 and 3 visible gives 110.
        If TaskButton3.Visible = True Then
            VisibleButtons += 100
        End If
        If TaskButton2.Visible = True Then
            VisibleButtons += 10
        End If

        If TaskButton1.Visible = True Then
            VisibleButtons += 1

        End If
        Select Case VisibleButtons
            ' With no buttons visible, or only button 1, nothing moves, since button 1 already
            ' sits at the start position.
            Case 0

            Case 1

            ' When only button 2 or only button 3 is visible, that button and its title take
            ' button 1's position.
            Case 10
                TaskButton2.Left = TaskButton1.Left
                TaskTitle2.Left = TaskTitle1.Left
            Case 11
                TaskButton2.Left = Math.Round(TaskButton1.Left + 75 * TaskButtonWidthMultiplier)
                TaskTitle2.Left = Math.Round(TaskTitle1.Left + 75 * TaskButtonWidthMultiplier)
            Case 100
                TaskButton3.Left = TaskButton1.Left
                TaskTitle3.Left = TaskTitle1.Left
            Case 101
                TaskButton3.Left = Math.Round(TaskButton1.Left + 75 * TaskButtonWidthMultiplier)
                TaskTitle3.Left = Math.Round(TaskTitle1.Left + 75 * TaskButtonWidthMultiplier)
            ' With buttons 2 and 3 visible, button 2 moves into slot 1's position and button 3
            ' goes one spacing step to its right.
            Case 110
                TaskButton2.Left = TaskButton1.Left
                TaskTitle2.Left = TaskTitle1.Left

                TaskButton3.Left = Math.Round(TaskButton1.Left + 75 * TaskButtonWidthMultiplier)
                TaskTitle3.Left = Math.Round(TaskTitle1.Left + 75 * TaskButtonWidthMultiplier)
            ' With all three visible and a multiplier of 3, button 2 lands 225 px right of button
            ' 1 and button 3 lands 450 px right, with the titles offset the same way from title 1.
            Case 111
                TaskButton2.Left = Math.Round(TaskButton1.Left + 75 * TaskButtonWidthMultiplier)
                TaskTitle2.Left = Math.Round(TaskTitle1.Left + 75 * TaskButtonWidthMultiplier)

                TaskButton3.Left = Math.Round(TaskButton1.Left + 75 * TaskButtonWidthMultiplier * 2)
                TaskTitle3.Left = Math.Round(TaskTitle1.Left + 75 * TaskButtonWidthMultiplier * 2)

        End Select
        VisibleButtons = 0
        TaskButtonWidthMultiplier = 0
    End Sub

End Class
