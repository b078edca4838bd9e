Imports Microsoft.Win32

Module Startup

    Sub Main()
        Dim scan As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\caltetec\XP Modification for Pocket PCs", False)
        ' Without the settings key the program was never installed, so there is nothing to start.
        If scan Is Nothing Then Exit Sub
        ' The program sits in InstalledDir; Path.Combine joins them with the system's separator, which
        ' also gives the program the right base folder under Mono.
        Process.Start(IO.Path.Combine(CType(scan.GetValue("InstalledDir"), String), "XP Modification for Pocket PCs.exe"), "")
        scan.Close()
        scan = Nothing
    End Sub

End Module
