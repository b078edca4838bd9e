''' <summary>
''' XPModLoader, run as its own process in a home of its own, starting a managed stand-in.
''' </summary>
Public Class LoaderTests

    <Fact>
    Public Sub TheLoaderStartsTheProgramThatInstalledDirNames()
        ' A fresh home folder keeps the loader's per-user settings apart from the real user's and
        ' from other runs.
        Dim home As String = NewFolder()
        Dim installed As String = NewFolder()
        ' Mono keeps the CurrentUser registry as files under HOME/.mono/registry. Each key is a
        ' folder, and its values sit in values.xml, so writing this file plants the InstalledDir
        ' string value for the loader to read.
        Dim settings As String = home & "/.mono/registry/CurrentUser/software/caltetec/xp modification for pocket pcs"
        Directory.CreateDirectory(settings)
        File.WriteAllText(settings & "/values.xml", "<values><value name=""InstalledDir"" type=""string"">" & installed & "</value></values>")
        ' The executable is copied under the exact file name the loader is expected to launch from
        ' the installed folder.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandIn.exe"), installed & "/XP Modification for Pocket PCs.exe")
        Dim loader As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "XPModLoader.exe") & """") With {.UseShellExecute = False}
        ' The HOME override reaches only the child process, and EnvironmentVariables is honoured
        ' only because UseShellExecute is False.
        loader.EnvironmentVariables("HOME") = home
        OnUiThread(
            Sub()
                Using run As Process = Process.Start(loader)
                    run.WaitForExit()
                    Assert.Equal(0, run.ExitCode)
                End Using
                ' The exit code is checked first, so a loader failure shows up as that rather than
                ' as a missing start.
                AssertStarted("XP Modification for Pocket PCs.exe [" & installed & "/]")
            End Sub)
    End Sub

End Class
