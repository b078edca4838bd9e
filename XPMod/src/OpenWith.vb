''' <summary>
''' The Open With panel that Folder shows: OpenWithFile, opened on the device's programs folder.
''' </summary>
Public Class OpenWith
    Inherits OpenWithFile

    ''' <summary>
    ''' Opens the Windows folder named in HKLM System\Explorer\Shell Folders.
    ''' </summary>
    Overloads Sub OpenLocation()
        Dim shellFolders As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\Explorer\Shell Folders", False)
        OpenLocation(shellFolders.GetValue("Windows"))
        shellFolders.Close()
    End Sub
End Class
