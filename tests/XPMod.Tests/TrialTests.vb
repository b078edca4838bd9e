''' <summary>
''' The trial, registration against the licence stand-in, and the Turn Off screen.
''' </summary>
Public Class TrialTests

    <Fact>
    Public Sub AfterTheTrialRegistrationShowsTheOwnerAndRefusesAKey()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                ' The trial timer is already running once the main form has loaded.
                Assert.True(main.TimerTrail.Enabled)
                ' One tick ends the trial: the message is answered, the main form hides, the timer
                ' stops and the registration form opens.
                Assert.Equal({"Trial time is now over, please register to continue using this application"}, Answering("OK", Sub() Tick(main.TimerTrail)))
                Assert.False(main.Visible Or main.TimerTrail.Enabled)
                Dim registration As XP_Mod.RegistrationForm = XP_Mod.My.MyProject.Forms.RegistrationForm
                Assert.True(registration.Visible)
                ' The name comes from the owner key in the registry.
                Assert.Equal("Pocket PC Owner", registration.lblUsername.Text)

                ' The key has the right shape but is refused. Both forms keep their visibility.
                registration.txtEnteredKey.Text = "AAAA-BBBB-CCCC-DDDD"
                Assert.Equal({"The entered key is wrong, or might have expired."}, Answering("OK", AddressOf registration.mnuRegister.PerformClick))
                Assert.False(main.Visible)
                Assert.True(registration.Visible)

                ' Back leads to the Turn Off screen, and Cancel there returns to registration
                ' rather than to the hidden main form.
                registration.mnuBack.PerformClick()
                Dim logOff As XP_Mod.LogOff = XP_Mod.My.MyProject.Forms.LogOff
                Assert.True(logOff.Visible)
                Assert.False(registration.Visible)
                logOff.cmdCancel.PerformClick()
                Assert.False(logOff.Visible Or main.Visible)
                Assert.True(registration.Visible)
                ' Closing registration brings the Turn Off screen back.
                registration.Close()
                Assert.True(logOff.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub WithoutAnOwnerNameRegistrationAsksForOne()
        ' The owner key is opened writable and its name is blanked. The Finally block puts the old
        ' value back even when the assertion fails, so later tests still see the name.
        Dim owner As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Owner", True)
        Dim name As Object = owner.GetValue("Name")
        owner.SetValue("Name", "")
        Try
            OnUiThread(
                Sub()
                    ' The registration form is shown on its own, without a main form.
                    Dim registration As XP_Mod.RegistrationForm = XP_Mod.My.MyProject.Forms.RegistrationForm
                    registration.Show()
                    Assert.Equal("[Please set the Owner Name]", registration.lblUsername.Text)
                End Sub)
        Finally
            owner.SetValue("Name", name)
            owner.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TurnOffRestoresTheOrientationAndEndsTheProgramWhileCancelGoesBack()
        OnUiThread(
            Sub()
                ' Angle180 differs from the 270 set below and from the Angle0 that FreshDevice
                ' sets, so the final check can only pass through a restore of this saved value.
                XP_Mod.SplashForm.myPreviousScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle180
                Dim main As XP_Mod.MainForm = StartMainForm()
                Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle270
                Tap(main.myStartMenu.TurnOff)
                Dim logOff As XP_Mod.LogOff = XP_Mod.My.MyProject.Forms.LogOff
                logOff.cmdCancel.PerformClick()
                Assert.False(logOff.Visible)
                Assert.True(main.Visible)
                Tap(main.myStartMenu.TurnOff)
                logOff.cmdTurnOff.PerformClick()
                ' Pumping lets the closing of the forms finish before OpenForms is checked.
                Pump()
                Assert.Equal(Microsoft.WindowsCE.Forms.ScreenOrientation.Angle180, Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation)
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub

End Class
