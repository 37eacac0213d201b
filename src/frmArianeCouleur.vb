''' <summary>
''' Declares no members here; crossing mode shows it, and mode 1 hides it again.
''' </summary>
Public Class frmArianeCouleur

End Class
