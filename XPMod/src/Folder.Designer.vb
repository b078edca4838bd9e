Partial Class Folder
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Folder))
        Me.PictureNormal = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ContentList = New System.Windows.Forms.ListView
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.clmSize = New System.Windows.Forms.ColumnHeader
        Me.FileListContextMenu = New System.Windows.Forms.ContextMenu
        Me.mnuOpenWith = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.mnuPasteShortcut = New System.Windows.Forms.MenuItem
        Me.mnuDelete = New System.Windows.Forms.MenuItem
        Me.mnuRename = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuShowDetails = New System.Windows.Forms.MenuItem
        Me.mnuShowSmall = New System.Windows.Forms.MenuItem
        Me.mnuShowLarge = New System.Windows.Forms.MenuItem
        Me.mnuDivider = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuNewFolder = New System.Windows.Forms.MenuItem
        Me.mnuNewTextDocument = New System.Windows.Forms.MenuItem
        Me.mnuNewDocx = New System.Windows.Forms.MenuItem
        Me.mnuNewDoc = New System.Windows.Forms.MenuItem
        Me.mnuNewXlsx = New System.Windows.Forms.MenuItem
        Me.mnuNewXls = New System.Windows.Forms.MenuItem
        Me.mnuProperties = New System.Windows.Forms.MenuItem
        Me.LargeFolderIcon = New System.Windows.Forms.ImageList
        Me.SmallFolderIcon = New System.Windows.Forms.ImageList
        Me.UpButton = New System.Windows.Forms.PictureBox
        Me.ViewButton = New System.Windows.Forms.PictureBox
        Me.ViewContextMenu = New System.Windows.Forms.ContextMenu
        Me.mnuDetails = New System.Windows.Forms.MenuItem
        Me.mnuSmall = New System.Windows.Forms.MenuItem
        Me.mnuLarge = New System.Windows.Forms.MenuItem
        Me.pnlNamePathAction = New System.Windows.Forms.Panel
        Me.lblAction = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdNewDocument = New System.Windows.Forms.Button
        Me.cmdNewFolderOK = New System.Windows.Forms.Button
        Me.cmdRenameOK = New System.Windows.Forms.Button
        Me.txtNamePath = New System.Windows.Forms.TextBox
        Me.PictureWide = New System.Windows.Forms.PictureBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.GoButton = New System.Windows.Forms.PictureBox
        Me.BackButton = New System.Windows.Forms.PictureBox
        Me.ForwardButton = New System.Windows.Forms.PictureBox
        Me.MenuBar = New System.Windows.Forms.PictureBox
        Me.FileMenu = New System.Windows.Forms.ContextMenu
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileNewFolder = New System.Windows.Forms.MenuItem
        Me.mnuFileNewText = New System.Windows.Forms.MenuItem
        Me.mnuFileNewDocx = New System.Windows.Forms.MenuItem
        Me.mnuFileNewDoc = New System.Windows.Forms.MenuItem
        Me.mnuFileNewXlsx = New System.Windows.Forms.MenuItem
        Me.mnuFileNewXls = New System.Windows.Forms.MenuItem
        Me.mnuFileOpenWith = New System.Windows.Forms.MenuItem
        Me.mnuFileDelete = New System.Windows.Forms.MenuItem
        Me.mnuFileRename = New System.Windows.Forms.MenuItem
        Me.mnuFileProperties = New System.Windows.Forms.MenuItem
        Me.EditMenu = New System.Windows.Forms.ContextMenu
        Me.mnuEditCopy = New System.Windows.Forms.MenuItem
        Me.mnuEditCut = New System.Windows.Forms.MenuItem
        Me.mnuEditPaste = New System.Windows.Forms.MenuItem
        Me.mnuEditPasteShortcut = New System.Windows.Forms.MenuItem
        Me.mnuEditRefresh = New System.Windows.Forms.MenuItem
        Me.ViewMenu = New System.Windows.Forms.ContextMenu
        Me.mnuViewDetails = New System.Windows.Forms.MenuItem
        Me.mnuViewSmallIcon = New System.Windows.Forms.MenuItem
        Me.mnuViewLargeIcon = New System.Windows.Forms.MenuItem
        Me.FavoritesMenu = New System.Windows.Forms.ContextMenu
        Me.mnuFavoritesMyComputer = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesMyDocs = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesInternetExplorer = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesWMP = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesApplications = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesGames = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesMyDevice = New System.Windows.Forms.MenuItem
        Me.mnuFavoritesStorageCard = New System.Windows.Forms.MenuItem
        Me.HelpMenu = New System.Windows.Forms.ContextMenu
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.lblName = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblMyDocuments = New System.Windows.Forms.LinkLabel
        Me.lblMyComputer = New System.Windows.Forms.LinkLabel
        Me.lblStorageCard = New System.Windows.Forms.LinkLabel
        Me.lblMyDevice = New System.Windows.Forms.LinkLabel
        Me.lblDelete = New System.Windows.Forms.LinkLabel
        Me.lblPaste = New System.Windows.Forms.LinkLabel
        Me.lblCopy = New System.Windows.Forms.LinkLabel
        Me.lblCut = New System.Windows.Forms.LinkLabel
        Me.myProperties = New XP_Mod.Properties
        Me.myOpenWithFile = New XP_Mod.OpenWithFile
        Me.myOpenWith = New XP_Mod.OpenWith
        Me.CopyingDialog = New System.Windows.Forms.PictureBox
        Me.pnlNamePathAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureNormal
        '
        Me.PictureNormal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureNormal.Image = CType(resources.GetObject("PictureNormal.Image"), System.Drawing.Image)
        Me.PictureNormal.Location = New System.Drawing.Point(0, 0)
        Me.PictureNormal.Name = "PictureNormal"
        Me.PictureNormal.Size = New System.Drawing.Size(320, 225)
        Me.PictureNormal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Trebuchet MS", 5.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(265, 8)
        '
        'ContentList
        '
        Me.ContentList.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.ContentList.Columns.Add(Me.clmName)
        Me.ContentList.Columns.Add(Me.clmSize)
        Me.ContentList.ContextMenu = Me.FileListContextMenu
        Me.ContentList.LargeImageList = Me.LargeFolderIcon
        Me.ContentList.Location = New System.Drawing.Point(105, 56)
        Me.ContentList.Name = "ContentList"
        Me.ContentList.Size = New System.Drawing.Size(215, 169)
        Me.ContentList.SmallImageList = Me.SmallFolderIcon
        Me.ContentList.TabIndex = 4
        Me.ContentList.View = System.Windows.Forms.View.Details
        '
        'clmName
        '
        Me.clmName.Text = "Name"
        Me.clmName.Width = 150
        '
        'clmSize
        '
        Me.clmSize.Text = "Size"
        Me.clmSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmSize.Width = 56
        '
        'FileListContextMenu
        '
        Me.FileListContextMenu.MenuItems.Add(Me.mnuOpenWith)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuCopy)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuCut)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuPaste)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuPasteShortcut)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuDelete)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuRename)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuView)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuDivider)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuRefresh)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuNew)
        Me.FileListContextMenu.MenuItems.Add(Me.mnuProperties)
        '
        'mnuOpenWith
        '
        Me.mnuOpenWith.Enabled = False
        Me.mnuOpenWith.Text = "Open With"
        '
        'mnuCopy
        '
        Me.mnuCopy.Text = "Copy"
        '
        'mnuCut
        '
        Me.mnuCut.Text = "Cut"
        '
        'mnuPaste
        '
        Me.mnuPaste.Enabled = False
        Me.mnuPaste.Text = "Paste"
        '
        'mnuPasteShortcut
        '
        Me.mnuPasteShortcut.Text = "Paste Shortcut"
        '
        'mnuDelete
        '
        Me.mnuDelete.Text = "Delete"
        '
        'mnuRename
        '
        Me.mnuRename.Text = "Rename"
        '
        'mnuView
        '
        Me.mnuView.MenuItems.Add(Me.mnuShowDetails)
        Me.mnuView.MenuItems.Add(Me.mnuShowSmall)
        Me.mnuView.MenuItems.Add(Me.mnuShowLarge)
        Me.mnuView.Text = "View"
        '
        'mnuShowDetails
        '
        Me.mnuShowDetails.Text = "Details"
        '
        'mnuShowSmall
        '
        Me.mnuShowSmall.Text = "Small Icons"
        '
        'mnuShowLarge
        '
        Me.mnuShowLarge.Text = "Large Icons"
        '
        'mnuDivider
        '
        Me.mnuDivider.Text = "-"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuNew
        '
        Me.mnuNew.MenuItems.Add(Me.mnuNewFolder)
        Me.mnuNew.MenuItems.Add(Me.mnuNewTextDocument)
        Me.mnuNew.MenuItems.Add(Me.mnuNewDocx)
        Me.mnuNew.MenuItems.Add(Me.mnuNewDoc)
        Me.mnuNew.MenuItems.Add(Me.mnuNewXlsx)
        Me.mnuNew.MenuItems.Add(Me.mnuNewXls)
        Me.mnuNew.Text = "New"
        '
        'mnuNewFolder
        '
        Me.mnuNewFolder.Text = "Folder"
        '
        'mnuNewTextDocument
        '
        Me.mnuNewTextDocument.Text = "Plain Text Document"
        '
        'mnuNewDocx
        '
        Me.mnuNewDocx.Text = "Microsoft Office 2007 Word Docment (.docx)"
        '
        'mnuNewDoc
        '
        Me.mnuNewDoc.Text = "Microsoft Office 2003 Word Docment (.doc)"
        '
        'mnuNewXlsx
        '
        Me.mnuNewXlsx.Text = "Microsoft Office 2007 Excel Worksheet (.xlsx)"
        '
        'mnuNewXls
        '
        Me.mnuNewXls.Text = "Microsoft Office 2003 Excel Worksheet (.xls)"
        '
        'mnuProperties
        '
        Me.mnuProperties.Text = "Properties"
        '
        'LargeFolderIcon
        '
        Me.LargeFolderIcon.ImageSize = New System.Drawing.Size(50, 50)
        Me.LargeFolderIcon.Images.Clear()
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.LargeFolderIcon.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        '
        'SmallFolderIcon
        '
        Me.SmallFolderIcon.ImageSize = New System.Drawing.Size(40, 40)
        Me.SmallFolderIcon.Images.Clear()
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.SmallFolderIcon.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        '
        'UpButton
        '
        Me.UpButton.Image = CType(resources.GetObject("UpButton.Image"), System.Drawing.Image)
        Me.UpButton.Location = New System.Drawing.Point(64, 25)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(18, 19)
        Me.UpButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ViewButton
        '
        Me.ViewButton.ContextMenu = Me.ViewContextMenu
        Me.ViewButton.Image = CType(resources.GetObject("ViewButton.Image"), System.Drawing.Image)
        Me.ViewButton.Location = New System.Drawing.Point(88, 25)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(18, 19)
        Me.ViewButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ViewContextMenu
        '
        Me.ViewContextMenu.MenuItems.Add(Me.mnuDetails)
        Me.ViewContextMenu.MenuItems.Add(Me.mnuSmall)
        Me.ViewContextMenu.MenuItems.Add(Me.mnuLarge)
        '
        'mnuDetails
        '
        Me.mnuDetails.Text = "Details"
        '
        'mnuSmall
        '
        Me.mnuSmall.Text = "Small Icons"
        '
        'mnuLarge
        '
        Me.mnuLarge.Text = "Large Icons"
        '
        'pnlNamePathAction
        '
        Me.pnlNamePathAction.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.pnlNamePathAction.Controls.Add(Me.lblAction)
        Me.pnlNamePathAction.Controls.Add(Me.cmdCancel)
        Me.pnlNamePathAction.Controls.Add(Me.cmdNewDocument)
        Me.pnlNamePathAction.Controls.Add(Me.cmdNewFolderOK)
        Me.pnlNamePathAction.Controls.Add(Me.cmdRenameOK)
        Me.pnlNamePathAction.Controls.Add(Me.txtNamePath)
        Me.pnlNamePathAction.Location = New System.Drawing.Point(47, 81)
        Me.pnlNamePathAction.Name = "pnlNamePathAction"
        Me.pnlNamePathAction.Size = New System.Drawing.Size(240, 77)
        Me.pnlNamePathAction.Visible = False
        '
        'lblAction
        '
        Me.lblAction.Location = New System.Drawing.Point(4, 4)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(233, 20)
        Me.lblAction.Text = "Name:"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdCancel.Location = New System.Drawing.Point(189, 54)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(48, 20)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdNewDocument
        '
        Me.cmdNewDocument.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdNewDocument.Location = New System.Drawing.Point(155, 54)
        Me.cmdNewDocument.Name = "cmdNewDocument"
        Me.cmdNewDocument.Size = New System.Drawing.Size(28, 20)
        Me.cmdNewDocument.TabIndex = 5
        Me.cmdNewDocument.Text = "OK"
        Me.cmdNewDocument.Visible = False
        '
        'cmdNewFolderOK
        '
        Me.cmdNewFolderOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdNewFolderOK.Location = New System.Drawing.Point(155, 54)
        Me.cmdNewFolderOK.Name = "cmdNewFolderOK"
        Me.cmdNewFolderOK.Size = New System.Drawing.Size(28, 20)
        Me.cmdNewFolderOK.TabIndex = 3
        Me.cmdNewFolderOK.Text = "OK"
        Me.cmdNewFolderOK.Visible = False
        '
        'cmdRenameOK
        '
        Me.cmdRenameOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmdRenameOK.Location = New System.Drawing.Point(155, 54)
        Me.cmdRenameOK.Name = "cmdRenameOK"
        Me.cmdRenameOK.Size = New System.Drawing.Size(28, 20)
        Me.cmdRenameOK.TabIndex = 2
        Me.cmdRenameOK.Text = "OK"
        Me.cmdRenameOK.Visible = False
        '
        'txtNamePath
        '
        Me.txtNamePath.Location = New System.Drawing.Point(4, 27)
        Me.txtNamePath.Name = "txtNamePath"
        Me.txtNamePath.Size = New System.Drawing.Size(233, 21)
        Me.txtNamePath.TabIndex = 1
        '
        'PictureWide
        '
        Me.PictureWide.Image = CType(resources.GetObject("PictureWide.Image"), System.Drawing.Image)
        Me.PictureWide.Location = New System.Drawing.Point(0, 0)
        Me.PictureWide.Name = "PictureWide"
        Me.PictureWide.Size = New System.Drawing.Size(400, 225)
        Me.PictureWide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureWide.Visible = False
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress.Location = New System.Drawing.Point(27, 47)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(264, 13)
        Me.txtAddress.TabIndex = 20
        '
        'GoButton
        '
        Me.GoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GoButton.Image = CType(resources.GetObject("GoButton.Image"), System.Drawing.Image)
        Me.GoButton.Location = New System.Drawing.Point(294, 45)
        Me.GoButton.Name = "GoButton"
        Me.GoButton.Size = New System.Drawing.Size(23, 11)
        Me.GoButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'BackButton
        '
        Me.BackButton.Image = CType(resources.GetObject("BackButton.Image"), System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(0, 25)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(40, 19)
        Me.BackButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BackButton.Visible = False
        '
        'ForwardButton
        '
        Me.ForwardButton.Image = CType(resources.GetObject("ForwardButton.Image"), System.Drawing.Image)
        Me.ForwardButton.Location = New System.Drawing.Point(40, 25)
        Me.ForwardButton.Name = "ForwardButton"
        Me.ForwardButton.Size = New System.Drawing.Size(24, 19)
        Me.ForwardButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ForwardButton.Visible = False
        '
        'MenuBar
        '
        Me.MenuBar.Image = CType(resources.GetObject("MenuBar.Image"), System.Drawing.Image)
        Me.MenuBar.Location = New System.Drawing.Point(0, 13)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(121, 11)
        Me.MenuBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'FileMenu
        '
        Me.FileMenu.MenuItems.Add(Me.mnuFileNew)
        Me.FileMenu.MenuItems.Add(Me.mnuFileOpenWith)
        Me.FileMenu.MenuItems.Add(Me.mnuFileDelete)
        Me.FileMenu.MenuItems.Add(Me.mnuFileRename)
        Me.FileMenu.MenuItems.Add(Me.mnuFileProperties)
        '
        'mnuFileNew
        '
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewFolder)
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewText)
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewDocx)
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewDoc)
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewXlsx)
        Me.mnuFileNew.MenuItems.Add(Me.mnuFileNewXls)
        Me.mnuFileNew.Text = "New"
        '
        'mnuFileNewFolder
        '
        Me.mnuFileNewFolder.Text = "Folder"
        '
        'mnuFileNewText
        '
        Me.mnuFileNewText.Text = "Plain Text Document"
        '
        'mnuFileNewDocx
        '
        Me.mnuFileNewDocx.Text = "Microsoft Office 2007 Word Docment (.docx)"
        '
        'mnuFileNewDoc
        '
        Me.mnuFileNewDoc.Text = "Microsoft Office 2003 Word Docment (.doc)"
        '
        'mnuFileNewXlsx
        '
        Me.mnuFileNewXlsx.Text = "Microsoft Office 2007 Excel Worksheet (.xlsx)"
        '
        'mnuFileNewXls
        '
        Me.mnuFileNewXls.Text = "Microsoft Office 2003 Excel Worksheet (.xls)"
        '
        'mnuFileOpenWith
        '
        Me.mnuFileOpenWith.Text = "Open With"
        '
        'mnuFileDelete
        '
        Me.mnuFileDelete.Text = "Delete"
        '
        'mnuFileRename
        '
        Me.mnuFileRename.Text = "Rename"
        '
        'mnuFileProperties
        '
        Me.mnuFileProperties.Text = "Properties"
        '
        'EditMenu
        '
        Me.EditMenu.MenuItems.Add(Me.mnuEditCopy)
        Me.EditMenu.MenuItems.Add(Me.mnuEditCut)
        Me.EditMenu.MenuItems.Add(Me.mnuEditPaste)
        Me.EditMenu.MenuItems.Add(Me.mnuEditPasteShortcut)
        Me.EditMenu.MenuItems.Add(Me.mnuEditRefresh)
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Text = "Copy"
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Text = "Cut"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Enabled = False
        Me.mnuEditPaste.Text = "Paste"
        '
        'mnuEditPasteShortcut
        '
        Me.mnuEditPasteShortcut.Enabled = False
        Me.mnuEditPasteShortcut.Text = "Paste Shortcut"
        '
        'mnuEditRefresh
        '
        Me.mnuEditRefresh.Text = "Refresh"
        '
        'ViewMenu
        '
        Me.ViewMenu.MenuItems.Add(Me.mnuViewDetails)
        Me.ViewMenu.MenuItems.Add(Me.mnuViewSmallIcon)
        Me.ViewMenu.MenuItems.Add(Me.mnuViewLargeIcon)
        '
        'mnuViewDetails
        '
        Me.mnuViewDetails.Text = "Details"
        '
        'mnuViewSmallIcon
        '
        Me.mnuViewSmallIcon.Text = "Small Icons"
        '
        'mnuViewLargeIcon
        '
        Me.mnuViewLargeIcon.Text = "Large Icons"
        '
        'FavoritesMenu
        '
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesMyComputer)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesMyDocs)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesInternetExplorer)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesWMP)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesApplications)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesGames)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesMyDevice)
        Me.FavoritesMenu.MenuItems.Add(Me.mnuFavoritesStorageCard)
        '
        'mnuFavoritesMyComputer
        '
        Me.mnuFavoritesMyComputer.Text = "My Computer"
        '
        'mnuFavoritesMyDocs
        '
        Me.mnuFavoritesMyDocs.Text = "My Documents"
        '
        'mnuFavoritesInternetExplorer
        '
        Me.mnuFavoritesInternetExplorer.Text = "Internet Explorer"
        '
        'mnuFavoritesWMP
        '
        Me.mnuFavoritesWMP.Text = "Windows Media Player"
        '
        'mnuFavoritesApplications
        '
        Me.mnuFavoritesApplications.Text = "Applications"
        '
        'mnuFavoritesGames
        '
        Me.mnuFavoritesGames.Text = "Games"
        '
        'mnuFavoritesMyDevice
        '
        Me.mnuFavoritesMyDevice.Text = "My Device"
        '
        'mnuFavoritesStorageCard
        '
        Me.mnuFavoritesStorageCard.Text = "Storage Card"
        '
        'HelpMenu
        '
        Me.HelpMenu.MenuItems.Add(Me.mnuHelpAbout)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Text = "About"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 4.5!, System.Drawing.FontStyle.Bold)
        Me.lblName.Location = New System.Drawing.Point(11, 184)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 6)
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(11, 190)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(57, 6)
        '
        'lblDetails
        '
        Me.lblDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblDetails.Location = New System.Drawing.Point(11, 196)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(57, 20)
        '
        'lblMyDocuments
        '
        Me.lblMyDocuments.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMyDocuments.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblMyDocuments.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblMyDocuments.Location = New System.Drawing.Point(16, 138)
        Me.lblMyDocuments.Name = "lblMyDocuments"
        Me.lblMyDocuments.Size = New System.Drawing.Size(43, 6)
        Me.lblMyDocuments.TabIndex = 6
        Me.lblMyDocuments.Text = "My Documents"
        '
        'lblMyComputer
        '
        Me.lblMyComputer.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMyComputer.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblMyComputer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblMyComputer.Location = New System.Drawing.Point(16, 129)
        Me.lblMyComputer.Name = "lblMyComputer"
        Me.lblMyComputer.Size = New System.Drawing.Size(43, 6)
        Me.lblMyComputer.TabIndex = 7
        Me.lblMyComputer.Text = "My Computer"
        '
        'lblStorageCard
        '
        Me.lblStorageCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStorageCard.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblStorageCard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblStorageCard.Location = New System.Drawing.Point(16, 155)
        Me.lblStorageCard.Name = "lblStorageCard"
        Me.lblStorageCard.Size = New System.Drawing.Size(43, 7)
        Me.lblStorageCard.TabIndex = 4
        Me.lblStorageCard.Text = "Storage Card"
        '
        'lblMyDevice
        '
        Me.lblMyDevice.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMyDevice.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblMyDevice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblMyDevice.Location = New System.Drawing.Point(16, 147)
        Me.lblMyDevice.Name = "lblMyDevice"
        Me.lblMyDevice.Size = New System.Drawing.Size(43, 6)
        Me.lblMyDevice.TabIndex = 5
        Me.lblMyDevice.Text = "My Device"
        '
        'lblDelete
        '
        Me.lblDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblDelete.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblDelete.Location = New System.Drawing.Point(16, 102)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Size = New System.Drawing.Size(43, 6)
        Me.lblDelete.TabIndex = 0
        Me.lblDelete.Text = "Delete"
        '
        'lblPaste
        '
        Me.lblPaste.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPaste.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblPaste.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblPaste.Location = New System.Drawing.Point(16, 94)
        Me.lblPaste.Name = "lblPaste"
        Me.lblPaste.Size = New System.Drawing.Size(43, 6)
        Me.lblPaste.TabIndex = 1
        Me.lblPaste.Text = "Paste"
        '
        'lblCopy
        '
        Me.lblCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblCopy.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblCopy.Location = New System.Drawing.Point(16, 85)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(43, 6)
        Me.lblCopy.TabIndex = 2
        Me.lblCopy.Text = "Copy"
        '
        'lblCut
        '
        Me.lblCut.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblCut.Font = New System.Drawing.Font("Tahoma", 4.0!, System.Drawing.FontStyle.Regular)
        Me.lblCut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblCut.Location = New System.Drawing.Point(16, 76)
        Me.lblCut.Name = "lblCut"
        Me.lblCut.Size = New System.Drawing.Size(43, 6)
        Me.lblCut.TabIndex = 3
        Me.lblCut.Tag = ""
        Me.lblCut.Text = "Cut"
        '
        'myProperties
        '
        Me.myProperties.Location = New System.Drawing.Point(74, 0)
        Me.myProperties.Name = "myProperties"
        Me.myProperties.Size = New System.Drawing.Size(184, 228)
        Me.myProperties.TabIndex = 7
        Me.myProperties.Visible = False
        '
        'myOpenWithFile
        '
        Me.myOpenWithFile.Location = New System.Drawing.Point(65, 2)
        Me.myOpenWithFile.Name = "myOpenWithFile"
        Me.myOpenWithFile.Size = New System.Drawing.Size(200, 220)
        Me.myOpenWithFile.TabIndex = 13
        Me.myOpenWithFile.Visible = False
        '
        'myOpenWith
        '
        Me.myOpenWith.Location = New System.Drawing.Point(66, -4)
        Me.myOpenWith.Name = "myOpenWith"
        Me.myOpenWith.Size = New System.Drawing.Size(198, 236)
        Me.myOpenWith.TabIndex = 14
        Me.myOpenWith.Visible = False
        '
        'CopyingDialog
        '
        Me.CopyingDialog.Image = CType(resources.GetObject("CopyingDialog.Image"), System.Drawing.Image)
        Me.CopyingDialog.Location = New System.Drawing.Point(16, 15)
        Me.CopyingDialog.Name = "CopyingDialog"
        Me.CopyingDialog.Size = New System.Drawing.Size(190, 84)
        Me.CopyingDialog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CopyingDialog.Visible = False
        '
        'Folder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.CopyingDialog)
        Me.Controls.Add(Me.lblDelete)
        Me.Controls.Add(Me.lblPaste)
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.lblCut)
        Me.Controls.Add(Me.lblStorageCard)
        Me.Controls.Add(Me.lblMyDevice)
        Me.Controls.Add(Me.lblMyDocuments)
        Me.Controls.Add(Me.lblMyComputer)
        Me.Controls.Add(Me.lblDetails)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.ForwardButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.GoButton)
        Me.Controls.Add(Me.pnlNamePathAction)
        Me.Controls.Add(Me.myProperties)
        Me.Controls.Add(Me.myOpenWithFile)
        Me.Controls.Add(Me.myOpenWith)
        Me.Controls.Add(Me.ContentList)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.UpButton)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.PictureNormal)
        Me.Controls.Add(Me.PictureWide)
        Me.Name = "Folder"
        Me.Size = New System.Drawing.Size(320, 225)
        Me.pnlNamePathAction.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
