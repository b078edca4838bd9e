Imports Microsoft.Win32

Module Startup

    Sub Main()
        Dim scan As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\caltetec\XP Modification for Pocket PCs", False)
        ' InstalledDir gets a backslash appended, so it should not end with one.
        Process.Start(CType(scan.GetValue("InstalledDir") + "\XP Modification for Pocket PCs.exe", String), "")
        scan.Close()
        scan = Nothing
    End Sub

End Module
