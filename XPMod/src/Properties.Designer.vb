<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Properties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Properties))
        Me.PropertiesImage = New System.Windows.Forms.PictureBox
        Me.lblType = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblSizeOnDisk = New System.Windows.Forms.Label
        Me.lblContains = New System.Windows.Forms.Label
        Me.lblCreatedDate = New System.Windows.Forms.Label
        Me.lblFileName = New System.Windows.Forms.Label
        Me.chbReadOnly = New System.Windows.Forms.CheckBox
        Me.chbSystem = New System.Windows.Forms.CheckBox
        Me.chbHidden = New System.Windows.Forms.CheckBox
        Me.chbArchive = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.PictureBox
        Me.CancelButton = New System.Windows.Forms.PictureBox
        Me.CloseButton = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'PropertiesImage
        '
        Me.PropertiesImage.Image = CType(resources.GetObject("PropertiesImage.Image"), System.Drawing.Image)
        Me.PropertiesImage.Location = New System.Drawing.Point(0, 0)
        Me.PropertiesImage.Name = "PropertiesImage"
        Me.PropertiesImage.Size = New System.Drawing.Size(184, 228)
        Me.PropertiesImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblType.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(48, 63)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(126, 10)
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblLocation.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblLocation.Location = New System.Drawing.Point(48, 75)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(126, 10)
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSize.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblSize.Location = New System.Drawing.Point(48, 88)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(126, 10)
        '
        'lblSizeOnDisk
        '
        Me.lblSizeOnDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSizeOnDisk.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblSizeOnDisk.Location = New System.Drawing.Point(48, 101)
        Me.lblSizeOnDisk.Name = "lblSizeOnDisk"
        Me.lblSizeOnDisk.Size = New System.Drawing.Size(126, 10)
        '
        'lblContains
        '
        Me.lblContains.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblContains.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblContains.Location = New System.Drawing.Point(48, 114)
        Me.lblContains.Name = "lblContains"
        Me.lblContains.Size = New System.Drawing.Size(126, 10)
        '
        'lblCreatedDate
        '
        Me.lblCreatedDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblCreatedDate.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblCreatedDate.Location = New System.Drawing.Point(48, 133)
        Me.lblCreatedDate.Name = "lblCreatedDate"
        Me.lblCreatedDate.Size = New System.Drawing.Size(126, 10)
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.Color.White
        Me.lblFileName.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblFileName.Location = New System.Drawing.Point(49, 41)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(122, 8)
        '
        'chbReadOnly
        '
        Me.chbReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chbReadOnly.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.chbReadOnly.Location = New System.Drawing.Point(48, 147)
        Me.chbReadOnly.Name = "chbReadOnly"
        Me.chbReadOnly.Size = New System.Drawing.Size(51, 20)
        Me.chbReadOnly.TabIndex = 9
        Me.chbReadOnly.Text = "Read Only"
        '
        'chbSystem
        '
        Me.chbSystem.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chbSystem.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.chbSystem.Location = New System.Drawing.Point(105, 164)
        Me.chbSystem.Name = "chbSystem"
        Me.chbSystem.Size = New System.Drawing.Size(51, 20)
        Me.chbSystem.TabIndex = 10
        Me.chbSystem.Text = "System"
        '
        'chbHidden
        '
        Me.chbHidden.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chbHidden.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.chbHidden.Location = New System.Drawing.Point(105, 147)
        Me.chbHidden.Name = "chbHidden"
        Me.chbHidden.Size = New System.Drawing.Size(51, 20)
        Me.chbHidden.TabIndex = 11
        Me.chbHidden.Text = "Hidden"
        '
        'chbArchive
        '
        Me.chbArchive.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chbArchive.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.chbArchive.Location = New System.Drawing.Point(48, 164)
        Me.chbArchive.Name = "chbArchive"
        Me.chbArchive.Size = New System.Drawing.Size(51, 20)
        Me.chbArchive.TabIndex = 12
        Me.chbArchive.Text = "Archive"
        '
        'OKButton
        '
        Me.OKButton.Image = CType(resources.GetObject("OKButton.Image"), System.Drawing.Image)
        Me.OKButton.Location = New System.Drawing.Point(61, 212)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(37, 11)
        Me.OKButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'CancelButton
        '
        Me.CancelButton.Image = CType(resources.GetObject("CancelButton.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(102, 212)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(37, 11)
        Me.CancelButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'CloseButton
        '
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(171, 2)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(11, 11)
        Me.CloseButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Properties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.chbSystem)
        Me.Controls.Add(Me.chbArchive)
        Me.Controls.Add(Me.chbHidden)
        Me.Controls.Add(Me.chbReadOnly)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblCreatedDate)
        Me.Controls.Add(Me.lblContains)
        Me.Controls.Add(Me.lblSizeOnDisk)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.PropertiesImage)
        Me.Name = "Properties"
        Me.Size = New System.Drawing.Size(184, 228)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PropertiesImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblSizeOnDisk As System.Windows.Forms.Label
    Friend WithEvents lblContains As System.Windows.Forms.Label
    Friend WithEvents lblCreatedDate As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents chbReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chbSystem As System.Windows.Forms.CheckBox
    Friend WithEvents chbHidden As System.Windows.Forms.CheckBox
    Friend WithEvents chbArchive As System.Windows.Forms.CheckBox
    Friend WithEvents OKButton As System.Windows.Forms.PictureBox
    Friend WithEvents CancelButton As System.Windows.Forms.PictureBox
    Friend WithEvents CloseButton As System.Windows.Forms.PictureBox

End Class
