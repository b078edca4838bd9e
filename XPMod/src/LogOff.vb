''' <summary>
''' The Turn Off screen, shown by Start > Turn Off and by the Registration form.
''' </summary>
Public Class LogOff

    ''' <summary>
    ''' Puts the screen back as SplashForm found it at start, then ends the program.
    ''' </summary>
    Private Sub cmdTurnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTurnOff.Click
        Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = SplashForm.myPreviousScreenOrientation
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Goes back to the desktop, or to the Registration form while the main window is hidden.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Visible = False
        If MainForm.Visible Then
            MainForm.BringToFront()
        Else
            RegistrationForm.Show()
        End If
    End Sub
End Class
