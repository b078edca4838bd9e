''' <summary>
''' Runs a timed splash sequence for the app. On load it records the current screen orientation,
''' rotates the screen according to a registry setting, and widens the layout for screens that are
''' not 4:3. TimerSplash then moves through three stages: a loading screen whose bar TimerLoad
''' slides, then a logon screen with labels and a startup sound, then MainForm. Each tick picks its
''' stage from which controls are visible, so those visibility flags are the sequence's state.
''' </summary>
Public Class SplashForm
    Public Shared WindowsSound As New System.Media.SoundPlayer
    ''' <summary>
    ''' Holds the orientation that was in effect before Load changes it.
    ''' </summary>
    Public Shared myPreviousScreenOrientation As Integer
    ''' <summary>
    ''' Opened writable. If the key is absent this is Nothing, and the GetValue calls in Load throw
    ''' into their Catch blocks.
    ''' </summary>
    Public Shared mySettingsPath As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\caltetec\XP Modification for Pocket PCs", True)

    Private Sub SplashForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myPreviousScreenOrientation = Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation
        Try
            ' Any stored value other than "Angle90" gives Angle270. A read failure falls back to
            ' Angle90.
            If (mySettingsPath.GetValue("ViewAngle") = "Angle90") Then
                Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle90
            Else
                Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle270
            End If
        Catch myEx As Exception
            Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle90
        End Try
        ' The check runs after rotation. For example, 320x240 gives a ratio of 4/3 and keeps the
        ' layout, while 400x240 gives 1.67 and triggers the wide layout.
        If Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Height <> 4 / 3 Then
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            tfLogo.Left = Me.Width - tfLogo.Width
            LoadingWindows.Left = LoadingWindows.Left * 1.25
            WindowsLogonWide.Left = 0
            WindowsLoadingWide.Left = 0
        End If
        Try
            ' The default "True" keeps the first stage. "False" skips straight to the loading
            ' stage, just as the first tick would.
            If mySettingsPath.GetValue("ShowBIOS", "True") = "False" Then
                WindowsLoading.Visible = True
                WindowsLoadingWide.Visible = True
                LoadingWindows.Visible = True
                TimerLoad.Enabled = True
                WindowsLoading.BringToFront()
                WindowsLoadingWide.BringToFront()
                LoadingWindows.BringToFront()
                TimerSplash.Interval = 4600
            End If
        Catch myEx As Exception

        End Try
    End Sub

    Private Sub TimerSplash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSplash.Tick
        If lblVersion.Visible = False And WindowsLoading.Visible = False Then
            WindowsLoading.Visible = True
            WindowsLoadingWide.Visible = True
            LoadingWindows.Visible = True
            TimerLoad.Enabled = True
            WindowsLoading.BringToFront()
            WindowsLoadingWide.BringToFront()
            LoadingWindows.BringToFront()
            TimerSplash.Interval = 4600
        ElseIf lblVersion.Visible = False Then
            TimerLoad.Enabled = False
            WindowsLogonWide.Visible = True
            WindowsLogon.Visible = True
            lblVersion.Visible = True
            lblTitle.Visible = True
            lblAuthors.Visible = True
            lblCompanyName.Visible = True
            WindowsLogon.BringToFront()
            WindowsLogonWide.BringToFront()
            lblVersion.BringToFront()
            lblTitle.BringToFront()
            lblAuthors.BringToFront()
            lblCompanyName.BringToFront()
            TimerSplash.Interval = 3000
            Try
                WindowsSound.SoundLocation = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) + "\Sounds\Startup.bik"
                WindowsSound.Play()
            Catch ex As Exception

            End Try
        Else
            TimerSplash.Enabled = False
            MainForm.Show()
            Me.Visible = False
        End If
    End Sub

    Private Sub TimerLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLoad.Tick
        ' The step scales with screen width. A width of 240 rounds 0.75 to 1 pixel per tick, and
        ' 480 gives 2.
        LoadingWindows.Left = LoadingWindows.Left + (1 * System.Math.Round((Screen.PrimaryScreen.Bounds.Width / 320)))
    End Sub
End Class
