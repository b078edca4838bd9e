''' <summary>
''' XPModLoader (L1), run as its own process in a home of its own.
''' </summary>
Public Class LoaderTests

    <Fact>
    Public Sub TheLoaderStartsTheProgramThatInstalledDirNames()
        Dim home As String = NewFolder()
        Dim installed As String = NewFolder()
        Dim settings As String = home & "/.mono/registry/CurrentUser/software/caltetec/xp modification for pocket pcs"
        Directory.CreateDirectory(settings)
        File.WriteAllText(settings & "/values.xml", "<values><value name=""InstalledDir"" type=""string"">" & installed & "</value></values>")
        NewProgram(installed & "/XP Modification for Pocket PCs.exe")
        Dim loader As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "XPModLoader.exe") & """") With {.UseShellExecute = False}
        loader.EnvironmentVariables("HOME") = home
        OnUiThread(
            Sub()
                Using run As Process = Process.Start(loader)
                    run.WaitForExit()
                    Assert.Equal(0, run.ExitCode)
                End Using
                AssertStarted("XP Modification for Pocket PCs.exe")
            End Sub)
    End Sub

End Class
