<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Desktop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desktop))
        Me.PictureNormal = New System.Windows.Forms.PictureBox
        Me.MyComputerIcon = New System.Windows.Forms.PictureBox
        Me.MyDocumentsIcon = New System.Windows.Forms.PictureBox
        Me.RecycleBinIcon = New System.Windows.Forms.PictureBox
        Me.GamesIcon = New System.Windows.Forms.PictureBox
        Me.ApplicationsIcon = New System.Windows.Forms.PictureBox
        Me.InternetIcon = New System.Windows.Forms.PictureBox
        Me.NormalIconImageList = New System.Windows.Forms.ImageList
        Me.SelectedIconImageList = New System.Windows.Forms.ImageList
        Me.NormalIconImageList2 = New System.Windows.Forms.ImageList
        Me.SelectedIconImageList2 = New System.Windows.Forms.ImageList
        Me.NormalIconWideImageList = New System.Windows.Forms.ImageList
        Me.SelectedIconWideImageList = New System.Windows.Forms.ImageList
        Me.NormalIconWideImageList2 = New System.Windows.Forms.ImageList
        Me.SelectedIconWideImageList2 = New System.Windows.Forms.ImageList
        Me.NormalIconClassicImageList = New System.Windows.Forms.ImageList
        Me.SelectedIconClassicImageList = New System.Windows.Forms.ImageList
        Me.DesktopContext = New System.Windows.Forms.ContextMenu
        Me.mnuPasteShortcut = New System.Windows.Forms.MenuItem
        Me.mnuLockIcons = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'PictureNormal
        '
        Me.PictureNormal.Image = CType(resources.GetObject("PictureNormal.Image"), System.Drawing.Image)
        Me.PictureNormal.Location = New System.Drawing.Point(0, 0)
        Me.PictureNormal.Name = "PictureNormal"
        Me.PictureNormal.Size = New System.Drawing.Size(320, 225)
        Me.PictureNormal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MyComputerIcon
        '
        Me.MyComputerIcon.Image = CType(resources.GetObject("MyComputerIcon.Image"), System.Drawing.Image)
        Me.MyComputerIcon.Location = New System.Drawing.Point(0, 36)
        Me.MyComputerIcon.Name = "MyComputerIcon"
        Me.MyComputerIcon.Size = New System.Drawing.Size(41, 29)
        Me.MyComputerIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MyDocumentsIcon
        '
        Me.MyDocumentsIcon.BackColor = System.Drawing.Color.Transparent
        Me.MyDocumentsIcon.Image = CType(resources.GetObject("MyDocumentsIcon.Image"), System.Drawing.Image)
        Me.MyDocumentsIcon.Location = New System.Drawing.Point(0, 0)
        Me.MyDocumentsIcon.Name = "MyDocumentsIcon"
        Me.MyDocumentsIcon.Size = New System.Drawing.Size(41, 29)
        Me.MyDocumentsIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'RecycleBinIcon
        '
        Me.RecycleBinIcon.Image = CType(resources.GetObject("RecycleBinIcon.Image"), System.Drawing.Image)
        Me.RecycleBinIcon.Location = New System.Drawing.Point(0, 75)
        Me.RecycleBinIcon.Name = "RecycleBinIcon"
        Me.RecycleBinIcon.Size = New System.Drawing.Size(41, 29)
        Me.RecycleBinIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'GamesIcon
        '
        Me.GamesIcon.Image = CType(resources.GetObject("GamesIcon.Image"), System.Drawing.Image)
        Me.GamesIcon.Location = New System.Drawing.Point(0, 187)
        Me.GamesIcon.Name = "GamesIcon"
        Me.GamesIcon.Size = New System.Drawing.Size(41, 29)
        Me.GamesIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ApplicationsIcon
        '
        Me.ApplicationsIcon.Image = CType(resources.GetObject("ApplicationsIcon.Image"), System.Drawing.Image)
        Me.ApplicationsIcon.Location = New System.Drawing.Point(0, 152)
        Me.ApplicationsIcon.Name = "ApplicationsIcon"
        Me.ApplicationsIcon.Size = New System.Drawing.Size(41, 29)
        Me.ApplicationsIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'InternetIcon
        '
        Me.InternetIcon.Image = CType(resources.GetObject("InternetIcon.Image"), System.Drawing.Image)
        Me.InternetIcon.Location = New System.Drawing.Point(0, 112)
        Me.InternetIcon.Name = "InternetIcon"
        Me.InternetIcon.Size = New System.Drawing.Size(41, 34)
        Me.InternetIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'NormalIconImageList
        '
        Me.NormalIconImageList.ImageSize = New System.Drawing.Size(82, 58)
        Me.NormalIconImageList.Images.Clear()
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        '
        'SelectedIconImageList
        '
        Me.SelectedIconImageList.ImageSize = New System.Drawing.Size(82, 58)
        Me.SelectedIconImageList.Images.Clear()
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        '
        'NormalIconImageList2
        '
        Me.NormalIconImageList2.ImageSize = New System.Drawing.Size(82, 69)
        Me.NormalIconImageList2.Images.Clear()
        Me.NormalIconImageList2.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        '
        'SelectedIconImageList2
        '
        Me.SelectedIconImageList2.ImageSize = New System.Drawing.Size(82, 69)
        Me.SelectedIconImageList2.Images.Clear()
        Me.SelectedIconImageList2.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        '
        'NormalIconWideImageList
        '
        Me.NormalIconWideImageList.ImageSize = New System.Drawing.Size(82, 58)
        Me.NormalIconWideImageList.Images.Clear()
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.NormalIconWideImageList.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        '
        'SelectedIconWideImageList
        '
        Me.SelectedIconWideImageList.ImageSize = New System.Drawing.Size(82, 58)
        Me.SelectedIconWideImageList.Images.Clear()
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.SelectedIconWideImageList.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        '
        'NormalIconWideImageList2
        '
        Me.NormalIconWideImageList2.ImageSize = New System.Drawing.Size(82, 69)
        Me.NormalIconWideImageList2.Images.Clear()
        Me.NormalIconWideImageList2.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        '
        'SelectedIconWideImageList2
        '
        Me.SelectedIconWideImageList2.ImageSize = New System.Drawing.Size(82, 69)
        Me.SelectedIconWideImageList2.Images.Clear()
        Me.SelectedIconWideImageList2.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        '
        'NormalIconClassicImageList
        '
        Me.NormalIconClassicImageList.ImageSize = New System.Drawing.Size(82, 70)
        Me.NormalIconClassicImageList.Images.Clear()
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource30"), System.Drawing.Image))
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource31"), System.Drawing.Image))
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource32"), System.Drawing.Image))
        Me.NormalIconClassicImageList.Images.Add(CType(resources.GetObject("resource33"), System.Drawing.Image))
        '
        'SelectedIconClassicImageList
        '
        Me.SelectedIconClassicImageList.ImageSize = New System.Drawing.Size(82, 70)
        Me.SelectedIconClassicImageList.Images.Clear()
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource34"), System.Drawing.Image))
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource35"), System.Drawing.Image))
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource36"), System.Drawing.Image))
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource37"), System.Drawing.Image))
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource38"), System.Drawing.Image))
        Me.SelectedIconClassicImageList.Images.Add(CType(resources.GetObject("resource39"), System.Drawing.Image))
        '
        'DesktopContext
        '
        Me.DesktopContext.MenuItems.Add(Me.mnuPasteShortcut)
        Me.DesktopContext.MenuItems.Add(Me.mnuLockIcons)
        '
        'mnuPasteShortcut
        '
        Me.mnuPasteShortcut.Enabled = False
        Me.mnuPasteShortcut.Text = "Paste Shortcut"
        '
        'mnuLockIcons
        '
        Me.mnuLockIcons.Text = "Lock Icons"
        '
        'Desktop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ContextMenu = Me.DesktopContext
        Me.Controls.Add(Me.MyDocumentsIcon)
        Me.Controls.Add(Me.InternetIcon)
        Me.Controls.Add(Me.ApplicationsIcon)
        Me.Controls.Add(Me.GamesIcon)
        Me.Controls.Add(Me.RecycleBinIcon)
        Me.Controls.Add(Me.MyComputerIcon)
        Me.Controls.Add(Me.PictureNormal)
        Me.Name = "Desktop"
        Me.Size = New System.Drawing.Size(320, 225)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureNormal As System.Windows.Forms.PictureBox
    Friend WithEvents MyComputerIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MyDocumentsIcon As System.Windows.Forms.PictureBox
    Friend WithEvents RecycleBinIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GamesIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ApplicationsIcon As System.Windows.Forms.PictureBox
    Friend WithEvents InternetIcon As System.Windows.Forms.PictureBox
    Friend WithEvents NormalIconImageList As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconImageList As System.Windows.Forms.ImageList
    Friend WithEvents NormalIconImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents NormalIconWideImageList As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconWideImageList As System.Windows.Forms.ImageList
    Friend WithEvents NormalIconWideImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconWideImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents NormalIconClassicImageList As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconClassicImageList As System.Windows.Forms.ImageList
    Friend WithEvents DesktopContext As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuPasteShortcut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLockIcons As System.Windows.Forms.MenuItem

End Class
