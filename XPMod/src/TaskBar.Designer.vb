<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskBar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskBar))
        Me.BackgroundImage = New System.Windows.Forms.PictureBox
        Me.Time = New System.Windows.Forms.Label
        Me.TimeTimer = New System.Windows.Forms.Timer
        Me.StartButton = New System.Windows.Forms.PictureBox
        Me.StartButtonImages = New System.Windows.Forms.ImageList
        Me.TaskButton1 = New System.Windows.Forms.PictureBox
        Me.TaskButton2 = New System.Windows.Forms.PictureBox
        Me.TaskButton3 = New System.Windows.Forms.PictureBox
        Me.TaskButtonImages = New System.Windows.Forms.ImageList
        Me.TaskTitle1 = New System.Windows.Forms.LinkLabel
        Me.TaskTitle2 = New System.Windows.Forms.LinkLabel
        Me.TaskTitle3 = New System.Windows.Forms.LinkLabel
        Me.imgBattery = New System.Windows.Forms.PictureBox
        Me.BatteryPercentage = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BackgroundImage
        '
        Me.BackgroundImage.Image = CType(resources.GetObject("BackgroundImage.Image"), System.Drawing.Image)
        Me.BackgroundImage.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundImage.Name = "BackgroundImage"
        Me.BackgroundImage.Size = New System.Drawing.Size(320, 15)
        Me.BackgroundImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Time
        '
        Me.Time.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Time.Font = New System.Drawing.Font("Trebuchet MS", 4.0!, System.Drawing.FontStyle.Regular)
        Me.Time.ForeColor = System.Drawing.Color.White
        Me.Time.Location = New System.Drawing.Point(286, 5)
        Me.Time.Name = "Time"
        Me.Time.Size = New System.Drawing.Size(31, 12)
        Me.Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TimeTimer
        '
        Me.TimeTimer.Enabled = True
        Me.TimeTimer.Interval = 1000
        '
        'StartButton
        '
        Me.StartButton.Image = CType(resources.GetObject("StartButton.Image"), System.Drawing.Image)
        Me.StartButton.Location = New System.Drawing.Point(0, 0)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(100, 15)
        Me.StartButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'StartButtonImages
        '
        Me.StartButtonImages.ImageSize = New System.Drawing.Size(200, 30)
        Me.StartButtonImages.Images.Clear()
        Me.StartButtonImages.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.StartButtonImages.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'TaskButton1
        '
        Me.TaskButton1.Location = New System.Drawing.Point(51, 1)
        Me.TaskButton1.Name = "TaskButton1"
        Me.TaskButton1.Size = New System.Drawing.Size(75, 14)
        Me.TaskButton1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TaskButton1.Visible = False
        '
        'TaskButton2
        '
        Me.TaskButton2.Location = New System.Drawing.Point(126, 1)
        Me.TaskButton2.Name = "TaskButton2"
        Me.TaskButton2.Size = New System.Drawing.Size(75, 14)
        Me.TaskButton2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TaskButton2.Visible = False
        '
        'TaskButton3
        '
        Me.TaskButton3.Location = New System.Drawing.Point(201, 1)
        Me.TaskButton3.Name = "TaskButton3"
        Me.TaskButton3.Size = New System.Drawing.Size(75, 14)
        Me.TaskButton3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TaskButton3.Visible = False
        '
        'TaskButtonImages
        '
        Me.TaskButtonImages.ImageSize = New System.Drawing.Size(75, 14)
        Me.TaskButtonImages.Images.Clear()
        Me.TaskButtonImages.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.TaskButtonImages.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        '
        'TaskTitle1
        '
        Me.TaskTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.TaskTitle1.Font = New System.Drawing.Font("Trebuchet MS", 5.0!, System.Drawing.FontStyle.Bold)
        Me.TaskTitle1.ForeColor = System.Drawing.Color.White
        Me.TaskTitle1.Location = New System.Drawing.Point(65, 4)
        Me.TaskTitle1.Name = "TaskTitle1"
        Me.TaskTitle1.Size = New System.Drawing.Size(56, 8)
        Me.TaskTitle1.TabIndex = 9
        Me.TaskTitle1.TabStop = False
        Me.TaskTitle1.Visible = False
        '
        'TaskTitle2
        '
        Me.TaskTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.TaskTitle2.Font = New System.Drawing.Font("Trebuchet MS", 5.0!, System.Drawing.FontStyle.Bold)
        Me.TaskTitle2.ForeColor = System.Drawing.Color.White
        Me.TaskTitle2.Location = New System.Drawing.Point(140, 4)
        Me.TaskTitle2.Name = "TaskTitle2"
        Me.TaskTitle2.Size = New System.Drawing.Size(56, 8)
        Me.TaskTitle2.TabIndex = 10
        Me.TaskTitle2.TabStop = False
        Me.TaskTitle2.Visible = False
        '
        'TaskTitle3
        '
        Me.TaskTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.TaskTitle3.Font = New System.Drawing.Font("Trebuchet MS", 5.0!, System.Drawing.FontStyle.Bold)
        Me.TaskTitle3.ForeColor = System.Drawing.Color.White
        Me.TaskTitle3.Location = New System.Drawing.Point(215, 4)
        Me.TaskTitle3.Name = "TaskTitle3"
        Me.TaskTitle3.Size = New System.Drawing.Size(56, 8)
        Me.TaskTitle3.TabIndex = 11
        Me.TaskTitle3.TabStop = False
        Me.TaskTitle3.Visible = False
        '
        'imgBattery
        '
        Me.imgBattery.Image = CType(resources.GetObject("imgBattery.Image"), System.Drawing.Image)
        Me.imgBattery.Location = New System.Drawing.Point(286, 6)
        Me.imgBattery.Name = "imgBattery"
        Me.imgBattery.Size = New System.Drawing.Size(15, 7)
        Me.imgBattery.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'BatteryPercentage
        '
        Me.BatteryPercentage.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.BatteryPercentage.Font = New System.Drawing.Font("Trebuchet MS", 3.0!, System.Drawing.FontStyle.Regular)
        Me.BatteryPercentage.ForeColor = System.Drawing.Color.White
        Me.BatteryPercentage.Location = New System.Drawing.Point(286, 2)
        Me.BatteryPercentage.Name = "BatteryPercentage"
        Me.BatteryPercentage.Size = New System.Drawing.Size(15, 5)
        Me.BatteryPercentage.Text = "--"
        Me.BatteryPercentage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TaskBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.BatteryPercentage)
        Me.Controls.Add(Me.imgBattery)
        Me.Controls.Add(Me.TaskTitle3)
        Me.Controls.Add(Me.TaskTitle2)
        Me.Controls.Add(Me.TaskTitle1)
        Me.Controls.Add(Me.TaskButton3)
        Me.Controls.Add(Me.TaskButton2)
        Me.Controls.Add(Me.TaskButton1)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Time)
        Me.Controls.Add(Me.BackgroundImage)
        Me.Name = "TaskBar"
        Me.Size = New System.Drawing.Size(320, 15)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundImage As System.Windows.Forms.PictureBox
    Friend WithEvents Time As System.Windows.Forms.Label
    Friend WithEvents TimeTimer As System.Windows.Forms.Timer
    Friend WithEvents StartButton As System.Windows.Forms.PictureBox
    Friend WithEvents StartButtonImages As System.Windows.Forms.ImageList
    Friend WithEvents TaskButton1 As System.Windows.Forms.PictureBox
    Friend WithEvents TaskButton2 As System.Windows.Forms.PictureBox
    Friend WithEvents TaskButton3 As System.Windows.Forms.PictureBox
    Friend WithEvents TaskButtonImages As System.Windows.Forms.ImageList
    Friend WithEvents TaskTitle1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TaskTitle2 As System.Windows.Forms.LinkLabel
    Friend WithEvents TaskTitle3 As System.Windows.Forms.LinkLabel
    Friend WithEvents imgBattery As System.Windows.Forms.PictureBox
    Friend WithEvents BatteryPercentage As System.Windows.Forms.Label

End Class
