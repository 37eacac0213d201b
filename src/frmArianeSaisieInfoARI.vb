''' <summary>Les informations du fichier .Ari en cours et l'image qu'il gardera ; OK l'écrit.</summary>
Public Class frmArianeSaisieInfoARI

    Private Sub FrmArianeSaisieInfoARI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtTitre.Text = ZTI(0).Titre
        txtAuteur.Text = ZTI(0).Auteur
        ' Un nouveau fichier prend la date du jour.
        txtDate.Text = If(String.IsNullOrEmpty(ZTI(0).DateNoeud), Date.Today.ToShortDateString(), ZTI(0).DateNoeud)
        txtCommentaire.Text = ZTI(0).Commentaire
        pcbImageJpg.Image = frmAriane.ImageNoeud()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ZTI(0).Titre = txtTitre.Text
        ZTI(0).Auteur = txtAuteur.Text
        ZTI(0).DateNoeud = txtDate.Text
        ZTI(0).Commentaire = txtCommentaire.Text
        frmAriane.SauvegardeFichier()
        Close()
    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles btnAnnuler.Click
        Close()
    End Sub

End Class
