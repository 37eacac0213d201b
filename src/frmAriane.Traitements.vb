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
    ' Le tableau est la grille du noeud libre : numPinLargeur pas autour du cylindre (la circonférence),
    ' numPinHauteur pas de haut. Le brin tracé va de pin en pin : ses points sont RouteX/RouteY(0 à NumHP - 1),
    ' en cellules du cadre, X non ramené sur la circonférence ; RouteBrin donne le brin de chaque point.
    ' Sens vaut 1 pendant le tracé d'un brin ; DemiParcours 1 quand BtnChgtSens l'a renvoyé à son départ.

    ''' <summary>Un tableau neuf : la taille des compteurs, les deux rangs de pins (205), aucun brin.</summary>
    Private Sub InitPinPose()
        With ZTC(0)
            .Circonference = CInt(numPinLargeur.Value) : .Hauteur = CInt(numPinHauteur.Value)
            .DimensionX = .Circonference * Gap2 + 1 : .DimensionY = .Hauteur * Gap2 + 1
            ReDim .Cadre(.DimensionX - 1, .DimensionY - 1)
            .RouteX = Nothing : .RouteY = Nothing : .RouteBrin = Nothing : .DPRoute = Nothing
            .NumHP = 0 : .NbDP = 0 : .NbBrin = 0 : .NbCroise = 0 : .Strand = 0 : .Sens = 0 : .Pass = 0
            ReDim ZTR(0).PoseMemoDepart(1, 0) : ZTR(0).DemiParcours = 0 : ZTR(0).Couleur = Couleur(0)
            ' En bas une pin tous les numPinEcartement pas ; en haut les mêmes, décalées de numPinDecalage.
            Dim Ecart As Integer = CInt(numPinEcartement.Value)
            If Ecart > 0 Then
                For x As Integer = 0 To .Circonference - 1 Step Ecart
                    .Cadre(1 + x * Gap2, 0) = 205
                    .Cadre(1 + Modulo(x + CInt(numPinDecalage.Value), .Circonference) * Gap2, .Hauteur * Gap2) = 205
                Next
            End If
        End With
        btnChgtSens.Visible = False
        CreationImage()
        PoseManuellePin(0, 0, 1, 205)
    End Sub

    ''' <summary>Flag 1 : redessine le tableau et le brin tracé. Sinon, à la cellule X, Y du cadre : Code 205
    ''' ou 230 y pose une pin, Code 220 y mène le brin (le premier point d'un brin marque son départ 220).</summary>
    Private Sub PoseManuellePin(ByVal X As Integer, ByVal Y As Integer, ByVal Flag As Integer, ByVal Code As Integer)
        If ZTC(0).Cadre Is Nothing OrElse ZTC(0).Circonference = 0 Then Exit Sub
        If Flag = 0 Then
            With ZTC(0)
                Select Case Code
                    Case 205, 230
                        If .Cadre(X, Y) = 0 Then .Cadre(X, Y) = Code
                    Case 220
                        If .Sens = 0 AndAlso ZTR(0).DemiParcours = 0 Then
                            ' Un nouveau brin part de cette pin, dans sa couleur.
                            ' Strand vaut -1 quand btnPinOuvrir n'a trouvé aucun départ.
                            .Strand = Math.Max(.Strand, 0) + 1
                            ReDim Preserve ZTR(0).PoseMemoDepart(1, .Strand - 1)
                            ZTR(0).PoseMemoDepart(0, .Strand - 1) = X : ZTR(0).PoseMemoDepart(1, .Strand - 1) = Y
                            ' Son numéro suit celui du dernier brin de la route (un tableau ouvert a déjà les siens).
                            .Pass = If(.NumHP > 0, .RouteBrin(.NumHP - 1) + 1, 0) : ZTR(0).Couleur = Couleur(.Pass Mod Couleur.Length)
                            .Cadre(X, Y) = 220
                            AjoutPointPin(X, Y)
                            .Sens = 1
                        Else
                            Dim Debut As Integer = DebutBrinPin()
                            If .Sens = 0 Then
                                ' Après le changement de sens : le brin déjà tracé est retourné, il finit à
                                ' son départ et repart de là dans l'autre sens.
                                Array.Reverse(.RouteX, Debut, .NumHP - Debut) : Array.Reverse(.RouteY, Debut, .NumHP - Debut)
                                .Sens = 1
                            ElseIf X = .X AndAlso Y = .Y Then
                                ' La pin où le brin est déjà : il s'arrête là, ouvert.
                                .Cadre(X, Y) = 220 : .Sens = 0 : ZTR(0).DemiParcours = 0
                            End If
                            If .Sens = 1 AndAlso Not (X = .X AndAlso Y = .Y) Then
                                AjoutPointPin(.RouteX(.NumHP - 1) + PasVersPin(.RouteX(.NumHP - 1), .RouteY(.NumHP - 1), X, Y) * Gap2, Y)
                                ' Revenu à la pin de son premier point : le brin est fermé.
                                If X = Cellule(.RouteX(Debut), .DimensionX) AndAlso Y = .RouteY(Debut) Then .Sens = 0 : ZTR(0).DemiParcours = 0
                            End If
                        End If
                        .X = X : .Y = Y
                        BrinsPins()
                        btnChgtSens.Visible = (.Sens = 1 AndAlso ZTR(0).DemiParcours = 0 AndAlso .NumHP - DebutBrinPin() > 1)
                End Select
            End With
        End If
        ' Le tableau, puis le brin, puis la position du tracé en cours.
        If MyBitMap Is Nothing OrElse MyBitMap.Size <> TailleImage() Then CreationImage()
        TracageCadre()
        Dim G As Graphics = NouveauDessin
        If G Is Nothing Then Exit Sub
        With ZTC(0)
            For i As Integer = 0 To .NumHP - 2
                If .RouteBrin(i) <> .RouteBrin(i + 1) Then Continue For
                Dim Teinte As Color = If(.RouteBrin(i) = .Pass, ZTR(0).Couleur, Couleur(.RouteBrin(i) Mod Couleur.Length))
                Dim Trait As New Pen(Teinte, trackEpaisseur.Value) With {.StartCap = Drawing2D.LineCap.Round, .EndCap = Drawing2D.LineCap.Round}
                Segment(G, Trait, New PointF((.RouteX(i) - 1) / Gap2, .RouteY(i) / Gap2), New PointF((.RouteX(i + 1) - 1) / Gap2, .RouteY(i + 1) / Gap2))
            Next
            G.ResetClip()
            If .Sens = 1 OrElse ZTR(0).DemiParcours = 1 Then
                Dim P As PointF = Ecran((.X - 1) / Gap2, .Y / Gap2)
                Dim Rayon As Single = CSng(Math.Max(4, Pas() / 3))
                G.DrawEllipse(New Pen(ZTR(0).Couleur, 2), P.X - Rayon, P.Y - Rayon, 2 * Rayon, 2 * Rayon)
            End If
        End With
        pcbAriane.Refresh()
    End Sub

    ''' <summary>Mode 2 : un clic sur un point de la grille y pose une pin ; chkPinTracage coché, un clic sur
    ''' une pin y mène le brin.</summary>
    Private Sub SourisPins(ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left OrElse ZTC(0).Cadre Is Nothing OrElse ZTC(0).Circonference = 0 Then Exit Sub
        Dim P As PointF = Grille(e.Location)
        Dim X As Integer = CInt(Math.Round(P.X)), Y As Integer = CInt(Math.Round(P.Y))
        If X < 0 OrElse X > ZTC(0).Circonference OrElse Y < 0 OrElse Y > ZTC(0).Hauteur Then Exit Sub
        ' Le bord droit est le bord gauche : le tableau fait le tour du cylindre.
        X = 1 + Modulo(X, ZTC(0).Circonference) * Gap2 : Y *= Gap2
        Dim Code As Integer = ZTC(0).Cadre(X, Y)
        If chkPinTracage.Checked Then
            If Code = 205 OrElse Code = 230 OrElse Code = 220 Then PoseManuellePin(X, Y, 0, 220)
        ElseIf Code = 0 Then
            PoseManuellePin(X, Y, 0, 230)
        End If
    End Sub

    ''' <summary>Ajoute un point au brin en cours, en gardant la place que BtnChgtSens_Click écrit à NumHP.</summary>
    Private Sub AjoutPointPin(ByVal X As Integer, ByVal Y As Integer)
        With ZTC(0)
            ReDim Preserve .RouteX(.NumHP + 1) : ReDim Preserve .RouteY(.NumHP + 1) : ReDim Preserve .RouteBrin(.NumHP + 1)
            .RouteX(.NumHP) = X : .RouteY(.NumHP) = Y : .RouteBrin(.NumHP) = .Pass
            .NumHP += 1
        End With
    End Sub

    ''' <summary>Premier point du brin en cours dans la route.</summary>
    Private Function DebutBrinPin() As Integer
        Dim i As Integer = ZTC(0).NumHP
        While i > 0 AndAlso ZTC(0).RouteBrin(i - 1) = ZTC(0).Pass
            i -= 1
        End While
        Return i
    End Function

    ''' <summary>Colonnes de la grille du point X0, Y0 de la route à la pin X, Y du cadre, autour du cylindre :
    ''' en diagonale de la grille quand un chemin l'est, sinon le plus court ; à égalité, dans le sens du
    ''' segment précédent.</summary>
    Private Function PasVersPin(ByVal X0 As Integer, ByVal Y0 As Integer, ByVal X As Integer, ByVal Y As Integer) As Integer
        Dim C As Integer = ZTC(0).Circonference
        Dim Dy As Integer = Math.Abs(Y - Y0) \ Gap2
        Dim Base As Integer = Modulo((X - X0) \ Gap2, C)
        Dim Avant As Integer = 1
        If ZTC(0).NumHP > 1 AndAlso ZTC(0).RouteBrin(ZTC(0).NumHP - 2) = ZTC(0).Pass Then Avant = Math.Sign(X0 - ZTC(0).RouteX(ZTC(0).NumHP - 2))
        Dim Choix As Integer = Base, Meilleur As Integer = Integer.MaxValue
        For k As Integer = -(Dy \ C) - 1 To Dy \ C + 1
            Dim Dx As Integer = Base + k * C
            Dim Cout As Integer = If(Math.Abs(Dx) = Dy AndAlso Dy > 0, 0, 1000 + 2 * Math.Abs(Dx)) + If(Math.Sign(Dx) = Avant, 0, 1)
            If Cout < Meilleur Then Meilleur = Cout : Choix = Dx
        Next
        Return Choix
    End Function

    ''' <summary>Les demi-passes des Nombre premiers points des routes : deux points qui se suivent sur un même brin.</summary>
    Private Sub DemiPassesDesRoutes(ByVal Nombre As Integer)
        Dim Debuts As New List(Of Integer)
        For i As Integer = 0 To Nombre - 2
            If ZTC(0).RouteBrin(i) = ZTC(0).RouteBrin(i + 1) Then Debuts.Add(i)
        Next
        ZTC(0).DPRoute = Debuts.ToArray() : ZTC(0).NbDP = Debuts.Count
    End Sub

    ''' <summary>Les demi-passes, les brins et les croisements du tracé : ce qu'un noeud libre doit avoir pour être
    ''' dessiné (le tableau ouvert d'un fichier est un noeud de type 3) ; le pas à pas va jusqu'à la dernière.</summary>
    Private Sub BrinsPins()
        DemiPassesDesRoutes(ZTC(0).NumHP)
        ZTC(0).NbBrin = ZTC(0).DPRoute.Select(Function(R) ZTC(0).RouteBrin(R)).Distinct().Count()
        ZTR(0).DPEnCours = ZTC(0).NbDP
        CalculCroisements()
    End Sub

    ''' <summary>Un tableau à pins ouvert (btnPinOuvrir) : sa taille dans les compteurs, ses seules pins dans
    ''' le cadre (sans les sommets et les croisements du noeud calculé au chargement), son tracé redessiné ;
    ''' un clic y commence un nouveau brin.</summary>
    Private Sub OuverturePins()
        With ZTC(0)
            numPinLargeur.Value = .Circonference : numPinHauteur.Value = .Hauteur
            For X As Integer = 0 To .Cadre.GetUpperBound(0)
                For Y As Integer = 0 To .Cadre.GetUpperBound(1)
                    If .Cadre(X, Y) <> 205 AndAlso .Cadre(X, Y) <> 230 AndAlso .Cadre(X, Y) <> 220 Then .Cadre(X, Y) = 0
                Next
            Next
            .NumHP = .RouteX.Length : .Sens = 0 : ZTR(0).DemiParcours = 0
            ZTR(0).Couleur = Couleur(.Pass Mod Couleur.Length)
        End With
        BrinsPins()
        btnChgtSens.Visible = False
        CreationImage()
        PoseManuellePin(0, 0, 1, 205)
    End Sub
#End Region

#Region "Fichiers"
    ''' <summary>Le nom du fichier .Ari du tableau à pins (ArianeSauve) ; la route y va sans la place laissée
    ''' après son dernier point.</summary>
    Private Function SaisieFichier() As DialogResult
        With ZTC(0)
            If .NumHP > 0 Then
                ReDim Preserve .RouteX(.NumHP - 1) : ReDim Preserve .RouteY(.NumHP - 1) : ReDim Preserve .RouteBrin(.NumHP - 1)
            End If
        End With
        ArianeSauve.InitialDirectory = Configuration.RepertoireTravail : ArianeSauve.FileName = ""
        ArianeSauve.DefaultExt = "Ari" : ArianeSauve.Filter = "Ari|*.Ari" : ArianeSauve.OverwritePrompt = True
        Return ArianeSauve.ShowDialog()
    End Function

    ''' <summary>Ouvre le fichier .Ari choisi dans ArianeOuvrir ; vrai quand son noeud est chargé.</summary>
    Private Function OuvertureFichierAriV3() As Boolean
        ArianeOuvrir.InitialDirectory = Configuration.RepertoireTravail : ArianeOuvrir.FileName = ""
        ArianeOuvrir.DefaultExt = "Ari" : ArianeOuvrir.Filter = "Ari|*.Ari"
        If ArianeOuvrir.ShowDialog() <> DialogResult.OK Then Return False
        ' Le fichier en cours reste le même quand le nouveau ne se lit pas.
        Dim Ancien As Informations = ZTI(0)
        ReDim ZTI(0)
        ZTI(0).FichierLong = ArianeOuvrir.FileName
        ZTI(0).FichierCourt = New FileInfo(ZTI(0).FichierLong).Name
        If Not ChargementFichierARIV3(ZTI(0).FichierCourt) Then
            ZTI(0) = Ancien
            Return False
        End If
        lblFichierAri.Text = ZTI(0).FichierCourt
        ' Le tableau à pins (btnPinOuvrir) : ses pins et son tracé, à continuer.
        If ZTR(0).Mode = 2 Then OuverturePins()
        Return True
    End Function

    ''' <summary>Charge le noeud du fichier .Ari ZTI(0).FichierLong ; Nom, son nom court, sert au message.</summary>
    Private Function ChargementFichierARIV3(ByVal Nom As String) As Boolean
        Return ChargementNoeud(Nom)
    End Function

    ''' <summary>Écrit le noeud en cours dans ZTI(0).FichierLong, lignes "Clé=Valeur" : son type, ses figures,
    ''' la grille et la taille des croisements, les motifs des croisements et leurs états quand la matrice a
    ''' été posée à la main, le noeud libre (routes, cadre et pins), les informations et l'image (JPEG).</summary>
    Private Sub SauvegardeARIV3()
        Try
            Dim Capture As Bitmap = Nothing
            Photo(Capture)
            ZTR(0).ImageJpg = Capture
            Dim Jpeg As New MemoryStream
            Capture.Save(Jpeg, Imaging.ImageFormat.Jpeg)
            Dim T As New System.Text.StringBuilder
            T.AppendLine("Ariane=V3")
            T.AppendLine("Type=" & ZTR(0).TypNoeud)
            T.AppendLine("Ganses=" & CInt(numEmpilementBas.Value))
            T.AppendLine("Anse=" & CInt(numAnseBas.Value))
            T.AppendLine("Passes=" & CInt(numLargeur.Value))
            T.AppendLine("EmpilementHaut=" & CInt(numEmpilementHaut.Value))
            T.AppendLine("X=" & CInt(numX.Value))
            T.AppendLine("Grille=" & ZTR(0).TypGrille)
            T.AppendLine("Croise=" & trackCroise.Value)
            T.AppendLine("CodeColonne=" & ZTR(0).MatriceCodeColonne)
            T.AppendLine("CodeRang=" & ZTR(0).MatriceCodeRang)
            T.AppendLine("PremiereLigne=" & ZTR(0).PremiereLigne)
            If ZTR(0).PresenceMatrice = 1 Then T.AppendLine("Matrice=" & Joint(ZTC(0).CroiEtat))
            If ZTR(0).TypNoeud = 3 Then
                With ZTC(0)
                    T.AppendLine("Circonference=" & .Circonference)
                    T.AppendLine("Hauteur=" & .Hauteur)
                    T.AppendLine("DimensionX=" & .DimensionX)
                    T.AppendLine("DimensionY=" & .DimensionY)
                    T.AppendLine("Bas=" & .Bas)
                    T.AppendLine("NbPasses=" & .Passes)
                    T.AppendLine("NbGanses=" & .NbBight)
                    T.AppendLine("RouteX=" & Joint(.RouteX))
                    T.AppendLine("RouteY=" & Joint(.RouteY))
                    T.AppendLine("RouteBrin=" & Joint(.RouteBrin))
                    ' Les pins et les départs des brins du tableau à pins : colonne, ligne et code de chacun.
                    Dim Pins As New List(Of Integer)
                    If .Cadre IsNot Nothing Then
                        For X As Integer = 0 To .Cadre.GetUpperBound(0)
                            For Y As Integer = 0 To .Cadre.GetUpperBound(1)
                                If .Cadre(X, Y) = 205 OrElse .Cadre(X, Y) = 230 OrElse .Cadre(X, Y) = 220 Then Pins.AddRange({X, Y, .Cadre(X, Y)})
                            Next
                        Next
                    End If
                    T.AppendLine("Pins=" & Joint(Pins.ToArray()))
                End With
            End If
            T.AppendLine("Titre=" & Echappe(ZTI(0).Titre))
            T.AppendLine("Auteur=" & Echappe(ZTI(0).Auteur))
            T.AppendLine("Date=" & Echappe(ZTI(0).DateNoeud))
            T.AppendLine("Commentaire=" & Echappe(ZTI(0).Commentaire))
            T.AppendLine("Image=" & Convert.ToBase64String(Jpeg.ToArray()))
            File.WriteAllText(ZTI(0).FichierLong, T.ToString())
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    ''' <summary>Charge un noeud de démonstration (.Ari5) ou le fichier donné au démarrage : ZTI(0).FichierLong.
    ''' ZTR(0).TypGrille et ZTR(0).Croise sont alors ceux du fichier.</summary>
    Private Function ChargementFichierARIV5(ByVal Nom As String) As Boolean
        Return ChargementNoeud(Nom)
    End Function

    ''' <summary>Le sous-menu Démo : un élément par fichier .Ari5 à côté du programme.</summary>
    Private Sub CréationItemMenu()
        DemoToolStripMenuItem.DropDownItems.Clear()
        Dim Fichiers() As String = Directory.GetFiles(Application.StartupPath, "*.Ari5")
        Array.Sort(Fichiers, StringComparer.CurrentCultureIgnoreCase)
        For Each Fichier As String In Fichiers
            Dim Item As New ToolStripMenuItem(Path.GetFileNameWithoutExtension(Fichier)) With {.Tag = Fichier}
            AddHandler Item.Click, AddressOf DemoItem_Click
            DemoToolStripMenuItem.DropDownItems.Add(Item)
        Next
    End Sub

    ''' <summary>Un noeud du sous-menu Démo, ouvert comme ceux du menu Noeuds (NoeudToolStripMenuItem_Click).</summary>
    Private Sub DemoItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        rad1.Checked = True
        frmArianeCouleur.Visible = False
        ZTR(0).Mode = 0
        ReDim ZTI(0)
        ZTI(0).FichierLong = sender.Tag
        Dim InfoFichier As New FileInfo(ZTI(0).FichierLong)
        ZTI(0).FichierCourt = Path.GetFileNameWithoutExtension(InfoFichier.Name)
        lblFichierAri.Text = ZTI(0).FichierCourt
        If ChargementFichierARIV5(InfoFichier.Name) Then frmArianeAffichage.Show()
    End Sub

    ''' <summary>Lit le fichier de noeud ZTI(0).FichierLong (.Ari ou .Ari5), pose ses figures dans les compteurs
    ''' (ou son noeud libre dans ZTC(0)), le dessine et remplit les informations de ZTI(0) et l'image du noeud.
    ''' Faux, avec un message, quand le fichier manque ou ne se lit pas ; le noeud en cours reste alors.</summary>
    Private Function ChargementNoeud(ByVal Nom As String) As Boolean
        If Not File.Exists(ZTI(0).FichierLong) Then
            MsgBox("Le fichier " & Nom & " est introuvable.", MsgBoxStyle.Exclamation, "Ariane")
            Return False
        End If
        Dim Cles As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim Compteurs() As NumericUpDown = {numEmpilementBas, numAnseBas, numLargeur, numEmpilementHaut, numX, numCroiseColonne, numCroiseRang}
        Dim Noms() As String = {"Ganses", "Anse", "Passes", "EmpilementHaut", "X", "CodeColonne", "CodeRang"}
        Dim Valeurs(Noms.Length - 1) As Integer
        Dim Type, Grille, Croise, PremiereLigne, C, H, DX, DY As Integer
        Dim Etats() As Integer, RX() As Integer = Nothing, RY() As Integer = Nothing, RB() As Integer = Nothing, Pins() As Integer = {}
        Dim Image As Bitmap = Nothing
        Try
            For Each Ligne As String In File.ReadAllLines(ZTI(0).FichierLong)
                Dim i As Integer = Ligne.IndexOf("="c)
                If i > 0 Then Cles(Ligne.Substring(0, i).Trim()) = Ligne.Substring(i + 1).Trim()
            Next
            If Not Cles.ContainsKey("Ariane") Then Throw New InvalidDataException()
            Type = Integer.Parse(Cles("Type")) : Grille = Integer.Parse(Cles("Grille"))
            Croise = Integer.Parse(Cles("Croise")) : PremiereLigne = Integer.Parse(Cles("PremiereLigne"))
            For k As Integer = 0 To Noms.Length - 1
                Valeurs(k) = Integer.Parse(Cles(Noms(k)))
                If Valeurs(k) < Compteurs(k).Minimum OrElse Valeurs(k) > Compteurs(k).Maximum Then Throw New InvalidDataException()
            Next
            If Type < 1 OrElse Type > 3 OrElse Grille < trackGrille.Minimum OrElse Grille > trackGrille.Maximum _
                OrElse Croise < trackCroise.Minimum OrElse Croise > trackCroise.Maximum _
                OrElse (Type = 2 AndAlso (Valeurs(0) * Valeurs(1)) Mod Valeurs(3) <> 0) Then Throw New InvalidDataException()
            Etats = Liste(Cles, "Matrice")
            If Etats IsNot Nothing AndAlso Etats.Any(Function(Etat) Etat < 1 OrElse Etat > 2) Then Throw New InvalidDataException()
            If Type = 3 Then
                C = Integer.Parse(Cles("Circonference")) : H = Integer.Parse(Cles("Hauteur"))
                DX = Math.Max(Integer.Parse(Cles("DimensionX")), C * Gap2 + 1) : DY = Math.Max(Integer.Parse(Cles("DimensionY")), H * Gap2 + 1)
                RX = Liste(Cles, "RouteX") : RY = Liste(Cles, "RouteY") : RB = Liste(Cles, "RouteBrin") : Pins = If(Liste(Cles, "Pins"), Pins)
                ' Un tableau à pins (mode 2) peut n'avoir encore que ses pins.
                If C < 1 OrElse H < 1 OrElse RX.Length < If(ZTR(0).Mode = 2, 0, 2) OrElse RY.Length <> RX.Length OrElse RB.Length <> RX.Length _
                    OrElse RY.Any(Function(Y) Y < 0 OrElse Y >= DY) OrElse Pins.Length Mod 3 <> 0 Then Throw New InvalidDataException()
                For i As Integer = 0 To Pins.Length - 1 Step 3
                    If Pins(i) < 0 OrElse Pins(i) >= DX OrElse Pins(i + 1) < 0 OrElse Pins(i + 1) >= DY Then Throw New InvalidDataException()
                Next
            End If
            If Cles.ContainsKey("Image") Then
                Using Flux As New MemoryStream(Convert.FromBase64String(Cles("Image"))), Lue As New Bitmap(Flux)
                    Image = New Bitmap(Lue)
                End Using
            End If
        Catch ex As Exception
            MsgBox("Le fichier " & Nom & " ne peut pas être lu : ce n'est pas un fichier de noeud d'Ariane, ou il est abîmé.", MsgBoxStyle.Exclamation, "Ariane")
            Return False
        End Try

        ' Le noeud en cours, remis tel quel quand le noeud du fichier est refusé plus bas.
        Dim AvantR As Reglages = ZTR(0), AvantC As Cadres = ZTC(0), AvantT As Trous = ZTT(0), AvantCroise As Integer = trackCroise.Value
        Dim AvantDP() As List(Of Integer) = CroisementsDP, AvantAlterne() As Integer = EtatAlterne
        Dim AvantValeurs() As Integer = Compteurs.Select(Function(N) CInt(N.Value)).ToArray()
        ' Compteurs, type et drapeaux posés sans leurs gestionnaires : un seul calcul, celui de TraitementNum.
        Dim Pose = Sub(T As Integer, V() As Integer)
                       ZTR(0).TypNoeud = T
                       radType1.Checked = (T = 1) : radType2.Checked = (T = 2) : radType3.Checked = (T = 3)
                       Panel4.Visible = (T <> 3) : Panel2.Visible = (T = 2)
                       For k As Integer = 0 To Noms.Length - 1
                           Compteurs(k).Value = V(k)
                       Next
                   End Sub
        Pose(Type, Valeurs)
        ZTR(0).MatriceCodeColonne = Valeurs(5) : ZTR(0).MatriceCodeRang = Valeurs(6) : ZTR(0).PremiereLigne = PremiereLigne
        ZTR(0).PresenceMatrice = If(Etats Is Nothing, 0, 1)
        ZTR(0).TypGrille = Grille : ZTR(0).Tangente = Math.Tan(Grille * Math.PI / 180)
        ZTR(0).Croise = Croise : trackCroise.Value = Croise
        If Type = 3 Then
            ' Le noeud libre : ses routes, d'où ses demi-passes (deux points qui se suivent sur un même brin).
            ReDim ZTC(0)
            With ZTC(0)
                .Circonference = C : .Hauteur = H : .DimensionX = Integer.Parse(Cles("DimensionX")) : .DimensionY = Integer.Parse(Cles("DimensionY"))
                .Bas = Integer.Parse(Cles("Bas")) : .Passes = Integer.Parse(Cles("NbPasses")) : .NbBight = Integer.Parse(Cles("NbGanses"))
                .RouteX = RX : .RouteY = RY : .RouteBrin = RB : .NbBrin = If(RB.Length > 0, RB.Max() + 1, 0)
                ReDim .Cadre(DX - 1, DY - 1)
            End With
            DemiPassesDesRoutes(RB.Length)
        End If
        TraitementNum()
        ' Des figures refusées par LectureFigures, qui a dit pourquoi, ou une matrice qui ne va pas au noeud :
        ' le noeud d'avant revient, avec ses compteurs, son type, sa grille et son dessin.
        Dim Refus As Boolean = FiguresChangees()
        If Not Refus AndAlso Etats IsNot Nothing AndAlso Etats.Length <> ZTC(0).NbCroise Then
            MsgBox("Le fichier " & Nom & " ne peut pas être lu : sa matrice ne donne pas les " & ZTC(0).NbCroise & " croisements du noeud.", MsgBoxStyle.Exclamation, "Ariane")
            Refus = True
        End If
        If Refus Then
            ZTR(0) = AvantR : ZTC(0) = AvantC : ZTT(0) = AvantT : CroisementsDP = AvantDP : EtatAlterne = AvantAlterne
            Pose(ZTR(0).TypNoeud, AvantValeurs) : trackCroise.Value = AvantCroise
            If ZTR(0).Mode = 2 Then PoseManuellePin(0, 0, 1, 205) Else Retracage()
            AffichageResultats() : BoucleEdition()
            Return False
        End If
        If Etats IsNot Nothing Then ZTC(0).CroiEtat = Etats
        ' Les pins et les départs du tableau à pins, là où InitialisationCadre a marqué le noeud.
        For i As Integer = 0 To Pins.Length - 1 Step 3
            ZTC(0).Cadre(Pins(i), Pins(i + 1)) = Pins(i + 2)
        Next
        ' La grille du fichier dans ses contrôles, et le noeud redessiné avec ses croisements.
        GestionGrille(Grille)
        AffichageEtats()
        BoucleEdition()
        ZTI(0).Titre = Texte(Cles, "Titre") : ZTI(0).Auteur = Texte(Cles, "Auteur")
        ZTI(0).DateNoeud = Texte(Cles, "Date") : ZTI(0).Commentaire = Texte(Cles, "Commentaire")
        If Image Is Nothing Then Photo(Image)
        ZTR(0).ImageJpg = Image
        ZTR(0).Fichier = 1
        If ZTR(0).InfoVisible <> 0 Then frmArianeAffichage.AffichageInfo()
        Return True
    End Function

    ''' <summary>Les entiers d'une clé du fichier, séparés par des espaces ; Nothing quand la clé manque.</summary>
    Private Shared Function Liste(ByVal Cles As Dictionary(Of String, String), ByVal Cle As String) As Integer()
        If Not Cles.ContainsKey(Cle) Then Return Nothing
        Return Cles(Cle).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(Mot) Integer.Parse(Mot)).ToArray()
    End Function

    Private Shared Function Joint(ByVal Valeurs() As Integer) As String
        Return If(Valeurs Is Nothing, "", String.Join(" ", Valeurs))
    End Function

    ''' <summary>Un texte d'information sur une seule ligne du fichier : \\ pour \ et \n pour un retour à la ligne.</summary>
    Private Shared Function Echappe(ByVal Valeur As String) As String
        Return (Valeur & "").Replace("\", "\\").Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbCr, "\n")
    End Function

    Private Shared Function Texte(ByVal Cles As Dictionary(Of String, String), ByVal Cle As String) As String
        If Not Cles.ContainsKey(Cle) Then Return ""
        Return System.Text.RegularExpressions.Regex.Replace(Cles(Cle), "\\(.)", Function(M) If(M.Groups(1).Value = "n", vbCrLf, M.Groups(1).Value))
    End Function

    ''' <summary>Pour frmArianeSaisieInfoARI : écrit le fichier en cours.</summary>
    Friend Sub SauvegardeFichier()
        SauvegardeARIV3()
    End Sub

    ''' <summary>Pour frmArianeSaisieInfoARI : une copie du dessin en cours, l'image que le fichier gardera.</summary>
    Friend Function ImageNoeud() As Image
        Dim Capture As Bitmap = Nothing
        Photo(Capture)
        Return Capture
    End Function

    ''' <summary>Ouvre un document du dossier Documents du programme par le bureau.</summary>
    Private Sub OuvertureDocument(ByVal Nom As String)
        Try
            OuvertureBureau(Path.Combine(Application.StartupPath, "Documents", Nom))
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    ''' <summary>Passe un document, une adresse (mailto:) ou un lien au bureau : par xdg-open sous Linux, Mono
    ''' ne les y passant pas.</summary>
    Friend Shared Sub OuvertureBureau(ByVal Cible As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & Cible & """")
        Else
            Process.Start(Cible)
        End If
    End Sub

    ''' <summary>Un PDF d'une page A4, écrit ici : le nom en Helvetica et, dessous, l'image en JPEG (DCTDecode)
    ''' à la largeur de la page dans ses marges.</summary>
    Private Function PagePdf(ByVal Image As Bitmap, ByVal Nom As String) As Byte()
        Dim Jpeg As New MemoryStream
        Image.Save(Jpeg, Imaging.ImageFormat.Jpeg)
        Dim Echelle As Double = Math.Min(495 / Image.Width, 700 / Image.Height)
        Dim L As Integer = CInt(Image.Width * Echelle), H As Integer = CInt(Image.Height * Echelle)
        ' Latin-1 : les lettres accentuées y ont les codes du WinAnsiEncoding de la police.
        Dim Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
        Dim Contenu() As Byte = Latin1.GetBytes("BT /F1 16 Tf 50 792 Td (" & Nom.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj ET" & vbLf &
                                                 "q " & L & " 0 0 " & H & " 50 " & (772 - H) & " cm /Im1 Do Q" & vbLf)
        Dim Objets As Byte()() = {
            Latin1.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"),
            Latin1.GetBytes("<< /Type /Pages /Kids [3 0 R] /Count 1 >>"),
            Latin1.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 5 0 R >> /XObject << /Im1 6 0 R >> >> /Contents 4 0 R >>"),
            Latin1.GetBytes("<< /Length " & Contenu.Length & " >>" & vbLf & "stream" & vbLf).Concat(Contenu).Concat(Latin1.GetBytes("endstream")).ToArray(),
            Latin1.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /" & My.Resources.Helvetica & " /Encoding /WinAnsiEncoding >>"),
            Latin1.GetBytes("<< /Type /XObject /Subtype /Image /Width " & Image.Width & " /Height " & Image.Height & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & Jpeg.Length & " >>" & vbLf & "stream" & vbLf).Concat(Jpeg.ToArray()).Concat(Latin1.GetBytes(vbLf & "endstream")).ToArray()}
        Dim Pdf As New MemoryStream
        Dim Ecrire = Sub(Octets() As Byte) Pdf.Write(Octets, 0, Octets.Length)
        Ecrire(Latin1.GetBytes("%PDF-1.4" & vbLf))
        Dim Positions As New List(Of Long)
        For i As Integer = 0 To Objets.Length - 1
            Positions.Add(Pdf.Position)
            Ecrire(Latin1.GetBytes((i + 1) & " 0 obj" & vbLf))
            Ecrire(Objets(i))
            Ecrire(Latin1.GetBytes(vbLf & "endobj" & vbLf))
        Next
        Dim Xref As Long = Pdf.Position
        Dim Table As New System.Text.StringBuilder("xref" & vbLf & "0 " & (Objets.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each Position As Long In Positions
            Table.Append(Position.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        Table.Append("trailer" & vbLf & "<< /Size " & (Objets.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & Xref & vbLf & "%%EOF" & vbLf)
        Ecrire(Latin1.GetBytes(Table.ToString()))
        Return Pdf.ToArray()
    End Function
#End Region

End Class
