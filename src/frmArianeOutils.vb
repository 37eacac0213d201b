Public Class frmArianeOutils

    ''' <summary>Recalcule les valeurs du calculateur pour le noeud en cours et le diamètre du cylindre.</summary>
    Public Sub ChangementDiamCyl()
    End Sub

End Class
