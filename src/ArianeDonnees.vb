''' <summary>
''' Données partagées par toutes les fenêtres : réglages de travail (ZTR), noeud calculé ou posé
''' sur le cadre (ZTC), fichier en cours (ZTI), trous (ZTT), couleurs et configuration.
''' Chaque tableau n'a qu'un élément, lu comme ZTR(0), et ReDim ZTR(0) le remet à zéro.
''' </summary>
Public Module ArianeDonnees

    ''' <summary>Pas de la grille dans le cadre : les noeuds sont aux colonnes 1, 1 + Gap2, ... et aux
    ''' lignes 0, Gap2, ... La colonne 0 n'est pas utilisée.</summary>
    Public Gap2 As Integer = 10

    ''' <summary>Couleur de la passe n (brin n du noeud, passe n du tableau à pins).</summary>
    Public Couleur() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal,
                                 Color.Brown, Color.DeepPink, Color.Olive, Color.Navy, Color.DarkCyan, Color.Maroon,
                                 Color.SeaGreen, Color.Goldenrod, Color.SlateBlue, Color.Black}

    ''' <summary>Réglages de travail et drapeaux (les drapeaux sont des Integer : le code les inverse par Xor 1).</summary>
    Public Structure Reglages
        Public Affich As Integer
        Public ChoixFichier As Integer
        Public Couleur As Color
        Public Croise As Integer
        Public Croisement As Integer
        Public CroisementAuto As Integer
        Public DebutThread As Integer
        Public Demarre As Integer
        Public DemiParcours As Integer
        Public Fichier As Integer
        Public GestionMolette As Integer
        Public ImageJpg As Image
        Public Info As Integer
        Public InfoVisible As Integer
        Public Inverseur As Integer
        Public LgCroise As Integer
        Public MatriceCodeColonne As Integer
        Public MatriceCodeRang As Integer
        Public MemoX As Integer
        Public MemoY As Integer
        Public Mobius As Integer
        Public Mode As Integer
        Public ModeCroisement As Integer
        Public ModifTrait As Integer
        Public NouveauNoeud As Integer
        Public Origine As Integer
        Public Pins As Integer
        Public PleinEcran As Integer
        ''' <summary>Départ de chaque brin posé : ligne 0 le X, ligne 1 le Y, colonne = brin.</summary>
        Public PoseMemoDepart(,) As Integer
        Public Poursuite As Integer
        Public PremiereLigne As Integer
        Public PresenceMatrice As Integer
        Public Quadrillage As Integer
        Public Reponse As Integer
        Public SansModif As Integer
        Public SauvEquateur As Integer
        Public SauvTypTrace As Integer
        Public Tangente As Double
        Public TypCopie As Integer
        Public TypGrille As Integer
        Public TypNoeud As Integer
        Public TypTrace As Integer
        Public X() As Integer
        Public Y() As Integer
        Public Zoom As Integer
        ''' <summary>Demi-passe jusqu'où le pas à pas dessine.</summary>
        Public DPEnCours As Integer
        ' Bascules de l'affichage (barre d'outils) et couleur du fond
        Public Finition As Integer
        Public Inversion As Integer
        Public Rotation As Integer
        Public PostIt As Integer
        Public SansCouleur As Integer
        Public Fond As Color
    End Structure

    ''' <summary>Le noeud : cadre, routes et brins.</summary>
    Public Structure Cadres
        Public AnseHaut As Integer
        Public Bas As Integer
        ''' <summary>Codes des cellules : 1 à 88 le noeud, 205 et 230 les pins, 220 le départ d'un brin.</summary>
        Public Cadre(,) As Integer
        Public DimensionX As Integer
        Public DimensionY As Integer
        Public Equateur As Integer
        Public NbBight As Integer
        Public NumHP As Integer
        Public Pass As Integer
        Public RouteX() As Integer
        Public RouteY() As Integer
        Public Sens As Integer
        Public Strand As Integer
        Public X As Integer
        Public Y As Integer
        ' Figures du noeud calculé
        Public Passes As Integer
        Public Miroir As Integer
        Public Ganses As Integer
        Public Anse As Integer
        Public EmpilementHaut As Integer
        Public Decalage As Integer
        ''' <summary>Hauteur et circonférence du noeud, en pas de la grille.</summary>
        Public Hauteur As Integer
        Public Circonference As Integer
        ''' <summary>Brin de chaque point de RouteX/RouteY (en cellules du cadre, X non ramené sur la
        ''' circonférence) : une demi-passe va d'un point au suivant du même brin.</summary>
        Public RouteBrin() As Integer
        Public NbBrin As Integer
        Public NbDP As Integer
        ''' <summary>Point de départ de chaque demi-passe (comptées de 0) dans RouteX/RouteY.</summary>
        Public DPRoute() As Integer
        ''' <summary>Croisements, en cellules (X ramené sur la circonférence) : DP1 la demi-passe qui monte
        ''' vers la droite, DP2 l'autre ; CroiEtat 1 quand DP1 passe dessus, 2 quand DP2 passe dessus.</summary>
        Public NbCroise As Integer
        Public CroiX() As Double
        Public CroiY() As Double
        Public CroiDP1() As Integer
        Public CroiDP2() As Integer
        Public CroiEtat() As Integer
    End Structure

    ''' <summary>Le fichier en cours.</summary>
    Public Structure Informations
        Public FichierCourt As String
        Public FichierLong As String
        ' Informations du fichier (frmArianeSaisieInfoARI, frmArianeAffichage)
        Public Titre As String
        Public Auteur As String
        Public DateNoeud As String
        Public Commentaire As String
    End Structure

    ''' <summary>Les trous du support.</summary>
    Public Structure Trous
        Public Trou(,) As Integer
    End Structure

    Public ZTR(0) As Reglages
    Public ZTC(0) As Cadres
    Public ZTI(0) As Informations
    Public ZTT(0) As Trous

    ''' <summary>Réglages gardés d'une session à l'autre (ArianeDivers.SerialSauve).</summary>
    Public Class Reglage
        Public RepertoireTravail As String = ""
        Public LicenceNom As String = ""
        Public LicencePrenom As String = ""
        Public LicenceEmail As String = ""
        Public LicenceCode As String = ""
        Public Ctrl As String = ""
        Public Empilement As Integer = 9
        Public Anse As Integer = 2
        Public Ecartement As Integer = 6
        Public Decalage As Integer = 0
        Public PinHauteur As Integer = 10
        Public PinLargeur As Integer = 10
        Public Pins As Integer = 1
        Public Grille As Byte = 45
    End Class

    ''' <summary>Lue au premier accès au module, donc avant FrmAriane_Load.</summary>
    Public Configuration As Reglage = ArianeDivers.SerialCharge()

End Module
