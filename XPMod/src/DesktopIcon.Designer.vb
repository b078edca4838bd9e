<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesktopIcon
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
        Me.ShortcutPicture = New System.Windows.Forms.PictureBox()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ShortcutPicture
        '
        Me.ShortcutPicture.Location = New System.Drawing.Point(6, 0)
        Me.ShortcutPicture.Name = "ShortcutPicture"
        Me.ShortcutPicture.Size = New System.Drawing.Size(29, 25)
        Me.ShortcutPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblLabel
        '
        Me.lblLabel.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Regular)
        Me.lblLabel.ForeColor = System.Drawing.Color.White
        Me.lblLabel.Location = New System.Drawing.Point(0, 25)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(41, 10)
        Me.lblLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DesktopIcon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.ShortcutPicture)
        Me.Name = "DesktopIcon"
        Me.Size = New System.Drawing.Size(41, 35)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShortcutPicture As System.Windows.Forms.PictureBox
    Friend WithEvents lblLabel As System.Windows.Forms.Label
End Class
