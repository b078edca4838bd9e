<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MessageBox))
        Me.BackgroundImage = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.MsgBoxIcon = New System.Windows.Forms.PictureBox
        Me.MsgBoxIconList = New System.Windows.Forms.ImageList
        Me.MsgBoxButtonList = New System.Windows.Forms.ImageList
        Me.CloseButton = New System.Windows.Forms.PictureBox
        Me.CancelButton = New System.Windows.Forms.PictureBox
        Me.OKButton = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'BackgroundImage
        '
        Me.BackgroundImage.Image = CType(resources.GetObject("BackgroundImage.Image"), System.Drawing.Image)
        Me.BackgroundImage.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundImage.Name = "BackgroundImage"
        Me.BackgroundImage.Size = New System.Drawing.Size(210, 70)
        Me.BackgroundImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Trebuchet MS", 5.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(162, 8)
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lblMessage.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage.Location = New System.Drawing.Point(39, 20)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(158, 26)
        '
        'MsgBoxIcon
        '
        Me.MsgBoxIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.MsgBoxIcon.Location = New System.Drawing.Point(1, 14)
        Me.MsgBoxIcon.Name = "MsgBoxIcon"
        Me.MsgBoxIcon.Size = New System.Drawing.Size(25, 25)
        Me.MsgBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MsgBoxIconList
        '
        Me.MsgBoxIconList.ImageSize = New System.Drawing.Size(25, 25)
        Me.MsgBoxIconList.Images.Clear()
        Me.MsgBoxIconList.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.MsgBoxIconList.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.MsgBoxIconList.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.MsgBoxIconList.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        '
        'MsgBoxButtonList
        '
        Me.MsgBoxButtonList.ImageSize = New System.Drawing.Size(25, 25)
        Me.MsgBoxButtonList.Images.Clear()
        Me.MsgBoxButtonList.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.MsgBoxButtonList.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.MsgBoxButtonList.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.MsgBoxButtonList.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        '
        'CloseButton
        '
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(197, 2)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(11, 11)
        Me.CloseButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton.Location = New System.Drawing.Point(168, 56)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(39, 11)
        Me.CancelButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.OKButton.Location = New System.Drawing.Point(123, 56)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(39, 11)
        Me.OKButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'MessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.MsgBoxIcon)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.BackgroundImage)
        Me.Name = "MessageBox"
        Me.Size = New System.Drawing.Size(210, 70)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents MsgBoxIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MsgBoxIconList As System.Windows.Forms.ImageList
    Friend WithEvents MsgBoxButtonList As System.Windows.Forms.ImageList
    Friend WithEvents CloseButton As System.Windows.Forms.PictureBox
    Friend WithEvents CancelButton As System.Windows.Forms.PictureBox
    Friend WithEvents OKButton As System.Windows.Forms.PictureBox

End Class
