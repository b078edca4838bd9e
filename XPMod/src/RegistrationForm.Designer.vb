<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.mnuRegister = New System.Windows.Forms.MenuItem()
        Me.mnuBack = New System.Windows.Forms.MenuItem()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.txtEnteredKey = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.mnuRegister)
        Me.mainMenu1.MenuItems.Add(Me.mnuBack)
        '
        'mnuRegister
        '
        Me.mnuRegister.Text = "Register"
        '
        'mnuBack
        '
        Me.mnuBack.Text = "Back"
        '
        'lblUsername
        '
        Me.lblUsername.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUsername.Location = New System.Drawing.Point(3, 39)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(314, 20)
        Me.lblUsername.Text = "[UserName]"
        '
        'txtEnteredKey
        '
        Me.txtEnteredKey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtEnteredKey.Location = New System.Drawing.Point(3, 62)
        Me.txtEnteredKey.Name = "txtEnteredKey"
        Me.txtEnteredKey.Size = New System.Drawing.Size(314, 21)
        Me.txtEnteredKey.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 35)
        Me.Label1.Text = "While buying the License Key from our website, please enter the user name exactly " & _
            "as shown below:"
        '
        'RegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(320, 188)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEnteredKey)
        Me.Controls.Add(Me.lblUsername)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "RegistrationForm"
        Me.Text = "Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.MenuItem
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents txtEnteredKey As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
