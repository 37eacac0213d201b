Imports System.IO
Imports System.Threading

Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form

#Region "Démarrage, licence et arrêt"
    ''' <summary>Appelé au démarrage quand une demande de licence a été faite (noms enregistrés) :
    ''' SansModif dit si la configuration est celle que Ctrl a contrôlée, Reponse si la licence est
    ''' valide (1) ou non (0, version d'évaluation).</summary>
    Private Sub DemarrageCtrlCode()
        Dim Texte As String = ""
        Serial.Verif(1, Texte)
        ZTR(0).SansModif = IIf(Texte = Configuration.Ctrl, 1, 0)
        ZTR(0).Reponse = IIf(ZTR(0).SansModif = 1, Serial.Verif(0, Texte), 0)
    End Sub

    ''' <summary>Lance le contrôle de la licence hors du fil de la fenêtre ; il finit par
    ''' Serial.FinDuThread.</summary>
    Private Sub DemarrageThreadAriane()
        NouveauThread = New Thread(Sub()
                                       Try
                                           Serial.ControleEnFond()
                                       Catch ex As Exception
                                       End Try
                                   End Sub)
        NouveauThread.IsBackground = True
        NouveauThread.Start()
    End Sub

    Private Sub FinDuThreadEventHandler(ByVal Info As String, ByVal Indic As Integer)
        ' Levé sur le fil de contrôle : le label se met à jour sur le fil de la fenêtre.
        If IsDisposed Or Not IsHandleCreated Then Exit Sub
        Invoke(New Action(Of String, Integer)(AddressOf AfficheLabel), Info, Indic)
    End Sub

    ''' <summary>1 arrête le démarrage.</summary>
    Private Function Verification() As Integer
        Try
            ' Reponse vient de DemarrageCtrlCode (0 sans demande de licence). Poursuite marque la
            ' version d'évaluation et Info le contrôle fait.
            ZTR(0).Poursuite = ZTR(0).Reponse Xor 1
            ZTR(0).Info = 1
            ' En version d'évaluation, le label de licence le dit, et le Timer1 l'y tient.
            If ZTR(0).Reponse = 0 Then
                lblLicence.Text = lblLicence.Tag
                Timer1.Enabled = True
            End If
            Return 0
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
            Return 1
        End Try
    End Function

    ''' <summary>Le fichier des réglages écrit par une autre version (ou absent) est réécrit par
    ''' celle-ci. Indic 0 : au démarrage.</summary>
    Private Sub ControleDeVersion(ByVal Indic As Integer)
        Try
            If ArianeDivers.VersionFichier <> My.Application.Info.Version.ToString Then Serial.SerialSauve()
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, Indic)
        End Try
    End Sub

    ''' <summary>Fin du programme : arrête le fil de contrôle et sauve les réglages.</summary>
    Private Sub ArretAriane()
        Timer1.Enabled = False
        Timer3.Enabled = False
        If NouveauThread IsNot Nothing AndAlso NouveauThread.IsAlive Then
            ' Un fil qui attend la fenêtre (Invoke) ne finira pas seul.
            If Not NouveauThread.Join(500) Then NouveauThread.Abort() : NouveauThread.Join(500)
        End If
        Try
            Serial.SerialSauve()
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    ''' <summary>Signale l'erreur à l'utilisateur sans arrêter le programme.</summary>
    Private Sub GestionErreur(ByVal ex As Exception, ByVal Numero As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Indic As Integer)
        Dim Texte As String = ex.Message
        If Numero <> 0 Then Texte = Texte & vbCrLf & "Erreur n° " & Numero & " (" & X & ", " & Y & ")"
        Try
            MsgBox(Texte, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Ariane")
        Catch
        End Try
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
