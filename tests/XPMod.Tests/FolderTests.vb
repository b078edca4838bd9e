''' <summary>
''' The folder window, driven through MainForm.OpenFolder and its handlers.
''' </summary>
Public Class FolderTests

    <Fact>
    Public Sub BrowsesSortedWithSizesAndIconsThenGoesBackForwardUpAndToATypedAddress()
        Dim root As String = NewFolder()
        Directory.CreateDirectory(root & "/b")
        Directory.CreateDirectory(root & "/a/inner")
        File.WriteAllText(root & "/z.txt", "12345")
        ' In VB the array bound is inclusive, so New Byte(2047) makes a 2048-byte file, expected
        ' to show as "2K".
        File.WriteAllBytes(root & "/y.exe", New Byte(2047) {})
        File.WriteAllText(root & "/ab", "")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, main.FirstFreeFolder)
                Assert.True(window.Visible)
                ' Folders come first, then files, each sorted by name. That is why "ab" follows
                ' "b".
                Assert.Equal({"a", "b", "ab", "y.exe", "z.txt"}, Names(window.ContentList))
                ' Folders show no size. The files show "0K" for 0 bytes, "2K" for 2048 bytes and
                ' "5B" for the 5-byte z.txt.
                Assert.Equal({"", "", "0K", "2K", "5B"}, window.ContentList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
                Assert.Equal({0, 0, 1, 2, 9}, window.ContentList.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex).ToArray())
                Assert.Equal(Path.GetFileName(root), window.lblTitle.Text)
                Assert.Equal(Path.GetFileName(root), main.myTaskBar.TaskTitle1.Text)

                Activate(window.ContentList, "a")
                Assert.Equal({"inner"}, Names(window.ContentList))
                Tap(window.BackButton)
                Assert.Equal({"a", "b", "ab", "y.exe", "z.txt"}, Names(window.ContentList))
                ' Going back makes Forward visible. Using it up hides it again.
                Assert.True(window.ForwardButton.Visible)
                Tap(window.ForwardButton)
                Assert.Equal({"inner"}, Names(window.ContentList))
                Assert.False(window.ForwardButton.Visible)

                ' Up from "inner" lands on root. History is expected to be empty there, so Back is
                ' hidden.
                Tap(window.UpButton)
                Assert.Equal({"a", "b", "ab", "y.exe", "z.txt"}, Names(window.ContentList))
                Assert.False(window.BackButton.Visible)
                ' The typed text "My Computer" makes Up open the My Computer window instead of a
                ' parent folder.
                window.txtAddress.Text = "My Computer"
                Tap(window.UpButton)
                Assert.True(main.myMyComputer.Visible)
                main.OpenFolder(root, window)

                window.txtAddress.Text = root & "/b"
                Tap(window.GoButton)
                Assert.Empty(Names(window.ContentList))
                Assert.Equal("b", window.lblTitle.Text)
                window.txtAddress.Text = root & "/a/inner"
                Tap(window.GoButton)
                Tap(window.BackButton)
                Assert.Equal("b", window.lblTitle.Text)
                Tap(window.ForwardButton)
                Assert.Equal("inner", window.lblTitle.Text)

                ' Going to a missing folder gives a single message. The Back and Forward that
                ' follow still land on "inner", so the failed address is not kept in the history.
                window.txtAddress.Text = root & "/nowhere"
                Assert.Single(Answering("OK", Sub() Tap(window.GoButton)))
                Tap(window.BackButton)
                Tap(window.ForwardButton)
                Assert.Equal("inner", window.lblTitle.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SideLinksFavoritesHelpTitleBarSidePanelAndKeyboard()
        Dim root As String = NewFolder()
        File.WriteAllText(root & "/read.me", "")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, window)
                Focus(window.ContentList, "read.me")
                Assert.Equal({"read.me", "ME File"}, {window.lblName.Text, window.lblType.Text})
                ' Focus on the address box is expected to raise the soft keyboard.
                Raise(window.txtAddress, "OnGotFocus", EventArgs.Empty)
                Assert.True(main.inpKeyboard.Enabled)

                Tap(window.lblMyDevice)
                Assert.Equal("\", window.txtAddress.Text)
                Tap(window.lblStorageCard)
                ' "\Storage Card" matches the Folder value that the Finally block below writes
                ' back.
                Assert.Equal("\Storage Card", window.txtAddress.Text)
                ' Without the SDMemory profile key, My Documents is expected at "\My Documents"
                ' rather than on the card. The Finally block restores the key so that later tests
                ' still see the card.
                Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("System\StorageManager\Profiles\SDMemory")
                Try
                    Tap(window.lblMyDocuments)
                    Assert.Equal("\My Documents", window.txtAddress.Text)
                Finally
                    Microsoft.Win32.Registry.LocalMachine.CreateSubKey("System\StorageManager\Profiles\SDMemory").SetValue("Folder", "Storage Card")
                End Try
                window.mnuFavoritesGames.PerformClick()
                Assert.Equal("Games", window.lblTitle.Text)
                window.mnuFavoritesWMP.PerformClick()
                AssertStarted("wmplayer.lnk")
                Assert.Equal({"XP Modification for Pocket PCs v4.0"}, Answering("OK", AddressOf window.mnuHelpAbout.PerformClick))

                ' In the title bar, a tap at x 290 hides the window to a task button. A tap at x
                ' 310 closes it and removes the button as well.
                Tap(window.PictureNormal, 290, 5)
                Assert.False(window.Visible)
                Assert.True(main.myTaskBar.TaskButton1.Visible And main.myDesktop.Visible)
                Tap(main.myTaskBar.TaskButton1)
                Tap(window.PictureNormal, 310, 5)
                Assert.False(window.Visible Or main.myTaskBar.TaskButton1.Visible)
                Assert.True(main.myDesktop.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ViewsCommandsSetTheViewAndTheDefaultView()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(NewFolder(), window)
                window.mnuShowSmall.PerformClick()
                Assert.Equal(View.SmallIcon, window.ContentList.View)
                ' Choosing a view also checks the matching default-view setting.
                Assert.True(main.mySettings.rdbDefaultViewSmall.Checked)
                window.mnuViewLargeIcon.PerformClick()
                Assert.Equal(View.LargeIcon, window.ContentList.View)
                window.mnuDetails.PerformClick()
                Assert.Equal(View.Details, window.ContentList.View)
                ' A fresh folder opened in the same window keeps the Details view just chosen.
                main.OpenFolder(NewFolder(), window)
                Assert.Equal(View.Details, window.ContentList.View)
            End Sub)
    End Sub

    <Fact>
    Public Sub ActivatingAFileStartsItFollowsShortcutsAndOpensOpenWithOtherwise()
        Dim root As String = NewFolder()
        Dim program As String = NewProgram(root & "/prog.exe")
        Directory.CreateDirectory(root & "/target/inside")
        WriteShortcut(root & "/folder.lnk", root & "/target")
        WriteShortcut(root & "/dead.lnk", root & "/gone")
        File.WriteAllText(root & "/note.txt", "")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, window)
                Activate(window.ContentList, "prog.exe")
                AssertStarted("prog.exe")
                Assert.False(window.myOpenWith.Visible)

                Activate(window.ContentList, "note.txt")
                Assert.True(window.myOpenWith.Visible)
                ' The file's full path is kept on MainForm for the Open With panel.
                Assert.Equal(root & "/note.txt", main.FileAddressToBeOperated)
                Assert.Contains("iexplore.exe", window.myOpenWith.OpenWithFileContentList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Tap(window.myOpenWith.cmdCancel)

                ' Following a live folder shortcut raises no message and opens the target in
                ' place.
                Assert.Empty(Answering("OK", Sub() Activate(window.ContentList, "folder.lnk")))
                Assert.Equal({"inside"}, Names(window.ContentList))
                Assert.False(window.myOpenWith.Visible)

                main.OpenFolder(root, window)
                Assert.Equal({"Dead shortcut!"}, Answering("OK", Sub() Activate(window.ContentList, "dead.lnk")))
                Assert.False(window.myOpenWith.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopiesAFolderIntoAnotherWindowAndCutsAFile()
        Dim source As String = NewFolder()
        Dim target As String = NewFolder()
        Directory.CreateDirectory(source & "/docs/deep")
        File.WriteAllText(source & "/docs/deep/n.txt", "n")
        File.WriteAllText(source & "/f.txt", "f")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                main.OpenFolder(source, main.myFolder1)
                main.OpenFolder(target, main.myFolder2)
                Focus(main.myFolder1.ContentList, "docs")
                main.myFolder1.mnuCopy.PerformClick()
                ' Menu states are only read after ValidateMenu, so it is called before Paste's
                ' Enabled is checked.
                main.myFolder2.ValidateMenu()
                Assert.True(main.myFolder2.mnuPaste.Enabled)
                main.myFolder2.mnuEditPaste.PerformClick()
                Assert.True(main.myFolder2.CopyingDialog.Visible)
                ' The copy goes on after PerformClick returns, with the dialog shown. PumpUntil
                ' keeps waiting until it is hidden.
                PumpUntil(Function() Not main.myFolder2.CopyingDialog.Visible)
                Assert.Equal("n", File.ReadAllText(target & "/docs/deep/n.txt"))
                Assert.True(Directory.Exists(source & "/docs"))
                Assert.Equal({"docs"}, Names(main.myFolder2.ContentList))

                main.OpenFolder(source, main.myFolder1)
                Focus(main.myFolder1.ContentList, "f.txt")
                Tap(main.myFolder1.lblCut)
                Tap(main.myFolder2.lblPaste)
                PumpUntil(Function() Not main.myFolder2.CopyingDialog.Visible)
                Assert.False(File.Exists(source & "/f.txt"), "cut")
                Assert.Equal("f", File.ReadAllText(target & "/f.txt"))
                main.myFolder2.ValidateMenu()
                ' After a cut has been pasted, Paste is no longer offered.
                Assert.False(main.myFolder2.mnuPaste.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub PasteAsksBeforeReplacingAnExistingNameAndRefusesAnItemOntoOrBelowItself()
        Dim source As String = NewFolder()
        Dim target As String = NewFolder()
        File.WriteAllText(source & "/same.txt", "new")
        File.WriteAllText(target & "/same.txt", "old")
        Directory.CreateDirectory(source & "/f/sub")
        ' A snapshot of every entry under source, taken before any paste. The last assert compares
        ' against it to show that the refused pastes changed nothing.
        Dim sourceItems As String() = Directory.GetFileSystemEntries(source, "*", SearchOption.AllDirectories)
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                main.OpenFolder(source, main.myFolder1)
                Focus(main.myFolder1.ContentList, "same.txt")
                main.myFolder1.mnuCopy.PerformClick()
                main.OpenFolder(target, main.myFolder1)
                ' Replacing asks once. "No" keeps the old file and starts no copy, so the dialog
                ' stays hidden.
                Assert.Single(Answering("No", AddressOf main.myFolder1.Paste))
                Assert.False(main.myFolder1.CopyingDialog.Visible)
                Assert.Equal("old", File.ReadAllText(target & "/same.txt"))
                Assert.Single(Answering("Yes", AddressOf main.myFolder1.Paste))
                PumpUntil(Function() Not main.myFolder1.CopyingDialog.Visible)
                Assert.Equal("new", File.ReadAllText(target & "/same.txt"))

                main.OpenFolder(source, main.myFolder1)
                ' Pasting same.txt back into its own folder is refused with this message.
                Assert.Equal({"Cannot paste same.txt: the destination is the source itself or lies inside it."}, Answering("OK", AddressOf main.myFolder1.Paste))
                Focus(main.myFolder1.ContentList, "f")
                main.myFolder1.mnuCopy.PerformClick()
                ' A folder pasted into its own subfolder is refused in the same way.
                main.OpenFolder(source & "/f/sub", main.myFolder1)
                Assert.Single(Answering("OK", AddressOf main.myFolder1.Paste))
                Assert.False(main.myFolder1.CopyingDialog.Visible)
                Assert.Equal("new", File.ReadAllText(source & "/same.txt"))
                Assert.Equal(sourceItems, Directory.GetFileSystemEntries(source, "*", SearchOption.AllDirectories))
            End Sub)
    End Sub

    <Fact>
    Public Sub MenusOfferOnlyTheCommandsThatFitAndPasteShortcutWritesALink()
        Dim root As String = NewFolder()
        Directory.CreateDirectory(root & "/sub")
        File.WriteAllText(root & "/a.txt", "")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, window)
                ' With paste cleared and nothing selected, the commands that need an item or a
                ' copied item are all off.
                window.DisablePaste()
                window.ValidateMenu()
                Assert.False(window.mnuCopy.Enabled Or window.lblDelete.Enabled Or window.mnuOpenWith.Enabled Or window.mnuPaste.Enabled)
                Focus(window.ContentList, "sub")
                window.ValidateMenu()
                Assert.True(window.mnuCopy.Enabled And window.mnuFileRename.Enabled And window.mnuProperties.Enabled)
                ' Open With is offered for files only, never for a folder.
                Assert.False(window.mnuOpenWith.Enabled)
                Focus(window.ContentList, "a.txt")
                window.mnuEditCopy.PerformClick()
                window.ValidateMenu()
                Assert.True(window.mnuFileOpenWith.Enabled And window.mnuPasteShortcut.Enabled And window.lblPaste.Enabled And main.myDesktop.mnuPasteShortcut.Enabled)
                window.mnuEditPasteShortcut.PerformClick()
                ' The link's first line is the target's length, "#", then the quoted target. For
                ' "/t/a.txt" that gives 8#"/t/a.txt".
                Assert.Equal((root & "/a.txt").Length & "#""" & root & "/a.txt""", File.ReadAllLines(root & "/a.txt.lnk")(0))
                Focus(window.ContentList, "a.txt")
                window.mnuRename.PerformClick()
                window.ValidateMenu()
                ' Starting a rename withdraws the copied item, so Paste is off.
                Assert.False(window.mnuEditPaste.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheFolderWithItsContentsOrSaysWhyItCannot()
        Dim root As String = NewFolder()
        Directory.CreateDirectory(root & "/full/inner")
        File.WriteAllText(root & "/full/inner/x.txt", "x")
        Directory.CreateDirectory(root & "/locked")
        File.WriteAllText(root & "/locked/in.txt", "x")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                main.OpenFolder(root, main.myFolder1)
                Focus(main.myFolder1.ContentList, "full")
                Assert.Single(Answering("No", AddressOf main.myFolder1.mnuFileDelete.PerformClick))
                Assert.True(Directory.Exists(root & "/full"))
                Assert.Single(Answering("Yes", AddressOf main.myFolder1.mnuFileDelete.PerformClick))
                Assert.False(Directory.Exists(root & "/full"))
                Assert.Equal({"locked"}, Names(main.myFolder1.ContentList))

                ' An immutable file can't be removed, as a file in use on the device.
                Process.Start("chattr", "+i """ & root & "/locked/in.txt""").WaitForExit()
                Try
                    Focus(main.myFolder1.ContentList, "locked")
                    ' "Yes" gets the question and then one message saying why the delete failed,
                    ' two in all. The folder stays listed.
                    Assert.Equal(2, Answering("Yes", AddressOf main.myFolder1.mnuFileDelete.PerformClick).Count)
                    Assert.Equal({"locked"}, Names(main.myFolder1.ContentList))
                Finally
                    Process.Start("chattr", "-i """ & root & "/locked/in.txt""").WaitForExit()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub RenameOpensTheNamePanelWithTheNameSelectedAndOkRenames()
        Dim root As String = NewFolder()
        File.WriteAllText(root & "/old.txt", "x")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, window)
                Focus(window.ContentList, "old.txt")
                window.mnuFileRename.PerformClick()
                Assert.True(window.pnlNamePathAction.Visible And window.cmdRenameOK.Visible)
                ' The whole current name is selected, so typing replaces it.
                Assert.Equal("old.txt", window.txtNamePath.SelectedText)
                Assert.True(main.inpKeyboard.Enabled)
                window.txtNamePath.Text = "new.txt"
                window.cmdRenameOK.PerformClick()
                Assert.False(window.pnlNamePathAction.Visible)
                Assert.Equal({"new.txt"}, Names(window.ContentList))
                Assert.Equal("x", File.ReadAllText(root & "/new.txt"))

                Focus(window.ContentList, "new.txt")
                window.mnuRename.PerformClick()
                window.cmdCancel.PerformClick()
                Assert.False(window.pnlNamePathAction.Visible)
                Assert.Equal({"new.txt"}, Names(window.ContentList))
            End Sub)
    End Sub

    <Fact>
    Public Sub NewMakesAFolderAndEachKindOfDocumentFromItsTemplate()
        Dim root As String = NewFolder()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                main.OpenFolder(root, window)
                window.mnuFileNewFolder.PerformClick()
                Assert.Equal("New Folder", window.txtNamePath.Text)
                window.cmdNewFolderOK.PerformClick()
                Assert.True(Directory.Exists(root & "/New Folder"))
                ' commands(i) pairs with templates(i), which is the extension expected on the new
                ' name and the name of the Data template file.
                Dim commands() As MenuItem = {window.mnuNewTextDocument, window.mnuNewDocx, window.mnuFileNewDoc, window.mnuFileNewXlsx, window.mnuNewXls}
                Dim templates() As String = {"txt", "docx", "doc", "xlsx", "xls"}
                For i As Integer = 0 To commands.Length - 1
                    commands(i).PerformClick()
                    Dim name As String = window.txtNamePath.Text
                    Assert.EndsWith("." & templates(i), name)
                    window.cmdNewDocument.PerformClick()
                    ' A new document is a byte-for-byte copy of the matching Data template.
                    Assert.Equal(File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", templates(i) & ".dat")), File.ReadAllBytes(root & "/" & name))
                Next
                ' Six entries: the new folder and the five documents.
                Assert.Equal(6, Names(window.ContentList).Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub PropertiesShowTheItemAndOkWritesTheAttributes()
        Dim root As String = NewFolder()
        File.WriteAllText(root & "/five.txt", "12345")
        Directory.CreateDirectory(root & "/box/in")
        File.WriteAllText(root & "/box/in/a.txt", "abc")
        File.WriteAllText(root & "/gone.txt", "")
        Directory.CreateDirectory(root & "/gone")
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim window As XP_Mod.Folder = main.myFolder1
                Dim panel As XP_Mod.Properties = window.myProperties
                main.OpenFolder(root, window)
                Focus(window.ContentList, "five.txt")
                window.mnuProperties.PerformClick()
                Assert.True(panel.Visible)
                ' The 5-byte file is shown as "5 bytes", with "4,096 bytes" on disk.
                Assert.Equal({"five.txt", "TXT File", root, "5 bytes", "4,096 bytes"}, {panel.lblFileName.Text, panel.lblType.Text, panel.lblLocation.Text, panel.lblSize.Text, panel.lblSizeOnDisk.Text})
                Assert.False(panel.chbReadOnly.Checked)
                panel.chbReadOnly.Checked = True
                Tap(panel.OKButton)
                Assert.False(panel.Visible)
                Assert.True(New FileInfo(root & "/five.txt").IsReadOnly)
                Dim place As Point = panel.Location
                ' A move without a button must not shift the Properties panel.
                Raise(panel.PropertiesImage, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 40, 0))
                Assert.Equal(place, panel.Location)

                ' An item removed while its panel is open can't take the attributes: that is said.
                For Each gone As String In {root & "/gone.txt", root & "/gone"}
                    Focus(window.ContentList, Path.GetFileName(gone))
                    window.mnuProperties.PerformClick()
                    ' The item is removed while its panel is open. The OK that follows gives one
                    ' message and still closes the panel.
                    If File.Exists(gone) Then File.Delete(gone) Else Directory.Delete(gone)
                    Assert.Single(Answering("OK", Sub() Tap(panel.OKButton)))
                    Assert.False(panel.Visible)
                Next

                Focus(window.ContentList, "box")
                window.mnuFileProperties.PerformClick()
                Assert.Equal("Folder", main.FileToBeOperated)
                ' For a folder, the size counts the files below it (only a.txt's 3 bytes).
                ' Contains counts deeper items too: "in" and a.txt.
                Assert.Equal({"File Folder", "3 bytes", "1 Files, 1 Folders"}, {panel.lblType.Text, panel.lblSize.Text, panel.lblContains.Text})
                Tap(panel.CancelButton)
                Assert.False(panel.Visible)
                ' Cancel closes the panel and clears its name.
                Assert.Equal("", panel.lblFileName.Text)
            End Sub)
    End Sub

End Class
