Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form


End Class
