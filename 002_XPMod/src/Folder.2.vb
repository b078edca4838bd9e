Partial Class Folder
    Inherits System.Windows.Forms.UserControl


End Class
