Partial Class Folder
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by Copy and Cut, cleared by the commands that reuse MainForm.FileAddressToBeOperated.
    ''' Shared, so a copy in one window can be pasted in another or on the desktop.
    ''' </summary>
    Private Shared PasteEnabled As Boolean

    Public Sub EnablePaste()
        PasteEnabled = True
    End Sub

    Public Sub DisablePaste()
        PasteEnabled = False
    End Sub

    ''' <summary>
    ''' Enables the commands that fit the focused item and the paste state, just before a menu shows.
    ''' </summary>
    Public Sub ValidateMenu()
        Dim hasItem As Boolean = ContentList.FocusedItem IsNot Nothing
        ' Image index 0 marks a folder row, so any other focused row is a file.
        Dim hasFile As Boolean = hasItem AndAlso ContentList.FocusedItem.ImageIndex <> 0
        mnuOpenWith.Enabled = hasFile
        mnuFileOpenWith.Enabled = hasFile
        For Each command As MenuItem In New MenuItem() {mnuCopy, mnuCut, mnuDelete, mnuRename, mnuProperties, mnuEditCopy, mnuEditCut, mnuFileDelete, mnuFileRename, mnuFileProperties}
            command.Enabled = hasItem
        Next
        lblCopy.Enabled = hasItem
        lblCut.Enabled = hasItem
        lblDelete.Enabled = hasItem
        For Each command As MenuItem In New MenuItem() {mnuPaste, mnuPasteShortcut, mnuEditPaste, mnuEditPasteShortcut, My.Forms.MainForm.myDesktop.mnuPasteShortcut}
            command.Enabled = PasteEnabled
        Next
        lblPaste.Enabled = PasteEnabled
    End Sub

    ''' <summary>
    ''' Copies, or after a Cut moves, MainForm.FileAddressToBeOperated into this folder on
    ''' myPasteOperator. An existing name is only replaced when the user agrees.
    ''' </summary>
    Public Sub Paste()
        Source = My.Forms.MainForm.FileAddressToBeOperated
        Destination = txtAddress.Text & "\" & IO.Path.GetFileName(Source)
        ' An item pasted where it already is would be deleted, and a folder pasted into itself or
        ' below would nest without end. The paths are compared as the file system gives them.
        If (IO.Path.GetFullPath(Destination) & IO.Path.DirectorySeparatorChar).StartsWith(IO.Path.GetFullPath(Source) & IO.Path.DirectorySeparatorChar) Then
            MsgBox("Cannot paste " & IO.Path.GetFileName(Source) & ": the destination is the source itself or lies inside it.", MsgBoxStyle.Exclamation, "Error")
            Return
        End If
        Overwrite = False
        If IO.File.Exists(Destination) Or IO.Directory.Exists(Destination) Then
            If MsgBox(IO.Path.GetFileName(Source) & " already exists. Do you want to replace it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirm Replace") = MsgBoxResult.No Then Return
            Overwrite = True
        End If
        CopyingDialog.Visible = True
        CopyingDialog.BringToFront()
        ' The operation goes with the work, since default form instances belong to the UI thread.
        myPasteOperator.RunWorkerAsync(My.Forms.MainForm.FileOperation)
    End Sub

    Private Sub myPasteOperator_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles myPasteOperator.DoWork
        If Overwrite Then
            If IO.Directory.Exists(Destination) Then IO.Directory.Delete(Destination, True) Else IO.File.Delete(Destination)
        End If
        If IO.Directory.Exists(Source) Then
            CopyFolder(Source, Destination)
            If e.Argument = "Cut" Then IO.Directory.Delete(Source, True)
        ElseIf e.Argument = "Cut" Then
            IO.File.Move(Source, Destination)
        Else
            IO.File.Copy(Source, Destination)
        End If
    End Sub

    Private Sub CopyFolder(ByVal FromFolder As String, ByVal ToFolder As String)
        IO.Directory.CreateDirectory(ToFolder)
        For Each fileName As String In IO.Directory.GetFiles(FromFolder)
            IO.File.Copy(fileName, ToFolder & "\" & IO.Path.GetFileName(fileName))
        Next
        For Each folderName As String In IO.Directory.GetDirectories(FromFolder)
            CopyFolder(folderName, ToFolder & "\" & IO.Path.GetFileName(folderName))
        Next
    End Sub

    Private Sub myPasteOperator_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles myPasteOperator.RunWorkerCompleted
        CopyingDialog.Visible = False
        If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Exclamation, "Error")
        ' A moved item is gone from its old place, so it can't be pasted again.
        If My.Forms.MainForm.FileOperation = "Cut" Then DisablePaste()
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    ''' <summary>
    ''' Title-bar taps, as in MyComputer: close, minimise, or anywhere else to hide the start menu.
    ''' </summary>
    Private Sub PictureNormal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureNormal.Click, PictureWide.Click
        Dim taskButton As PictureBox = My.Forms.MainForm.myTaskBar.TaskButton1
        Dim taskTitle As LinkLabel = My.Forms.MainForm.myTaskBar.TaskTitle1
        If Me Is My.Forms.MainForm.myFolder2 Then
            taskButton = My.Forms.MainForm.myTaskBar.TaskButton2
            taskTitle = My.Forms.MainForm.myTaskBar.TaskTitle2
        ElseIf Me Is My.Forms.MainForm.myFolder3 Then
            taskButton = My.Forms.MainForm.myTaskBar.TaskButton3
            taskTitle = My.Forms.MainForm.myTaskBar.TaskTitle3
        End If
        If MouseY < (0.057777777777777775 * Screen.PrimaryScreen.Bounds.Height) And MouseX > (0.95 * Screen.PrimaryScreen.Bounds.Width) Then
            Me.Visible = False
            taskButton.Visible = False
            taskTitle.Visible = False
            My.Forms.MainForm.myDesktop.Visible = True
            My.Forms.MainForm.myTaskBar.ReLocateButtons()
        ElseIf MouseY < (0.057777777777777775 * Screen.PrimaryScreen.Bounds.Height) And MouseX > (0.89375 * Screen.PrimaryScreen.Bounds.Width) Then
            ' The task button's own click shows the desktop while this window is the active one.
            If taskButton Is My.Forms.MainForm.myTaskBar.TaskButton1 Then
                My.Forms.MainForm.myTaskBar.TaskButton1_Click(Nothing, Nothing)
            ElseIf taskButton Is My.Forms.MainForm.myTaskBar.TaskButton2 Then
                My.Forms.MainForm.myTaskBar.TaskButton2_Click(Nothing, Nothing)
            Else
                My.Forms.MainForm.myTaskBar.TaskButton3_Click(Nothing, Nothing)
            End If
        Else
            My.Forms.MainForm.myStartMenu.Visible = False
        End If
        ' The tap is used up, so a later call from ContentList_GotFocus only hides the start menu.
        MouseX = 0
        MouseY = 0
    End Sub

    ''' <summary>
    ''' Records the press point: on the title bar for its taps, on the menu bar for the menu to
    ''' show, and on the name panel for dragging it.
    ''' </summary>
    Private Sub PictureNormal_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureNormal.MouseDown, PictureWide.MouseDown, MenuBar.MouseDown, pnlNamePathAction.MouseDown
        MouseX = e.X
        MouseY = e.Y
    End Sub

    ''' <summary>
    ''' Drags the name panel by the pointer's shift from the grab point, as Properties does.
    ''' </summary>
    Private Sub pnlNamePathAction_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlNamePathAction.MouseMove
        ' Only a pressed pointer drags: unlike the device's stylus, a mouse also moves unpressed.
        If e.Button <> MouseButtons.Left Then Return
        pnlNamePathAction.Left = pnlNamePathAction.Left - (MouseX - e.X)
        pnlNamePathAction.Top = pnlNamePathAction.Top - (MouseY - e.Y)
    End Sub

    Private Sub BackButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackButton.Click
        Dim lastAddress As String = History(History.Count - 1)
        History.RemoveAt(History.Count - 1)
        My.Forms.MainForm.OpenFolder(lastAddress, Me, True, False, False)
        BackButton.Visible = History.Count > 0
        ForwardButton.Visible = True
    End Sub

    Private Sub ForwardButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ForwardButton.Click
        Dim nextAddress As String = Future(Future.Count - 1)
        Future.RemoveAt(Future.Count - 1)
        My.Forms.MainForm.OpenFolder(nextAddress, Me, False, True, False)
        ForwardButton.Visible = Future.Count > 0
    End Sub

    Private Sub GoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GoButton.Click
        Try
            My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub txtAddress_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAddress.GotFocus, txtNamePath.GotFocus
        My.Forms.MainForm.inpKeyboard.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the selected item in the side panel. The listing is re-read from the address box, as
    ''' on activation, so the commands on the selection look in this window's folder.
    ''' </summary>
    Private Sub ContentList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ContentList.SelectedIndexChanged
        If ContentList.SelectedItems.Count > 0 Then
            My.Forms.MainForm.theFolders = New IO.DirectoryInfo(txtAddress.Text).GetDirectories()
            My.Forms.MainForm.theFiles = New IO.DirectoryInfo(txtAddress.Text).GetFiles()
            lblName.Text = ContentList.SelectedItems(0).Text
            If ContentList.SelectedItems(0).ImageIndex = 0 Then
                lblType.Text = "File Folder"
            Else
                lblType.Text = FileType(lblName.Text)
            End If
        End If
        ValidateMenu()
    End Sub

    ''' <summary>
    ''' A file's type as the side panel and Properties show it: "TXT File", or "File" without an
    ''' extension.
    ''' </summary>
    Private Function FileType(ByVal name As String) As String
        Return (IO.Path.GetExtension(name).TrimStart("."c).ToUpper & " File").Trim
    End Function

    ''' <summary>
    ''' Shows the File, Edit, View, Favorites or Help menu under the title that was pressed. The
    ''' titles share the 121-pixel bar as its picture draws them.
    ''' </summary>
    Private Sub MenuBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBar.Click
        Dim titleStarts() As Integer = {0, 20, 40, 60, 100}
        Dim menus() As ContextMenu = {FileMenu, EditMenu, ViewMenu, FavoritesMenu, HelpMenu}
        Dim scale As Double = MenuBar.Width / 121
        Dim i As Integer = titleStarts.Length - 1
        While i > 0 AndAlso MouseX < titleStarts(i) * scale
            i -= 1
        End While
        ValidateMenu()
        menus(i).Show(MenuBar, New Point(CInt(titleStarts(i) * scale), MenuBar.Height))
    End Sub

    Private Sub cmdRenameOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRenameOK.Click
        Try
            If IO.Directory.Exists(My.Forms.MainForm.FileToBeOperated) Then
                IO.Directory.Move(My.Forms.MainForm.FileToBeOperated, My.Forms.MainForm.FileAddressToBeOperated & "\" & txtNamePath.Text)
            Else
                IO.File.Move(My.Forms.MainForm.FileToBeOperated, My.Forms.MainForm.FileAddressToBeOperated & "\" & txtNamePath.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmdCancel_Click(Nothing, Nothing)
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    Private Sub cmdNewFolderOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNewFolderOK.Click
        Try
            IO.Directory.CreateDirectory(txtAddress.Text & "\" & txtNamePath.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmdCancel_Click(Nothing, Nothing)
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    ''' <summary>
    ''' FileToBeOperated names the template and FileAddressToBeOperated the folder, as the New
    ''' menu commands set them.
    ''' </summary>
    Private Sub cmdNewDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNewDocument.Click
        Try
            IO.File.Copy(My.Forms.MainForm.FileToBeOperated, My.Forms.MainForm.FileAddressToBeOperated & "\" & txtNamePath.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmdCancel_Click(Nothing, Nothing)
        My.Forms.MainForm.OpenFolder(txtAddress.Text, Me, False, False, False)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        pnlNamePathAction.Visible = False
        My.Forms.MainForm.inpKeyboard.Enabled = False
    End Sub

    Private Sub lblMyDocuments_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblMyDocuments.Click, mnuFavoritesMyDocs.Click
        My.Forms.MainForm.OpenFolder("My Documents", Me, False, False, False)
    End Sub

    Private Sub lblMyComputer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblMyComputer.Click, mnuFavoritesMyComputer.Click
        My.Forms.MainForm.OpenFolder("My Computer", Me, False, False, False)
    End Sub

    Private Sub lblMyDevice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblMyDevice.Click, mnuFavoritesMyDevice.Click
        My.Forms.MainForm.OpenFolder("My Device", Me, False, False, False)
    End Sub

    Private Sub lblStorageCard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblStorageCard.Click, mnuFavoritesStorageCard.Click
        My.Forms.MainForm.OpenFolder("Storage Card", Me, False, False, False)
    End Sub

    Private Sub mnuFavoritesApplications_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavoritesApplications.Click
        My.Forms.MainForm.OpenFolder("Applications", Me, False, False, False)
    End Sub

    Private Sub mnuFavoritesGames_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavoritesGames.Click
        My.Forms.MainForm.OpenFolder("Games", Me, False, False, False)
    End Sub

    Private Sub mnuFavoritesInternetExplorer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavoritesInternetExplorer.Click
        Try
            Process.Start("\windows\iexplore.exe", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuFavoritesWMP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavoritesWMP.Click
        Try
            Process.Start("\windows\wmplayer.lnk", "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills myProperties for the focused item. FileAddressToBeOperated gets its path, and
    ''' FileToBeOperated "Folder" for a folder, as Properties.OKButton_Click reads them.
    ''' </summary>
    Private Sub mnuProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuProperties.Click, mnuFileProperties.Click
        Dim item As IO.FileSystemInfo = Nothing
        Dim size As Long
        If ContentList.FocusedItem.ImageIndex = 0 Then
            For Each folderInfo As IO.DirectoryInfo In My.Forms.MainForm.theFolders
                If folderInfo.Name = ContentList.FocusedItem.Text Then item = folderInfo
            Next
            Dim allFiles() As IO.FileInfo = CType(item, IO.DirectoryInfo).GetFiles("*", IO.SearchOption.AllDirectories)
            For Each fileInfo As IO.FileInfo In allFiles
                size += fileInfo.Length
            Next
            myProperties.lblType.Text = "File Folder"
            myProperties.lblLocation.Text = CType(item, IO.DirectoryInfo).Parent.FullName
            myProperties.lblContains.Text = allFiles.Length & " Files, " & CType(item, IO.DirectoryInfo).GetDirectories("*", IO.SearchOption.AllDirectories).Length & " Folders"
            My.Forms.MainForm.FileToBeOperated = "Folder"
        Else
            For Each fileInfo As IO.FileInfo In My.Forms.MainForm.theFiles
                If fileInfo.Name = ContentList.FocusedItem.Text Then item = fileInfo
            Next
            size = CType(item, IO.FileInfo).Length
            myProperties.lblType.Text = FileType(item.Name)
            myProperties.lblLocation.Text = CType(item, IO.FileInfo).DirectoryName
            myProperties.lblContains.Text = ""
            My.Forms.MainForm.FileToBeOperated = item.Name
        End If
        My.Forms.MainForm.FileAddressToBeOperated = item.FullName
        DisablePaste()
        myProperties.lblFileName.Text = item.Name
        myProperties.lblSize.Text = Format(size, "#,0") & " bytes"
        ' Space on disk is counted in whole 4 KB clusters.
        myProperties.lblSizeOnDisk.Text = Format(Math.Ceiling(size / 4096) * 4096, "#,0") & " bytes"
        myProperties.lblCreatedDate.Text = item.CreationTime.ToString()
        myProperties.chbArchive.Checked = (item.Attributes And IO.FileAttributes.Archive) <> 0
        myProperties.chbHidden.Checked = (item.Attributes And IO.FileAttributes.Hidden) <> 0
        myProperties.chbReadOnly.Checked = (item.Attributes And IO.FileAttributes.ReadOnly) <> 0
        myProperties.chbSystem.Checked = (item.Attributes And IO.FileAttributes.System) <> 0
        myProperties.Visible = True
        myProperties.BringToFront()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpAbout.Click
        MsgBox(My.Forms.SplashForm.lblTitle.Text & " " & My.Forms.SplashForm.lblVersion.Text, MsgBoxStyle.Information, "About")
    End Sub

End Class
