<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyComputer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyComputer))
        Me.PictureNormal = New System.Windows.Forms.PictureBox
        Me.CIcon = New System.Windows.Forms.PictureBox
        Me.DIcon = New System.Windows.Forms.PictureBox
        Me.WideImageList = New System.Windows.Forms.ImageList
        Me.PictureWide = New System.Windows.Forms.PictureBox
        Me.AdvancedFileExplorerIcon = New System.Windows.Forms.PictureBox
        Me.MenuBar = New System.Windows.Forms.PictureBox
        Me.NormalIconImageList = New System.Windows.Forms.ImageList
        Me.SelectedIconImageList = New System.Windows.Forms.ImageList
        Me.CIconSelected = New System.Windows.Forms.PictureBox
        Me.DIconSelected = New System.Windows.Forms.PictureBox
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
        'CIcon
        '
        Me.CIcon.BackColor = System.Drawing.Color.SteelBlue
        Me.CIcon.Image = CType(resources.GetObject("CIcon.Image"), System.Drawing.Image)
        Me.CIcon.Location = New System.Drawing.Point(112, 68)
        Me.CIcon.Name = "CIcon"
        Me.CIcon.Size = New System.Drawing.Size(38, 30)
        Me.CIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'DIcon
        '
        Me.DIcon.BackColor = System.Drawing.Color.SteelBlue
        Me.DIcon.Image = CType(resources.GetObject("DIcon.Image"), System.Drawing.Image)
        Me.DIcon.Location = New System.Drawing.Point(152, 68)
        Me.DIcon.Name = "DIcon"
        Me.DIcon.Size = New System.Drawing.Size(38, 30)
        Me.DIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'WideImageList
        '
        Me.WideImageList.Images.Clear()
        Me.WideImageList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        '
        'PictureWide
        '
        Me.PictureWide.Image = CType(resources.GetObject("PictureWide.Image"), System.Drawing.Image)
        Me.PictureWide.Location = New System.Drawing.Point(0, 0)
        Me.PictureWide.Name = "PictureWide"
        Me.PictureWide.Size = New System.Drawing.Size(400, 225)
        Me.PictureWide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureWide.Visible = False
        '
        'AdvancedFileExplorerIcon
        '
        Me.AdvancedFileExplorerIcon.Image = CType(resources.GetObject("AdvancedFileExplorerIcon.Image"), System.Drawing.Image)
        Me.AdvancedFileExplorerIcon.Location = New System.Drawing.Point(112, 117)
        Me.AdvancedFileExplorerIcon.Name = "AdvancedFileExplorerIcon"
        Me.AdvancedFileExplorerIcon.Size = New System.Drawing.Size(35, 42)
        Me.AdvancedFileExplorerIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AdvancedFileExplorerIcon.Visible = False
        '
        'MenuBar
        '
        Me.MenuBar.Image = CType(resources.GetObject("MenuBar.Image"), System.Drawing.Image)
        Me.MenuBar.Location = New System.Drawing.Point(0, 13)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(121, 11)
        Me.MenuBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'NormalIconImageList
        '
        Me.NormalIconImageList.ImageSize = New System.Drawing.Size(38, 30)
        Me.NormalIconImageList.Images.Clear()
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.NormalIconImageList.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        '
        'SelectedIconImageList
        '
        Me.SelectedIconImageList.ImageSize = New System.Drawing.Size(38, 30)
        Me.SelectedIconImageList.Images.Clear()
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.SelectedIconImageList.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        '
        'CIconSelected
        '
        Me.CIconSelected.BackColor = System.Drawing.Color.SteelBlue
        Me.CIconSelected.Image = CType(resources.GetObject("CIconSelected.Image"), System.Drawing.Image)
        Me.CIconSelected.Location = New System.Drawing.Point(112, 68)
        Me.CIconSelected.Name = "CIconSelected"
        Me.CIconSelected.Size = New System.Drawing.Size(38, 30)
        Me.CIconSelected.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'DIconSelected
        '
        Me.DIconSelected.BackColor = System.Drawing.Color.SteelBlue
        Me.DIconSelected.Image = CType(resources.GetObject("DIconSelected.Image"), System.Drawing.Image)
        Me.DIconSelected.Location = New System.Drawing.Point(152, 68)
        Me.DIconSelected.Name = "DIconSelected"
        Me.DIconSelected.Size = New System.Drawing.Size(38, 30)
        Me.DIconSelected.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MyComputer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.DIcon)
        Me.Controls.Add(Me.CIcon)
        Me.Controls.Add(Me.DIconSelected)
        Me.Controls.Add(Me.CIconSelected)
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.AdvancedFileExplorerIcon)
        Me.Controls.Add(Me.PictureNormal)
        Me.Controls.Add(Me.PictureWide)
        Me.Name = "MyComputer"
        Me.Size = New System.Drawing.Size(320, 225)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CIcon As System.Windows.Forms.PictureBox
    Friend WithEvents DIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureNormal As System.Windows.Forms.PictureBox
    Friend WithEvents WideImageList As System.Windows.Forms.ImageList
    Friend WithEvents PictureWide As System.Windows.Forms.PictureBox
    Friend WithEvents AdvancedFileExplorerIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MenuBar As System.Windows.Forms.PictureBox
    Friend WithEvents NormalIconImageList As System.Windows.Forms.ImageList
    Friend WithEvents SelectedIconImageList As System.Windows.Forms.ImageList
    Friend WithEvents CIconSelected As System.Windows.Forms.PictureBox
    Friend WithEvents DIconSelected As System.Windows.Forms.PictureBox

End Class
