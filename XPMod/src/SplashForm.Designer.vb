<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashForm))
        Me.TimerSplash = New System.Windows.Forms.Timer()
        Me.WindowsLogon = New System.Windows.Forms.PictureBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.StartupImageList = New System.Windows.Forms.ImageList()
        Me.tfLogo = New System.Windows.Forms.PictureBox()
        Me.lblBootUp = New System.Windows.Forms.Label()
        Me.WindowsLoading = New System.Windows.Forms.PictureBox()
        Me.LoadingWindows = New System.Windows.Forms.PictureBox()
        Me.TimerLoad = New System.Windows.Forms.Timer()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblAuthors = New System.Windows.Forms.Label()
        Me.WindowsLogonWide = New System.Windows.Forms.PictureBox()
        Me.WindowsLoadingWide = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'TimerSplash
        '
        Me.TimerSplash.Enabled = True
        Me.TimerSplash.Interval = 5000
        '
        'WindowsLogon
        '
        Me.WindowsLogon.Image = CType(resources.GetObject("WindowsLogon.Image"), System.Drawing.Image)
        Me.WindowsLogon.Location = New System.Drawing.Point(0, 0)
        Me.WindowsLogon.Name = "WindowsLogon"
        Me.WindowsLogon.Size = New System.Drawing.Size(320, 240)
        Me.WindowsLogon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.WindowsLogon.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(290, 13)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(25, 14)
        Me.lblVersion.Text = "v4.0"
        Me.lblVersion.Visible = False
        '
        'StartupImageList
        '
        Me.StartupImageList.ImageSize = New System.Drawing.Size(16, 16)
        '
        'tfLogo
        '
        Me.tfLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tfLogo.Image = CType(resources.GetObject("tfLogo.Image"), System.Drawing.Image)
        Me.tfLogo.Location = New System.Drawing.Point(220, 0)
        Me.tfLogo.Name = "tfLogo"
        Me.tfLogo.Size = New System.Drawing.Size(100, 100)
        Me.tfLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblBootUp
        '
        Me.lblBootUp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblBootUp.ForeColor = System.Drawing.Color.White
        Me.lblBootUp.Location = New System.Drawing.Point(3, 0)
        Me.lblBootUp.Name = "lblBootUp"
        Me.lblBootUp.Size = New System.Drawing.Size(211, 240)
        Me.lblBootUp.Text = "caltetec - BIOS v1.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Main Processor Testing : OK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mem" & _
            "ory Testing         : OK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "IDE Channel Master : None" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "IDE Channel Slave  : None" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Press DEL to enter SETUP"
        '
        'WindowsLoading
        '
        Me.WindowsLoading.Image = CType(resources.GetObject("WindowsLoading.Image"), System.Drawing.Image)
        Me.WindowsLoading.Location = New System.Drawing.Point(0, 0)
        Me.WindowsLoading.Name = "WindowsLoading"
        Me.WindowsLoading.Size = New System.Drawing.Size(320, 240)
        Me.WindowsLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.WindowsLoading.Visible = False
        '
        'LoadingWindows
        '
        Me.LoadingWindows.Image = CType(resources.GetObject("LoadingWindows.Image"), System.Drawing.Image)
        Me.LoadingWindows.Location = New System.Drawing.Point(132, 177)
        Me.LoadingWindows.Name = "LoadingWindows"
        Me.LoadingWindows.Size = New System.Drawing.Size(12, 5)
        Me.LoadingWindows.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LoadingWindows.Visible = False
        '
        'TimerLoad
        '
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(3, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(288, 29)
        Me.lblTitle.Text = "XP Modification for Pocket PCs"
        Me.lblTitle.Visible = False
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.lblCompanyName.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Regular)
        Me.lblCompanyName.ForeColor = System.Drawing.Color.White
        Me.lblCompanyName.Location = New System.Drawing.Point(0, 194)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(160, 46)
        Me.lblCompanyName.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "caltetec"
        Me.lblCompanyName.Visible = False
        '
        'lblAuthors
        '
        Me.lblAuthors.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuthors.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.lblAuthors.ForeColor = System.Drawing.Color.White
        Me.lblAuthors.Location = New System.Drawing.Point(160, 194)
        Me.lblAuthors.Name = "lblAuthors"
        Me.lblAuthors.Size = New System.Drawing.Size(160, 46)
        Me.lblAuthors.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tn. MelvoTo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Er. EldeTix"
        Me.lblAuthors.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAuthors.Visible = False
        '
        'WindowsLogonWide
        '
        Me.WindowsLogonWide.Image = CType(resources.GetObject("WindowsLogonWide.Image"), System.Drawing.Image)
        Me.WindowsLogonWide.Location = New System.Drawing.Point(-800, 0)
        Me.WindowsLogonWide.Name = "WindowsLogonWide"
        Me.WindowsLogonWide.Size = New System.Drawing.Size(400, 240)
        Me.WindowsLogonWide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.WindowsLogonWide.Visible = False
        '
        'WindowsLoadingWide
        '
        Me.WindowsLoadingWide.Image = CType(resources.GetObject("WindowsLoadingWide.Image"), System.Drawing.Image)
        Me.WindowsLoadingWide.Location = New System.Drawing.Point(-800, 0)
        Me.WindowsLoadingWide.Name = "WindowsLoadingWide"
        Me.WindowsLoadingWide.Size = New System.Drawing.Size(400, 240)
        Me.WindowsLoadingWide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.WindowsLoadingWide.Visible = False
        '
        'SplashForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(320, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblAuthors)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.WindowsLogon)
        Me.Controls.Add(Me.WindowsLogonWide)
        Me.Controls.Add(Me.LoadingWindows)
        Me.Controls.Add(Me.WindowsLoading)
        Me.Controls.Add(Me.WindowsLoadingWide)
        Me.Controls.Add(Me.lblBootUp)
        Me.Controls.Add(Me.tfLogo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.Text = "caltetec XP Mod for PPCs"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerSplash As System.Windows.Forms.Timer
    Friend WithEvents WindowsLogon As System.Windows.Forms.PictureBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents StartupImageList As System.Windows.Forms.ImageList
    Friend WithEvents tfLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblBootUp As System.Windows.Forms.Label
    Friend WithEvents WindowsLoading As System.Windows.Forms.PictureBox
    Friend WithEvents LoadingWindows As System.Windows.Forms.PictureBox
    Friend WithEvents TimerLoad As System.Windows.Forms.Timer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblAuthors As System.Windows.Forms.Label
    Friend WithEvents WindowsLogonWide As System.Windows.Forms.PictureBox
    Friend WithEvents WindowsLoadingWide As System.Windows.Forms.PictureBox
End Class
