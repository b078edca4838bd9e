''' <summary>
''' The Open With panel, as Folder shows it.
''' </summary>
Public Class OpenWithTests

    ''' <summary>
    ''' Opens the panel the way a user meets it: activating a file that can't be started.
    ''' </summary>
    Private Shared Function OpenOn(ByVal main As XP_Mod.MainForm, ByVal document As String) As XP_Mod.OpenWith
        ' An empty .txt file is enough for activation to fall through to the Open With panel.
        File.WriteAllText(document, "")
        ' myFolder1 is pointed at the file's directory so that the file appears in ContentList.
        main.OpenFolder(Path.GetDirectoryName(document), main.myFolder1)
        Activate(main.myFolder1.ContentList, Path.GetFileName(document))
        ' The panel is the folder's own OpenWith instance, not a new one.
        Return main.myFolder1.myOpenWith
    End Function

    <Fact>
    Public Sub AFileThatCannotBeStartedOpensThePanelOnTheProgramsFolder()
        OnUiThread(
            Sub()
                Dim panel As XP_Mod.OpenWith = OpenOn(StartMainForm(), NewFolder() & "/letter.txt")
                Assert.True(panel.Visible)
                ' MyParent must be the very folder that opened it, and StartMainForm's form is the
                ' default MainForm instance.
                Assert.Same(XP_Mod.My.MyProject.Forms.MainForm.myFolder1, panel.MyParent)
                Assert.Equal("\windows", panel.CurrentDirectory)
                ' ".." is listed first, above the folder's entries.
                Assert.Equal("..", Names(panel.OpenWithFileContentList)(0))
                Assert.Contains("start menu", Names(panel.OpenWithFileContentList))
                Assert.Contains("iexplore.exe", Names(panel.OpenWithFileContentList))
            End Sub)
    End Sub

    <Fact>
    Public Sub AProgramStartsWithTheFilesPathQuotedWhenTheBoxIsChecked()
        Dim document As String = NewFolder() & "/my letter.txt"
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim panel As XP_Mod.OpenWith = OpenOn(main, document)
                Activate(panel.OpenWithFileContentList, "iexplore.exe")
                ' Unquoted, the path splits at its space into two arguments. For "/x/my
                ' letter.txt", the first is "/x/my" (Split(" ")(0)) and the second is
                ' "letter.txt".
                AssertStarted("iexplore.exe [" & document.Split(" "c)(0) & "] [letter.txt]")
                Assert.False(panel.Visible)

                ' Starting a program hid the panel, so it is opened again.
                panel = OpenOn(main, document)
                panel.chbDoubleQuotes.Checked = True
                ' Focusing alone doesn't change the chosen program, so SelectedIndexChanged is
                ' raised before Open is clicked.
                Focus(panel.OpenWithFileContentList, "iexplore.exe")
                Raise(panel.OpenWithFileContentList, "OnSelectedIndexChanged", EventArgs.Empty)
                panel.cmdOpen.PerformClick()
                ' Quoted, the whole path, space included, arrives as a single argument.
                AssertStarted("iexplore.exe [" & document & "]")
            End Sub)
    End Sub

    <Fact>
    Public Sub DotDotGoesUpThePanelDragsWhilePressedAndCancelHidesIt()
        OnUiThread(
            Sub()
                Dim main As XP_Mod.MainForm = StartMainForm()
                Dim panel As XP_Mod.OpenWith = OpenOn(main, NewFolder() & "/a.txt")
                ' Going into start menu and back up with ".." returns to \windows.
                Activate(panel.OpenWithFileContentList, "start menu")
                Activate(panel.OpenWithFileContentList, "..")
                Assert.Equal("\windows", panel.CurrentDirectory)
                Activate(panel.OpenWithFileContentList, "startup")
                ' The startup folder is expected to be empty here, so only ".." is listed.
                Assert.Equal({".."}, Names(panel.OpenWithFileContentList))
                Activate(panel.OpenWithFileContentList, "..")
                Assert.Equal("\windows", panel.CurrentDirectory)
                Activate(panel.OpenWithFileContentList, "..")
                ' ".." from \windows reaches the root "\", from which windows can be entered
                ' again.
                Assert.Equal("\", panel.CurrentDirectory)
                Assert.Contains("windows", Names(panel.OpenWithFileContentList))
                Activate(panel.OpenWithFileContentList, "windows")
                Assert.Contains("iexplore.exe", Names(panel.OpenWithFileContentList))
                Dim place As Point = panel.Location
                ' A move with no button pressed must leave the panel where it is.
                Raise(panel, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 40, 0))
                Assert.Equal(place, panel.Location)
                Raise(panel, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(panel, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 12, 0))
                ' The panel moves by the pointer's travel since the press: from (10, 10) to (15,
                ' 12) is a shift of (5, 2).
                Assert.Equal(place + New Size(5, 2), panel.Location)
                ' Cancel hides only the panel, and the folder behind it stays visible.
                panel.cmdCancel.PerformClick()
                Assert.False(panel.Visible)
                Assert.True(main.myFolder1.Visible)
            End Sub)
    End Sub

End Class
