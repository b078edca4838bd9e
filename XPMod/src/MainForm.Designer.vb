<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.inpKeyboard = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.myStartMenu = New XP_Mod.StartMenu()
        Me.myTaskBar = New XP_Mod.TaskBar()
        Me.mySettings = New XP_Mod.Settings()
        Me.myFolder1 = New XP_Mod.Folder()
        Me.myMyComputer = New XP_Mod.MyComputer()
        Me.myDesktop = New XP_Mod.Desktop()
        Me.TimerOrientation = New System.Windows.Forms.Timer()
        Me.myFolder2 = New XP_Mod.Folder()
        Me.myFolder3 = New XP_Mod.Folder()
        Me.TimerTrail = New System.Windows.Forms.Timer()
        Me.SuspendLayout()
        '
        'myStartMenu
        '
        Me.myStartMenu.Location = New System.Drawing.Point(0, 0)
        Me.myStartMenu.Name = "myStartMenu"
        Me.myStartMenu.Size = New System.Drawing.Size(190, 225)
        Me.myStartMenu.TabIndex = 19
        Me.myStartMenu.Visible = False
        '
        'myTaskBar
        '
        Me.myTaskBar.Location = New System.Drawing.Point(0, 225)
        Me.myTaskBar.Name = "myTaskBar"
        Me.myTaskBar.Size = New System.Drawing.Size(320, 15)
        Me.myTaskBar.TabIndex = 11
        '
        'mySettings
        '
        Me.mySettings.BackColor = System.Drawing.Color.White
        Me.mySettings.Location = New System.Drawing.Point(0, 0)
        Me.mySettings.Name = "mySettings"
        Me.mySettings.Size = New System.Drawing.Size(320, 240)
        Me.mySettings.TabIndex = 20
        Me.mySettings.Visible = False
        '
        'myFolder1
        '
        Me.myFolder1.Location = New System.Drawing.Point(0, 0)
        Me.myFolder1.Name = "myFolder1"
        Me.myFolder1.Size = New System.Drawing.Size(320, 225)
        Me.myFolder1.TabIndex = 18
        Me.myFolder1.Visible = False
        '
        'myMyComputer
        '
        Me.myMyComputer.Location = New System.Drawing.Point(0, 0)
        Me.myMyComputer.Name = "myMyComputer"
        Me.myMyComputer.Size = New System.Drawing.Size(320, 225)
        Me.myMyComputer.TabIndex = 17
        Me.myMyComputer.Visible = False
        '
        'myDesktop
        '
        Me.myDesktop.Location = New System.Drawing.Point(0, 0)
        Me.myDesktop.Name = "myDesktop"
        Me.myDesktop.Size = New System.Drawing.Size(320, 225)
        Me.myDesktop.TabIndex = 16
        '
        'TimerOrientation
        '
        Me.TimerOrientation.Enabled = True
        Me.TimerOrientation.Interval = 1000
        '
        'myFolder2
        '
        Me.myFolder2.Location = New System.Drawing.Point(0, 0)
        Me.myFolder2.Name = "myFolder2"
        Me.myFolder2.Size = New System.Drawing.Size(320, 225)
        Me.myFolder2.TabIndex = 21
        Me.myFolder2.Visible = False
        '
        'myFolder3
        '
        Me.myFolder3.Location = New System.Drawing.Point(0, 0)
        Me.myFolder3.Name = "myFolder3"
        Me.myFolder3.Size = New System.Drawing.Size(320, 225)
        Me.myFolder3.TabIndex = 22
        Me.myFolder3.Visible = False
        '
        'TimerTrail
        '
        Me.TimerTrail.Interval = 30000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(320, 240)
        Me.Controls.Add(Me.myStartMenu)
        Me.Controls.Add(Me.myTaskBar)
        Me.Controls.Add(Me.mySettings)
        Me.Controls.Add(Me.myFolder1)
        Me.Controls.Add(Me.myMyComputer)
        Me.Controls.Add(Me.myDesktop)
        Me.Controls.Add(Me.myFolder3)
        Me.Controls.Add(Me.myFolder2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "MainForm"
        Me.Text = "caltetec Windows XP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myTaskBar As XP_Mod.TaskBar
    Friend WithEvents myDesktop As XP_Mod.Desktop
    Friend WithEvents myMyComputer As XP_Mod.MyComputer
    Friend WithEvents myFolder1 As XP_Mod.Folder
    Friend WithEvents myStartMenu As XP_Mod.StartMenu
    Friend WithEvents mySettings As XP_Mod.Settings
    Friend WithEvents inpKeyboard As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TimerOrientation As System.Windows.Forms.Timer
    Friend WithEvents myFolder2 As XP_Mod.Folder
    Friend WithEvents myFolder3 As XP_Mod.Folder
    Friend WithEvents TimerTrail As System.Windows.Forms.Timer

End Class
