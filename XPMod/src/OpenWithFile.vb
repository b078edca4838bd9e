''' <summary>
''' Lets the user browse the device's folders and pick a program, which is started with
''' MainForm.FileAddressToBeOperated as its argument. OpenLocation lists a folder and caches its
''' DirectoryInfo and FileInfo arrays and its path. ItemActivate matches the chosen entry's text
''' against those arrays to go into a folder, go up, or start the program. The ImageIndex of each
''' entry also marks its kind: 0 for ".." and folders, 1 for files. SelectedIndexChanged uses that
''' mark to enable Open only for files. MyParent supplies the icons and is shown again on cancel.
''' </summary>
Public Class OpenWithFile

    ''' <summary>
    ''' Holds the folders and files from the last OpenLocation call, so that a clicked name can be
    ''' mapped back to its full path.
    ''' </summary>
    Public theFolders As System.IO.DirectoryInfo()
    Public theFiles As System.IO.FileInfo()
    Public CurrentDirectory As String
    Public MyParent As Folder
    ''' <summary>
    ''' Pointer position inside the panel at the moment it was pressed; MouseMove drags the panel
    ''' from this point.
    ''' </summary>
    Dim MouseX, MouseY As Integer

    Private Sub OpenWithFileContentList_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenWithFileContentList.ItemActivate
        Try
            ' OpenLocation gives ImageIndex 0 to ".." and to folders; any other index is a file to
            ' launch.
            If Me.OpenWithFileContentList.FocusedItem.ImageIndex = 0 Then
                ' ".." is looked at before the folder loop, so it also works where there are no
                ' subfolders.
                If Me.OpenWithFileContentList.FocusedItem.Text = ".." Then
                    Dim ThePath As String = Me.CurrentDirectory
                    ' At these named locations the path is kept as it is, so ".." lists the same
                    ' place again instead of trimming it.
                    If Not ((ThePath = "My Device") Or (ThePath = "Storage Card") Or (ThePath = "Applications") Or (ThePath = "Games") Or (ThePath = "Recycle Bin") Or (ThePath = "My Documents")) Then
                        ' The trim loop cuts back to the last backslash, and the step after it
                        ' drops that backslash unless only the root "\" is left. For example,
                        ' "\Windows\Fonts" becomes "\Windows".
                        While Not ThePath.Last = "\"c
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End While
                        If Not (ThePath = "\") Then
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End If
                    End If
                    Me.OpenLocation(ThePath)
                    ThePath = Nothing
                Else
                    For Each theDir As System.IO.DirectoryInfo In theFolders
                        ' Entries are matched by their display name against the arrays cached
                        ' by OpenLocation.
                        If theDir.Name = Me.OpenWithFileContentList.FocusedItem.Text Then
                            Me.OpenLocation(theDir.FullName)
                            Exit For
                        End If
                    Next
                End If
            Else
                ' A failed start is reported here and the code carries on, so the panel still
                ' clears the address and hides below.
                Try
                    For Each theFile As System.IO.FileInfo In theFiles
                        If theFile.Name = Me.OpenWithFileContentList.FocusedItem.Text Then
                            If Me.chbDoubleQuotes.CheckState = CheckState.Checked Then
                                ' Chr(34) wraps the target in double quotes, so a path with
                                ' spaces, such as \My Documents\a b.txt, reaches the program as
                                ' one argument.
                                Process.Start(theFile.FullName, Chr(34) & MainForm.FileAddressToBeOperated & Chr(34))
                            Else
                                Process.Start(theFile.FullName, MainForm.FileAddressToBeOperated)
                            End If
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                If Me.OpenWithFileContentList.FocusedItem.Text = ".." Then
                    Dim ThePath As String = Me.CurrentDirectory
                    If Not ((ThePath = "My Device") Or (ThePath = "Storage Card") Or (ThePath = "Applications") Or (ThePath = "Games") Or (ThePath = "Recycle Bin") Or (ThePath = "My Documents")) Then
                        While Not ThePath.Last = "\"c
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End While
                        If Not (ThePath = "\") Then
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End If
                        While Not ThePath.Last = "\"c
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End While
                        If Not (ThePath = "\") Then
                            ThePath = ThePath.Substring(0, ThePath.Length - 1)
                        End If
                    End If
                    Me.OpenLocation(ThePath)
                    ThePath = Nothing
                    ' Jumping to KeepPanelOpen skips clearing the file address and hiding the panel,
                    ' so the panel stays open in the new folder.
                    GoTo KeepPanelOpen
                End If
                ' After a launch the address is cleared and the panel hides; unlike cancel, this
                ' does not make MyParent visible.
                MainForm.FileAddressToBeOperated = ""
                Me.Visible = False
KeepPanelOpen:
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OpenWithFileContentList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenWithFileContentList.SelectedIndexChanged
        Try
            ' FocusedItem is Nothing when no item has focus; the exception that follows lands in
            ' the catch, which disables Open.
            If Me.OpenWithFileContentList.FocusedItem.ImageIndex = 0 Then
                Me.cmdOpen.Enabled = False
            Else
                Me.cmdOpen.Enabled = True
            End If
        Catch ex As Exception
            Me.cmdOpen.Enabled = False
        End Try
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Try
            ' Open reuses the activation handler and acts on the focused item; that handler does
            ' not read the empty sender and arguments.
            Me.OpenWithFileContentList_ItemActivate(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub OpenLocation(ByVal FolderName As String)
        ' GetDirectories and GetFiles throw for a folder that is missing or can't be read; the
        ' exception goes to the caller, whose catch shows it.
        theFolders = New System.IO.DirectoryInfo(FolderName).GetDirectories()
        theFiles = New System.IO.DirectoryInfo(FolderName).GetFiles()
        ' Set once the folder is listed, so a folder that can't be listed leaves it unchanged.
        ' Paths read back from the file system may use "/"; ".." trims at the device's "\".
        CurrentDirectory = FolderName.Replace("/", "\")
        Dim FoldersArray As New ArrayList, FilesArray As New ArrayList
        FoldersArray.Clear()
        FilesArray.Clear()
        OpenWithFileContentList.Clear()
        For Each theDir As System.IO.DirectoryInfo In theFolders
            FoldersArray.Add(theDir.Name)
        Next
        For Each theFile As System.IO.FileInfo In theFiles
            FilesArray.Add(theFile.Name)
        Next
        ' The two name lists are sorted separately, so ".." comes first, then every folder, then
        ' every file, each group in sorted order.
        FoldersArray.Sort()
        FilesArray.Sort()
        Me.OpenWithFileContentList.Items.Add(New System.Windows.Forms.ListViewItem(".."))
        Me.OpenWithFileContentList.Items(Me.OpenWithFileContentList.Items.Count - 1).ImageIndex = 0
        For Each entryName As Object In FoldersArray
            Me.OpenWithFileContentList.Items.Add(New System.Windows.Forms.ListViewItem(entryName.ToString))
            Me.OpenWithFileContentList.Items(Me.OpenWithFileContentList.Items.Count - 1).ImageIndex = 0
        Next
        For Each entryName As Object In FilesArray
            Me.OpenWithFileContentList.Items.Add(New System.Windows.Forms.ListViewItem(entryName.ToString))
            Me.OpenWithFileContentList.Items(Me.OpenWithFileContentList.Items.Count - 1).ImageIndex = 1
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Visible = False
        ' Cancel returns control to the parent browser by showing it again.
        MyParent.Visible = True
    End Sub

    Private Sub OpenWithFile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The icon list is taken from MyParent each time the panel gets focus, so indexes 0 and 1
        ' draw that Folder's icons.
        Me.OpenWithFileContentList.SmallImageList = MyParent.SmallFolderIcon
    End Sub

    Private Sub OpenWithFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub OpenWithFile_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Only a pressed pointer drags: unlike the device's stylus, a mouse also moves unpressed.
        If e.Button <> MouseButtons.Left Then Return
        ' Subtracting the move from the grab point keeps that point under the pointer. For
        ' example, grabbed at X=10 with the pointer now at X=15, Left grows by 5.
        Me.Left = Me.Left - (MouseX - e.X)
        Me.Top = Me.Top - (MouseY - e.Y)
    End Sub
End Class
