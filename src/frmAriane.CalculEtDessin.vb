Imports System, System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Printing


Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form

#Region "Calcul du noeud"
    ' Le noeud est posé sur une grille en losanges enroulée sur le cylindre : Circonference colonnes,
    ' Hauteur rangs. En bas, Ganses empilements de Anse ganses emboîtées (sommets aux rangs 0, 2, ...) ;
    ' en haut, EmpilementHaut empilements de AnseHaut ganses, décalés de X colonnes. Les brins vont
    ' d'une ganse du bas à une ganse du haut et retour ; chaque point de la grille où deux brins se
    ' rencontrent est un croisement. Anse 1 : le bonnet turc ordinaire de Passes x Ganses.

    ''' <summary>Crossings met by each half-pass, in their order along it.</summary>
    Private CroisementsDP() As List(Of Integer)
    ''' <summary>Over/under alternating along the strands, before the crossing patterns.</summary>
    Private EtatAlterne() As Integer

    ''' <summary>Lit les figures, calcule le noeud, le dessine et remplit les résultats et la liste.</summary>
    Private Sub TraitementNum()
        Try
            If ZTR(0).TypNoeud <> 3 Then
                Dim Refus As String = LectureFigures()
                If Refus <> "" Then
                    MsgBox(Refus, MsgBoxStyle.Exclamation, "Ariane")
                    Exit Sub
                End If
            End If
            InitialisationCadre()
            ' Les trous sont posés pour le cadre de ce noeud.
            If chkTrou.Checked Then ChkTrou_CheckedChanged(chkTrou, EventArgs.Empty)
            CreationImage()
            Retracage()
            BoucleEdition()
            If chkElargissement.Checked Then CalculElargissement()
            If frmArianeOutils.Visible Then frmArianeOutils.ChangementDiamCyl()
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    ''' <summary>Lit les compteurs dans ZTC(0) ; rend "" ou la raison du refus (figures gardées alors).</summary>
    Private Function LectureFigures() As String
        Dim Ganses As Integer = CInt(numEmpilementBas.Value)
        Dim Anse As Integer = CInt(numAnseBas.Value)
        Dim Passes As Integer = CInt(numLargeur.Value)
        If Passes = 0 Then Return "Le nombre de passes ne peut pas être nul."
        Dim Lignes As Integer = Ganses * Anse
        Dim Haut As Integer = Ganses
        If ZTR(0).TypNoeud = 2 Then
            Haut = CInt(numEmpilementHaut.Value)
            If Lignes Mod Haut <> 0 Then
                numEmpilementHaut.Value = If(EmpilementHautPrecedent > 0 AndAlso Lignes Mod EmpilementHautPrecedent = 0, EmpilementHautPrecedent, Ganses)
                Return "L'empilement du haut doit diviser ganses x anse (" & Lignes & ")."
            End If
        End If
        Dim AnseHaut As Integer = Lignes \ Haut
        Dim Hauteur As Integer = Math.Abs(Passes) + 2 * (Anse - 1) + 2 * (AnseHaut - 1)
        If 2L * Lignes * Hauteur > 40000 Then Return "Ce noeud est trop grand pour être dessiné (" & 2 * Lignes & " x " & Hauteur & ")."
        ' Les sommets du haut doivent tomber sur la grille : X a la parité de la hauteur.
        If (CInt(numX.Value) - Hauteur) Mod 2 <> 0 Then numX.Value = numX.Value + 1
        EmpilementHautPrecedent = Haut
        With ZTC(0)
            .Ganses = Ganses : .Anse = Anse : .Passes = Math.Abs(Passes) : .Miroir = If(Passes < 0, 1, 0)
            .EmpilementHaut = Haut : .AnseHaut = AnseHaut : .Decalage = CInt(numX.Value)
            .Hauteur = Hauteur : .Circonference = 2 * Lignes : .NbBight = Lignes
        End With
        Return ""
    End Function

    ''' <summary>Dimensionne le cadre pour le noeud, calcule ses routes (sauf noeud libre) et ses croisements.</summary>
    Private Sub InitialisationCadre()
        If ZTR(0).TypNoeud <> 3 Then
            If LectureFigures() <> "" Then Exit Sub
            CalculRoutes()
        End If
        With ZTC(0)
            If .RouteX Is Nothing Then Exit Sub
            .Equateur = .Hauteur \ 2
            .DimensionX = .Circonference * Gap2 + 1
            .DimensionY = .Hauteur * Gap2 + 1
            If ZTR(0).TypNoeud <> 3 OrElse .Cadre Is Nothing Then ReDim .Cadre(.DimensionX - 1, .DimensionY - 1)
        End With
        CalculCroisements()
        With ZTC(0)
            ' Codes des cellules du noeud : 5 les sommets des ganses, 3 les croisements.
            For i As Integer = 0 To .RouteX.Length - 1
                .Cadre(Cellule(.RouteX(i), .DimensionX), .RouteY(i)) = 5
            Next
            For i As Integer = 0 To .NbCroise - 1
                .Cadre(Cellule(CInt(Math.Round(.CroiX(i))), .DimensionX), CInt(Math.Round(.CroiY(i)))) = 3
            Next
        End With
        ZTR(0).Croisement = 1
        AffichageResultats()
    End Sub

    ''' <summary>Vrai quand les compteurs ne sont plus les figures du noeud dessiné.</summary>
    Private Function FiguresChangees() As Boolean
        ' Le tableau à pins et un noeud libre ne viennent pas des compteurs.
        If ZTR(0).TypNoeud = 3 OrElse ZTR(0).Mode = 2 Then Return False
        With ZTC(0)
            Return .Ganses <> numEmpilementBas.Value OrElse .Anse <> numAnseBas.Value OrElse .Decalage <> numX.Value _
                OrElse .Passes * If(.Miroir = 1, -1, 1) <> numLargeur.Value _
                OrElse (ZTR(0).TypNoeud = 2 AndAlso .EmpilementHaut <> numEmpilementHaut.Value)
        End With
    End Function

    ''' <summary>Colonne du cadre (1 à DimensionX - 1) d'une colonne de route non ramenée.</summary>
    Private Function Cellule(ByVal X As Integer, ByVal DimensionX As Integer) As Integer
        Dim Largeur As Integer = DimensionX - 1
        Return (((X - 1) Mod Largeur) + Largeur) Mod Largeur + 1
    End Function

    ''' <summary>Routes du noeud régulier : chaque brin part d'une ganse du bas libre et suit la grille de
    ''' ganse en ganse jusqu'à revenir à son départ.</summary>
    Private Sub CalculRoutes()
        With ZTC(0)
            Dim A As Integer = .Anse, AH As Integer = .AnseHaut, W As Integer = .Circonference \ 2
            Dim H As Integer = .Hauteur, Sens As Integer = If(.Miroir = 1, -1, 1)
            Dim Vu(W - 1) As Boolean
            Dim Xs As New List(Of Integer), Ys As New List(Of Integer), Brins As New List(Of Integer), Debuts As New List(Of Integer)
            .NbBrin = 0
            For Depart As Integer = 0 To W - 1
                If Vu(Depart) Then Continue For
                ' Ganse du bas numéro Depart : empilement Depart \ A, ganse Depart Mod A.
                Dim X As Integer = 2 * A * (Depart \ A), Y As Integer = 2 * (Depart Mod A), Bas As Integer = Depart
                Do
                    Vu(Bas) = True
                    Debuts.Add(Xs.Count) : Xs.Add(X) : Ys.Add(Y) : Brins.Add(.NbBrin)
                    ' Montée le long de X - Y jusqu'à la ganse du haut.
                    Dim U As Integer = Modulo((X - Y + H - .Decalage) \ 2, W)
                    Dim YH As Integer = H - 2 * (U Mod AH)
                    X += YH - Y : Y = YH
                    Debuts.Add(Xs.Count) : Xs.Add(X) : Ys.Add(Y) : Brins.Add(.NbBrin)
                    ' Descente le long de X + Y jusqu'à la ganse du bas.
                    Bas = Modulo((X + Y) \ 2, W)
                    Dim YB As Integer = 2 * (Bas Mod A)
                    X += Y - YB : Y = YB
                Loop Until Vu(Bas)
                Xs.Add(X) : Ys.Add(Y) : Brins.Add(.NbBrin)
                .NbBrin += 1
            Next
            .NbDP = Debuts.Count
            .DPRoute = Debuts.ToArray()
            .RouteBrin = Brins.ToArray()
            ReDim .RouteX(Xs.Count - 1) : ReDim .RouteY(Xs.Count - 1)
            For i As Integer = 0 To Xs.Count - 1
                .RouteX(i) = 1 + Sens * Xs(i) * Gap2
                .RouteY(i) = Ys(i) * Gap2
            Next
        End With
    End Sub

    Private Function Modulo(ByVal Valeur As Integer, ByVal Base As Integer) As Integer
        Return ((Valeur Mod Base) + Base) Mod Base
    End Function

    ''' <summary>Les croisements de toutes les demi-passes deux à deux, sur le cylindre, puis le dessus et
    ''' le dessous en alternance le long des brins.</summary>
    Private Sub CalculCroisements()
        With ZTC(0)
            Dim N As Integer = .NbDP
            Dim C As Double = .Circonference
            Dim X1(N - 1), Y1(N - 1), X2(N - 1), Y2(N - 1) As Double
            For i As Integer = 0 To N - 1
                Dim R As Integer = .DPRoute(i)
                X1(i) = (.RouteX(R) - 1) / Gap2 : Y1(i) = .RouteY(R) / Gap2
                X2(i) = (.RouteX(R + 1) - 1) / Gap2 : Y2(i) = .RouteY(R + 1) / Gap2
            Next
            Dim Cx As New List(Of Double), Cy As New List(Of Double), D1 As New List(Of Integer), D2 As New List(Of Integer)
            Dim Le As New List(Of Double)
            ReDim CroisementsDP(N - 1)
            Dim Position(N - 1) As List(Of Double)
            For i As Integer = 0 To N - 1
                CroisementsDP(i) = New List(Of Integer) : Position(i) = New List(Of Double)
            Next
            Const Eps As Double = 0.000001
            For i As Integer = 0 To N - 1
                Dim DxI As Double = X2(i) - X1(i), DyI As Double = Y2(i) - Y1(i)
                For j As Integer = i + 1 To N - 1
                    Dim DxJ As Double = X2(j) - X1(j), DyJ As Double = Y2(j) - Y1(j)
                    Dim Denom As Double = DxI * DyJ - DyI * DxJ
                    If Math.Abs(Denom) < Eps Then Continue For
                    Dim KMin As Integer = 0, KMax As Integer = 0
                    If C > 0 Then
                        KMin = CInt(Math.Floor((Math.Min(X1(i), X2(i)) - Math.Max(X1(j), X2(j))) / C))
                        KMax = CInt(Math.Ceiling((Math.Max(X1(i), X2(i)) - Math.Min(X1(j), X2(j))) / C))
                    End If
                    For K As Integer = KMin To KMax
                        Dim Ex As Double = X1(j) + K * C - X1(i), Ey As Double = Y1(j) - Y1(i)
                        Dim T As Double = (Ex * DyJ - Ey * DxJ) / Denom
                        Dim U As Double = (Ex * DyI - Ey * DxI) / Denom
                        If T <= Eps OrElse T >= 1 - Eps OrElse U <= Eps OrElse U >= 1 - Eps Then Continue For
                        Dim Px As Double = X1(i) + T * DxI
                        If C > 0 Then Px -= Math.Floor(Px / C) * C
                        Dim Numero As Integer = Cx.Count
                        Cx.Add(1 + Px * Gap2) : Cy.Add((Y1(i) + T * DyI) * Gap2)
                        ' DP1 : celle qui monte vers la droite.
                        If DxI * DyI > 0 OrElse DxJ * DyJ <= 0 Then D1.Add(i) : D2.Add(j) Else D1.Add(j) : D2.Add(i)
                        CroisementsDP(i).Add(Numero) : Position(i).Add(T)
                        CroisementsDP(j).Add(Numero) : Position(j).Add(U)
                    Next
                Next
            Next
            For i As Integer = 0 To N - 1
                Dim Cles() As Double = Position(i).ToArray(), Valeurs() As Integer = CroisementsDP(i).ToArray()
                Array.Sort(Cles, Valeurs)
                CroisementsDP(i) = New List(Of Integer)(Valeurs)
            Next
            .NbCroise = Cx.Count
            .CroiX = Cx.ToArray() : .CroiY = Cy.ToArray() : .CroiDP1 = D1.ToArray() : .CroiDP2 = D2.ToArray()
            ReDim .CroiEtat(.NbCroise - 1)
            ' Alternance le long de chaque brin, accordée aux croisements déjà fixés par les brins précédents.
            ReDim EtatAlterne(.NbCroise - 1)
            Dim DP As Integer = 0
            While DP < N
                Dim Suite As New List(Of Integer), SuiteDP As New List(Of Integer)
                Dim Brin As Integer = .RouteBrin(.DPRoute(DP))
                While DP < N AndAlso .RouteBrin(.DPRoute(DP)) = Brin
                    For Each Numero As Integer In CroisementsDP(DP)
                        Suite.Add(Numero) : SuiteDP.Add(DP)
                    Next
                    DP += 1
                End While
                Dim Phase As Integer = 0
                For q As Integer = 0 To Suite.Count - 1
                    If EtatAlterne(Suite(q)) <> 0 Then
                        Dim Dessus As Integer = If((EtatAlterne(Suite(q)) = 1) = (.CroiDP1(Suite(q)) = SuiteDP(q)), 1, 0)
                        Phase = Dessus Xor (q Mod 2) Xor 1
                        Exit For
                    End If
                Next
                For q As Integer = 0 To Suite.Count - 1
                    If EtatAlterne(Suite(q)) = 0 Then
                        Dim Dessus As Boolean = ((q Mod 2) Xor Phase) = 0
                        EtatAlterne(Suite(q)) = If(Dessus = (.CroiDP1(Suite(q)) = SuiteDP(q)), 1, 2)
                    End If
                Next
            End While
        End With
        EtatsCroisements()
    End Sub

    ''' <summary>Dessus et dessous de chaque croisement : l'alternance, inversée par colonnes ou par rangs
    ''' selon MatriceCodeColonne et MatriceCodeRang (n : n dessus, n dessous le long des brins).</summary>
    Private Sub EtatsCroisements()
        With ZTC(0)
            If EtatAlterne Is Nothing OrElse EtatAlterne.Length <> .NbCroise Then Exit Sub
            For i As Integer = 0 To .NbCroise - 1
                Dim Colonne As Integer = CInt(Math.Round((.CroiX(i) - 1) / Gap2))
                Dim Rang As Integer = CInt(Math.Round((.CroiY(i) - ZTR(0).PremiereLigne) / Gap2))
                Dim Inverse As Integer = Motif(Colonne, ZTR(0).MatriceCodeColonne) Xor Motif(Rang, ZTR(0).MatriceCodeRang)
                .CroiEtat(i) = If(Inverse = 1, 3 - EtatAlterne(i), EtatAlterne(i))
            Next
        End With
    End Sub

    ''' <summary>1 où le code n inverse l'alternance à cette position (n dessus, n dessous) ; le code 1 n'inverse rien.</summary>
    Private Function Motif(ByVal Position As Integer, ByVal Code As Integer) As Integer
        If Code < 2 Then Return 0
        Position = Math.Abs(Position)
        Return ((Position \ Code) Mod 2) Xor (Position Mod 2)
    End Function

    ''' <summary>Vrai quand la demi-passe DP passe dessus au croisement Numero.</summary>
    Private Function Dessus(ByVal Numero As Integer, ByVal DP As Integer) As Boolean
        Dim Etat As Integer = ZTC(0).CroiEtat(Numero)
        If ZTR(0).Inversion <> 0 Then Etat = 3 - Etat
        Return (Etat = 1) = (ZTC(0).CroiDP1(Numero) = DP)
    End Function

    ''' <summary>Dessus et dessous de la demi-passe, "O" dessus, "U" dessous ; Affich 1 les regroupe (O2 U2).</summary>
    Private Function Sequence(ByVal DP As Integer) As String
        Dim Lettres As New List(Of String)
        For Each Numero As Integer In CroisementsDP(DP)
            Lettres.Add(If(Dessus(Numero, DP), "O", "U"))
        Next
        If ZTR(0).Affich = 0 Then Return String.Join(" ", Lettres)
        Dim Texte As New System.Text.StringBuilder
        Dim i As Integer = 0
        While i < Lettres.Count
            Dim j As Integer = i
            While j < Lettres.Count AndAlso Lettres(j) = Lettres(i)
                j += 1
            End While
            Texte.Append(Lettres(i) & (j - i) & " ")
            i = j
        End While
        Return Texte.ToString().Trim()
    End Function

    ''' <summary>Nom du pin où la demi-passe part (Fin False) ou arrive : numéro de l'empilement, et la
    ''' ganse dans l'empilement quand l'anse dépasse 1 ; position sur la grille pour un noeud libre.</summary>
    Private Function NomPin(ByVal DP As Integer, ByVal Fin As Boolean) As String
        With ZTC(0)
            Dim R As Integer = .DPRoute(DP) + If(Fin, 1, 0)
            Dim X As Integer = Modulo(If(.Miroir = 1, -1, 1) * (.RouteX(R) - 1) \ Gap2, Math.Max(.Circonference, 1))
            Dim Y As Integer = .RouteY(R) \ Gap2
            ' Un noeud libre, ou un tableau à pins sans empilements : la pin par sa colonne et sa ligne.
            If ZTR(0).TypNoeud = 3 OrElse .Anse = 0 OrElse .AnseHaut = 0 Then Return X & "," & Y
            If Y <= 2 * (.Anse - 1) Then
                Return "B" & (X \ (2 * .Anse) + 1) & If(.Anse > 1, "." & (Y \ 2 + 1), "")
            End If
            Dim Niveau As Integer = (.Hauteur - Y) \ 2
            Return "H" & (Modulo(X - .Decalage, .Circonference) \ (2 * .AnseHaut) + 1) & If(.AnseHaut > 1, "." & (Niveau + 1), "")
        End With
    End Function

    ''' <summary>Les figures du noeud dans grpResultat.</summary>
    Private Sub AffichageResultats()
        With ZTC(0)
            If .RouteX Is Nothing Then Exit Sub
            txtLead.Text = .Passes.ToString
            txtBight.Text = .NbBight.ToString
            txtStrand.Text = .NbBrin.ToString
            txtCroise.Text = .NbCroise.ToString
            txtFaces.Text = (.NbCroise + 2).ToString
            txtNbDP.Text = .NbDP.ToString
            txtNbDe.Text = If(.NbBrin > 0, (.NbDP / .NbBrin).ToString("0.##"), "")
            txtDimX.Text = .Circonference.ToString
            txtDimY.Text = .Hauteur.ToString
            ' Longueur de corde en diamètres : la circonférence vaut Pi diamètres.
            Dim Longueur As Double = 0
            For DP As Integer = 0 To .NbDP - 1
                Dim R As Integer = .DPRoute(DP)
                Longueur += Math.Sqrt(((.RouteX(R + 1) - .RouteX(R)) / Gap2) ^ 2 + (((.RouteY(R + 1) - .RouteY(R)) / Gap2) * ZTR(0).Tangente) ^ 2)
            Next
            txtRatioLg.Text = If(.Circonference > 0, (Longueur * Math.PI / .Circonference).ToString("0.0"), "")
        End With
        AffichageEtats()
    End Sub

    ''' <summary>Les figures qui suivent les dessus et dessous : première demi-passe, écarts à l'alternance.</summary>
    Private Sub AffichageEtats()
        With ZTC(0)
            If .NbDP = 0 Then Exit Sub
            txtDeDP1.Text = Sequence(0)
            Dim Dessus1 As Integer = 0, Dessous1 As Integer = 0
            For Each Numero As Integer In CroisementsDP(0)
                If Dessus(Numero, 0) Then Dessus1 += 1 Else Dessous1 += 1
            Next
            txtOver.Text = Dessus1.ToString : txtUnder.Text = Dessous1.ToString
            Dim Ecarts As Integer = 0
            For i As Integer = 0 To .NbCroise - 1
                If .CroiEtat(i) <> EtatAlterne(i) Then Ecarts += 1
            Next
            txtAmpErreur.Text = Ecarts.ToString
        End With
    End Sub

    ''' <summary>Une ligne par demi-passe dans lstResultat : numéro, départ, arrivée, dessus et dessous, brin.</summary>
    Private Sub BoucleEdition()
        lstResultat.BeginUpdate()
        lstResultat.Items.Clear()
        With ZTC(0)
            For DP As Integer = 0 To .NbDP - 1
                Dim Ligne As New ListViewItem((DP + 1).ToString)
                Ligne.SubItems.Add(NomPin(DP, False))
                Ligne.SubItems.Add(NomPin(DP, True))
                Ligne.SubItems.Add(Sequence(DP))
                Ligne.SubItems.Add((.RouteBrin(.DPRoute(DP)) + 1).ToString)
                lstResultat.Items.Add(Ligne)
            Next
        End With
        lstResultat.EndUpdate()
    End Sub
#End Region

#Region "Dessin"
    ''' <summary>Taille en pixels d'un pas de la grille, en largeur (l'angle de la grille donne la hauteur).</summary>
    Private Function Pas() As Double
        ' Le zoom est le Tag de son choix : 1 normal, n fois plus grand.
        ZTR(0).LgCroise = trackCroise.Value
        Return ZTR(0).LgCroise * Math.Max(1, ZTR(0).Zoom)
    End Function

    ''' <summary>Point de l'image d'une position de la grille (X colonnes, Y rangs depuis le bas).</summary>
    Private Function Ecran(ByVal X As Double, ByVal Y As Double) As PointF
        Dim Px As Double = Pas(), Py As Double = Px * ZTR(0).Tangente
        If ZTR(0).Rotation <> 0 Then Return New PointF(CSng(Px + Y * Py), CSng(Px + X * Px))
        Return New PointF(CSng(Px + X * Px), CSng(Px + (ZTC(0).Hauteur - Y) * Py))
    End Function

    ''' <summary>Position sur la grille d'un point de l'image (inverse d'Ecran).</summary>
    Private Function Grille(ByVal Point As Point) As PointF
        Dim Px As Double = Pas(), Py As Double = Px * ZTR(0).Tangente
        If ZTR(0).Rotation <> 0 Then Return New PointF(CSng((Point.Y - Px) / Px), CSng((Point.X - Px) / Py))
        Return New PointF(CSng((Point.X - Px) / Px), CSng(ZTC(0).Hauteur - (Point.Y - Px) / Py))
    End Function

    ''' <summary>Taille de l'image du noeud au zoom et à l'angle de la grille ; trop grande, le zoom revient au normal.</summary>
    Private Function TailleImage() As Size
        If ZTR(0).Tangente <= 0 Then ZTR(0).Tangente = 1
        Dim Coin1 As PointF = Ecran(ZTC(0).Circonference, 0), Coin2 As PointF = Ecran(0, ZTC(0).Hauteur), Coin3 As PointF = Ecran(0, 0)
        Dim Largeur As Double = Math.Max(Coin1.X, Math.Max(Coin2.X, Coin3.X)) + Pas()
        Dim Hauteur As Double = Math.Max(Coin1.Y, Math.Max(Coin2.Y, Coin3.Y)) + Pas()
        If (Largeur * Hauteur > 40000000 OrElse Largeur > 16000 OrElse Hauteur > 16000) AndAlso ZTR(0).Zoom > 1 Then
            ZTR(0).Zoom = 1
            Return TailleImage()
        End If
        Return New Size(CInt(Math.Min(Math.Max(Largeur, 100), 16000)), CInt(Math.Min(Math.Max(Hauteur, 100), 16000)))
    End Function

    ''' <summary>Nouvelle image à la taille du noeud, au zoom et à l'angle de la grille, dans pcbAriane.</summary>
    Private Sub CreationImage()
        Dim Taille As Size = TailleImage()
        If NouveauDessin IsNot Nothing Then NouveauDessin.Dispose()
        Dim Ancienne As Bitmap = MyBitMap
        MyBitMap = New Bitmap(Taille.Width, Taille.Height)
        NouveauDessin = Graphics.FromImage(MyBitMap)
        NouveauDessin.SmoothingMode = SmoothingMode.AntiAlias
        pcbAriane.Image = MyBitMap
        pcbAriane.Size = MyBitMap.Size
        If Ancienne IsNot Nothing Then Ancienne.Dispose()
        txtZoom.Text = CInt(Pas() * 100 / trackCroise.Value) & " %"
        ToolStripButton1_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Le fond, la grille (à l'angle ZTR(0).Tangente), le cadre du noeud, ses pins et ses trous.</summary>
    Private Sub TracageCadre()
        If NouveauDessin Is Nothing Then Exit Sub
        Dim G As Graphics = NouveauDessin
        G.ResetClip()
        G.Clear(If(ZTR(0).Fond.A = 0, Color.White, ZTR(0).Fond))
        With ZTC(0)
            Dim C As Integer = .Circonference, H As Integer = .Hauteur
            If C = 0 Then Exit Sub
            If ZTR(0).Quadrillage <> 0 Then
                For k As Integer = -H To C + H Step 1
                    G.DrawLine(TraitQuadrillage, Ecran(k, 0), Ecran(k + H, H))
                    G.DrawLine(TraitQuadrillage, Ecran(k, 0), Ecran(k - H, H))
                Next
                G.ResetClip()
            End If
            Dim Bas0 As PointF = Ecran(0, 0), Haut1 As PointF = Ecran(C, H)
            G.DrawRectangle(TraitCadre, Math.Min(Bas0.X, Haut1.X), Math.Min(Bas0.Y, Haut1.Y), Math.Abs(Haut1.X - Bas0.X), Math.Abs(Haut1.Y - Bas0.Y))
            Dim Rayon As Single = CSng(Math.Max(2, Pas() / 6))
            If .Cadre IsNot Nothing Then
                For X As Integer = 1 To .DimensionX - 1 Step Gap2
                    For Y As Integer = 0 To .DimensionY - 1 Step Gap2
                        Dim Code As Integer = .Cadre(X, Y)
                        If Code = 205 OrElse Code = 230 OrElse Code = 220 OrElse (Code = 5 AndAlso ZTR(0).Pins <> 0) Then
                            Dim P As PointF = Ecran((X - 1) / Gap2, Y / Gap2)
                            Dim Pinceau As Brush = If(Code = 220, Brushes.Green, If(Code = 230, Brushes.DarkOrange, Brushes.DimGray))
                            G.FillEllipse(Pinceau, P.X - Rayon, P.Y - Rayon, 2 * Rayon, 2 * Rayon)
                        End If
                    Next
                Next
            End If
            If ZTT(0).Trou IsNot Nothing Then
                For X As Integer = 0 To ZTT(0).Trou.GetUpperBound(0)
                    For Y As Integer = 0 To ZTT(0).Trou.GetUpperBound(1)
                        If ZTT(0).Trou(X, Y) <> 0 Then
                            Dim P As PointF = Ecran((X - 1) / Gap2, Y / Gap2)
                            G.DrawEllipse(TraitCadre, P.X - 2 * Rayon, P.Y - 2 * Rayon, 4 * Rayon, 4 * Rayon)
                        End If
                    Next
                Next
            End If
        End With
    End Sub

    ''' <summary>Redessine le noeud : couleurs, épaisseur, taille des croisements, mode. ModifTrait ou
    ''' Croisement recalculent les dessus et dessous des motifs (sauf matrice posée à la main).</summary>
    Private Sub Retracage()
        If ZTR(0).Demarre = 0 AndAlso MyBitMap Is Nothing Then Exit Sub
        If FiguresChangees() Then TraitementNum() : Exit Sub
        If MyBitMap Is Nothing OrElse MyBitMap.Size <> TailleImage() Then CreationImage()
        If (ZTR(0).ModifTrait <> 0 OrElse ZTR(0).Croisement <> 0) AndAlso ZTR(0).PresenceMatrice = 0 AndAlso ZTC(0).CroiEtat IsNot Nothing Then
            ' La liste suit les dessus et dessous quand un motif les a changés.
            Dim Avant As String = String.Join(",", ZTC(0).CroiEtat)
            EtatsCroisements()
            AffichageEtats()
            If String.Join(",", ZTC(0).CroiEtat) <> Avant Then BoucleEdition()
        End If
        ZTR(0).Croisement = 0
        TracageCadre()
        Dim G As Graphics = NouveauDessin
        With ZTC(0)
            If .RouteX Is Nothing OrElse .Circonference = 0 OrElse .NbDP = 0 Then pcbAriane.Refresh() : Exit Sub
            Dim Dernier As Integer = .NbDP - 1
            If ZTR(0).Mode = 1 Then Dernier = Math.Min(Math.Max(ZTR(0).DPEnCours, 1), .NbDP) - 1
            Dim Epaisseur As Single = trackEpaisseur.Value
            Dim Fond As Color = If(ZTR(0).Fond.A = 0, Color.White, ZTR(0).Fond)
            Dim Bord As New Pen(Color.Black, Epaisseur + 2) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round}
            Dim Trou As New Pen(Fond, Epaisseur + CSng(Math.Max(4, Pas() / 5)))
            ' Les demi-passes, puis aux croisements la demi-passe du dessus redessinée par-dessus l'autre.
            For DP As Integer = 0 To Dernier
                Dim R As Integer = .DPRoute(DP)
                Dim A As New PointF((.RouteX(R) - 1) / Gap2, .RouteY(R) / Gap2)
                Dim B As New PointF((.RouteX(R + 1) - 1) / Gap2, .RouteY(R + 1) / Gap2)
                If ZTR(0).Finition <> 0 Then Segment(G, Bord, A, B)
                Segment(G, Plume(DP, Epaisseur), A, B)
            Next
            Dim Demi As Double = 0.3
            For i As Integer = 0 To .NbCroise - 1
                Dim DP As Integer = If(Dessus(i, .CroiDP1(i)), .CroiDP1(i), .CroiDP2(i))
                If .CroiDP1(i) > Dernier OrElse .CroiDP2(i) > Dernier Then Continue For
                Dim R As Integer = .DPRoute(DP)
                Dim Dx As Double = (.RouteX(R + 1) - .RouteX(R)) / Gap2, Dy As Double = (.RouteY(R + 1) - .RouteY(R)) / Gap2
                Dim Lg As Double = Math.Sqrt(Dx * Dx + Dy * Dy)
                Dim Cx As Double = (.CroiX(i) - 1) / Gap2, Cy As Double = .CroiY(i) / Gap2
                Dim A As New PointF(CSng(Cx - Demi * Dx / Lg), CSng(Cy - Demi * Dy / Lg))
                Dim B As New PointF(CSng(Cx + Demi * Dx / Lg), CSng(Cy + Demi * Dy / Lg))
                Segment(G, Trou, A, B)
                If ZTR(0).Finition <> 0 Then Segment(G, Bord, A, B)
                Segment(G, Plume(DP, Epaisseur), A, B)
            Next
            G.ResetClip()
            ' Mode croisements ou coloriage automatique : bleu quand DP1 passe dessus, rouge sinon.
            If ZTR(0).Mode = 3 OrElse ZTR(0).CroisementAuto <> 0 Then
                Dim Rayon As Single = CSng(Math.Max(3, Pas() / 5))
                For i As Integer = 0 To .NbCroise - 1
                    Dim P As PointF = Ecran((.CroiX(i) - 1) / Gap2, .CroiY(i) / Gap2)
                    G.FillEllipse(If(Dessus(i, .CroiDP1(i)), Brushes.RoyalBlue, Brushes.Red), P.X - Rayon, P.Y - Rayon, 2 * Rayon, 2 * Rayon)
                    G.DrawEllipse(Pens.Black, P.X - Rayon, P.Y - Rayon, 2 * Rayon, 2 * Rayon)
                Next
            End If
            If ZTR(0).Mode = 1 OrElse ZTR(0).Affich <> 0 Then
                ' Numéro des demi-passes à leur départ ; en pas à pas, la dernière dessinée.
                Dim Police As New Font("Arial", 8)
                For DP As Integer = If(ZTR(0).Mode = 1, Dernier, 0) To Dernier
                    Dim R As Integer = .DPRoute(DP)
                    Dim P As PointF = Ecran(Modulo((.RouteX(R) - 1) \ Gap2, .Circonference), .RouteY(R) / Gap2)
                    G.DrawString((DP + 1).ToString, Police, Brushes.Black, P.X + 2, P.Y - 14)
                Next
            End If
            If ZTR(0).PostIt <> 0 Then
                Dim Note As String = lblFichierAri.Text & vbCrLf & "L " & .Passes & "  B " & .NbBight & "  Brins " & .NbBrin & vbCrLf & "Croisements " & .NbCroise
                Dim Police As New Font("Arial", 9)
                Dim Taille As SizeF = G.MeasureString(Note, Police)
                G.FillRectangle(Brushes.LightYellow, 4, 4, Taille.Width + 8, Taille.Height + 8)
                G.DrawRectangle(Pens.Goldenrod, 4, 4, Taille.Width + 8, Taille.Height + 8)
                G.DrawString(Note, Police, Brushes.Black, 8, 8)
            End If
        End With
        pcbAriane.Refresh()
    End Sub

    ''' <summary>Plume d'une demi-passe : la couleur de son brin, ou noire sans les couleurs.</summary>
    Private Function Plume(ByVal DP As Integer, ByVal Epaisseur As Single) As Pen
        Dim Brin As Integer = ZTC(0).RouteBrin(ZTC(0).DPRoute(DP))
        Dim Teinte As Color = If(ZTR(0).SansCouleur <> 0, Color.Black, Couleur(Brin Mod Couleur.Length))
        Return New Pen(Teinte, Epaisseur) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round}
    End Function

    ''' <summary>Trace un segment de la grille sur le cylindre : ramené sur la circonférence et répété
    ''' d'un tour à l'autre, coupé au cadre du noeud.</summary>
    Private Sub Segment(ByVal G As Graphics, ByVal Trait As Pen, ByVal A As PointF, ByVal B As PointF)
        Dim C As Integer = ZTC(0).Circonference
        Dim Coin1 As PointF = Ecran(0, -0.5), Coin2 As PointF = Ecran(C, ZTC(0).Hauteur + 0.5)
        G.SetClip(RectangleF.FromLTRB(Math.Min(Coin1.X, Coin2.X), Math.Min(Coin1.Y, Coin2.Y), Math.Max(Coin1.X, Coin2.X), Math.Max(Coin1.Y, Coin2.Y)))
        Dim Min As Single = Math.Min(A.X, B.X), Max As Single = Math.Max(A.X, B.X)
        For K As Integer = CInt(Math.Ceiling(-Max / C)) To CInt(Math.Floor((C - Min) / C))
            G.DrawLine(Trait, Ecran(A.X + K * C, A.Y), Ecran(B.X + K * C, B.Y))
        Next
    End Sub

    ''' <summary>Copie du dessin en cours.</summary>
    Private Sub Photo(ByRef Capture As Bitmap)
        If MyBitMap Is Nothing Then Retracage()
        Capture = New Bitmap(MyBitMap)
    End Sub
#End Region

End Class ' frmAriane
