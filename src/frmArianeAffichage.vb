''' <summary>L'image du noeud et les informations du fichier en cours ; ZTR(0).InfoVisible vaut 1 tant qu'elle est ouverte.</summary>
Public Class frmArianeAffichage

    Private Sub FrmArianeAffichage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ZTR(0).InfoVisible = 1
        AffichageInfo()
    End Sub

    Private Sub FrmArianeAffichage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ZTR(0).InfoVisible = 0
    End Sub

    ''' <summary>Remplit la fenêtre (appelé aussi quand un fichier est chargé pendant qu'elle est ouverte).</summary>
    Friend Sub AffichageInfo()
        Text = "Information - " & ZTI(0).FichierCourt
        pcbImageNoeud.Image = ZTR(0).ImageJpg
        txtInfo.Text = "Titre : " & ZTI(0).Titre & vbCrLf & "Auteur : " & ZTI(0).Auteur & vbCrLf &
                       "Date : " & ZTI(0).DateNoeud & vbCrLf & vbCrLf & ZTI(0).Commentaire
    End Sub

End Class
