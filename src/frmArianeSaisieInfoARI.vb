Public Class frmArianeSaisieInfoARI

End Class
