' Event handlers of the main form: startup, resizing and scrolling, zoom, help documents, opening
' a file, JPG and PDF export, the numeric controls that shape the knot, the mode and knot-type
' radio buttons, the toolbar toggles and the timers. Nearly every handler writes flags into
' ZTR(0), sometimes reading the frame in ZTC(0), and then asks for a redraw through Retracage.
' CreationImage runs first when the picture size changes, and TraitementNum runs when the numeric
' parameters change. ZTR(0).Mode (0 to 3) routes mouse clicks and decides which panels show.
' Resize does nothing until Load has set Demarre to 1.
Imports System.IO
Imports System.Math

Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form

#Region "Chargement de la page principale"
    ''' <summary>
    ''' The licence check starts only when the name, first name and email are all non-blank after
    ''' Trim; it gets its end-of-thread handler first. Otherwise SansModif is set to 1 instead.
    ''' </summary>
    Private Sub FrmAriane_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (Configuration.LicenceNom.Trim <> "" And Configuration.LicencePrenom.Trim <> "" And Configuration.LicenceEmail.Trim <> "") Then
            DemandeToolStripMenuItem.Text = MessageRessource.GetString("Message33")
            DemandeToolStripMenuItem.Tag = 1
            AddHandler Serial.FinDuThread, AddressOf FinDuThreadEventHandler
            Label9.Tag = Label9.Text
            DemarrageCtrlCode()
        Else
            ZTR(0).SansModif = 1
        End If
        Me.Text = Me.Text & " - V" & My.Application.Info.Version.ToString
        ' The top stacking value is recorded before the saved configuration overwrites the other
        ' controls.
        EmpilementHautPrecedent = numEmpilementHaut.Value
        ' Setting a NumericUpDown Value outside its Minimum..Maximum throws
        ' ArgumentOutOfRangeException, which is swallowed here. The assignments after the failing
        ' one are skipped, and those controls keep their designer values.
        Try
            numEmpilementBas.Value = Configuration.Empilement
            numAnseBas.Value = Configuration.Anse
            If Configuration.Anse = 1 Then
                frmArianeOutils.chkMW.Enabled = True
            End If
            numLargeur.Value = Configuration.Ecartement
            numX.Value = Configuration.Decalage
            numPinHauteur.Value = Configuration.PinHauteur
            numPinLargeur.Value = Configuration.PinLargeur
        Catch ex As Exception

        End Try
        ZTR(0).Pins = Configuration.Pins
        If ZTR(0).Poursuite Then
            lblLicenceSplash.Text = "Version  Enregistrée"
        Else
            lblLicenceSplash.Text = "Version non Enregistrée"
        End If
        Label24.Text = "Version : " + My.Application.Info.Version.ToString
        Label25.Text = My.Application.Info.ProductName
        Timer.Enabled = True
        DemarrageThreadAriane()
        CréationItemMenu()

        ZTR(0).TypNoeud = 1

        ' When Verification returns 1, Load stops here. No picture or frame is built, Demarre
        ' stays 0 so Resize keeps returning early, and no command-line file is opened.
        If Verification() = 1 Then Exit Sub

        ZTR(0).MatriceCodeColonne = 1
        ZTR(0).NouveauNoeud = 1
        LongTraitY = ZTR(0).LgCroise
        SplitAriane.SplitterDistance = grpDonnees.Height + 5
        ' Picture, frame and list are built in this order, before Demarre is set to 1.
        CreationImage()
        InitialisationCadre()
        TracageCadre()
        BoucleEdition()
        If chkElargissement.Checked Then CalculElargissement()
        ZTR(0).Demarre = 1
        frmArianeOutils.Visible = False
        ControleDeVersion(0)
        SplitAriane.Visible = True
        SplitAriane_DoubleClick(sender, e)
        SplitSchaake.SplitterDistance = GroupBox3.Height + 5
        ' The width comes from the primary screen, not the container: a 1920-pixel screen with a
        ' 300-pixel grid group gives 1920 - 347 = 1573.
        SplitContainer2.SplitterDistance = Screen.PrimaryScreen.Bounds.Width - (grpGrille.Width + 47)
        ' Only the first argument is used. FichierCourt drops the last four characters, so
        ' "Noeud.ari" becomes "Noeud".
        If My.Application.CommandLineArgs.Count > 0 Then
            ReDim ZTI(0)
            ZTI(0).FichierLong = My.Application.CommandLineArgs.Item(0)
            Dim Info As New FileInfo(ZTI(0).FichierLong)
            ZTI(0).FichierCourt = Strings.Left(Info.Name, Info.Name.Length - 4)
            lblFichierAri.Text = Info.Name
            ChargementFichierARIV5(Info.Name)

        End If
    End Sub
#End Region
#Region "Gestion redimension de la forme"
    ''' <summary>
    ''' Scroll bars are refitted first. Mode 1 keeps its drawing, mode 2 redraws the pin board, and
    ''' any other mode rebuilds the picture and redraws it with ModifTrait reset to 0.
    ''' </summary>
    Private Sub FrmAriane_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try
            If ZTR(0).Demarre = 0 Then Exit Sub
            ToolStripButton1_Click(sender, e)
            Select Case ZTR(0).Mode
                Case 1
                Case 2
                    PoseManuellePin(0, 0, 1, 205)
                Case Else
                    CreationImage()
                    ZTR(0).ModifTrait = 0
                    Retracage()
            End Select
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub
#End Region
#Region "Gestion de la Hbar"
    Private Sub HBarPcb_ValueChanged(sender As Object, e As EventArgs) Handles hBarPcb.ValueChanged
        ' The picture box moves left by the bar value: a value of 120 puts its left edge at -120,
        ' showing pixels from 120 onward.
        pcbAriane.Left = -hBarPcb.Value
    End Sub
#End Region
#Region "Sauvegarde de l'image en Jpg"
    Private Sub JpgTool_Click(sender As Object, e As EventArgs) Handles JpgTool.Click
        ' With Reponse at 0 (evaluation), export is refused with a message before any dialog
        ' opens.
        If ZTR(0).Reponse = 0 Then
            MsgBox(MessageRessource.GetString("Message52"), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Capture is declared outside the Try so the Finally can dispose it on every path.
        Dim Capture As Bitmap = Nothing
        Try
            ArianeSauve.InitialDirectory = Configuration.RepertoireTravail
            ArianeSauve.FileName = ""
            ArianeSauve.DefaultExt = "Jpg"
            ArianeSauve.Filter = "Jpg|*.Jpg"
            ArianeSauve.OverwritePrompt = True
            If ArianeSauve.ShowDialog() = DialogResult.OK Then
                Try
                    ' The existing file is deleted after the overwrite prompt. The failure when
                    ' there is no file is ignored.
                    Kill(ArianeSauve.FileName)
                Catch ex As Exception

                End Try
                ' Capture is Nothing until Photo receives it; if it is still Nothing, Save throws
                ' and the error goes to GestionErreur.
                Photo(Capture)
                Capture.Save(ArianeSauve.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        Finally
            If Capture IsNot Nothing Then Capture.Dispose()
        End Try
    End Sub
#End Region
#Region "Gestion du lblfichier"
    Private Sub LblFichier_Click(sender As Object, e As EventArgs) Handles lblFichierAri.Click

        ' When the window is flagged visible, it is closed and shown again, so the default
        ' instance is reopened rather than left as it was.
        If ZTR(0).InfoVisible Then frmArianeAffichage.Close()
        frmArianeAffichage.Show()
    End Sub
#End Region
#Region "Listview stock des Informations"
    Private Sub LstResultat_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstResultat.ColumnClick
        ' Xor 1 flips Affich between 0 and 1. The redraw, the states and the list then follow the
        ' new value.
        ZTR(0).Affich = ZTR(0).Affich Xor 1
        ZTR(0).Croisement = 1
        ' Seul l'affichage change : les croisements retouchés à la main restent.
        Retracage()
        AffichageEtats()
        BoucleEdition()
    End Sub
#End Region
#Region "Aide"
    Private Sub ManuelUtilisateurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManuelUtilisateurToolStripMenuItem.Click, ManuelUtilisateurV1ToolStripMenuItem.Click, ManuelUtilisateurV2ToolStripMenuItem.Click, ManuelUtilisateurLicenceToolStripMenuItem.Click, TutorielArianeToolStripMenuItem.Click, InformationToolStripMenuItem.Click
        ' Le Tag de chaque élément de l'aide choisit son document.
        Dim Documents() As String = {"", "Manuel utilisateur.html", "Manuel utilisateur V2.html", "Manuel utilisateur V1.html", "Licence.html", "Tutoriel.html", "Information.html"}
        ' Tags 1 to 6 select a document, and index 0 is only padding. Note the order: Tag 2 opens
        ' V2 and Tag 3 opens V1.
        OuvertureDocument(Documents(CInt(sender.Tag)))
    End Sub
#End Region
#Region "Zoom"
    Private Sub Normal_Click(sender As Object, e As EventArgs) Handles Normal.Click, ToolStripMenuItem2.Click, Item1.Click, Item2.Click, Item3.Click, Item4.Click, Item5.Click, Item6.Click, Item7.Click, Item8.Click, Item9.Click, Item10.Click, Item11.Click, ToolStripZoom.ButtonClick
        ' Each zoom item carries its level in its Tag.
        Zoom(CInt(sender.Tag))
    End Sub
#End Region
#Region "Choix du nombre de croisement"
    Private Sub NumCroise_Click(sender As Object, e As EventArgs) Handles numCroiseColonne.Click, numCroiseRang.Click
        'Permuttation de la valeur 
        Select Case sender.tag
            ' Columns and rows are exclusive: choosing one resets the other to 1 along with its
            ' matrix code.
            Case 0 'Colonnes existantes
                numCroiseRang.Value = 1 'Lignes - degroupement
                ZTR(0).MatriceCodeRang = 1
                ' Values wrap so the count cycles through 1..14. Stepping up from 14 gives 15,
                ' which becomes 1; stepping down from 1 gives 0, which becomes 14.
                If numCroiseColonne.Value = 15 Then numCroiseColonne.Value = 1 'Mise en place d'un systéme saturable
                If numCroiseColonne.Value = 0 Then numCroiseColonne.Value = 14
                ZTR(0).MatriceCodeColonne = numCroiseColonne.Value
            Case 1 'Lignes existantes
                numCroiseColonne.Value = 1
                ZTR(0).MatriceCodeColonne = 1
                If numCroiseRang.Value = 15 Then numCroiseRang.Value = 1
                If numCroiseRang.Value = 0 Then numCroiseRang.Value = 14
                ZTR(0).MatriceCodeRang = numCroiseRang.Value
                ' The frame is sampled every Gap2 cells, from x = 1, to find the smallest y
                ' holding a value from 1 to 88. That row goes into PremiereLigne. A match only
                ' counts below row DimensionY-1, and with no match PremiereLigne keeps its old
                ' value.
                Dim Limite As Integer = ZTC(0).DimensionY - 1
                For y = 0 To ZTC(0).DimensionY - 1 Step Gap2
                    For x = 1 To ZTC(0).DimensionX - 1 Step Gap2
                        If ZTC(0).Cadre(x, y) > 0 And ZTC(0).Cadre(x, y) < 89 Then
                            If y < Limite Then
                                ZTR(0).PremiereLigne = y
                                Limite = y
                            End If
                        End If
                    Next
                Next
        End Select
        ZTR(0).Croisement = 1
        ZTR(0).PresenceMatrice = 0
        ZTR(0).NouveauNoeud = 1
        ' ModifTrait is 2 only for this redraw and goes back to 0 after it, so later redraws do
        ' not inherit it.
        ZTR(0).ModifTrait = 2
        Retracage()
        ZTR(0).ModifTrait = 0
        ' Focus returns to the drawing so mouse and keyboard input reach it.
        pcbAriane.Select()
    End Sub
#End Region
#Region "TypeEmpilement"
    Private Sub NumEmpilementBas_Click(sender As Object, e As EventArgs) Handles numAnseBas.Click, numEmpilementBas.Click, numEmpilementHaut.Click
        ' Changing a stacking or bight value drops the loaded-file choice, returns to mode 0 and
        ' shrinks ZTT to a single element.
        ZTR(0).ChoixFichier = 0
        ZTR(0).Fichier = 0
        ZTR(0).Mode = 0
        ReDim ZTT(0)
        chkTrou.CheckState = CheckState.Unchecked
        If numLargeur.Value < 0 Then numLargeur.Value = 1

        rad1.Checked = True
        lblFichierAri.Text = ""
        ZTR(0).NouveauNoeud = 1
        ' In evaluation, the bight count is clamped to 2..4 with a message; for example, 6 becomes
        ' 4.
        If ZTR(0).Reponse = 0 Then
            If numAnseBas.Value < 2 Then
                MsgBox(MessageRessource.GetString("Message55") & vbCrLf & vbCrLf & MessageRessource.GetString("Message56"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MessageRessource.GetString("Message54"))
                numAnseBas.Value = 2
            End If
            If numAnseBas.Value > 4 Then
                MsgBox(MessageRessource.GetString("Message55") & vbCrLf & vbCrLf & MessageRessource.GetString("Message56"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MessageRessource.GetString("Message54"))
                numAnseBas.Value = 4
            End If
        End If
        ' The knot is recomputed from the numbers before the cylinder diameter is updated from
        ' them.
        TraitementNum()
        frmArianeOutils.ChangementDiamCyl()
    End Sub
#End Region
#Region "Largeur entre-Ax"
    Private Sub NumLargeur_Click(sender As Object, e As EventArgs) Handles numLargeur.Click
        Dim n As Long
        If ZTR(0).Info = 0 Then
            Do
                n += 1
            Loop
        End If
        ' The hole box is cleared, and its handler run, before the reentrancy guard. This happens
        ' on nested calls too.
        chkTrou.CheckState = CheckState.Unchecked
        ChkTrou_CheckedChanged(sender, e)
        ' LargeurEnCours is 1 while the body runs, so a nested call returns at once. It goes back to 0 only
        ' on the last line.
        If LargeurEnCours <> 0 Then Exit Sub
        LargeurEnCours = 1
        ZTR(0).GestionMolette = 0
        ' When Poursuite is set, the width is clamped to 1..12 and a message is shown.
        If ZTR(0).Poursuite Then
            If numLargeur.Value > 12 Then
                numLargeur.Value = 12
                MsgBox(MessageRessource.GetString("Message55") & vbCrLf & vbCrLf & MessageRessource.GetString("Message56"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MessageRessource.GetString("Message54"))
            End If
            If numLargeur.Value < 1 Then
                numLargeur.Value = 1
                MsgBox(MessageRessource.GetString("Message55") & vbCrLf & vbCrLf & MessageRessource.GetString("Message56"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MessageRessource.GetString("Message54"))
            End If
        End If
        ' A width of 0 is not kept with a bight count of 1.
        If numLargeur.Value = 0 And numAnseBas.Value = 1 Then numLargeur.Value = 1
        ' ChoixFichier becomes 1 only when a file is loaded; NumX_Click uses 2 for the same case.
        ZTR(0).ChoixFichier = IIf(ZTR(0).Fichier <> 0, 1, 0)
        ' X takes the parity of the width: 7 gives 1, and -4 gives 0.
        numX.Value = Abs(numLargeur.Value) Mod 2
        ' The equator is saved only once startup has finished, because ZTC(0) is not built before
        ' then.
        If ZTR(0).Demarre Then ZTR(0).SauvEquateur = ZTC(0).Equateur
        ' Any active Mobius setting is cleared, its two tool controls are zeroed, and a new knot
        ' is requested.
        If ZTR(0).Mobius Then
            ZTR(0).Mobius = 0
            ZTR(0).NouveauNoeud = 1
            frmArianeOutils.numMobius.Value = 0
            frmArianeOutils.numEcart.Value = 0
        End If
        TraitementNum()
        frmArianeOutils.ChangementDiamCyl()
        LargeurEnCours = 0
    End Sub
#End Region
#Region "Valeur du X"
    Private Sub NumX_Click(sender As Object, e As EventArgs) Handles numX.Click
        ' The same file rule as for the width, but it marks 2.
        ZTR(0).ChoixFichier = IIf(ZTR(0).Fichier <> 0, 2, 0)
        TraitementNum()
    End Sub
#End Region
#Region "Taille de la pin"
    Private Sub NumPin_Click(sender As Object, e As EventArgs) Handles numPinHauteur.Click, numPinLargeur.Click
        ' Both pin dimensions re-run the pin placement setup.
        InitPinPose()
    End Sub
#End Region
#Region "Ouverture du fichier"
    Private Sub OuvrirToolStripButton_Click(sender As Object, e As EventArgs) Handles OuvrirToolStripButton.Click, btnPinOuvrir.Click, OuvrirToolMenu.Click
        WarningSauvAri.Clear()
        ' In pin mode, the file is reloaded and the start pins are rebuilt without leaving the
        ' mode.
        If ZTR(0).Mode = 2 Then
            OuvertureFichierAriV3()
            ReDim ZTR(0).PoseMemoDepart(1, 0)
            ' Cells with value 220 are collected column by column. Strand starts at -1 so it ends
            ' on the last index; ReDim Preserve may grow only the last dimension, which is why X
            ' and Y sit in the first. Cells at (3,5) and (7,2) give Strand 1, with starts (3,5)
            ' then (7,2). With no match, Strand stays -1 and one empty column remains.
            ZTC(0).Strand = -1
            For X = 1 To ZTC(0).DimensionX - 1
                For Y = 0 To ZTC(0).DimensionY - 1
                    If ZTC(0).Cadre(X, Y) = 220 Then
                        ZTC(0).Strand += 1
                        ReDim Preserve ZTR(0).PoseMemoDepart(1, ZTC(0).Strand)
                        ZTR(0).PoseMemoDepart(0, ZTC(0).Strand) = X
                        ZTR(0).PoseMemoDepart(1, ZTC(0).Strand) = Y
                    End If
                Next
            Next
            Exit Sub

        End If
        ' Outside pin mode, opening returns to mode 0 and hides the colour window.
        rad1.Checked = True
        frmArianeCouleur.Visible = False
        ZTR(0).Mode = 0
        ' When the open returns False, the type radio follows TypNoeud 1 or 2. When it returns
        ' True, Panel4 hides for types 0 and 3 and the info window opens.
        If Not OuvertureFichierAriV3() Then
            If ZTR(0).TypNoeud = 1 Then radType1.Checked = True
            If ZTR(0).TypNoeud = 2 Then
                radType2.Checked = True
            End If
        Else
            If ZTR(0).TypNoeud = 3 Or ZTR(0).TypNoeud = 0 Then Panel4.Visible = False
            frmArianeAffichage.Show()
        End If
    End Sub
#End Region
#Region "Souris sur le dessin"
    Private Sub PcbAriane_MouseDown(sender As Object, e As MouseEventArgs) Handles pcbAriane.MouseDown
        ' Mode 0 ignores clicks on the drawing.
        Select Case ZTR(0).Mode
            Case 1 : SourisPasAPas(e)
            Case 2 : SourisPins(e)
            Case 3 : SourisCroisements(e)
        End Select
    End Sub
#End Region
#Region "Quitter"
    Private Sub QuitterToolMenu_Click(sender As Object, e As EventArgs) Handles QuitterToolMenu.Click
        ' La fermeture de la fenêtre passe par ArretAriane (FrmAriane_FormClosed).
        Close()
    End Sub
#End Region
#Region "Mode de tracé et type de noeud"
    Private Sub Rad_Click(sender As Object, e As EventArgs) Handles rad1.Click, rad2.Click, rad3.Click, rad4.Click
        ' rad1 n'a pas de Tag : mode 0.
        ZTR(0).Mode = CInt(Val(sender.Tag & ""))
        ' Le tableau à pins prend la place des données ; le mode croisements a sa fenêtre.
        GroupBox4.Visible = (ZTR(0).Mode = 2)
        grpDonnees.Visible = (ZTR(0).Mode <> 2)
        frmArianeCouleur.Visible = (ZTR(0).Mode = 3)
        TooltxtDPEnCours.ReadOnly = (ZTR(0).Mode <> 1)
        ' Pin mode disables the tools and clears any placement, then returns before the redraw.
        If ZTR(0).Mode = 2 Then
            Outils.Enabled = False
            BtnRazPosePins_Click(sender, e)
            Exit Sub
        End If
        Outils.Enabled = True
        ' Every other mode re-enables the tools. Step mode restarts at half-pass 1, and its
        ' counter is shown after the redraw.
        btnChgtSens.Visible = False
        If ZTR(0).Mode = 1 Then ZTR(0).DPEnCours = 1
        Retracage()
        If ZTR(0).Mode = 1 Then AffichageDP(1)
    End Sub

    Private Sub RadType1_Click(sender As Object, e As EventArgs) Handles radType1.Click, radType2.Click, radType3.Click
        ZTR(0).TypNoeud = CInt(Val(sender.Tag & ""))
        ' Type 1 : bonnet turc ; type 2 : empilement du haut choisi ; type 3 : noeud libre, posé sur le tableau à pins.
        Panel4.Visible = (ZTR(0).TypNoeud <> 3)
        Panel2.Visible = (ZTR(0).TypNoeud = 2)
        If ZTR(0).TypNoeud = 3 Then
            ' Type 3 switches to crossing mode unless pin mode is active, and it skips
            ' TraitementNum.
            If ZTR(0).Mode <> 2 Then rad3.Checked = True : Rad_Click(rad3, e)
            Exit Sub
        End If
        ' Type 1 forces the top stacking to equal the bottom one.
        If ZTR(0).TypNoeud = 1 Then numEmpilementHaut.Value = numEmpilementBas.Value
        ' Leaving pin mode goes through the mode-0 handler, whose Retracage redraws. Otherwise the
        ' knot is recomputed from the numbers.
        If ZTR(0).Mode = 2 Then
            rad1.Checked = True : Rad_Click(rad1, e)
        Else
            TraitementNum()
        End If
    End Sub
#End Region
#Region "Documents Schaake"
    Private Sub SchaakeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchaakeToolStripMenuItem.Click, SchaakeGrillesEtSolutionsToolStripMenuItem.Click
        ' Tag 1 : les noeuds de Schaake ; tag 2 : ses grilles et leurs solutions.
        OuvertureDocument(If(CInt(sender.Tag) = 2, "Schaake grilles et solutions.html", "Schaake.html"))
    End Sub
#End Region
#Region "Séparateurs"
    Private Sub SplitAriane_DoubleClick(sender As Object, e As EventArgs) Handles SplitAriane.DoubleClick, SplitContainer2.DoubleClick, SplitSchaake.DoubleClick
        ' Les séparateurs reviennent à la taille des groupes, et le dessin à la vue ajustée.
        If Not SplitAriane.Panel1Collapsed Then SplitAriane.SplitterDistance = grpDonnees.Height + 5
        If Not SplitSchaake.Panel1Collapsed Then SplitSchaake.SplitterDistance = GroupBox3.Height + 5
        ' This uses the container width rather than the screen width, and it is kept at
        ' Panel1MinSize or above; an out-of-range SplitterDistance throws. A width of 1000 with a
        ' 300-pixel grid gives 653.
        SplitContainer2.SplitterDistance = Math.Max(SplitContainer2.Panel1MinSize, SplitContainer2.Width - (grpGrille.Width + 47))
        CreationImage()
        Retracage()
    End Sub
#End Region
#Region "Timers"
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' Fin de l'écran d'accueil, une seule fois.
        MainLayoutPanel.Visible = False
        Timer.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' En version d'évaluation, le label de licence revient au texte gardé dans son Tag.
        If ZTR(0).Reponse = 0 Then
            lblLicence.Text = lblLicence.Tag
        Else
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Rien ne règle l'intervalle de Timer2 ni ne le démarre : il ne se déclenche jamais.
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Attend la fermeture du formulaire de licence (DebutThread = 1), puis contrôle de nouveau
        ' la licence pour que le label suive.
        If ZTR(0).DebutThread = 0 Then Exit Sub
        Timer3.Enabled = False
        ' Removing the handler before adding it keeps a single subscription. Adding it twice would
        ' run FinDuThreadEventHandler twice per event.
        RemoveHandler Serial.FinDuThread, AddressOf FinDuThreadEventHandler
        AddHandler Serial.FinDuThread, AddressOf FinDuThreadEventHandler
        DemarrageThreadAriane()
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Tant que la liste remplace le dessin, elle suit le noeud ; la barre d'outils montre la première
        ' demi-passe pas encore cochée (on coche celles qui sont faites en nouant).
        If ZTR(0).Mode = 2 OrElse Not lstResultat.Visible Then Exit Sub
        ' The list is rebuilt whenever its row count differs from the number of half-passes.
        If lstResultat.Items.Count <> ZTC(0).NbDP Then BoucleEdition()
        For Each Ligne As ListViewItem In lstResultat.Items
            ' Rows are indexed from 0 and half-passes from 1.
            If Not Ligne.Checked Then AffichageDP(Ligne.Index + 1) : Exit For
        Next
    End Sub
#End Region
#Region "Barre d'outils"
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Vue ajustée : les barres de défilement suivent la taille du dessin et de la place visible.
        Dim Visible As Size = SplitSchaake.Panel2.ClientSize
        ' Values go to 0 before Maximum changes, so Value never lies outside the new range.
        hBarPcb.Value = 0 : vBarPcb.Value = 0
        hBarPcb.Enabled = pcbAriane.Width > Visible.Width
        vBarPcb.Enabled = pcbAriane.Height > Visible.Height
        ' With LargeChange equal to the visible size, the farthest reachable value is Maximum -
        ' LargeChange + 1. A 1500-pixel picture in 1000 pixels of space stops at 500, showing the
        ' last 1000 pixels.
        hBarPcb.LargeChange = Math.Max(1, Visible.Width) : hBarPcb.Maximum = Math.Max(0, pcbAriane.Width - 1)
        vBarPcb.LargeChange = Math.Max(1, Visible.Height) : vBarPcb.Maximum = Math.Max(0, pcbAriane.Height - 1)
        pcbAriane.Location = New Point(0, 0)
    End Sub

    Private Sub ToolStripCouleur_Click(sender As Object, e As EventArgs) Handles ToolStripCouleur.Click
        ' SansCouleur at 1 means no colour, so the button is checked when it is 0.
        ZTR(0).SansCouleur = ZTR(0).SansCouleur Xor 1
        ToolStripCouleur.Checked = (ZTR(0).SansCouleur = 0)
        Retracage()
    End Sub

    Private Sub ToolStripCroise_Click(sender As Object, e As EventArgs) Handles ToolStripCroise.Click
        ' Noeud fini : les brins bordés comme une corde.
        ZTR(0).Finition = ZTR(0).Finition Xor 1
        ToolStripCroise.Checked = (ZTR(0).Finition <> 0)
        Retracage()
    End Sub

    Private Sub ToolStripInverse_Click(sender As Object, e As EventArgs) Handles ToolStripInverse.Click
        ' Tous les dessus deviennent dessous.
        ZTR(0).Inversion = ZTR(0).Inversion Xor 1
        ToolStripInverse.Checked = (ZTR(0).Inversion <> 0)
        Retracage()
        AffichageEtats()
        BoucleEdition()
    End Sub

    Private Sub ToolStripPdf_Click(sender As Object, e As EventArgs) Handles ToolStripPdf.Click
        ' Une page : le nom du noeud et son image.
        Try
            ArianeSauve.InitialDirectory = Configuration.RepertoireTravail
            ArianeSauve.FileName = ""
            ArianeSauve.DefaultExt = "pdf"
            ArianeSauve.Filter = "Pdf|*.pdf"
            ArianeSauve.OverwritePrompt = True
            If ArianeSauve.ShowDialog() = DialogResult.OK Then
                Dim Capture As Bitmap = Nothing
                Photo(Capture)
                ' Without a file name the title is built from the figures: 5 passes and 4 bights
                ' give "Noeud 5L4B".
                Dim Nom As String = If(lblFichierAri.Text <> "", lblFichierAri.Text, "Noeud " & ZTC(0).Passes & "L" & ZTC(0).NbBight & "B")
                ' The whole page comes back as bytes from PagePdf, and WriteAllBytes replaces any
                ' existing file.
                File.WriteAllBytes(ArianeSauve.FileName, PagePdf(Capture, Nom))
            End If
        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    Private Sub ToolStripPins_Click(sender As Object, e As EventArgs) Handles ToolStripPins.Click
        ZTR(0).Pins = ZTR(0).Pins Xor 1
        ' The pins setting is also written to Configuration, and Load reads it back from there.
        Configuration.Pins = ZTR(0).Pins
        ToolStripPins.Checked = (ZTR(0).Pins <> 0)
        Retracage()
    End Sub

    Private Sub ToolStripPostIt_Click(sender As Object, e As EventArgs) Handles ToolStripPostIt.Click
        ' La note : nom du fichier et figures du noeud dans un coin du dessin.
        ZTR(0).PostIt = ZTR(0).PostIt Xor 1
        ToolStripPostIt.Checked = (ZTR(0).PostIt <> 0)
        Retracage()
    End Sub

    Private Sub ToolStripQuadrillage_Click(sender As Object, e As EventArgs) Handles ToolStripQuadrillage.Click
        ZTR(0).Quadrillage = ZTR(0).Quadrillage Xor 1
        ToolStripQuadrillage.Checked = (ZTR(0).Quadrillage <> 0)
        Retracage()
    End Sub

    Private Sub ToolStripRotation_Click(sender As Object, e As EventArgs) Handles ToolStripRotation.Click
        ' Le noeud dessiné debout, tourné d'un quart de tour.
        ZTR(0).Rotation = ZTR(0).Rotation Xor 1
        ToolStripRotation.Checked = (ZTR(0).Rotation <> 0)
        ' Rotation changes the drawing's proportions, so the picture is rebuilt before the redraw.
        CreationImage()
        Retracage()
    End Sub

    Private Sub TooltxtDPEnCours_Validated(sender As Object, e As EventArgs) Handles TooltxtDPEnCours.Validated
        ' Pas à pas : le dessin va jusqu'à la demi-passe tapée.
        If ZTR(0).Mode <> 1 OrElse ZTC(0).NbDP = 0 Then Exit Sub
        ' Text is read with Val and clamped to 1..NbDP: "abc" gives 1, and 99 with 40 half-passes
        ' gives 40.
        ZTR(0).DPEnCours = CInt(Math.Min(Math.Max(Val(TooltxtDPEnCours.Text), 1), ZTC(0).NbDP))
        AffichageDP(ZTR(0).DPEnCours)
        Retracage()
    End Sub
#End Region
#Region "Croisement, épaisseur et angle de la grille"
    Private Sub TrackCroise_Scroll(sender As Object, e As ScrollEventArgs) Handles trackCroise.Scroll, trackEpaisseur.Scroll
        ' La taille des croisements change celle du dessin ; l'épaisseur seulement le trait.
        If sender Is trackCroise Then CreationImage()
        Retracage()
    End Sub

    Private Sub TrackGrille_Scroll(sender As Object, e As ScrollEventArgs) Handles trackGrille.Scroll
        ' The scroll's new value is passed directly to GestionGrille.
        GestionGrille(e.NewValue)
    End Sub
#End Region
#Region "Gestion de la Vbar"
    Private Sub VBarPcb_ValueChanged(sender As Object, e As EventArgs) Handles vBarPcb.ValueChanged
        ' Works like the horizontal bar, on Top.
        pcbAriane.Top = -vBarPcb.Value
    End Sub
#End Region
#Region "Onglet Info"
    Private Sub WebToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebToolStripMenuItem.Click
        OuvertureDocument("Ariane.html")
    End Sub
#End Region
End Class
