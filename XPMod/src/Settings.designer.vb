<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.BackgroundImage = New System.Windows.Forms.PictureBox
        Me.BackgroundImageWide = New System.Windows.Forms.PictureBox
        Me.SettingsTab = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.rdbSingleClickActivation = New System.Windows.Forms.RadioButton
        Me.rdbDoubleClickActivation = New System.Windows.Forms.RadioButton
        Me.chkShowBIOS = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdbMyDocsStorageCard = New System.Windows.Forms.RadioButton
        Me.rdbMyDocsMyDevice = New System.Windows.Forms.RadioButton
        Me.chkStartup = New System.Windows.Forms.CheckBox
        Me.tabView = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdbScreenAngle270 = New System.Windows.Forms.RadioButton
        Me.rdbScreenAngle90 = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rdbDefaultViewDetails = New System.Windows.Forms.RadioButton
        Me.rdbDefaultViewLarge = New System.Windows.Forms.RadioButton
        Me.rdbDefaultViewSmall = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.tabDesktop = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.rdbClassicStyle = New System.Windows.Forms.RadioButton
        Me.rdbXPStyle = New System.Windows.Forms.RadioButton
        Me.cmdApply = New System.Windows.Forms.Button
        Me.MenuBar = New System.Windows.Forms.PictureBox
        Me.SettingsTab.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabView.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabDesktop.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundImage
        '
        Me.BackgroundImage.Image = CType(resources.GetObject("BackgroundImage.Image"), System.Drawing.Image)
        Me.BackgroundImage.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundImage.Name = "BackgroundImage"
        Me.BackgroundImage.Size = New System.Drawing.Size(320, 225)
        Me.BackgroundImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'BackgroundImageWide
        '
        Me.BackgroundImageWide.Image = CType(resources.GetObject("BackgroundImageWide.Image"), System.Drawing.Image)
        Me.BackgroundImageWide.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundImageWide.Name = "BackgroundImageWide"
        Me.BackgroundImageWide.Size = New System.Drawing.Size(400, 225)
        Me.BackgroundImageWide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BackgroundImageWide.Visible = False
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.tabGeneral)
        Me.SettingsTab.Controls.Add(Me.tabView)
        Me.SettingsTab.Controls.Add(Me.tabDesktop)
        Me.SettingsTab.Dock = System.Windows.Forms.DockStyle.None
        Me.SettingsTab.Location = New System.Drawing.Point(106, 58)
        Me.SettingsTab.Name = "SettingsTab"
        Me.SettingsTab.SelectedIndex = 0
        Me.SettingsTab.Size = New System.Drawing.Size(214, 167)
        Me.SettingsTab.TabIndex = 15
        '
        'tabGeneral
        '
        Me.tabGeneral.AutoScroll = True
        Me.tabGeneral.Controls.Add(Me.Panel1)
        Me.tabGeneral.Controls.Add(Me.chkShowBIOS)
        Me.tabGeneral.Controls.Add(Me.Panel2)
        Me.tabGeneral.Controls.Add(Me.chkStartup)
        Me.tabGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(214, 144)
        Me.tabGeneral.Text = "General"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.rdbSingleClickActivation)
        Me.Panel1.Controls.Add(Me.rdbDoubleClickActivation)
        Me.Panel1.Location = New System.Drawing.Point(3, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(209, 76)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 20)
        Me.Label2.Text = "Desktop icons activation:"
        '
        'rdbSingleClickActivation
        '
        Me.rdbSingleClickActivation.Location = New System.Drawing.Point(3, 51)
        Me.rdbSingleClickActivation.Name = "rdbSingleClickActivation"
        Me.rdbSingleClickActivation.Size = New System.Drawing.Size(145, 20)
        Me.rdbSingleClickActivation.TabIndex = 6
        Me.rdbSingleClickActivation.TabStop = False
        Me.rdbSingleClickActivation.Text = "Single Click"
        '
        'rdbDoubleClickActivation
        '
        Me.rdbDoubleClickActivation.Checked = True
        Me.rdbDoubleClickActivation.Location = New System.Drawing.Point(3, 25)
        Me.rdbDoubleClickActivation.Name = "rdbDoubleClickActivation"
        Me.rdbDoubleClickActivation.Size = New System.Drawing.Size(155, 20)
        Me.rdbDoubleClickActivation.TabIndex = 5
        Me.rdbDoubleClickActivation.Text = "Double Click"
        '
        'chkShowBIOS
        '
        Me.chkShowBIOS.Checked = True
        Me.chkShowBIOS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowBIOS.Location = New System.Drawing.Point(7, 29)
        Me.chkShowBIOS.Name = "chkShowBIOS"
        Me.chkShowBIOS.Size = New System.Drawing.Size(144, 20)
        Me.chkShowBIOS.TabIndex = 3
        Me.chkShowBIOS.Text = "Show BIOS screen"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.rdbMyDocsStorageCard)
        Me.Panel2.Controls.Add(Me.rdbMyDocsMyDevice)
        Me.Panel2.Location = New System.Drawing.Point(3, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(209, 76)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 20)
        Me.Label1.Text = "My Documents location:"
        '
        'rdbMyDocsStorageCard
        '
        Me.rdbMyDocsStorageCard.Location = New System.Drawing.Point(3, 51)
        Me.rdbMyDocsStorageCard.Name = "rdbMyDocsStorageCard"
        Me.rdbMyDocsStorageCard.Size = New System.Drawing.Size(145, 20)
        Me.rdbMyDocsStorageCard.TabIndex = 6
        Me.rdbMyDocsStorageCard.TabStop = False
        Me.rdbMyDocsStorageCard.Text = "Storage Card"
        '
        'rdbMyDocsMyDevice
        '
        Me.rdbMyDocsMyDevice.Checked = True
        Me.rdbMyDocsMyDevice.Location = New System.Drawing.Point(3, 25)
        Me.rdbMyDocsMyDevice.Name = "rdbMyDocsMyDevice"
        Me.rdbMyDocsMyDevice.Size = New System.Drawing.Size(155, 20)
        Me.rdbMyDocsMyDevice.TabIndex = 5
        Me.rdbMyDocsMyDevice.Text = "My Device"
        '
        'chkStartup
        '
        Me.chkStartup.Location = New System.Drawing.Point(7, 3)
        Me.chkStartup.Name = "chkStartup"
        Me.chkStartup.Size = New System.Drawing.Size(118, 20)
        Me.chkStartup.TabIndex = 2
        Me.chkStartup.Text = "Start on startup"
        '
        'tabView
        '
        Me.tabView.AutoScroll = True
        Me.tabView.Controls.Add(Me.Panel4)
        Me.tabView.Controls.Add(Me.Panel3)
        Me.tabView.Location = New System.Drawing.Point(0, 0)
        Me.tabView.Name = "tabView"
        Me.tabView.Size = New System.Drawing.Size(206, 141)
        Me.tabView.Text = "View"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.rdbScreenAngle270)
        Me.Panel4.Controls.Add(Me.rdbScreenAngle90)
        Me.Panel4.Location = New System.Drawing.Point(3, 110)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(209, 79)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 20)
        Me.Label4.Text = "Screen Orientation:"
        '
        'rdbScreenAngle270
        '
        Me.rdbScreenAngle270.Location = New System.Drawing.Point(3, 53)
        Me.rdbScreenAngle270.Name = "rdbScreenAngle270"
        Me.rdbScreenAngle270.Size = New System.Drawing.Size(115, 20)
        Me.rdbScreenAngle270.TabIndex = 15
        Me.rdbScreenAngle270.TabStop = False
        Me.rdbScreenAngle270.Text = "Right Handed"
        '
        'rdbScreenAngle90
        '
        Me.rdbScreenAngle90.Checked = True
        Me.rdbScreenAngle90.Location = New System.Drawing.Point(3, 27)
        Me.rdbScreenAngle90.Name = "rdbScreenAngle90"
        Me.rdbScreenAngle90.Size = New System.Drawing.Size(115, 20)
        Me.rdbScreenAngle90.TabIndex = 14
        Me.rdbScreenAngle90.Text = "Left Handed"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rdbDefaultViewDetails)
        Me.Panel3.Controls.Add(Me.rdbDefaultViewLarge)
        Me.Panel3.Controls.Add(Me.rdbDefaultViewSmall)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(3, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(209, 104)
        '
        'rdbDefaultViewDetails
        '
        Me.rdbDefaultViewDetails.Checked = True
        Me.rdbDefaultViewDetails.Location = New System.Drawing.Point(3, 26)
        Me.rdbDefaultViewDetails.Name = "rdbDefaultViewDetails"
        Me.rdbDefaultViewDetails.Size = New System.Drawing.Size(97, 20)
        Me.rdbDefaultViewDetails.TabIndex = 22
        Me.rdbDefaultViewDetails.TabStop = False
        Me.rdbDefaultViewDetails.Text = "Details"
        '
        'rdbDefaultViewLarge
        '
        Me.rdbDefaultViewLarge.Location = New System.Drawing.Point(3, 78)
        Me.rdbDefaultViewLarge.Name = "rdbDefaultViewLarge"
        Me.rdbDefaultViewLarge.Size = New System.Drawing.Size(97, 20)
        Me.rdbDefaultViewLarge.TabIndex = 20
        Me.rdbDefaultViewLarge.TabStop = False
        Me.rdbDefaultViewLarge.Text = "Large Icon"
        '
        'rdbDefaultViewSmall
        '
        Me.rdbDefaultViewSmall.Location = New System.Drawing.Point(3, 52)
        Me.rdbDefaultViewSmall.Name = "rdbDefaultViewSmall"
        Me.rdbDefaultViewSmall.Size = New System.Drawing.Size(97, 20)
        Me.rdbDefaultViewSmall.TabIndex = 19
        Me.rdbDefaultViewSmall.TabStop = False
        Me.rdbDefaultViewSmall.Text = "Small Icon"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 20)
        Me.Label3.Text = "Default view of Windows Explorer:"
        '
        'tabDesktop
        '
        Me.tabDesktop.Controls.Add(Me.Panel5)
        Me.tabDesktop.Location = New System.Drawing.Point(0, 0)
        Me.tabDesktop.Name = "tabDesktop"
        Me.tabDesktop.Size = New System.Drawing.Size(214, 144)
        Me.tabDesktop.Text = "Desktop"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.rdbClassicStyle)
        Me.Panel5.Controls.Add(Me.rdbXPStyle)
        Me.Panel5.Location = New System.Drawing.Point(3, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(209, 141)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(30, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 20)
        Me.Label7.Text = "Looks old but functions more"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(30, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(174, 20)
        Me.Label6.Text = "Looks better but functions less"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 20)
        Me.Label5.Text = "Desktop Style:"
        '
        'rdbClassicStyle
        '
        Me.rdbClassicStyle.Location = New System.Drawing.Point(3, 73)
        Me.rdbClassicStyle.Name = "rdbClassicStyle"
        Me.rdbClassicStyle.Size = New System.Drawing.Size(151, 20)
        Me.rdbClassicStyle.TabIndex = 15
        Me.rdbClassicStyle.TabStop = False
        Me.rdbClassicStyle.Text = "Windows Classic Style"
        '
        'rdbXPStyle
        '
        Me.rdbXPStyle.Checked = True
        Me.rdbXPStyle.Location = New System.Drawing.Point(3, 27)
        Me.rdbXPStyle.Name = "rdbXPStyle"
        Me.rdbXPStyle.Size = New System.Drawing.Size(126, 20)
        Me.rdbXPStyle.TabIndex = 14
        Me.rdbXPStyle.Text = "Windows XP Style"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(0, 205)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(105, 20)
        Me.cmdApply.TabIndex = 21
        Me.cmdApply.Text = "Apply"
        '
        'MenuBar
        '
        Me.MenuBar.Image = CType(resources.GetObject("MenuBar.Image"), System.Drawing.Image)
        Me.MenuBar.Location = New System.Drawing.Point(0, 13)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(121, 11)
        Me.MenuBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.SettingsTab)
        Me.Controls.Add(Me.BackgroundImage)
        Me.Controls.Add(Me.BackgroundImageWide)
        Me.Name = "Settings"
        Me.Size = New System.Drawing.Size(320, 225)
        Me.SettingsTab.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tabView.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.tabDesktop.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundImage As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundImageWide As System.Windows.Forms.PictureBox
    Friend WithEvents SettingsTab As System.Windows.Forms.TabControl
    Friend WithEvents tabView As System.Windows.Forms.TabPage
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents chkStartup As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbMyDocsStorageCard As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMyDocsMyDevice As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rdbDefaultViewDetails As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDefaultViewLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDefaultViewSmall As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents MenuBar As System.Windows.Forms.PictureBox
    Friend WithEvents chkShowBIOS As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdbSingleClickActivation As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDoubleClickActivation As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdbScreenAngle270 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbScreenAngle90 As System.Windows.Forms.RadioButton
    Friend WithEvents tabDesktop As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rdbClassicStyle As System.Windows.Forms.RadioButton
    Friend WithEvents rdbXPStyle As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
