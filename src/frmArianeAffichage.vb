Public Class frmArianeAffichage

End Class
