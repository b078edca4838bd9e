<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartMenu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartMenu))
        Me.BackgroundImage = New System.Windows.Forms.PictureBox
        Me.TurnOff = New System.Windows.Forms.PictureBox
        Me.ControlPanelIcon = New System.Windows.Forms.PictureBox
        Me.InternetIcon = New System.Windows.Forms.PictureBox
        Me.WMPIcon = New System.Windows.Forms.PictureBox
        Me.MyDocumentsButton = New System.Windows.Forms.PictureBox
        Me.AllProgramsIcon = New System.Windows.Forms.PictureBox
        Me.AllProgramsContext = New System.Windows.Forms.ContextMenu
        Me.SuspendLayout()
        '
        'BackgroundImage
        '
        Me.BackgroundImage.Image = CType(resources.GetObject("BackgroundImage.Image"), System.Drawing.Image)
        Me.BackgroundImage.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundImage.Name = "BackgroundImage"
        Me.BackgroundImage.Size = New System.Drawing.Size(190, 225)
        Me.BackgroundImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'TurnOff
        '
        Me.TurnOff.Image = CType(resources.GetObject("TurnOff.Image"), System.Drawing.Image)
        Me.TurnOff.Location = New System.Drawing.Point(123, 205)
        Me.TurnOff.Name = "TurnOff"
        Me.TurnOff.Size = New System.Drawing.Size(66, 17)
        Me.TurnOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ControlPanelIcon
        '
        Me.ControlPanelIcon.Image = CType(resources.GetObject("ControlPanelIcon.Image"), System.Drawing.Image)
        Me.ControlPanelIcon.Location = New System.Drawing.Point(95, 114)
        Me.ControlPanelIcon.Name = "ControlPanelIcon"
        Me.ControlPanelIcon.Size = New System.Drawing.Size(92, 62)
        Me.ControlPanelIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'InternetIcon
        '
        Me.InternetIcon.Image = CType(resources.GetObject("InternetIcon.Image"), System.Drawing.Image)
        Me.InternetIcon.Location = New System.Drawing.Point(0, 33)
        Me.InternetIcon.Name = "InternetIcon"
        Me.InternetIcon.Size = New System.Drawing.Size(95, 22)
        Me.InternetIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'WMPIcon
        '
        Me.WMPIcon.Image = CType(resources.GetObject("WMPIcon.Image"), System.Drawing.Image)
        Me.WMPIcon.Location = New System.Drawing.Point(0, 78)
        Me.WMPIcon.Name = "WMPIcon"
        Me.WMPIcon.Size = New System.Drawing.Size(95, 22)
        Me.WMPIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MyDocumentsButton
        '
        Me.MyDocumentsButton.Image = CType(resources.GetObject("MyDocumentsButton.Image"), System.Drawing.Image)
        Me.MyDocumentsButton.Location = New System.Drawing.Point(95, 35)
        Me.MyDocumentsButton.Name = "MyDocumentsButton"
        Me.MyDocumentsButton.Size = New System.Drawing.Size(92, 47)
        Me.MyDocumentsButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'AllProgramsIcon
        '
        Me.AllProgramsIcon.Image = CType(resources.GetObject("AllProgramsIcon.Image"), System.Drawing.Image)
        Me.AllProgramsIcon.Location = New System.Drawing.Point(1, 188)
        Me.AllProgramsIcon.Name = "AllProgramsIcon"
        Me.AllProgramsIcon.Size = New System.Drawing.Size(92, 15)
        Me.AllProgramsIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'StartMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.AllProgramsIcon)
        Me.Controls.Add(Me.MyDocumentsButton)
        Me.Controls.Add(Me.WMPIcon)
        Me.Controls.Add(Me.InternetIcon)
        Me.Controls.Add(Me.ControlPanelIcon)
        Me.Controls.Add(Me.TurnOff)
        Me.Controls.Add(Me.BackgroundImage)
        Me.Name = "StartMenu"
        Me.Size = New System.Drawing.Size(190, 225)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundImage As System.Windows.Forms.PictureBox
    Friend WithEvents TurnOff As System.Windows.Forms.PictureBox
    Friend WithEvents ControlPanelIcon As System.Windows.Forms.PictureBox
    Friend WithEvents InternetIcon As System.Windows.Forms.PictureBox
    Friend WithEvents WMPIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MyDocumentsButton As System.Windows.Forms.PictureBox
    Friend WithEvents AllProgramsIcon As System.Windows.Forms.PictureBox
    Friend WithEvents AllProgramsContext As System.Windows.Forms.ContextMenu

End Class
