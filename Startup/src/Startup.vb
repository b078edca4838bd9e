Imports Microsoft.Win32

Module Startup

    Sub Main()
        Dim settingsKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\caltetec\XP Modification for Pocket PCs", False)
        ' Without the settings key the program was never installed, so there is nothing to start.
        If settingsKey Is Nothing Then Exit Sub
        ' The program sits in InstalledDir; Path.Combine joins them with the system's separator, which
        ' also gives the program the right base folder under Mono.
        Process.Start(IO.Path.Combine(CType(settingsKey.GetValue("InstalledDir"), String), "XP Modification for Pocket PCs.exe"), "")
        settingsKey.Close()
        settingsKey = Nothing
    End Sub

End Module
