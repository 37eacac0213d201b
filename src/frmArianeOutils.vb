Public Class frmArianeOutils

    ''' <summary>Recalcule les valeurs du calculateur pour le noeud en cours et le diamètre du cylindre :
    ''' une colonne de la grille vaut Pi x diamètre / circonférence, un rang cela fois la tangente de l'angle
    ''' de la grille. L'axe de la corde tourne sur le diamètre du cylindre plus celui de la corde (Écart).</summary>
    Public Sub ChangementDiamCyl()
        ' Le Matthew Walker n'a qu'une anse.
        chkMW.Enabled = (ZTC(0).Anse = 1)
        If Not chkMW.Enabled Then chkMW.Checked = False
        With ZTC(0)
            If .RouteX Is Nothing OrElse .DPRoute Is Nothing OrElse .Circonference = 0 OrElse .NbDP = 0 Then txtCalcul.Text = "" : Exit Sub
            Dim Tangente As Double = If(ZTR(0).Tangente > 0, ZTR(0).Tangente, 1)
            Dim Diametre As Double = numDiametre.Value + numEcart.Value
            Dim Pas As Double = Math.PI * Diametre / .Circonference
            Dim Longueur As Double = 0, Tours As Double = 0
            For DP As Integer = 0 To .NbDP - 1
                Dim R As Integer = .DPRoute(DP)
                Dim Dx As Double = (.RouteX(R + 1) - .RouteX(R)) / Gap2, Dy As Double = (.RouteY(R + 1) - .RouteY(R)) / Gap2 * Tangente
                Longueur += Math.Sqrt(Dx * Dx + Dy * Dy)
                Tours += Math.Abs(Dx)
            Next
            ' Deux cordes parallèles sont à deux colonnes l'une de l'autre, vues de travers selon l'angle.
            Dim Ecart As Double = 2 * Pas * Math.Sin(Math.Atan(Tangente))
            Dim Lignes As New List(Of String)
            Lignes.Add("Noeud : " & .Passes & " passes, " & .NbBight & " ganses, " & .NbBrin & " brin(s)")
            Lignes.Add("Circonférence : " & Format(Math.PI * Diametre, "0.0") & " mm")
            Lignes.Add("Hauteur du noeud : " & Format(.Hauteur * Tangente * Pas, "0.0") & " mm")
            Lignes.Add("Longueur de corde : " & Format(Longueur * Pas, "0") & " mm")
            If chkMW.Checked AndAlso .NbBrin > 0 Then Lignes.Add("Par brin : " & Format(Longueur * Pas / .NbBrin, "0") & " mm")
            Lignes.Add("Tours autour du cylindre : " & Format(Tours / .Circonference, "0.##"))
            Lignes.Add("Croisements par tour (un rang) : " & .Circonference \ 2)
            Lignes.Add("Écart entre deux cordes parallèles : " & Format(Ecart, "0.0") & " mm")
            If numEcart.Value > Ecart Then Lignes.Add("La corde est plus grosse que cet écart.")
            If numMobius.Value <> 0 Then Lignes.Add("Möbius : " & numMobius.Value & " demi-tour(s)")
            txtCalcul.Lines = Lignes.ToArray()
        End With
    End Sub

    Private Sub NumDiametre_ValueChanged(sender As Object, e As EventArgs) Handles numDiametre.ValueChanged, numEcart.ValueChanged, numMobius.ValueChanged, chkMW.CheckedChanged, MyBase.VisibleChanged
        ' Un réglage de Möbius en cours : un changement des passes l'annule (NumLargeur_Click).
        ZTR(0).Mobius = If(numMobius.Value <> 0, 1, 0)
        ChangementDiamCyl()
    End Sub

    Private Sub ChkElargissement_Click(sender As Object, e As EventArgs) Handles chkElargissement.Click
        frmAriane.ElargissementOutils(chkElargissement.Checked)
    End Sub

    Private Sub FrmArianeOutils_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Fermé, le calculateur se cache : Outils > Calculateur le rouvre avec ses réglages.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Hide()
    End Sub

End Class
