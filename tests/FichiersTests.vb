Imports System.Text.RegularExpressions

''' <summary>Knot files, pictures, demo knots and documents.</summary>
Public Class FichiersTests

    ''' <summary>
    ''' Shortcut to the project's default form instances, so the info, entry and display windows
    ''' read here are the same objects the main window opens.
    ''' </summary>
    Private Shared ReadOnly Property Formes As Global.Ariane.My.MyProject.MyForms
        Get
            Return Global.Ariane.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh temp path from a GUID in compact N format, so repeated runs do not reuse a
    ''' file; each caller deletes it in its Finally.
    ''' </summary>
    Private Shared Function Temporaire(Extension As String) As String
        Return Path.Combine(Path.GetTempPath(), "ariane-" & Guid.NewGuid().ToString("N") & Extension)
    End Function

    ''' <summary>Runs Travail with the saving functions allowed (as with a licence), then puts the evaluation back.</summary>
    Private Shared Sub Licencie(Travail As Action)
        ' Reponse 1 with Poursuite 0 is the state in which the saving functions work; the Finally
        ' puts back 0 and 1, the evaluation state the start-up test expects, even when Travail
        ' throws.
        ZTR(0).Reponse = 1 : ZTR(0).Poursuite = 0
        Try
            Travail()
        Finally
            ZTR(0).Reponse = 0 : ZTR(0).Poursuite = 1
        End Try
    End Sub

    ''' <summary>Back to the start's settings (the demo items set the codings), knot 8L5B.</summary>
    Private Shared Sub Remise(F As Global.Ariane.frmAriane)
        ' Every step goes through a click or a handler rather than a bare property set, so the
        ' program's shared tables follow the controls the way a user's clicks would change them.
        Formes.frmArianeAffichage.Close()
        F.radGrille3.PerformClick()
        F.trackCroise.Value = 15
        ' Setting Checked alone does not raise Click, so RadType1_Click is called by reflection
        ' with the button as sender to apply type 1.
        F.radType1.Checked = True : Appel(F, "RadType1_Click", F.radType1, EventArgs.Empty)
        F.rad1.PerformClick()
        F.numX.Value = 0
        ' BtnRaZ_Click is private, so Appel reaches it by reflection.
        Appel(F, "BtnRaZ_Click", F.btnRaZ, EventArgs.Empty)
        ' Loading the 8L5B menu knot gives the default the other tests compare against: numLargeur
        ' 8, numEmpilementBas 5 and 35 crossings.
        F.L5BToolStripMenuItem.PerformClick()
        ' Set after the knot is loaded, so that loading does not overwrite these two values.
        F.numEmpilementHaut.Value = 9 : F.lblFichierAri.Text = ""
    End Sub

    <Fact>
    Public Sub ChaqueNoeudDuMenuNoeudsSOuvreAvecSonNomEtSaFenetreDInformation()
        Executer(Sub()
            Dim F = FenetreAriane()
            Dim Items As New List(Of ToolStripMenuItem)
            ' Walks the Noeuds menu depth-first and collects only leaf items. The BonnetsTurques
            ' and Demo submenus are skipped, and the two Schaake leaves are left out because they
            ' open documents, not knots (see the documents test).
            Dim Parcours As Action(Of ToolStripItemCollection) =
                Sub(Liste)
                    For Each Item In Liste.OfType(Of ToolStripMenuItem)()
                        If Item.HasDropDownItems Then
                            If Item IsNot F.BonnetsTurquesToolStripMenuItem AndAlso Item IsNot F.DemoToolStripMenuItem Then Parcours(Item.DropDownItems)
                        ElseIf Item IsNot F.SchaakeToolStripMenuItem AndAlso Item IsNot F.SchaakeGrillesEtSolutionsToolStripMenuItem Then
                            Items.Add(Item)
                        End If
                    Next
                End Sub
            Parcours(F.NoeudsToolStripMenuItem.DropDownItems)
            ' 30 leaves are expected, so adding or removing a knot in that menu changes this
            ' count.
            Assert.Equal(30, Items.Count)
            For Each Item In Items
                ' Messages returns the text of any message box the click raised, so an empty
                ' string means the knot loaded with no error box.
                Assert.Equal("", Messages(Sub() Item.PerformClick()))
                ' The file label must start with the item's text, the title in ZTI(0) must equal
                ' it, and the info window must be shown (InfoVisible 1) and contain it.
                Assert.StartsWith(Item.Text, F.lblFichierAri.Text)
                Assert.Equal(Item.Text, ZTI(0).Titre)
                Assert.Equal(1, ZTR(0).InfoVisible)
                Assert.Contains(Item.Text, Formes.frmArianeAffichage.txtInfo.Text)
                ' Names built like 8L5B carry two numbers. For 8L5B, group 1 gives 8 and is
                ' checked against txtLead, and group 2 gives 5 and is checked against
                ' numEmpilementBas. Names without that pattern skip this check.
                Dim Figures = Regex.Match(Item.Text, "(\d+)L(\d+)B")
                If Figures.Success Then
                    Assert.Equal(Figures.Groups(1).Value, F.txtLead.Text)
                    Assert.Equal(Figures.Groups(2).Value, F.numEmpilementBas.Value.ToString())
                End If
            Next
            ' Puts the default knot back so that the next test starts from it.
            Remise(F)
        End Sub)
    End Sub

    <Fact>
    Public Sub LeSousMenuDemoOuvreLesNoeudsDuDossierDuProgramme()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' The Demo submenu has one entry for each .Ari5 file in the program's startup folder,
            ' so its count follows the files placed there.
            Assert.Equal(Directory.GetFiles(Application.StartupPath, "*.Ari5").Length, F.DemoToolStripMenuItem.DropDownItems.Count)
            ' First throws if no item has this exact text, and that ends the test at this point.
            Dim Item = F.DemoToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "7L6B Codage Rang")
            Assert.Equal("", Messages(Sub() Item.PerformClick()))
            Assert.Equal("7L6B Codage Rang", F.lblFichierAri.Text)
            ' This demo knot gives 36 crossings and sets MatriceCodeRang to 2; Remise afterwards
            ' puts the codings back.
            Assert.Equal("36", F.txtCroise.Text)
            Assert.Equal(2, ZTR(0).MatriceCodeRang)
            Remise(F)
        End Sub)
    End Sub

    <Fact>
    Public Sub UnNoeudEnregistreParLaFenetreDInformationSeRouvreIdentique()
        Executer(Sub()
            Dim F = FenetreAriane()
            Dim Fichier = Temporaire(".Ari")
            Try
                ' Saving is refused in evaluation, so the whole set-up and the save run inside
                ' Licencie.
                Licencie(Sub()
                             ' Four values are moved off their defaults, so the reopened file
                             ' shows that each one was written and not simply left at its start
                             ' value.
                             F.numEmpilementBas.Value = 6 : F.numAnseBas.Value = 2 : F.numLargeur.Value = 5 : F.numEmpilementHaut.Value = 4
                             F.radType2.PerformClick()
                             ' Grid 1 is read back after reopening as TypGrille 30.
                             F.radGrille1.PerformClick()
                             F.trackCroise.Value = 12
                             ' A matrix loaded from the Info tab: the states kept as set by hand.
                             Dim Etats = Enumerable.Range(0, ZTC(0).NbCroise).Select(Function(i) If(i Mod 3 = 0, 2, 1)).ToArray()
                             ' Etats gives 2 to every third crossing and 1 to the others, e.g. 2 1
                             ' 1 2 1 for five crossings, and is typed into the matrix box
                             ' separated by spaces.
                             F.txtMatrice.Text = String.Join(" ", Etats)
                             ' The load must copy those states into CroiEtat and set
                             ' PresenceMatrice to 1; the save has to keep both.
                             F.ChargementMatriceToolStripMenuItem.PerformClick()
                             Assert.Equal(Etats, ZTC(0).CroiEtat)
                             Assert.Equal(1, ZTR(0).PresenceMatrice)
                             ' Dialogue answers the save dialog with Fichier. Saving then opens
                             ' the info entry window, which is filled in below.
                             Dialogue(F.ArianeSauve, Fichier, Sub() F.EnregistrerToolStripButton.PerformClick())
                             Dim Saisie = Formes.frmArianeSaisieInfoARI
                             ' The entry window already holds a picture of the knot before any
                             ' field is typed.
                             Assert.NotNull(Saisie.pcbImageJpg.Image)
                             ' Accented letters, a backslash and a CRLF in the comment check that
                             ' the file keeps such characters and multi-line values intact.
                             Saisie.txtTitre.Text = "Essai à chevrons" : Saisie.txtAuteur.Text = "Test"
                             Saisie.txtDate.Text = "1er mai" : Saisie.txtCommentaire.Text = "Ligne 1" & vbCrLf & "Ligne \2"
                             Saisie.btnOK.PerformClick()
                         End Sub)
                ' The fourth column of every result line is kept before Remise wipes the knot, to
                ' be compared with the reopened one.
                Dim Sequences = F.lstResultat.Items.Cast(Of ListViewItem).Select(Function(l) l.SubItems(3).Text).ToList()
                Dim Croisements = ZTC(0).CroiEtat
                Remise(F)
                ' Reopening through the open dialog must not raise any message box.
                Assert.Equal("", Dialogue(F.ArianeOuvrir, Fichier, Sub() F.OuvrirToolStripButton.PerformClick()))
                Assert.Equal(Path.GetFileName(Fichier), F.lblFichierAri.Text)
                Assert.Equal(2, ZTR(0).TypNoeud) : Assert.True(F.radType2.Checked)
                Assert.Equal({6D, 2D, 5D, 4D}, {F.numEmpilementBas.Value, F.numAnseBas.Value, F.numLargeur.Value, F.numEmpilementHaut.Value})
                ' Grid 1 reads back as TypGrille 30, while Remise's grid 3 gives 45 (checked in
                ' the damaged-file test).
                Assert.Equal(30, ZTR(0).TypGrille) : Assert.True(F.radGrille1.Checked) : Assert.Equal(12, F.trackCroise.Value)
                Assert.Equal(1, ZTR(0).PresenceMatrice) : Assert.Equal(Croisements, ZTC(0).CroiEtat)
                Assert.Equal(Sequences, F.lstResultat.Items.Cast(Of ListViewItem).Select(Function(l) l.SubItems(3).Text).ToList())
                Assert.Equal({"Essai à chevrons", "Test", "1er mai", "Ligne 1" & vbCrLf & "Ligne \2"}, {ZTI(0).Titre, ZTI(0).Auteur, ZTI(0).DateNoeud, ZTI(0).Commentaire})
                Assert.Equal(1, ZTR(0).InfoVisible)
                ' The stored JPEG has the same size as the drawing.
                Assert.Equal(F.pcbAriane.Image.Size, ZTR(0).ImageJpg.Size)
            Finally
                ' Remise runs before the delete even when an assertion failed, so later tests
                ' still start from the default knot.
                Remise(F)
                File.Delete(Fichier)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub UnNoeudLibreSeRouvreIdentique()
        Executer(Sub()
            Dim F = FenetreAriane()
            Dim Fichier = Temporaire(".Ari")
            Try
                ' 3 leads, 2 bights drawn by hand: one strand, four half-passes, four crossings.
                ReDim ZTC(0)
                With ZTC(0)
                    ' RouteX steps by 30 from 1 to 121 and RouteY alternates 0 and 30. That gives
                    ' five points and four segments, matching DPRoute 0 to 3 and NbDP 4.
                    .Circonference = 4 : .Hauteur = 3 : .DimensionX = 41 : .DimensionY = 31 : .Passes = 3 : .NbBight = 2
                    .RouteX = {1, 31, 61, 91, 121} : .RouteY = {0, 30, 0, 30, 0} : .RouteBrin = {0, 0, 0, 0, 0}
                    .DPRoute = {0, 1, 2, 3} : .NbDP = 4 : .NbBrin = 1
                    ' ReDim bounds are inclusive, so (40, 30) gives the 41 by 31 cells set in
                    ' DimensionX and DimensionY.
                    ReDim .Cadre(40, 30)
                End With
                ' TypNoeud 3 marks this free knot; it must survive the round trip.
                ZTR(0).TypNoeud = 3
                ' TraitementNum works on the shared tables directly, and its crossing count (4)
                ' sets the length CroiEtat must have below.
                Appel(F, "TraitementNum")
                Assert.Equal(4, ZTC(0).NbCroise)
                ' One 2 among 1s makes the saved matrix different from a uniform one.
                ZTC(0).CroiEtat = {1, 1, 2, 1} : ZTR(0).PresenceMatrice = 1
                ' Three cells get distinct values at distinct coordinates, so the reload shows
                ' that Cadre is written cell by cell at the right places.
                ZTC(0).Cadre(1, 0) = 220 : ZTC(0).Cadre(11, 30) = 205 : ZTC(0).Cadre(21, 10) = 230
                ZTI(0).FichierLong = Fichier : ZTI(0).Titre = "Libre"
                ' SauvegardeARIV3 is called directly, without the save dialog or the info entry
                ' window.
                Appel(F, "SauvegardeARIV3")
                Remise(F)
                ' ZTI is emptied so that the title read back can only come from the file. Only the
                ' full path is kept in FichierLong, where the loader finds the file.
                ReDim ZTI(0) : ZTI(0).FichierLong = Fichier
                ' The loader returns True on success.
                Assert.True(CBool(Appel(F, "ChargementFichierARIV3", Path.GetFileName(Fichier))))
                With ZTC(0)
                    Assert.Equal(3, ZTR(0).TypNoeud)
                    Assert.Equal({1, 31, 61, 91, 121}, .RouteX) : Assert.Equal({0, 30, 0, 30, 0}, .RouteY)
                    Assert.Equal({4, 3, 4, 1}, {.Circonference, .Hauteur, .NbDP, .NbBrin})
                    Assert.Equal({1, 1, 2, 1}, .CroiEtat)
                    Assert.Equal({220, 205, 230}, { .Cadre(1, 0), .Cadre(11, 30), .Cadre(21, 10)})
                End With
                Assert.Equal("Libre", ZTI(0).Titre)
                ' txtCroise shows the reloaded crossing count, 4.
                Assert.Equal("4", F.txtCroise.Text)
            Finally
                Remise(F)
                File.Delete(Fichier)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub UnFichierAbimeOuAbsentEstReponduParUnMessage()
        Executer(Sub()
            Dim F = FenetreAriane()
            Dim Fichier = Temporaire(".Ari")
            Try
                ' Starts from the default 8L5B so that the unchanged values can be checked after
                ' each failed load.
                Remise(F)
                Dim Nom = F.lblFichierAri.Text
                ' A V3 file whose Ganses value is a word rather than a number. The load must fail
                ' with a message and leave the value 5 and the file label unchanged.
                File.WriteAllText(Fichier, "Ariane=V3" & vbLf & "Type=1" & vbLf & "Ganses=neuf" & vbLf)
                Dim Texte = Dialogue(F.ArianeOuvrir, Fichier, Sub() F.OuvrirToolStripButton.PerformClick())
                Assert.Contains("ne peut pas être lu", Texte)
                Assert.Equal("5", F.numEmpilementBas.Value.ToString())
                Assert.Equal(Nom, F.lblFichierAri.Text)
                ' Four raw bytes that form no knot file. The V5 loader reads them from FichierLong
                ' and must return False with a message.
                File.WriteAllBytes(Fichier, {0, 1, 2, 255})
                ZTI(0).FichierLong = Fichier
                Assert.Contains("ne peut pas être lu", Messages(Sub() Assert.False(CBool(Appel(F, "ChargementFichierARIV5", "x")))))
                ' A path that does not exist gives the not-found message instead.
                ZTI(0).FichierLong = Fichier & ".absent"
                Assert.Contains("introuvable", Messages(Sub() Assert.False(CBool(Appel(F, "ChargementFichierARIV5", "x")))))
                ' Two states against the default knot's 35 crossings: the matrix load refuses and
                ' quotes the expected count.
                F.txtMatrice.Text = "1 2"
                Assert.Contains("35 croisements", Messages(Sub() F.ChargementMatriceToolStripMenuItem.PerformClick()))
                ' A 7L5B at 60 degrees whose matrix is not its 30 crossings: the 8L5B at 45 degrees stays.
                Dim Image = New Bitmap(F.pcbAriane.Image)
                ' The message quotes 30, the crossing count of the file's knot, and not the 35 of
                ' the knot on screen.
                File.WriteAllText(Fichier, String.Join(vbLf, "Ariane=V3", "Type=1", "Ganses=5", "Anse=1", "Passes=7", "EmpilementHaut=5", "X=1", "Grille=60",
                                                       "Croise=15", "CodeColonne=1", "CodeRang=1", "PremiereLigne=0", "Matrice=1 2 1"))
                Assert.Contains("30 croisements", Dialogue(F.ArianeOuvrir, Fichier, Sub() F.OuvrirToolStripButton.PerformClick()))
                ' Width 8, 35 crossings, grid 45 with a tangent of 1 (tan 45°, rounded to 6 places
                ' to absorb floating-point error) and the old file label all show that nothing
                ' from the refused file was kept.
                Assert.Equal({8D, "35", 45, 1.0, Nom}, {F.numLargeur.Value, F.txtCroise.Text, ZTR(0).TypGrille, Math.Round(ZTR(0).Tangente, 6), F.lblFichierAri.Text})
                Assert.True(F.radGrille3.Checked)
                Assert.Equal(Image.Size, F.pcbAriane.Image.Size)
                ' The same size and the same centre pixel show that the drawing was not replaced.
                Assert.Equal(Image.GetPixel(Image.Width \ 2, Image.Height \ 2), CType(F.pcbAriane.Image, Bitmap).GetPixel(Image.Width \ 2, Image.Height \ 2))
            Finally
                File.Delete(Fichier)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub LeJpegEtLePdfSontEcritsEtLisibles()
        Executer(Sub()
            Dim F = FenetreAriane()
            Remise(F)
            Dim Jpeg = Temporaire(".Jpg"), Pdf = Temporaire(".pdf")
            Try
                ' Reponse 0 confirms evaluation mode before the PDF is made.
                Assert.Equal(0, ZTR(0).Reponse)
                ' The PDF is written in the evaluation version too.
                Assert.Equal("", Dialogue(F.ArianeSauve, Pdf, Sub() F.ToolStripPdf.PerformClick()))
                ' Unlike the PDF, the JPEG needs Licencie.
                Licencie(Sub() Dialogue(F.ArianeSauve, Jpeg, Sub() F.JpgTool.PerformClick()))
                Using Image = Drawing.Image.FromFile(Jpeg)
                    Assert.Equal(Imaging.ImageFormat.Jpeg, Image.RawFormat)
                    Assert.Equal(F.pcbAriane.Image.Size, Image.Size)
                End Using
                Dim Octets = File.ReadAllBytes(Pdf)
                ' Code page 28591 (ISO-8859-1) maps each byte to one character, so string offsets
                ' equal byte offsets; the stream slicing below relies on that.
                Dim Texte = Text.Encoding.GetEncoding(28591).GetString(Octets)
                Assert.StartsWith("%PDF-1.4", Texte)
                Assert.Contains("/BaseFont /Helvetica", Texte)
                ' The title line is set in Helvetica at 16 points and placed at 50, 792.
                Assert.Matches("BT /F1 16 Tf 50 792 Td \(.+\) Tj ET", Texte)
                Assert.EndsWith("%%EOF" & vbLf, Texte)
                ' The picture inside is the knot's drawing, as a JPEG.
                Dim Debut = Texte.IndexOf("stream" & vbLf, Texte.IndexOf("/DCTDecode")) + 7
                ' /Length gives the byte count of the JPEG data, so the MemoryStream covers
                ' exactly the embedded picture.
                Dim Longueur = CInt(Regex.Match(Texte, "/DCTDecode /Length (\d+)").Groups(1).Value)
                Using Image = Drawing.Image.FromStream(New MemoryStream(Octets, Debut, Longueur))
                    Assert.Equal(F.pcbAriane.Image.Size, Image.Size)
                End Using
            Finally
                ' Both files are deleted even when an assertion failed.
                File.Delete(Jpeg) : File.Delete(Pdf)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub LesDocumentsDeLAideDeSchaakeEtDeLOngletInfoSOuvrent()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' Nine items, each expected to open a different document through the desktop opener.
            Dim Items = {F.ManuelUtilisateurToolStripMenuItem, F.ManuelUtilisateurV2ToolStripMenuItem, F.ManuelUtilisateurV1ToolStripMenuItem,
                         F.ManuelUtilisateurLicenceToolStripMenuItem, F.TutorielArianeToolStripMenuItem, F.InformationToolStripMenuItem,
                         F.SchaakeToolStripMenuItem, F.SchaakeGrillesEtSolutionsToolStripMenuItem, F.WebToolStripMenuItem}
            ' Each journal line is "xdg-open " followed by the path; the prefix is cut off to
            ' leave the document.
            Dim Ouverts = Ouvertures(Items.Length, Sub()
                                                       For Each Item In Items
                                                           Assert.Equal("", Messages(Sub() Item.PerformClick()))
                                                       Next
                                                   End Sub).Select(Function(l) l.Substring("xdg-open ".Length)).ToList()
            ' A distinct count equal to the item count means no two items open the same document.
            Assert.Equal(Items.Length, Ouverts.Distinct().Count())
            For Each Document In Ouverts
                ' Each path must exist; the path itself is the failure message.
                Assert.True(File.Exists(Document), Document)
            Next
            Assert.Contains(Ouverts, Function(d) d.EndsWith("Manuel utilisateur V2.html"))
        End Sub)
    End Sub

End Class
