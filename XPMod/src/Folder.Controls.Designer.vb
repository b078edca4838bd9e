Partial Class Folder
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents PictureNormal As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ContentList As System.Windows.Forms.ListView
    Friend WithEvents UpButton As System.Windows.Forms.PictureBox
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ViewButton As System.Windows.Forms.PictureBox
    Friend WithEvents ViewContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSmall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLarge As System.Windows.Forms.MenuItem
    Friend WithEvents FileListContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents LargeFolderIcon As System.Windows.Forms.ImageList
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDivider As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewFolder As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProperties As System.Windows.Forms.MenuItem
    Friend WithEvents pnlNamePathAction As System.Windows.Forms.Panel
    Friend WithEvents cmdRenameOK As System.Windows.Forms.Button
    Friend WithEvents txtNamePath As System.Windows.Forms.TextBox
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents cmdNewFolderOK As System.Windows.Forms.Button
    Friend WithEvents mnuOpenWith As System.Windows.Forms.MenuItem
    Friend WithEvents cmdNewDocument As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents myProperties As XP_Mod.Properties
    Friend WithEvents myOpenWithFile As XP_Mod.OpenWithFile
    Friend WithEvents myOpenWith As XP_Mod.OpenWith
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewTextDocument As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewDocx As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewDoc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewXlsx As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewXls As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDetails As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowDetails As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowSmall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowLarge As System.Windows.Forms.MenuItem
    Friend WithEvents PictureWide As System.Windows.Forms.PictureBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents GoButton As System.Windows.Forms.PictureBox
    Friend WithEvents BackButton As System.Windows.Forms.PictureBox
    Friend WithEvents ForwardButton As System.Windows.Forms.PictureBox

End Class
