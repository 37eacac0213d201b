Public Class frmArianeAPropos

End Class
