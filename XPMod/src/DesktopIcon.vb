''' <summary>
''' A shortcut on the desktop: the picture of a .lnk file with its label under it. It stands for
''' Desktop\&lt;Label&gt;.lnk beside the program, and is placed like the six built-in icons.
''' </summary>
Public Class DesktopIcon

    Public Sub New(ByVal IconName As String)
        InitializeComponent()
        Me.Name = IconName
        ' Image 14 of the folder windows' list is the .lnk picture.
        ShortcutPicture.Image = MainForm.myFolder1.LargeFolderIcon.Images(14)
        Visible = MainForm.mySettings.rdbClassicStyle.Checked
        MainForm.myDesktop.ShorcutIcons.Add(Me)
    End Sub

    Public Property Label() As String
        Get
            Return lblLabel.Text
        End Get
        Set(ByVal value As String)
            lblLabel.Text = value
        End Set
    End Property

    Public Sub DeselectIcon()
        lblLabel.BackColor = Me.BackColor
        ShortcutPicture.BackColor = Me.BackColor
    End Sub

    Private Sub DesktopIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, ShortcutPicture.Click, lblLabel.Click
        MainForm.myDesktop.DeselectAllIcons()
        lblLabel.BackColor = Color.FromArgb(10, 36, 106)
        ShortcutPicture.BackColor = Color.FromArgb(10, 36, 106)
        If MainForm.mySettings.rdbSingleClickActivation.Checked Then
            DesktopIcon_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Follows the shortcut as Folder.ContentList_ItemActivate does: the target is started, else
    ''' opened as a folder in a free window, else reported dead.
    ''' </summary>
    Private Sub DesktopIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, ShortcutPicture.DoubleClick, lblLabel.DoubleClick
        Dim reader As New IO.StreamReader(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\Desktop\" & Label & ".lnk")
        Dim linkTarget As String = reader.ReadLine()
        reader.Close()
        ' The line is the target's length, "#", then the target in quotes.
        linkTarget = linkTarget.Substring(linkTarget.LastIndexOf("#") + 1).Trim(Chr(34))
        Try
            Process.Start(linkTarget, "")
        Catch linkEx As Exception
            Try
                MainForm.OpenFolder(linkTarget, MainForm.FirstFreeFolder, False, False, False)
            Catch folderEx As Exception
                MsgBox("Dead shortcut!", MsgBoxStyle.Exclamation, "Error")
            End Try
        End Try
    End Sub

    Private Sub DesktopIcon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, ShortcutPicture.MouseDown, lblLabel.MouseDown
        MainForm.myDesktop.MouseX = e.X
        MainForm.myDesktop.MouseY = e.Y
    End Sub

    Private Sub DesktopIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, ShortcutPicture.MouseMove, lblLabel.MouseMove
        ' Only a pressed pointer drags: unlike the device's stylus, a mouse also moves unpressed.
        If e.Button <> MouseButtons.Left Then Return
        If MainForm.mySettings.rdbClassicStyle.Checked And Not MainForm.myDesktop.mnuLockIcons.Checked Then
            Me.Left = Me.Left - (MainForm.myDesktop.MouseX - e.X)
            Me.Top = Me.Top - (MainForm.myDesktop.MouseY - e.Y)
            Me.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the icon on the desktop and stores "Left,Top" under its label, as the built-in icons do.
    ''' </summary>
    Private Sub DesktopIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, ShortcutPicture.MouseUp, lblLabel.MouseUp
        Dim n As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 240
        If Me.Left < 0 Then
            Me.Left = 0
        ElseIf Me.Left > MainForm.myDesktop.Width - (41 * n) Then
            Me.Left = MainForm.myDesktop.Width - (41 * n)
        End If
        If Me.Top < 0 Then
            Me.Top = 0
        ElseIf Me.Top > MainForm.myDesktop.Height - (35 * n) Then
            Me.Top = MainForm.myDesktop.Height - (35 * n)
        End If
        MainForm.myDesktop.IconPosition.SetValue(Label, Me.Left.ToString & "," & Me.Top.ToString)
    End Sub
End Class
