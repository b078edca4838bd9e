' A folder window's command handlers work on the item the user has focused in ContentList:
' opening, navigating up, copy, cut, paste, shortcuts, delete, rename and creating new folders or
' documents. Most handlers find the item by comparing its text with the names in MainForm's cached
' theFolders and theFiles arrays, taking the first match. The results go into MainForm's shared
' fields FileToBeOperated, FileAddressToBeOperated and FileOperation for a later paste or for the
' name panel's OK buttons. Creating, renaming and some paste steps share pnlNamePathAction, which
' each menu handler sets up by showing only the matching OK button.
Partial Public Class Folder
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles clauses attach to this worker's events; the
    ''' worker is created together with the control.
    ''' </summary>
    Public WithEvents myPasteOperator As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Reads and writes the backing field _Location directly, with no check on the value.
    ''' </summary>
    Public Property OpenedLocation() As String
        Get
            Return _Location
        End Get
        Set(ByVal value As String)
            _Location = value
        End Set
    End Property

    Private Sub ContentList_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ContentList.GotFocus
        ' Each time the list gains focus, the PictureNormal_Click handler runs with no sender and
        ' no event arguments.
        PictureNormal_Click(Nothing, Nothing)
    End Sub

    Private Sub ContentList_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles ContentList.ItemActivate
        Dim linkTarget As String
        Dim reader As IO.StreamReader
        Try
            ' Both arrays are reloaded from the address box on every activation, so the name
            ' lookups below match what is on disk now. If the listing throws, the outer handler
            ' ends the method silently.
            My.Forms.MainForm.theFolders = New IO.DirectoryInfo(txtAddress.Text).GetDirectories()
            My.Forms.MainForm.theFiles = New IO.DirectoryInfo(txtAddress.Text).GetFiles()
            ' Image index 0 is the test this file uses for a folder entry; every other index is
            ' handled as a file.
            If ContentList.FocusedItem.ImageIndex = 0 Then
                For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                    If folderInfo.Name = ContentList.FocusedItem.Text Then
                        My.Forms.MainForm.OpenFolder(folderInfo.FullName, Me, False, False, False)
                        Try
                            ' The sound path is built from the InstalledDir settings value. Any
                            ' failure, such as a missing value or file, is ignored so that
                            ' navigation still goes ahead.
                            SplashForm.WindowsSound.SoundLocation = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Sounds\Start.bik"
                            SplashForm.WindowsSound.Play()
                        Catch soundEx As Exception
                        End Try
                        Exit For
                    End If
                Next
            Else
                Try
                    For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                        If fileInfo.Name = ContentList.FocusedItem.Text Then
                            Try
                                ' A file that cannot be started by association lands in the
                                ' handler below. Shortcuts are followed there; any other file
                                ' gets the Open With panel.
                                Process.Start(fileInfo.FullName, "")
                            Catch startEx As Exception
                                ' The shortcut layout read here is the one mnuPasteShortcut_Click
                                ' writes: a length, a '#', then the quoted target path.
                                If fileInfo.Name.EndsWith(".lnk", StringComparison.CurrentCultureIgnoreCase) Then
                                    reader = New IO.StreamReader(fileInfo.FullName)
                                    linkTarget = reader.ReadLine()
                                    reader.Close()
                                    reader = Nothing
                                    Do While linkTarget.Contains("#")
                                        linkTarget = linkTarget.Substring(1)
                                    Loop
                                    ' These two removals strip the opening and closing quotes, so
                                    ' "\Temp\a.txt" becomes \Temp\a.txt. A line shorter than two
                                    ' characters at this point throws, and the outer handler
                                    ' swallows the error.
                                    linkTarget = linkTarget.Remove(0, 1)
                                    linkTarget = linkTarget.Remove(linkTarget.Length - 1, 1)
                                    Try
                                        ' The target is first started as a program or document. If
                                        ' that fails, it is opened as a folder in this window. The
                                        ' warning appears only when both attempts fail.
                                        Process.Start(linkTarget, "")
                                    Catch linkEx As Exception
                                        Try
                                            My.Forms.MainForm.OpenFolder(linkTarget, Me, False, False, False)
                                        Catch folderEx As Exception
                                            MsgBox("Dead shortcut!", MsgBoxStyle.Exclamation, "Error")
                                        End Try
                                    End Try
                                Else
                                    ' For an ordinary file with no associated program, its full
                                    ' path is stored for the Open With panel, which is then shown
                                    ' in front of this folder.
                                    My.Forms.MainForm.FileAddressToBeOperated = fileInfo.FullName
                                    DisablePaste()
                                    myOpenWith.MyParent = Me
                                    myOpenWith.Visible = True
                                    myOpenWith.Focus()
                                    myOpenWith.BringToFront()
                                    myOpenWith.OpenLocation()
                                End If
                            End Try
                            ' After the file has been handled, the item is deselected and
                            ' unfocused, whichever branch ran.
                            ContentList.FocusedItem.Selected = False
                            ContentList.FocusedItem.Focused = False
                            Exit For
                        End If
                    Next
                Catch filesEx As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UpButton.Click
        Dim newAddress, cardFolder As String
        Try
            ' The sound plays before navigation, and any error from it is ignored.
            SplashForm.WindowsSound.SoundLocation = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Sounds\Start.bik"
            SplashForm.WindowsSound.Play()
        Catch ex As Exception
        End Try
        newAddress = txtAddress.Text
        cardFolder = "Storage Card"
        Dim profileKey As Microsoft.Win32.RegistryKey
        Try
            ' The storage card's folder name comes from the SD memory profile's Folder value, with
            ' a backslash added in front. If the key or value is missing, the exception path uses
            ' \Storage Card.
            profileKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\StorageManager\Profiles\SDMemory", False)
            cardFolder = "\" + profileKey.GetValue("Folder")
        Catch ex As Exception
            cardFolder = "\Storage Card"
        End Try
        ' The device root and the card folder, under any of their names, lead up to "My Computer".
        ' The exact lowercase programs path leads to "Applications". "Recycle Bin" stays where it
        ' is. The matches are case-sensitive.
        Select Case newAddress
            Case "My Device", "\", "Storage Card", cardFolder
                newAddress = "My Computer"
            Case "\windows\start menu\programs"
                newAddress = "Applications"
            Case "Recycle Bin"
                newAddress = "Recycle Bin"
            Case Else
                ' Named virtual locations such as "Games" or "My Documents" are passed on
                ' unchanged. Only real paths are trimmed.
                If Not (newAddress = "My Device" Or newAddress = "Storage Card" Or newAddress = "Applications" Or newAddress = "Games" Or newAddress = "Recycle Bin" Or newAddress = "My Documents" Or newAddress = "My Computer") Then
                    ' Removes characters from the end until the last one is a backslash, then
                    ' drops that backslash unless it is the root. For example, \Temp\Sub becomes
                    ' \Temp\ and then \Temp, while \Temp becomes \ and stays as \. A path with no
                    ' backslash empties the string, and Last() then throws.
                    Do While CStr(newAddress.Last()) <> "\"
                        newAddress = newAddress.Substring(0, newAddress.Length - 1)
                    Loop
                    If newAddress <> "\" Then newAddress = newAddress.Substring(0, newAddress.Length - 1)
                End If
        End Select
        My.Forms.MainForm.OpenFolder(newAddress, Me, False, False, True)
        newAddress = Nothing
    End Sub

    Private Sub ViewButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewButton.Click
        ' The menu opens at the button's left edge, just below its bottom.
        ViewContextMenu.Show(ViewButton, New Point(0, ViewButton.Height))
    End Sub

    Private Sub mnuDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDetails.Click, mnuShowDetails.Click, mnuViewDetails.Click
        ContentList.View = View.Details
        ' Every view handler also checks the matching radio button on the settings form, so the
        ' settings show the view chosen here.
        My.Forms.MainForm.mySettings.rdbDefaultViewDetails.Checked = True
    End Sub

    Private Sub mnuSmall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSmall.Click, mnuShowSmall.Click, mnuViewSmallIcon.Click
        ContentList.View = View.SmallIcon
        My.Forms.MainForm.mySettings.rdbDefaultViewSmall.Checked = True
    End Sub

    Private Sub mnuLarge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLarge.Click, mnuShowLarge.Click, mnuViewLargeIcon.Click
        ContentList.View = View.LargeIcon
        My.Forms.MainForm.mySettings.rdbDefaultViewLarge.Checked = True
    End Sub

    Private Sub mnuOpenWith_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenWith.Click, mnuFileOpenWith.Click
        ' Uses theFiles as last loaded. Only files are searched, so a focused folder leaves
        ' FileAddressToBeOperated as it was. The panel is shown whether or not a match was found.
        For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
            If fileInfo.Name = ContentList.FocusedItem.Text Then
                My.Forms.MainForm.FileAddressToBeOperated = fileInfo.FullName
                DisablePaste()
                Exit For
            End If
        Next
        ' The panel is given this folder as its parent, as on the activation path.
        myOpenWith.MyParent = Me
        myOpenWith.Visible = True
        myOpenWith.Focus()
        myOpenWith.BringToFront()
        myOpenWith.OpenLocation()
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click, mnuEditCopy.Click, lblCopy.Click
        ' The item's bare name is kept for a later paste or paste shortcut. Folders are searched
        ' before files, and Return stops the search at the first match, so a folder takes
        ' precedence over a file of the same name.
        My.Forms.MainForm.FileToBeOperated = ContentList.FocusedItem.Text
        Try
            For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                If folderInfo.Name = My.Forms.MainForm.FileToBeOperated Then
                    My.Forms.MainForm.FileAddressToBeOperated = folderInfo.FullName
                    EnablePaste()
                    ' FileOperation is set only after a match is found. If nothing matches, the
                    ' name is stored but the path and operation keep their earlier values.
                    My.Forms.MainForm.FileOperation = "Copy"
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
        Try
            For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                If fileInfo.Name = My.Forms.MainForm.FileToBeOperated Then
                    My.Forms.MainForm.FileAddressToBeOperated = fileInfo.FullName
                    EnablePaste()
                    My.Forms.MainForm.FileOperation = "Copy"
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCut.Click, mnuEditCut.Click, lblCut.Click
        ' Works the same as copy, except that the operation recorded is "Cut".
        My.Forms.MainForm.FileToBeOperated = ContentList.FocusedItem.Text
        Try
            For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                If folderInfo.Name = My.Forms.MainForm.FileToBeOperated Then
                    My.Forms.MainForm.FileAddressToBeOperated = folderInfo.FullName
                    EnablePaste()
                    My.Forms.MainForm.FileOperation = "Cut"
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
        Try
            For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                If fileInfo.Name = My.Forms.MainForm.FileToBeOperated Then
                    My.Forms.MainForm.FileAddressToBeOperated = fileInfo.FullName
                    EnablePaste()
                    My.Forms.MainForm.FileOperation = "Cut"
                    Return
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click, mnuEditPaste.Click, lblPaste.Click
        ' All three paste entry points go through the one Paste routine.
        Paste()
    End Sub

    Private Sub mnuPasteShortcut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPasteShortcut.Click, mnuEditPasteShortcut.Click
        ' The shortcut is named after the stored item name with .lnk added, and is written into
        ' the folder currently shown. An existing file with that name is overwritten.
        Dim writer As New IO.StreamWriter(txtAddress.Text & "\" & My.Forms.MainForm.FileToBeOperated & ".lnk")
        ' Writes the path's length, a '#', then the quoted path. For \Temp\a.txt the line is
        ' 11#"\Temp\a.txt", which ContentList_ItemActivate strips back to the bare path.
        writer.WriteLine(My.Forms.MainForm.FileAddressToBeOperated.Length.ToString() & "#""" & My.Forms.MainForm.FileAddressToBeOperated & """")
        writer.Close()
        writer = Nothing
        ' The new item is added to the list right away and then the whole folder is reopened, so
        ' the final list comes from disk.
        ContentList.Items.Add(New ListViewItem(My.Forms.MainForm.FileToBeOperated & ".lnk"))
        ContentList.Items(ContentList.Items.Count - 1).ImageIndex = 14
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDelete.Click, mnuFileDelete.Click, lblDelete.Click
        ' Nothing is touched unless the user answers Yes. The focused item's name is shown in the
        ' question.
        If MsgBox("Are you sure you want to delete this file?" & Environment.NewLine & ContentList.FocusedItem.Text, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Delete File") = MsgBoxResult.Yes Then
            ' A folder or file that can't be removed, such as one in use, is reported and stays
            ' listed.
            Try
                If ContentList.FocusedItem.ImageIndex = 0 Then
                    For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                        If folderInfo.Name = ContentList.FocusedItem.Text Then
                            ' Attributes are cleared first, on the folder and on everything in it,
                            ' so read-only, hidden or system entries can be removed.
                            folderInfo.Attributes = CType(0, IO.FileAttributes)
                            ' Goes through every file and subfolder at all depths before the
                            ' recursive delete. Any failure partway through is caught below, and
                            ' the entries already changed keep their cleared attributes.
                            For Each entry As IO.FileSystemInfo In folderInfo.GetFileSystemInfos("*", IO.SearchOption.AllDirectories)
                                entry.Attributes = CType(0, IO.FileAttributes)
                            Next
                            ' The item is removed from the list only after the delete returns
                            ' without an error.
                            IO.Directory.Delete(folderInfo.FullName, True)
                            ContentList.Items.Remove(ContentList.FocusedItem)
                            Return
                        End If
                    Next
                Else
                    For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                        If fileInfo.Name = ContentList.FocusedItem.Text Then
                            ' Read-only or system files are cleared the same way before they are
                            ' deleted.
                            fileInfo.Attributes = CType(0, IO.FileAttributes)
                            IO.File.Delete(fileInfo.FullName)
                            ContentList.Items.Remove(ContentList.FocusedItem)
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
            End Try
        End If
    End Sub

    Private Sub FileListContextMenu_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles FileListContextMenu.Popup
        ' ValidateMenu runs before the context menu appears, so its items reflect the current
        ' selection.
        ValidateMenu()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefresh.Click, mnuEditRefresh.Click
        ' Refresh reloads the current address into this same window.
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    Private Sub mnuRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRename.Click, mnuFileRename.Click
        If ContentList.FocusedItem.ImageIndex = 0 Then
            Try
                For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                    If folderInfo.Name = ContentList.FocusedItem.Text Then
                        ' Unlike copy and cut, rename stores the containing folder in
                        ' FileAddressToBeOperated and the full path in FileToBeOperated, for use
                        ' by the rename OK button.
                        My.Forms.MainForm.FileAddressToBeOperated = folderInfo.Parent.FullName
                        My.Forms.MainForm.FileToBeOperated = folderInfo.FullName
                        Exit For
                    End If
                Next
            Catch ex As Exception
            End Try
        Else
            Try
                For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                    If fileInfo.Name = ContentList.FocusedItem.Text Then
                        My.Forms.MainForm.FileAddressToBeOperated = fileInfo.DirectoryName
                        My.Forms.MainForm.FileToBeOperated = fileInfo.FullName
                        Exit For
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
        ' Only cmdRenameOK is shown, so confirming the panel renames the item. The box starts with
        ' the current name, fully selected.
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = True
        cmdNewDocument.Visible = False
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Name:"
        txtNamePath.Text = ContentList.FocusedItem.Text
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        ' The input panel is enabled so that a name can be typed.
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewFolder.Click, mnuFileNewFolder.Click
        ' Unlike the other panel handlers, this one leaves the shared fields and the paste state
        ' as they are. Only cmdNewFolderOK is shown, with "New Folder" offered as the name.
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = False
        cmdNewFolderOK.Visible = True
        lblAction.Text = "New Folder Name:"
        txtNamePath.Text = "New Folder"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewTextDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewTextDocument.Click, mnuFileNewText.Click
        ' The current folder becomes the destination, and a template file from the Data folder
        ' under InstalledDir becomes the source for cmdNewDocument. The five new-document handlers
        ' differ only in the template used and the suggested name.
        My.Forms.MainForm.FileAddressToBeOperated = txtAddress.Text
        My.Forms.MainForm.FileToBeOperated = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Data\txt.dat"
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = True
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Document Name:"
        txtNamePath.Text = "New Text Document.txt"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewDocx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewDocx.Click, mnuFileNewDocx.Click
        My.Forms.MainForm.FileAddressToBeOperated = txtAddress.Text
        ' Same setup as the text document, using the docx template and a .docx default name.
        My.Forms.MainForm.FileToBeOperated = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Data\docx.dat"
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = True
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Document Name:"
        txtNamePath.Text = "New Microsoft Office Word Document.docx"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewDoc.Click, mnuFileNewDoc.Click
        My.Forms.MainForm.FileAddressToBeOperated = txtAddress.Text
        ' Same setup as the text document, using the doc template and a .doc default name.
        My.Forms.MainForm.FileToBeOperated = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Data\doc.dat"
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = True
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Document Name:"
        txtNamePath.Text = "New Microsoft Office Word Document.doc"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewXlsx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewXlsx.Click, mnuFileNewXlsx.Click
        My.Forms.MainForm.FileAddressToBeOperated = txtAddress.Text
        ' Same setup as the text document, using the xlsx template and a .xlsx default name.
        My.Forms.MainForm.FileToBeOperated = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Data\xlsx.dat"
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = True
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Document Name:"
        txtNamePath.Text = "New Microsoft Office Excel Worksheet.xlsx"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    Private Sub mnuNewXls_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewXls.Click, mnuFileNewXls.Click
        My.Forms.MainForm.FileAddressToBeOperated = txtAddress.Text
        ' Same setup as the text document, using the xls template and a .xls default name.
        My.Forms.MainForm.FileToBeOperated = SplashForm.mySettingsPath.GetValue("InstalledDir") + "\Data\xls.dat"
        pnlNamePathAction.Visible = True
        cmdRenameOK.Visible = False
        cmdNewDocument.Visible = True
        cmdNewFolderOK.Visible = False
        DisablePaste()
        lblAction.Text = "New Document Name:"
        txtNamePath.Text = "New Microsoft Office Excel Worksheet.xls"
        txtNamePath.Focus()
        txtNamePath.SelectAll()
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

End Class
