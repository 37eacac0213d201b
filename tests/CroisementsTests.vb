''' <summary>Crossing patterns, crossing mode, step by step, enlargement, holes, list, calculator.</summary>
Public Class CroisementsTests

    ''' <summary>A mouse button pressed on pcbAriane at a lattice position, as the user clicks there.</summary>
    Private Shared Sub Clic(F As Global.Ariane.frmAriane, X As Double, Y As Double, Optional Bouton As MouseButtons = MouseButtons.Left)
        ' Ecran turns the lattice column and row into the pixel where the form draws them, so the
        ' simulated press lands on that lattice position.
        Dim P = CType(Appel(F, "Ecran", X, Y), PointF)
        ' The handler is raised directly with a single click, and CInt rounds the pixel to whole
        ' coordinates.
        Appel(F, "PcbAriane_MouseDown", F.pcbAriane, New MouseEventArgs(Bouton, 1, CInt(P.X), CInt(P.Y), 0))
    End Sub

    ''' <summary>The crossing at lattice column X and row Y.</summary>
    Private Shared Function Croisement(X As Integer, Y As Integer) As Integer
        ' Linear search over every crossing of the current knot.
        For i = 0 To ZTC(0).NbCroise - 1
            ' CroiX is shifted by one before dividing by Gap2, and CInt rounds, so a crossing at
            ' CroiX = 1 + 3 × Gap2 and CroiY = 2 × Gap2 matches column 3, row 2.
            If CInt((ZTC(0).CroiX(i) - 1) / Gap2) = X AndAlso CInt(ZTC(0).CroiY(i) / Gap2) = Y Then Return i
        Next
        ' Callers index CroiEtat with this value, so asking for a position without a crossing
        ' makes the test fail with an exception.
        Return -1
    End Function

    Private Shared Function Sequences(F As Global.Ariane.frmAriane) As List(Of String)
        ' The fourth column holds each half-pass's over/under sequence, in the order the list
        ' shows them.
        Return F.lstResultat.Items.Cast(Of ListViewItem).Select(Function(L) L.SubItems(3).Text).ToList()
    End Function

    ''' <summary>The 8L5B preset (X 0), back in mode 0 with the alternating pattern.</summary>
    Private Shared Function Preset8L5B() As Global.Ariane.frmAriane
        ' Mode and X are set before choosing the preset, so 8L5B is built in mode 0 at X 0.
        Dim F = FenetreAriane()
        F.rad1.PerformClick()
        F.numX.Value = 0
        F.L5BToolStripMenuItem.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub LeModeCroisementsInverseCopieEtColleUneColonne()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     ' Crossing mode also opens frmArianeCouleur.
                     F.rad4.PerformClick()
                     Assert.True(Global.Ariane.My.MyProject.Forms.frmArianeCouleur.Visible)
                     Dim Avant = ZTC(0).CroiEtat(Croisement(1, 3))
                     Dim Liste = Sequences(F)
                     Clic(F, 1, 3)
                     ' A left click swaps the crossing's state: with states 1 and 2, a state of 1
                     ' becomes 3 − 1 = 2.
                     Assert.Equal(3 - Avant, ZTC(0).CroiEtat(Croisement(1, 3)))
                     Assert.Equal(1, ZTR(0).PresenceMatrice)
                     ' The edit reaches the result list, not just the drawing.
                     Assert.NotEqual(Liste, Sequences(F))
                     ' A right click stores its position in MemoX and MemoY and opens the crossing
                     ' menu.
                     Clic(F, 1, 1, MouseButtons.Right)
                     Assert.Equal(1, ZTR(0).MemoX) : Assert.Equal(1, ZTR(0).MemoY)
                     Assert.True(F.ctxCroisement.Visible)
                     ' The menu is closed before its items are clicked through code.
                     F.ctxCroisement.Close()
                     F.CopierColonneToolStripMenuItem.PerformClick()
                     ' Pasting is enabled only once something has been copied.
                     Assert.True(F.CollerColonneToolStripMenuItem.Enabled)
                     ' The second right click moves the stored position to column 5, where the
                     ' paste goes.
                     Clic(F, 5, 1, MouseButtons.Right)
                     F.ctxCroisement.Close()
                     ' A copy of the drawing, taken before the paste redraws it.
                     Dim Image = New Bitmap(F.pcbAriane.Image)
                     F.CollerColonneToolStripMenuItem.PerformClick()
                     ' On these columns the crossings sit on odd rows, 1 to 7.
                     For Y = 1 To 7 Step 2
                         Assert.Equal(ZTC(0).CroiEtat(Croisement(1, Y)), ZTC(0).CroiEtat(Croisement(5, Y)))
                     Next
                     ' Column 1, row 3 was swapped, so the pasted column 5 now differs there from
                     ' the original state.
                     Assert.NotEqual(Avant, ZTC(0).CroiEtat(Croisement(5, 3)))
                     Assert.False(MemesPixels(Image, CType(F.pcbAriane.Image, Bitmap)))
                     ' A row onto another row, then the odd half-pass of a crossing onto another one.
                     Clic(F, 1, 3, MouseButtons.Right) : F.ctxCroisement.Close()
                     ' The same paste item writes a copied row onto the row stored by the next
                     ' right click.
                     F.CopierRangToolStripMenuItem.PerformClick()
                     Clic(F, 1, 5, MouseButtons.Right) : F.ctxCroisement.Close()
                     F.CollerColonneToolStripMenuItem.PerformClick()
                     ' On rows 3 and 5 the crossings sit on odd columns, 1 to 9.
                     For X = 1 To 9 Step 2
                         Assert.Equal(ZTC(0).CroiEtat(Croisement(X, 3)), ZTC(0).CroiEtat(Croisement(X, 5)))
                     Next
                     Clic(F, 1, 3, MouseButtons.Right) : F.ctxCroisement.Close()
                     F.CopierDPImpaireToolStripMenuItem.PerformClick()
                     ' Origine indexes the half-pass that was copied.
                     Dim Source = Sequences(F)(ZTR(0).Origine)
                     ' Position (4, 4) lies on another half-pass, which receives the paste.
                     Clic(F, 4, 4, MouseButtons.Right) : F.ctxCroisement.Close()
                     F.CollerColonneToolStripMenuItem.PerformClick()
                     ' DemiPasseMemo gives the index of the half-pass at the stored position.
                     Dim Cible = CInt(Appel(F, "DemiPasseMemo", 1))
                     Assert.Equal(Source, Sequences(F)(Cible))
                     ' Leaving crossing mode hides frmArianeCouleur again.
                     F.rad1.PerformClick()
                     Assert.False(Global.Ariane.My.MyProject.Forms.frmArianeCouleur.Visible)
                     ' RaZ clears the edited crossings, as the next test checks.
                     F.btnRaZ.PerformClick()
                 End Sub)
    End Sub

    Private Shared Function MemesPixels(A As Bitmap, B As Bitmap) As Boolean
        ' Bitmaps of different sizes never count as equal.
        If A.Size <> B.Size Then Return False
        ' Only every other pixel in each direction is compared, a quarter of the image, which is
        ' enough to see a redrawn knot.
        For X = 0 To A.Width - 1 Step 2
            For Y = 0 To A.Height - 1 Step 2
                If A.GetPixel(X, Y) <> B.GetPixel(X, Y) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub UnCroisementRetoucheResteAuRedessinEtRaZLEfface()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     ' The sequences of the plain alternating pattern, kept for comparison.
                     Dim Alterne = Sequences(F)
                     F.rad4.PerformClick()
                     Clic(F, 2, 2)
                     ' The crossing edited in mode 4 must still be there after returning to mode
                     ' 1.
                     F.rad1.PerformClick()
                     ' Two toggles force a redraw and leave the grid setting as it was.
                     F.ToolStripQuadrillage.PerformClick() : F.ToolStripQuadrillage.PerformClick()
                     ' The header is clicked twice so the sequence column ends in the format it
                     ' started with.
                     Appel(F, "LstResultat_ColumnClick", F.lstResultat, New ColumnClickEventArgs(3))
                     Appel(F, "LstResultat_ColumnClick", F.lstResultat, New ColumnClickEventArgs(3))
                     Assert.NotEqual(Alterne, Sequences(F))
                     ' One edited crossing shows 1 in txtAmpErreur, and RaZ brings it back to 0.
                     Assert.Equal("1", F.txtAmpErreur.Text)
                     F.btnRaZ.PerformClick()
                     ' After RaZ the knot is again the plain alternating one.
                     Assert.Equal(Alterne, Sequences(F))
                     Assert.Equal("0", F.txtAmpErreur.Text)
                 End Sub)
    End Sub

    ''' <summary>Code n: n over, n under along every half-pass (the runs at its two ends may be shorter).</summary>
    <Theory>
    <InlineData(1, False)>
    <InlineData(2, False)>
    <InlineData(3, False)>
    <InlineData(2, True)>
    <InlineData(3, True)>
    Public Sub LeCodeNDonneNDessusNDessous(Code As Integer, Rang As Boolean)
        Executer(Sub()
                     Dim F = Preset8L5B()
                     ' 6 bights, anse 2: 24 columns around, a whole number of periods for codes 2 and 3.
                     F.numEmpilementBas.Value = 6 : F.numAnseBas.Value = 2 : F.numLargeur.Value = 9
                     ' The new passes, bights and width take effect through NumX_Click.
                     Appel(F, "NumX_Click", F.numX, EventArgs.Empty)
                     ' The same code is tried along columns and along rows.
                     Dim Compteur = If(Rang, F.numCroiseRang, F.numCroiseColonne)
                     Compteur.Value = Code
                     Appel(F, "NumCroise_Click", Compteur, EventArgs.Empty)
                     Dim Changes = 0
                     For Each Seq In Sequences(F)
                         ' Spaces are removed and each change between O and U is split into runs:
                         ' "O O U U O" becomes "OOUUO", then "OO UU O", which gives run lengths 2,
                         ' 2 and 1.
                         Dim Suites = Seq.Replace(" ", "").Replace("OU", "O U").Replace("UO", "U O").Split(" "c).Select(Function(S) S.Length).ToList()
                         ' Only a half-pass with more than two runs has an inner run that must
                         ' equal the code.
                         If Suites.Count > 2 Then Changes += 1
                         For k = 0 To Suites.Count - 1
                             ' Inner runs are exactly Code long; the first and last may be cut
                             ' short where the half-pass starts or ends.
                             If k > 0 AndAlso k < Suites.Count - 1 Then Assert.True(Suites(k) = Code, Seq) Else Assert.True(Suites(k) <= Code, Seq)
                         Next
                     Next
                     ' At least one half-pass must have an inner run, or the check above would
                     ' prove nothing.
                     Assert.True(Changes > 0)
                     ' The pattern goes back to code 1 so later tests start from alternating
                     ' crossings.
                     Compteur.Value = 1
                     Appel(F, "NumCroise_Click", Compteur, EventArgs.Empty)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LePasAPasDessineUneDemiPasseParClic()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     ' Step-by-step mode starts on half-pass 1, from pin B1 to pin H5.
                     F.rad2.PerformClick()
                     Assert.Equal("1", F.TooltxtDPEnCours.Text)
                     Assert.Equal("B1", F.TooltxtPinDep.Text)
                     Assert.Equal("H5", F.TooltxtPinArr.Text)
                     Dim Image = New Bitmap(F.pcbAriane.Image)
                     ' A click anywhere on the drawing draws the next half-pass, which starts at
                     ' the previous arrival pin.
                     Clic(F, 3, 3)
                     Assert.Equal(2, ZTR(0).DPEnCours)
                     Assert.Equal("2", F.TooltxtDPEnCours.Text)
                     Assert.Equal("H5", F.TooltxtPinDep.Text)
                     Assert.False(MemesPixels(Image, CType(F.pcbAriane.Image, Bitmap)))
                     F.TooltxtDPEnCours.Text = "10"
                     ' Typing a number and validating jumps straight to that half-pass.
                     Appel(F, "TooltxtDPEnCours_Validated", F.TooltxtDPEnCours, EventArgs.Empty)
                     Assert.Equal(10, ZTR(0).DPEnCours)
                     ' A click from half-pass 10 wraps the counter back to 1.
                     Clic(F, 3, 3)
                     Assert.Equal("1", F.TooltxtDPEnCours.Text)
                     F.rad1.PerformClick()
                 End Sub)
    End Sub

    <Fact>
    Public Sub LElargissementMontreSesFiguresEtLesBoutonsLesChargent()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     F.chkElargissement.Checked = True
                     ' The handler is called explicitly after setting Checked.
                     Appel(F, "ChkElargissement_CheckedChanged", F.chkElargissement, EventArgs.Empty)
                     Assert.Equal("13 5 8 13 3 5 8 5", String.Join(" ", {F.txtEnlargLeadGauche.Text, F.txtEnlargBightGauche.Text, F.txtEnlargLeadDroite.Text, F.txtEnlargBightDroite.Text,
                                                                          F.txtEnlargRootLeadI.Text, F.txtEnlargRootBightI.Text, F.txtEnlargRootLeadII.Text, F.txtEnlargRootBightII.Text}))
                     Assert.Equal("B1 H5 4 3 7 7 3 2 1", String.Join(" ", {F.txtPin1.Text, F.txtPin2.Text, F.txtDelta.Text, F.txtDeltaP.Text, F.txtNbO.Text, F.txtNbU.Text, F.txtLmB.Text, F.txtmLmB.Text, F.txtC.Text}))
                     ' Enlargement on the main form also checks the calculator's box.
                     Assert.True(Global.Ariane.My.MyProject.Forms.frmArianeOutils.chkElargissement.Checked)
                     ' The right-hand figure, 8 leads and 13 bights, becomes the current knot:
                     ' bights go to numEmpilementBas and leads to numLargeur.
                     F.btnEnlargDroite.PerformClick()
                     Assert.Equal(13, CInt(F.numEmpilementBas.Value)) : Assert.Equal(8, CInt(F.numLargeur.Value))
                     Assert.Equal("91", F.txtCroise.Text)
                     ' 8 and 13 share no factor, and txtStrand reads 1.
                     Assert.Equal("1", F.txtStrand.Text)
                     ' The enlargement figures are recomputed for the new knot.
                     Assert.Equal("8 5", F.txtEnlargRootLeadII.Text & " " & F.txtEnlargRootBightII.Text)
                     ' Loading the type II root gives 5 bights.
                     F.btnRacineTypeII.PerformClick()
                     Assert.Equal(5, CInt(F.numEmpilementBas.Value))
                     F.chkElargissement.Checked = False
                     Appel(F, "ChkElargissement_CheckedChanged", F.chkElargissement, EventArgs.Empty)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LesTrousSeDessinentEtSuiventLeNoeud()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     Dim Image = New Bitmap(F.pcbAriane.Image)
                     F.chkTrou.Checked = True
                     ' Setting Checked alone draws the holes and fills Trou.
                     Assert.Equal(1, ZTT(0).Trou(1, 2))
                     Assert.False(MemesPixels(Image, CType(F.pcbAriane.Image, Bitmap)))
                     F.L4BToolStripMenuItem.PerformClick()
                     ' Changing the preset resizes Trou to the new lattice height, and its hole
                     ' moves with the knot's last rows.
                     Assert.Equal(ZTC(0).DimensionY, ZTT(0).Trou.GetLength(1))
                     Assert.Equal(1, ZTT(0).Trou(1, ZTC(0).DimensionY - 3))
                     F.chkTrou.Checked = False
                     ' Unchecking drops the hole table entirely.
                     Assert.Null(ZTT(0).Trou)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LaListeRemplaceLeDessinEtRevient()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     ' Info is changed for this test and restored in Finally.
                     Dim Info = ZTR(0).Info
                     ZTR(0).Info = 1
                     Try
                         F.chkDessin.Checked = True
                         ' The list takes the drawing's place and Timer4 starts.
                         Assert.True(F.lstResultat.Visible And F.Timer4.Enabled And Not F.pcbAriane.Visible)
                         F.lstResultat.Items(0).Checked = True
                         ' A checked line moves the current half-pass on at the next tick.
                         Appel(F, "Timer4_Tick", F.Timer4, EventArgs.Empty)
                         Assert.Equal("2", F.TooltxtDPEnCours.Text)
                         Assert.Equal(ColumnHeaderStyle.Clickable, F.lstResultat.HeaderStyle)
                         ' A header click switches the sequences to counted runs, such as "O1 U1".
                         Appel(F, "LstResultat_ColumnClick", F.lstResultat, New ColumnClickEventArgs(3))
                         Assert.Equal("O1 U1 O1 U1 O1 U1 O1", Sequences(F)(0))
                         ' The second click puts the format back.
                         Appel(F, "LstResultat_ColumnClick", F.lstResultat, New ColumnClickEventArgs(3))
                         F.chkDessin.Checked = False
                         Assert.True(F.pcbAriane.Visible)
                         Assert.False(F.lstResultat.Visible Or F.Timer4.Enabled)
                     Finally
                         ZTR(0).Info = Info
                         ' Finally restores Info and re-enables the form even when an assertion
                         ' fails.
                         F.Enabled = True
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub LeCalculateurSuitLesPassesEtLesGanses()
        Executer(Sub()
                     Dim F = Preset8L5B()
                     Dim Outils = Global.Ariane.My.MyProject.Forms.frmArianeOutils
                     ' The menu item toggles the calculator; the click in Finally hides it again.
                     F.CalculateurToolStripMenuItem.PerformClick()
                     Try
                         Assert.True(Outils.Visible)
                         Dim Texte = Outils.txtCalcul.Text
                         ' Text written by ChangementDiamCyl for the current knot.
                         Assert.Contains("8 passes, 5 ganses", Texte)
                         F.numEmpilementBas.Value = 6
                         Messages(Sub() Appel(F, "NumEmpilementBas_Click", F.numEmpilementBas, EventArgs.Empty))
                         ' The calculator follows the new number of bights.
                         Assert.Contains("8 passes, 12 ganses", Outils.txtCalcul.Text)
                         ' A new diameter raises ValueChanged, which recomputes the text.
                         Texte = Outils.txtCalcul.Text : Outils.numDiametre.Value = 60
                         Assert.NotEqual(Texte, Outils.txtCalcul.Text)
                         Outils.numMobius.Value = 1
                         ' Any nonzero Möbius count sets ZTR(0).Mobius to 1.
                         Assert.Equal(1, ZTR(0).Mobius)
                         Outils.numMobius.Value = 0
                         Outils.chkElargissement.Checked = True
                         ' The calculator's box forwards its state to the main form through
                         ' ElargissementOutils.
                         Appel(Outils, "ChkElargissement_Click", Outils.chkElargissement, EventArgs.Empty)
                         Assert.True(F.chkElargissement.Checked)
                         Outils.chkElargissement.Checked = False
                         Appel(Outils, "ChkElargissement_Click", Outils.chkElargissement, EventArgs.Empty)
                         Assert.False(F.chkElargissement.Checked)
                     Finally
                         F.CalculateurToolStripMenuItem.PerformClick()
                     End Try
                     Assert.False(Outils.Visible)
                 End Sub)
    End Sub

End Class
