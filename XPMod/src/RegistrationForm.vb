''' <summary>
''' Collects an activation key for a registration screen that shows the device owner name on load. A
''' key accepted by LicenseManager.AuthenticateKey is stored and control returns to MainForm;
''' backing out, or closing while still unregistered, shows LogOff instead.
''' </summary>
Public Class RegistrationForm
    Private Sub Registeration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblUsername.Text = Microsoft.WindowsMobile.Status.SystemState.OwnerName
        If lblUsername.Text = "" Then lblUsername.Text = "[Please set the Owner Name]"
    End Sub

    Private Sub Registeration_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The check is made on close, so LogOff appears only while no key has been registered yet.
        If Not (LicenseManager.IsRegistered) Then
            LogOff.Show()
        End If
    End Sub

    Public Sub mnuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBack.Click

        LogOff.Show()
        Me.Visible = False
        MainForm.myTaskBar.StartButton.Image = MainForm.myTaskBar.StartButtonImages.Images(0)

    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        ' Register runs only after AuthenticateKey accepts the text, so a rejected key is never
        ' stored.
        If LicenseManager.AuthenticateKey(txtEnteredKey.Text, False) Then
            LicenseManager.Register(txtEnteredKey.Text)
            MsgBox("Thanks for activating XP Modification. Visit our website for more Pocket PC applications.", MsgBoxStyle.Information, "Activation Successful!")
            ' The form is hidden rather than closed, so the Closing handler does not run on this
            ' path.
            Me.Visible = False
            MainForm.Visible = True
            MainForm.BringToFront()
        Else
            MsgBox("The entered key is wrong, or might have expired.", MsgBoxStyle.Critical, "Activation unsuccessful!")
        End If
    End Sub

End Class
