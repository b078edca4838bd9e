' Declares the controls and the shared state of a user control that has a picture-box menu bar and
' five context menus (File, Edit, View, Favorites, Help). The menus hold items for creating items,
' copy, cut and paste, view modes and favourite locations, and link labels repeat some of these
' actions. The public fields let code outside the class read and set the copy source, destination
' and flags. The History and Future lists exist from construction onward.
Imports Microsoft.WindowsCE.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Folder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than by the finalizer. The Nothing check covers a designer that added
        ' no components, since then components is never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the control's own handle and its child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers elsewhere in the class can attach to it
    ''' with Handles clauses. The menu bar is a PictureBox, not a MainMenu.
    ''' </summary>
    Friend WithEvents MenuBar As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each ContextMenu is followed by the MenuItem fields that carry its prefix, for example
    ''' FileMenu with mnuFile.
    ''' </summary>
    Friend WithEvents FileMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFileNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewFolder As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewDocx As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewDoc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewXlsx As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNewXls As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOpenWith As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileProperties As System.Windows.Forms.MenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuEditCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuViewDetails As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewSmallIcon As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewLargeIcon As System.Windows.Forms.MenuItem
    Friend WithEvents FavoritesMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFavoritesMyComputer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesMyDocs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesInternetExplorer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesApplications As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesGames As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesMyDevice As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesStorageCard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFavoritesWMP As System.Windows.Forms.MenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblMyDocuments As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMyComputer As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStorageCard As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMyDevice As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPaste As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopy As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCut As System.Windows.Forms.LinkLabel
    Friend WithEvents SmallFolderIcon As System.Windows.Forms.ImageList
    ''' <summary>
    ''' mnuPaste and mnuPasteShortcut have no menu prefix, so their names do not tie them to any of
    ''' the five context menus.
    ''' </summary>
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPasteShortcut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPasteShortcut As System.Windows.Forms.MenuItem
    Friend WithEvents CopyingDialog As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Both strings are Nothing until they are assigned. Code that reads them must allow for a copy
    ''' that was never set up.
    ''' </summary>
    Public Source, Destination As String
    ''' <summary>
    ''' Both flags start as False, the Boolean default.
    ''' </summary>
    Public Overwrite, MsgBoxOK As Boolean
    ''' <summary>
    ''' Private and zero at construction. They hold the last mouse coordinates recorded by this
    ''' class.
    ''' </summary>
    Private MouseX, MouseY As Integer
    ''' <summary>
    ''' Created with the window, so OpenFolder can use them from the first opening on.
    ''' </summary>
    Public History As New ArrayList, Future As New ArrayList
    ''' <summary>
    ''' The underscore keeps this field apart from the inherited Location property. VB names are
    ''' case-insensitive, so a field named Location would shadow that property.
    ''' </summary>
    Private _Location As String

End Class
