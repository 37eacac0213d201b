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
    ''' <summary>Mode 1 : un clic dessine la demi-passe suivante (après la dernière, de nouveau la première).</summary>
    Private Sub SourisPasAPas(ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left OrElse ZTC(0).NbDP = 0 Then Exit Sub
        ZTR(0).DPEnCours = If(ZTR(0).DPEnCours >= ZTC(0).NbDP, 1, ZTR(0).DPEnCours + 1)
        AffichageDP(ZTR(0).DPEnCours)
        Retracage()
    End Sub

    ''' <summary>La demi-passe Numero (de 1) dans la barre d'outils : son numéro, son départ et son arrivée.</summary>
    Private Sub AffichageDP(ByVal Numero As Integer)
        If ZTC(0).DPRoute Is Nothing OrElse Numero < 1 OrElse Numero > ZTC(0).NbDP Then Exit Sub
        TooltxtDPEnCours.Text = Numero.ToString
        TooltxtPinDep.Text = NomPin(Numero - 1, False)
        TooltxtPinArr.Text = NomPin(Numero - 1, True)
    End Sub

    ''' <summary>Entrée dans la zone de la demi-passe vaut la quitter : le dessin va jusqu'à la demi-passe tapée.</summary>
    Private Sub TooltxtDPEnCours_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TooltxtDPEnCours.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : TooltxtDPEnCours_Validated(sender, e)
    End Sub

    ''' <summary>Mode 3 : un clic inverse le croisement, le clic droit ouvre ctxCroisement.</summary>
    Private Sub SourisCroisements(ByVal e As MouseEventArgs)
        Dim Numero As Integer = CroisementProche(Grille(e.Location))
        If Numero < 0 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            ZTC(0).CroiEtat(Numero) = 3 - ZTC(0).CroiEtat(Numero)
            ZTR(0).PresenceMatrice = 1
            SuiteCroisements()
        ElseIf e.Button = MouseButtons.Right Then
            ' La colonne et le rang du croisement, pour la copie et le collage.
            ZTR(0).MemoX = ColonneCroisement(Numero)
            ZTR(0).MemoY = RangCroisement(Numero)
            ctxCroisement.Show(pcbAriane, e.Location)
        End If
    End Sub

    ''' <summary>Sur un croisement en mode 3, le menu du croisement prend la place de celui du dessin.</summary>
    Private Sub CtxMenuRec_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxMenuRec.Opening
        If ZTR(0).Mode = 3 AndAlso ctxCroisement.Visible Then e.Cancel = True
    End Sub

    ''' <summary>Le croisement à moins d'un demi-pas d'une position de la grille ; -1 s'il n'y en a pas.</summary>
    Private Function CroisementProche(ByVal P As PointF) As Integer
        Dim Choix As Integer = -1, Distance As Double = 0.5
        With ZTC(0)
            For i As Integer = 0 To .NbCroise - 1
                Dim Dx As Double = Math.Abs((.CroiX(i) - 1) / Gap2 - P.X) Mod .Circonference
                Dx = Math.Min(Dx, .Circonference - Dx)
                Dim D As Double = Math.Max(Dx, Math.Abs(.CroiY(i) / Gap2 - P.Y))
                If D < Distance Then Distance = D : Choix = i
            Next
        End With
        Return Choix
    End Function

    Private Function ColonneCroisement(ByVal Numero As Integer) As Integer
        Return Modulo(CInt(Math.Round((ZTC(0).CroiX(Numero) - 1) / Gap2)), ZTC(0).Circonference)
    End Function

    Private Function RangCroisement(ByVal Numero As Integer) As Integer
        Return CInt(Math.Round(ZTC(0).CroiY(Numero) / Gap2))
    End Function

    ''' <summary>Après une retouche des croisements : le dessin, puis les figures et la liste qui en dépendent.</summary>
    Private Sub SuiteCroisements()
        Retracage()
        AffichageEtats()
        BoucleEdition()
        If chkElargissement.Checked Then CalculElargissement()
    End Sub

    ''' <summary>Les croisements d'une colonne, de bas en haut, ou d'un rang (Rang True), de gauche à droite.</summary>
    Private Function LigneCroisements(ByVal Position As Integer, ByVal Rang As Boolean) As List(Of Integer)
        Dim Liste As New List(Of Integer)
        For i As Integer = 0 To ZTC(0).NbCroise - 1
            If If(Rang, RangCroisement(i), ColonneCroisement(i)) = Position Then Liste.Add(i)
        Next
        Liste.Sort(Function(a, b) If(Rang, ColonneCroisement(a).CompareTo(ColonneCroisement(b)), ZTC(0).CroiY(a).CompareTo(ZTC(0).CroiY(b))))
        Return Liste
    End Function

    ''' <summary>Colle les états Etats d'une colonne (ou d'un rang) sur une autre, croisement par croisement dans l'ordre.</summary>
    Private Sub CopieLigne(ByVal Etats() As Integer, ByVal De As Integer, ByVal Vers As Integer, ByVal Rang As Boolean)
        Dim Source As List(Of Integer) = LigneCroisements(De, Rang), Cible As List(Of Integer) = LigneCroisements(Vers, Rang)
        For k As Integer = 0 To Math.Min(Source.Count, Cible.Count) - 1
            ZTC(0).CroiEtat(Cible(k)) = Etats(Source(k))
        Next
    End Sub

    ''' <summary>La demi-passe paire (Reste 0) ou impaire (Reste 1) qui passe au croisement (MemoX, MemoY) ; -1 sinon.</summary>
    Private Function DemiPasseMemo(ByVal Reste As Integer) As Integer
        For i As Integer = 0 To ZTC(0).NbCroise - 1
            If ColonneCroisement(i) = ZTR(0).MemoX AndAlso RangCroisement(i) = ZTR(0).MemoY Then
                If ZTC(0).CroiDP1(i) Mod 2 = Reste Then Return ZTC(0).CroiDP1(i)
                If ZTC(0).CroiDP2(i) Mod 2 = Reste Then Return ZTC(0).CroiDP2(i)
            End If
        Next
        Return -1
    End Function

    ''' <summary>La demi-passe Vers passe dessus et dessous comme la demi-passe De, dans l'ordre de leurs croisements.</summary>
    Private Sub CopieDemiPasse(ByVal Etats() As Integer, ByVal De As Integer, ByVal Vers As Integer)
        If De < 0 OrElse Vers < 0 OrElse De >= ZTC(0).NbDP OrElse Vers >= ZTC(0).NbDP Then Exit Sub
        Dim Source As List(Of Integer) = CroisementsDP(De), Cible As List(Of Integer) = CroisementsDP(Vers)
        For k As Integer = 0 To Math.Min(Source.Count, Cible.Count) - 1
            Dim Dessus As Boolean = (Etats(Source(k)) = 1) = (ZTC(0).CroiDP1(Source(k)) = De)
            ZTC(0).CroiEtat(Cible(k)) = If(Dessus = (ZTC(0).CroiDP1(Cible(k)) = Vers), 1, 2)
        Next
    End Sub
#End Region

#Region "Élargissement"
    ''' <summary>Figures de l'élargissement (GroupBox3) et du noeud (GroupBox7) pour ses passes L et ses ganses B.
    ''' Élargir garde le nombre de brins, PGCD(L, B) : à gauche (L + B, B), à droite (L, L + B). Les racines
    ''' remontent les élargissements par les pas d'Euclide : type I ôte B des passes tant qu'il en reste plus
    ''' de B, type II ôte L des ganses tant qu'il en reste plus de L.</summary>
    Private Sub CalculElargissement()
        For Each Texte As TextBox In {txtEnlargLeadGauche, txtEnlargBightGauche, txtEnlargLeadDroite, txtEnlargBightDroite,
                                      txtEnlargRootLeadI, txtEnlargRootBightI, txtEnlargRootLeadII, txtEnlargRootBightII,
                                      txtPin1, txtPin2, txtDelta, txtDeltaP, txtNbO, txtNbU, txtLmB, txtmLmB, txtC}
            Texte.Text = ""
        Next
        With ZTC(0)
            Dim L As Integer = .Passes, B As Integer = .Ganses
            If ZTR(0).TypNoeud = 3 OrElse L < 1 OrElse B < 1 OrElse .NbDP < 2 OrElse .DPRoute Is Nothing Then Exit Sub
            txtEnlargLeadGauche.Text = (L + B).ToString : txtEnlargBightGauche.Text = B.ToString
            txtEnlargLeadDroite.Text = L.ToString : txtEnlargBightDroite.Text = (L + B).ToString
            txtEnlargRootLeadI.Text = ((L - 1) Mod B + 1).ToString : txtEnlargRootBightI.Text = B.ToString
            txtEnlargRootLeadII.Text = L.ToString : txtEnlargRootBightII.Text = ((B - 1) Mod L + 1).ToString
            ' La première demi-passe, et de combien d'empilements une demi-passe et une passe décalent les pins.
            Dim R As Integer = .DPRoute(0)
            txtPin1.Text = NomPin(0, False) : txtPin2.Text = NomPin(0, True)
            txtDelta.Text = Modulo(Empilement(R + 1, True) - Empilement(R, False), .EmpilementHaut).ToString
            txtDeltaP.Text = Modulo(Empilement(.DPRoute(1) + 1, False) - Empilement(R, False), B).ToString
            Dim Dessus1 As Integer = 0, Dessous1 As Integer = 0
            For DP As Integer = 0 To 1
                For Each Numero As Integer In CroisementsDP(DP)
                    If Dessus(Numero, DP) Then Dessus1 += 1 Else Dessous1 += 1
                Next
            Next
            txtNbO.Text = Dessus1.ToString : txtNbU.Text = Dessous1.ToString
            txtLmB.Text = (L Mod B).ToString : txtmLmB.Text = Modulo(-L, B).ToString
            Dim A As Integer = L, C As Integer = B
            While C <> 0
                Dim Reste As Integer = A Mod C : A = C : C = Reste
            End While
            txtC.Text = A.ToString
        End With
    End Sub

    ''' <summary>Empilement (de 0) du bas, ou du haut, où se trouve le point R de la route.</summary>
    Private Function Empilement(ByVal R As Integer, ByVal Haut As Boolean) As Integer
        With ZTC(0)
            Dim X As Integer = If(.Miroir = 1, -1, 1) * (.RouteX(R) - 1) \ Gap2
            If Haut Then Return Modulo(X - .Decalage, .Circonference) \ (2 * .AnseHaut)
            Return Modulo(X, .Circonference) \ (2 * .Anse)
        End With
    End Function

    ''' <summary>La case Élargissement du calculateur : celle de la fenêtre suit, avec son panneau.</summary>
    Friend Sub ElargissementOutils(ByVal Coche As Boolean)
        If chkElargissement.Checked = Coche Then Exit Sub
        chkElargissement.Checked = Coche
        ChkElargissement_CheckedChanged(chkElargissement, EventArgs.Empty)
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
