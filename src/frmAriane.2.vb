Imports System.IO
Imports System.Threading

Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form

#Region "Démarrage, licence et arrêt"
    Private Sub DemarrageCtrlCode()
    End Sub

    Private Sub DemarrageThreadAriane()
    End Sub

    Private Sub FinDuThreadEventHandler(ByVal Info As String, ByVal Indic As Integer)
    End Sub

    ''' <summary>1 arrête le démarrage.</summary>
    Private Function Verification() As Integer
        Return 0
    End Function

    Private Sub ControleDeVersion(ByVal Indic As Integer)
    End Sub

    Private Sub ArretAriane()
    End Sub

    ''' <summary>Signale l'erreur à l'utilisateur sans arrêter le programme.</summary>
    Private Sub GestionErreur(ByVal ex As Exception, ByVal Numero As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Indic As Integer)
    End Sub
#End Region

#Region "Affichage : zoom et grille"
    Private Sub Zoom(ByVal Valeur As Integer)
        ' Valeur : le Tag des choix du zoom, 1 le normal.
        ZTR(0).Zoom = Valeur
        CreationImage()
        Retracage()
    End Sub

    Private Sub GestionGrille(ByVal Angle As Integer)
        ' Comme le choix de la grille dont le Tag est cet angle.
        CtxMenuGrille_Click(New ToolStripMenuItem With {.Tag = Angle}, EventArgs.Empty)
    End Sub
#End Region

#Region "Pas à pas et croisements"
    ''' <summary>Mode 1 : un clic dessine la demi-passe suivante.</summary>
    Private Sub SourisPasAPas(ByVal e As MouseEventArgs)
    End Sub

    ''' <summary>Mode 3 : un clic inverse le croisement, le clic droit ouvre ctxCroisement.</summary>
    Private Sub SourisCroisements(ByVal e As MouseEventArgs)
    End Sub
#End Region

#Region "Élargissement"
    Private Sub CalculElargissement()
    End Sub
#End Region

#Region "Tableau à pins"
    Private Sub InitPinPose()
    End Sub

    Private Sub PoseManuellePin(ByVal X As Integer, ByVal Y As Integer, ByVal Flag As Integer, ByVal Code As Integer)
    End Sub

    ''' <summary>Mode 2 : pose des pins et tracé du brin de pin en pin.</summary>
    Private Sub SourisPins(ByVal e As MouseEventArgs)
    End Sub
#End Region

#Region "Fichiers"
    Private Function SaisieFichier() As DialogResult
        Return DialogResult.Cancel
    End Function

    Private Function OuvertureFichierAriV3() As Boolean
        Return False
    End Function

    Private Function ChargementFichierARIV3(ByVal Nom As String) As Boolean
        Return False
    End Function

    Private Sub SauvegardeARIV3()
    End Sub

    Private Function ChargementFichierARIV5(ByVal Nom As String) As Boolean
        Return False
    End Function

    Private Sub CréationItemMenu()
    End Sub
#End Region

End Class
