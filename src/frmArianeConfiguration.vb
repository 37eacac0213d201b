Public Class frmArianeConfiguration

End Class
