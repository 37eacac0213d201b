' Event handlers of the main form that turn menu clicks, buttons and check boxes into changes of
' the shared state in ZTR(0), ZTC(0), ZTI(0) and ZTT(0), then ask for a redraw. Most handlers set
' fields on those one-element arrays and end by calling Retracage, TraitementNum or BtnRaZ_Click,
' which read the fields back. Many handlers use the sender's Tag to pick a table row, a file or a
' case. In pin mode (ZTR(0).Mode = 2) saving goes through BtnPinSauve_Click; otherwise it goes
' through EnregistrerToolStripButton_Click. Edits to the crossing states in ZTC(0).CroiEtat set
' PresenceMatrice to 1 before the redraw.
Imports System.IO

Partial Public Class frmAriane
    Inherits Form

    ''' <summary>
    ''' Shows Info on both licence labels and restarts Timer1 with Indic as its interval in
    ''' milliseconds. Disabling the timer before setting Interval makes it count the new period from
    ''' now. An Indic of exactly 1000 hides the Demo item and its separator, and any other value
    ''' shows them.
    ''' </summary>
    Private Sub AfficheLabel(ByVal Info As String, ByVal Indic As Integer)

        Try


            lblLicence.Text = Info
            lblLicenceSplash.Text = Info
            Timer1.Enabled = False
            Timer1.Interval = Indic
            Timer1.Enabled = True

            If Indic = 1000 Then
                ToolStripSeparator9.Visible = False
                DemoToolStripMenuItem.Visible = False
            Else
                ToolStripSeparator9.Visible = True
                DemoToolStripMenuItem.Visible = True
            End If

        Catch ex As Exception
            GestionErreur(ex, 0, 0, 0, 0)
        End Try
    End Sub

    Private Sub AProposDArianeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles AProposDArianeToolStripMenuItem.Click

        frmArianeAPropos.Show()

    End Sub

    ''' <summary>
    ''' In pin mode this saves through BtnPinSauve_Click unless Reponse is 0, in which case
    ''' Message52 is shown instead. In other modes it hands off to EnregistrerToolStripButton_Click,
    ''' which makes its own Reponse check.
    ''' </summary>
    Private Sub AriTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AriTool.Click

        If ZTR(0).Mode = 2 Then
            If ZTR(0).Reponse = 0 Then
                MsgBox(MessageRessource.GetString("Message52"))
            Else
                BtnPinSauve_Click(sender, e)
            End If
        Else
            EnregistrerToolStripButton_Click(sender, e)
        End If

    End Sub

    Private Sub BonnetTurcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles L4BToolStripMenuItem.Click, L5BToolStripMenuItem.Click, L8BToolStripMenuItem.Click, L21BToolStripMenuItem.Click, L13BToolStripMenuItem.Click, L13BToolStripMenuItem1.Click, L8BToolStripMenuItem1.Click, L7BToolStripMenuItem.Click

        ' One row per menu item Tag, 0 to 7. Columns 0 to 2 go to numEmpilementBas, numLargeur and
        ' numAnseBas, and column 3 is 1 for rows still allowed when Reponse is 0. For example, Tag
        ' 1 gives 5, 8 and 1.
        Dim BonnetsTurcs(,) As Byte = {{4, 17, 1, 1}, {5, 8, 1, 1}, {8, 5, 1, 0}, {21, 13, 1, 0}, _
                                {13, 21, 1, 0}, {13, 8, 1, 0}, {8, 13, 1, 0}, {7, 12, 1, 0}}

        ' Only rows 0 and 1 have the flag set, so with Reponse at 0 every other Tag stops here
        ' with Message56.
        If ZTR(0).Reponse = 0 And BonnetsTurcs(CInt(sender.tag), 3) = 0 Then
            MsgBox(MessageRessource.GetString("Message56"), vbCritical, "Stop")
            Exit Sub
        End If

        ' The late-bound Tag must convert to 0 through 7, or the array access throws.
        numEmpilementBas.Value = BonnetsTurcs(CInt(sender.tag), 0)
        numLargeur.Value = BonnetsTurcs(CInt(sender.tag), 1)
        numAnseBas.Value = BonnetsTurcs(CInt(sender.tag), 2)

        ' Rad_Click gets rad1 (no tag: mode 0); the menu item keeps its tag for the next click.
        Rad_Click(rad1, e)
        rad1.Checked = True

        ' BtnRaZ_Click resets the crossing selectors and the matrix, then redraws at the new
        ' sizes. It does nothing while frmArianeCouleur is visible.
        BtnRaZ_Click(sender, e)


    End Sub

    Private Sub BoutonInverseur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles boutonInverseur.Click

        ' PleinEcran is 1 only while the panel layout changes, and goes back to 0 before Zoom
        ' recomputes the view.
        ZTR(0).PleinEcran = 1

        ' Xor 1 flips Inverseur between 0 and 1. Below it is used as a Boolean, so 1 gives the
        ' green image and collapses Panel1.
        ZTR(0).Inverseur = ZTR(0).Inverseur Xor 1

        If ZTR(0).Inverseur Then boutonInverseur.Image = My.Resources.Rond_Vert Else boutonInverseur.Image = My.Resources.Rond_Rouge

        SplitAriane.Panel1Collapsed = ZTR(0).Inverseur

        ZTR(0).PleinEcran = 0

        ' Collapsing Panel1 changes the drawing area, so the current zoom is applied again.
        Zoom(ZTR(0).Zoom)

    End Sub

    ''' <summary>
    ''' Starts the return half of the route. It keeps the current trace type in SauvTypTrace, which
    ''' ChkTrou_CheckedChanged restores later, and sends the cursor back to the current strand's
    ''' start.
    ''' </summary>
    Private Sub BtnChgtSens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChgtSens.Click

        Try

            ZTR(0).DemiParcours = 1

            ZTR(0).SauvTypTrace = ZTR(0).TypTrace
            btnChgtSens.Visible = False
            ' Choose is 1-based, hence the +1. TypTrace 0 becomes 1, 1 becomes 0, 2 becomes 3 and
            ' 3 becomes 2. Any other value makes Choose return Nothing, which CInt turns into 0.
            ZTR(0).TypTrace = CInt(Choose(ZTR(0).TypTrace + 1, 1, 0, 3, 2))

            ZTC(0).Sens = 0
            ' The cell left behind gets the value 220. The start is read from column Strand - 1 of
            ' PoseMemoDepart (row 0 for X, row 1 for Y), so Strand must be at least 1. That start
            ' also becomes route point NumHP.
            ZTC(0).Cadre(ZTC(0).X, ZTC(0).Y) = 220
            ZTC(0).X = ZTR(0).PoseMemoDepart(0, ZTC(0).Strand - 1)
            ZTC(0).Y = ZTR(0).PoseMemoDepart(1, ZTC(0).Strand - 1)
            ZTC(0).RouteX(ZTC(0).NumHP) = ZTC(0).X
            ZTC(0).RouteY(ZTC(0).NumHP) = ZTC(0).Y

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnColoriageAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnColoriageAuto.Click

        ' In Mode 3 the button acts as a reset. In other modes it toggles CroisementAuto and
        ' forces a full retrace.
        If frmArianeCouleur.Visible = True Then Exit Sub
        If ZTR(0).Mode = 3 Then
            BtnRaZ_Click(sender, e)
        Else
            ZTR(0).CroisementAuto = ZTR(0).CroisementAuto Xor 1
            ZTR(0).Croisement = 1
            ZTR(0).ModifTrait = 1
            Retracage()
        End If
        ' Focus goes back to the drawing box so keyboard input reaches it again.
        pcbAriane.Select()

    End Sub

    Private Sub BtnMasquer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' ChkElargissement_CheckedChanged handles Click only, so unchecking here neither toggles
        ' the enlargement panel nor runs CalculElargissement on this form.
        chkElargissement.CheckState = CheckState.Unchecked

        frmArianeOutils.chkElargissement.CheckState = CheckState.Unchecked

    End Sub

    Private Sub BtnMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnPasAPas.Click, btnNormal.Click, btnCroisement.Click

        ' Tags 0, 1 and 3 check rad1, rad2 and rad4. Rad_Click then receives the button itself,
        ' Tag included, as sender.
        Select Case sender.tag
            Case 0 : rad1.Checked = True
            Case 1 : rad2.Checked = True
            Case 3 : rad4.Checked = True
        End Select

        Rad_Click(sender, e)

    End Sub

    Private Sub BtnPinFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnPinFin.Click, btnPinFinSS.Click

        ' Only Tag 1 acts. It saves the pin board, then reloads the saved file in mode 1. If no
        ' file was named, it falls back to radType1.
        If sender.tag = 1 Then
            BtnPinSauve_Click(sender, e)
            If ZTC(0).NbBight >= 0 Then
                ' BtnPinSauve_Click clears ZTI(0) first, so FichierLong is set here only when its
                ' save dialog returned OK.
                If ZTI(0).FichierLong <> Nothing Then
                    ' The loader is given only the file name, without its folder.
                    ZTI(0).FichierCourt = New FileInfo(ZTI(0).FichierLong).Name
                    If ChargementFichierARIV3(ZTI(0).FichierCourt) = True Then
                        ZTR(0).Mode = 1 : rad1.Checked = True : BtnRaZ_Click(sender, e) : radType3.Checked = True
                        lblFichierAri.Text = ZTI(0).FichierCourt : Panel4.Visible = False : grpDonnees.Visible = True
                        GroupBox4.Visible = False : Outils.Enabled = True : grpCroisements.Enabled = True
                    End If
                Else
                    sender.tag = 1
                    radType1.Checked = True : RadType1_Click(sender, e)
                    grpDonnees.Visible = True : GroupBox4.Visible = False
                End If
            End If
        End If

    End Sub

    Private Sub BtnPinSauve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnPinSauve.Click

        ' Clearing ZTI(0) first leaves the file names empty whenever the save is refused or
        ' cancelled, which BtnPinFin_Click relies on.
        ReDim ZTI(0)

        If ZTR(0).Poursuite Then
            MsgBox(MessageRessource.GetString("Message52"))
            ZTR(0).Mode = 1
            rad1.Checked = True
            Outils.Enabled = True
            grpCroisements.Enabled = True
            Exit Sub
        End If

        Dim DimTracage As Integer

        ' Looks for the first row, from column 1 on, holding a cell marked 230 or 205. The inner
        ' Exit For leaves only the column loop, and the outer loop stops once DimTracage is
        ' nonzero. A mark on row 0 leaves DimTracage at 0, so the scan goes on.
        For i As Integer = 0 To ZTC(0).DimensionY - 1
            For j As Integer = 1 To ZTC(0).DimensionX - 1
                If ZTC(0).Cadre(j, i) = 230 Or ZTC(0).Cadre(j, i) = 205 Then
                    DimTracage = i : Exit For
                End If
            Next
            If DimTracage <> 0 Then Exit For
        Next

        For i As Integer = DimTracage + 1 To ZTC(0).DimensionY - 1
            For j As Integer = 1 To ZTC(0).DimensionX - 1
                If ZTC(0).Cadre(j, i) = 230 Or ZTC(0).Cadre(j, i) = 205 Then
                    Exit For
                End If
            Next
        Next

        If SaisieFichier() = DialogResult.OK Then

            ' The / operator divides as Double and CInt rounds half to even. If Gap2 were 4, row
            ' 12 would give 3 and row 10 (2.5) would give 2.
            ZTC(0).Bas = CInt(DimTracage / Gap2) : ZTI(0).FichierLong = ArianeSauve.FileName
            ZTI(0).FichierCourt = New FileInfo(ZTI(0).FichierLong).Name

            ZTR(0).TypNoeud = 3 : SauvegardeARIV3()

        Else

            ' On cancel, Outils and grpCroisements are re-enabled, as in the Poursuite branch, and
            ' ZTI(0) stays empty.
            Outils.Enabled = True
            grpCroisements.Enabled = True
            Exit Sub
        End If

    End Sub

    Private Sub BtnRacine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnRacineTypeI.Click, btnRacineTypeII.Click, btnEnlargGauche.Click, btnEnlargDroite.Click

        ' Only acts after BtnRaZ_Click has set NouveauNoeud to 1.
        If ZTR(0).NouveauNoeud = 0 Then Exit Sub

        ' The Tag picks a pair of text boxes. Both must read above 0 through Val before numLargeur
        ' takes the lead value and numEmpilementBas the bight value. Tag 2 reads the Droite boxes
        ' and Tag 3 the Gauche ones.
        Select Case sender.tag


            Case 0
                If Val(txtEnlargRootLeadI.Text) > 0 And Val(txtEnlargRootBightI.Text) > 0 Then numLargeur.Value = CDec(txtEnlargRootLeadI.Text) : numEmpilementBas.Value = CDec(txtEnlargRootBightI.Text)
            Case 1
                If Val(txtEnlargRootLeadII.Text) > 0 And Val(txtEnlargRootBightII.Text) > 0 Then numLargeur.Value = CDec(txtEnlargRootLeadII.Text) : numEmpilementBas.Value = CDec(txtEnlargRootBightII.Text)
            Case 2
                If Val(txtEnlargLeadDroite.Text) > 0 And Val(txtEnlargBightDroite.Text) > 0 Then numLargeur.Value = CDec(txtEnlargLeadDroite.Text) : numEmpilementBas.Value = CDec(txtEnlargBightDroite.Text)
            Case 3
                If Val(txtEnlargLeadGauche.Text) > 0 And Val(txtEnlargBightGauche.Text) > 0 Then numLargeur.Value = CDec(txtEnlargLeadGauche.Text) : numEmpilementBas.Value = CDec(txtEnlargBightGauche.Text)
        End Select

        ' TraitementNum runs even when neither value was changed.
        TraitementNum()

    End Sub

    Private Sub BtnRaZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaZ.Click

        If frmArianeCouleur.Visible = True Then Exit Sub

        ' NouveauNoeud = 1 is the condition BtnRacine_Click checks before it acts.
        ZTR(0).NouveauNoeud = 1
        numCroiseColonne.Value = 1 : numCroiseRang.Value = 1
        ZTR(0).MatriceCodeColonne = 1
        ZTR(0).MatriceCodeRang = 1
        ZTR(0).PresenceMatrice = 0
        ZTR(0).CroisementAuto = 0
        ZTR(0).ModifTrait = 1

        Retracage()

    End Sub

    Private Sub BtnRazPosePins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnRazPosePins.Click

        ' ReDim gives a fresh ZTC(0) with every field at its default, so the pass, strand and
        ' route start from zero. The colour is then taken from Couleur(0).
        ReDim ZTC(0) : ZTC(0).Pass = 0 : ZTR(0).Couleur = Couleur(ZTC(0).Pass) : ZTR(0).Quadrillage = 1
        ' PoseMemoDepart goes back to one start column: row 0 holds X and row 1 holds Y, which
        ' BtnChgtSens_Click reads per strand.
        ReDim ZTR(0).PoseMemoDepart(1, 0) : ZTC(0).Strand = 0 : InitPinPose() : ZTR(0).PresenceMatrice = 0

    End Sub

    Private Sub BtnToutBleu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToutBleu.Click

        ' Tous les croisements : la demi-passe qui monte passe dessus (bleu), comme une matrice posée à la main.
        If ZTC(0).CroiEtat Is Nothing Then Exit Sub
        ' Indexes 0 through NbCroise - 1 are set, so NbCroise must not exceed the length of
        ' CroiEtat.
        For i As Integer = 0 To ZTC(0).NbCroise - 1
            ZTC(0).CroiEtat(i) = 1
        Next
        ZTR(0).PresenceMatrice = 1
        Retracage()
        AffichageEtats()
        BoucleEdition()

    End Sub


    Private Sub CalculateurToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CalculateurToolStripMenuItem.Click, OutilsToolStrip.Click

        ' Each click shows or hides the tools form, depending on its current visibility.
        frmArianeOutils.Visible = Not (frmArianeOutils.Visible)

    End Sub

    Private Sub ChargementMatriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ChargementMatriceToolStripMenuItem.Click

        ' La matrice de txtMatrice : l'état de chaque croisement, dans leur ordre (1 : la demi-passe qui
        ' monte vers la droite passe dessus, 2 : l'autre), séparés par des blancs ; gardée comme posée à la main.
        Dim Etats As New List(Of Integer)
        ' Spaces, tabs, CR and LF all separate values, and empty entries are dropped, so "1 2"
        ' followed by a new line and "2" gives 1, 2, 2.
        For Each Mot As String In txtMatrice.Text.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            ' Any word other than 1 or 2 empties the list, so the count check below rejects the
            ' whole input.
            If Mot <> "1" And Mot <> "2" Then Etats.Clear() : Exit For
            Etats.Add(CInt(Mot))
        Next
        ' The count must equal NbCroise exactly. Empty text gives a count of 0 and is refused
        ' unless the knot has no crossings.
        If ZTC(0).CroiEtat Is Nothing OrElse Etats.Count <> ZTC(0).NbCroise Then
            MsgBox("La matrice doit donner l'état (1 ou 2) de chacun des " & ZTC(0).NbCroise & " croisements du noeud.", MsgBoxStyle.Exclamation, "Ariane")
            Exit Sub
        End If
        ' The parsed array replaces CroiEtat as a whole.
        ZTC(0).CroiEtat = Etats.ToArray()
        ZTR(0).PresenceMatrice = 1
        Retracage()
        AffichageEtats()
        BoucleEdition()

    End Sub

    Private Sub ChkDessin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkDessin.CheckedChanged, chkPinTracage.Click

        ' Enabled here is the form's own property, so a zero ZTR(0).Info disables the whole form.
        If ZTR(0).Info = 0 Then Enabled = False
        ' While chkDessin is checked, Timer4 runs and lstResultat takes the place of the picture
        ' box. The chkPinTracage click also lands here but reads chkDessin.
        Timer4.Enabled = chkDessin.Checked
        lstResultat.Visible = chkDessin.Checked
        pcbAriane.Visible = Not (chkDessin.Checked)
        pcbAriane.Select()

    End Sub

    Private Sub ChkElargissement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles chkElargissement.Click

        ' Each click flips the collapse, whatever the checked state. The splitter is then set 5
        ' pixels below GroupBox3 and the zoom applied again.
        SplitSchaake.Panel1Collapsed = Not (SplitSchaake.Panel1Collapsed)
        SplitSchaake.SplitterDistance = GroupBox3.Height + 5
        Zoom(ZTR(0).Zoom)

        ' Copies the state to the tools form's check box so both show the same.
        frmArianeOutils.chkElargissement.CheckState = chkElargissement.CheckState

        If chkElargissement.Checked Then CalculElargissement()

    End Sub

    Private Sub ChkTrou_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkTrou.CheckedChanged

        ' ReDim discards any previous holes on every change, checked or not.
        ReDim ZTT(0)

        If chkTrou.CheckState = CheckState.Checked Then

            ' Trou has the same size as Cadre. Holes go on rows 2 and DimensionY - 3, every Gap2
            ' columns from column 1. With DimensionX 21 and Gap2 4 that gives columns 1, 5, 9, 13
            ' and 17.
            ReDim ZTT(0).Trou(ZTC(0).DimensionX - 1, ZTC(0).DimensionY - 1)
            For i As Integer = 1 To ZTC(0).DimensionX - 1 Step Gap2
                ZTT(0).Trou(i, 2) = 1 : ZTT(0).Trou(i, ZTC(0).DimensionY - 3) = 1
            Next i

            ReDim ZTR(0).X(1) : ReDim ZTR(0).Y(1)
            ZTR(0).ModeCroisement = 1
            Retracage()

        Else
            ' Unchecking restores the trace type saved by BtnChgtSens_Click and recomputes from
            ' the numeric fields.
            ZTR(0).ModeCroisement = 0 : ZTR(0).TypTrace = ZTR(0).SauvTypTrace : rad1.Checked = True
            TraitementNum()
        End If


    End Sub

    Private Sub NoeudToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BotonOriental11L9BToolStripMenuItem.Click, Gaucho13L8B2PassesToolStripMenuItem.Click, _
    BotonOrientalToolStripMenuItem.Click, _
    BotonOriental19L11BToolStripMenuItem.Click, Gaucho13L8B3PassesToolStripMenuItem.Click, _
    Ginfer11L9BToolStripMenuItem.Click, HeadHunter11L8B2PassesToolStripMenuItem.Click, _
    Gaucho13L8B2PassesToolStripMenuItem1.Click, Samuel8L13BToolStripMenuItem.Click, _
    HerringboneToolStripMenuItem.Click, Herringbone17L6B2PassesToolStripMenuItem.Click, _
    BeverleyToolStripMenuItem.Click, Schaake17L10BToolStripMenuItem.Click, _
    BasketWeaveToolStripMenuItem.Click, CharlesHamel13L9BToolStripMenuItem.Click, _
    FastHelix17L10BToolStripMenuItem.Click, SlowHelix22L15BToolStripMenuItem.Click, SchaakeN41ToolStripMenuItem.Click, _
    CodageBonnetTurcToolStripMenuItem.Click, CodageColonneToolStripMenuItem1.Click, _
    CodageRangToolStripMenuItem1.Click, CodageNiRangNiColonneToolStripMenuItem.Click, _
    RecouvrementToolStripMenuItem.Click, MatthewWalkerToolStripMenuItem.Click, _
    PareBattagePorteClésToolStripMenuItem.Click, DoubleMöbius5L29B5Lm43BmToolStripMenuItem.Click, AztecFanToolStripMenuItem.Click, Recouvrement72FacesToolStripMenuItem.Click, SimpleMöbiusToolStripMenuItem.Click, _
    PommeauDeLevierDeVitesseToolStripMenuItem.Click

        ' The Tag indexes this list. Each entry begins with a backslash because it is appended
        ' directly to Application.StartupPath.
        Dim ListeFichiers() As String = {"\Aztec Fan 15L8B.Ari5", "\Boton Oriental 11L7B.Ari5", "\Boton Oriental 19L11B.Ari5", "\Boton Oriental 11L9B.Ari5", "\Gaucho 13L8B 2 passes.Ari5", _
        "\Gaucho 13L8B 3 passes.Ari5", "\Ginfer 9L11B.Ari5", "\HeadHunter 11L8B 2 passes.Ari5", "\Gaucho 13L8B 2 passes.Ari5", "\Samuel 8L13B.Ari5", _
        "\Herringbone 17L12B.Ari5", "\Herringbone 17L6B.Ari5", "\Beverley 13L9B.Ari5", "\Schaake 17L10B.Ari5", "", "", "", "", "", "", _
        "\Basketweave 14L15B.Ari5", "\Charles Hamel 13L9B.Ari5", "\Fast Helix 17L10B.Ari5", "\Slow Helix 22L15B.Ari5", "\Schaake N°41 16L9B.Ari5", _
        "", "", "", "", "", "\Bonnet Turc 7L6B.Ari5", "\7L6B Codage Colonne.Ari5", "\7L6B Codage Rang.Ari5", "\7L6B Codage Ni Rang Ni Colonne.Ari5", "", "", "", "", "", _
        "", "\Recouvrement 72 faces.Ari5", "\Recouvrement 504 faces à chevrons.Ari5", _
        "\Möbius 5L19B_5Lm33Bm.Ari5", "\Matthew Walker 34L33B.Ari5", "\Pare battage porte clés.Ari5", "\Double Möbius 5L29B_5Lm43Bm.Ari5", "\Pommeau de levier de vitesse.Ari5"}

        rad1.Checked = True
        frmArianeCouleur.Visible = False

        ZTR(0).Mode = 0
        ReDim ZTI(0)

        ZTI(0).FichierLong = Application.StartupPath & ListeFichiers(sender.tag)
        Dim InfoFichier As New FileInfo(ZTI(0).FichierLong)
        ZTI(0).FichierCourt = Microsoft.VisualBasic.Left(InfoFichier.Name, InfoFichier.Name.Length - 4)
        lblFichierAri.Text = ZTI(0).FichierCourt
        ' The loader receives the full name with its extension, not FichierCourt.
        If ChargementFichierARIV5(InfoFichier.Name) = True Then
            Try
                frmArianeAffichage.Show()
                ' Grid and crossing settings follow the loaded knot. A loaded Croise outside
                ' trackCroise's range throws, and the Try keeps the knot loaded anyway.
                GestionGrille(ZTR(0).TypGrille)
                trackCroise.Value = ZTR(0).Croise

            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub CollerColonneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CollerColonneToolStripMenuItem.Click

        ' Ce que la copie a noté (TypCopie, Origine) va sur le croisement cliqué (MemoX, MemoY) : sa colonne
        ' (1), son rang (2), sa demi-passe paire (3) ou impaire (4), ou la zone de ses colonnes (5).
        If ZTC(0).CroiEtat Is Nothing Then Exit Sub
        Dim Etats() As Integer = CType(ZTC(0).CroiEtat.Clone(), Integer())
        Select Case ZTR(0).TypCopie
            Case 1 : CopieLigne(Etats, ZTR(0).Origine, ZTR(0).MemoX, False)
            Case 2 : CopieLigne(Etats, ZTR(0).Origine, ZTR(0).MemoY, True)
            Case 3, 4 : CopieDemiPasse(Etats, ZTR(0).Origine, DemiPasseMemo(ZTR(0).TypCopie - 3))
            Case 5
                ' La zone : les colonnes d'un empilement de ganses (2 x anse), depuis la colonne notée.
                For k As Integer = 0 To 2 * Math.Max(ZTC(0).Anse, 1) - 1
                    ' The zone spans 2 x Anse columns: with Anse 3, k runs 0 to 5, for six
                    ' columns, and an Anse of 0 counts as 1, for two columns.
                    CopieLigne(Etats, Modulo(ZTR(0).Origine + k, ZTC(0).Circonference), Modulo(ZTR(0).MemoX + k, ZTC(0).Circonference), False)
                Next
        End Select
        ZTR(0).PresenceMatrice = 1
        SuiteCroisements()

    End Sub

    Private Sub CopierRangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CopierColonneToolStripMenuItem.Click, CopierRangToolStripMenuItem.Click, CopierDPPaireToolStripMenuItem.Click, _
    CopierDPImpaireToolStripMenuItem.Click, CopierZoneToolStripMenuItem.Click

        Select Case sender.tag
            Case 1
                ' Tag 1 copies a column, tag 2 a row, tags 3 and 4 the even or odd half-pass through the
                ' crossing, tag 5 the zone of columns from this one.
                ZTR(0).Origine = ZTR(0).MemoX
            Case 2
                ZTR(0).Origine = ZTR(0).MemoY
            Case 3, 4
                ZTR(0).Origine = DemiPasseMemo(CInt(sender.tag) - 3)
            Case 5
                ZTR(0).Origine = ZTR(0).MemoX
        End Select

        ' TypCopie keeps the Tag so the paste handler knows which of the five kinds Origine holds.
        ZTR(0).TypCopie = sender.tag
        ' Paste is offered only after a copy. Index 6 depends on the item order in ctxCroisement.
        ctxCroisement.Items(6).Enabled = True 'Copie

    End Sub

    Private Sub CouleurDuFondToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CouleurDuFondToolStripMenuItem.Click

        ' A Fond with alpha 0, such as an unset Color, opens the dialog on white.
        ColorDialog.Color = If(ZTR(0).Fond.A = 0, Color.White, ZTR(0).Fond)
        If ColorDialog.ShowDialog() = DialogResult.OK Then
            ZTR(0).Fond = ColorDialog.Color
            Retracage()
        End If

    End Sub

    Private Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ConfigurationToolStripMenuItem.Click

        frmArianeConfiguration.Show()

    End Sub

    Private Sub CtxMenuGrille_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxMenuGrille3.Click, _
    ctxMenuGrille2.Click, ctxMenuGrille1.Click, radGrille1.Click, radGrille2.Click, radGrille3.Click

        ZTR(0).TypGrille = sender.tag
        ' TypGrille is the grid angle in degrees. For example, 45 gives a tangent of 1 and 30
        ' gives about 0.577.
        ZTR(0).Tangente = Math.Tan(ZTR(0).TypGrille * Math.PI / 180)

        ' trackGrille must accept the angle as a Value, or it throws. Only 30, 60 and 45 check a
        ' radio button; other angles clear all three.
        trackGrille.Value = ZTR(0).TypGrille

        Select Case ZTR(0).TypGrille

            Case 30
                radGrille1.Checked = True
            Case 60
                radGrille2.Checked = True
            Case 45
                radGrille3.Checked = True
            Case Else
                radGrille1.Checked = False
                radGrille2.Checked = False
                radGrille3.Checked = False
        End Select

        txtDeg.Text = ZTR(0).TypGrille
        ' CByte keeps the stored angle within 0 to 255.
        Configuration.Grille = CByte(ZTR(0).TypGrille)

        ' Until Demarre is nonzero, only the settings change and nothing is redrawn.
        If ZTR(0).Demarre = 0 Then Exit Sub

        Select Case ZTR(0).Mode
            ' The figures follow the angle (Lg / Ø) of the knot redrawn.
            Case 0, 1, 3 : Retracage() : AffichageResultats()
            ' In pin mode the board is redrawn whole, at the new angle, with its pins and trace.
            Case 2 : PoseManuellePin(0, 0, 1, 205)
        End Select

        ' The tools form recomputes its cylinder figures for the new angle in every started mode.
        frmArianeOutils.ChangementDiamCyl()

        pcbAriane.Select()

    End Sub

    Private Sub DemandeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles DemandeToolStripMenuItem.Click

        frmArianeLicence.Tag = sender.tag

        frmArianeLicence.Show()

        ZTR(0).DebutThread = 0
        Timer3.Enabled = True

    End Sub

    Private Sub EnregistrerToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles EnregistrerToolStripButton.Click, ctxMenuSaveCadre.Click

        If ZTR(0).Reponse = 0 Then MsgBox(MessageRessource.GetString("Message52")) : Exit Sub
        ' In a single-line If, every colon-separated statement after Then is conditional, so the
        ' colour form is hidden only in Mode 3.
        If ZTR(0).Mode = 3 Then rad1.Checked = True : frmArianeCouleur.Visible = False

        If ZTR(0).Mode = 2 Then
            BtnPinSauve_Click(sender, e)
            Exit Sub
        End If

        ' FileName is emptied so the dialog opens without the previous name.
        ArianeSauve.InitialDirectory = Configuration.RepertoireTravail : ArianeSauve.FileName = ""
        ArianeSauve.DefaultExt = "Ari" : ArianeSauve.Filter = "Ari|*.Ari" : ArianeSauve.OverwritePrompt = True

        If ArianeSauve.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim FichierInfo As FileInfo = New FileInfo(ArianeSauve.FileName)
            ' For an existing file, the current ZTI(0) fields are kept and only the path changes.
            ' If ZTI has no element 0, the assignment throws and the Catch builds a fresh one.
            If FichierInfo.Exists = True Then

                Try
                    ZTI(0).FichierLong = ArianeSauve.FileName
                Catch ex As Exception
                    ReDim ZTI(0) : ZTI(0).FichierLong = ArianeSauve.FileName
                End Try

                ' The knot's current image is shown on both forms before the info form opens.
                frmArianeAffichage.pcbImageNoeud.Image = ZTR(0).ImageJpg
                frmArianeSaisieInfoARI.pcbImageJpg.Image = ZTR(0).ImageJpg
            Else
                ' A new file starts from an empty ZTI(0), so no previous knot's fields carry over.
                ReDim ZTI(0)
                ZTI(0).FichierLong = ArianeSauve.FileName
            End If

            ZTI(0).FichierCourt = FichierInfo.Name
            frmArianeSaisieInfoARI.Text = FichierInfo.Name
            frmArianeSaisieInfoARI.Show()
            lblFichierAri.Text = ZTI(0).FichierCourt

        End If


    End Sub

    Private Sub FrmAriane_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ArretAriane()
    End Sub

End Class
