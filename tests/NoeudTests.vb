''' <summary>Knot computation and drawing: through the program's own handlers.</summary>
Public Class NoeudTests

    ''' <summary>Sets the figures as a user types them, then the spinner's own click handler runs.</summary>
    Private Shared Sub Figures(F As Global.Ariane.frmAriane, Ganses As Integer, Passes As Integer, Anse As Integer)
        ' ZTR(0) is read first, so rad1 and radType1 are clicked only when the mode is not 0 or
        ' the type is not 1. Every Figures call then starts from the same mode and knot type,
        ' whatever the previous test left.
        If ZTR(0).Mode <> 0 Then F.rad1.PerformClick()
        If ZTR(0).TypNoeud <> 1 Then F.radType1.PerformClick()
        F.numX.Value = 0
        ' Ganses goes to numEmpilementBas and Passes to numLargeur, not in parameter order. The
        ' L5B preset later reads 5 and 8 back from these same two spinners.
        F.numEmpilementBas.Value = Ganses
        F.numAnseBas.Value = Anse
        F.numLargeur.Value = Passes
        ' The handler runs with numLargeur as sender, after all four values are in place.
        Appel(F, "NumLargeur_Click", F.numLargeur, EventArgs.Empty)
    End Sub

    ''' <summary>Strand colours found in the drawing.</summary>
    Private Shared Function CouleursDessinees(Image As Bitmap) As Integer
        ' The set holds indexes into Couleur, so a colour met on many pixels counts once, and the
        ' result is the number of distinct palette entries drawn.
        Dim Trouvees As New HashSet(Of Integer)
        ' Only even columns are read, so a colour present solely in odd columns would go
        ' uncounted.
        For X As Integer = 0 To Image.Width - 1 Step 2
            For Y As Integer = 0 To Image.Height - 1
                ' ToArgb keeps the alpha byte, so only exact palette pixels match; blended edge
                ' pixels match none.
                Dim Teinte As Integer = Image.GetPixel(X, Y).ToArgb()
                For k As Integer = 0 To Couleur.Length - 1
                    If Couleur(k).ToArgb() = Teinte Then Trouvees.Add(k)
                Next
            Next
        Next
        Return Trouvees.Count
    End Function

    ''' <summary>
    ''' Collects sub-item 3 of every lstResultat row, the over/under sequence; no rows gives an
    ''' empty list.
    ''' </summary>
    Private Shared Function Sequences(F As Global.Ariane.frmAriane) As List(Of String)
        Dim Liste As New List(Of String)
        For Each Ligne As ListViewItem In F.lstResultat.Items
            Liste.Add(Ligne.SubItems(3).Text)
        Next
        Return Liste
    End Function

    <Fact>
    Public Sub LeNoeudParDefautEstDessineAuDemarrage()
        Executer(Sub()
                     FenetreAriane()
                     Assert.Equal("108", Depart("Croisements"))
                     Assert.Equal(CInt(Depart("DP")), Depart("Lignes"))
                     ' The default drawing must show exactly two distinct Couleur entries.
                     Assert.Equal(2, CouleursDessinees(CType(Depart("Image"), Bitmap)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub LePreset8L5BDonneUnBonnetTurcAlterne()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     ' Starting from 9, 6 and 2 makes the preset move every spinner; the second
                     ' loop pass checks that a repeat click changes nothing.
                     Figures(F, 9, 6, 2)
                     For Essai As Integer = 1 To 2
                         F.L5BToolStripMenuItem.PerformClick()
                         ' For 5 bights and 8 leads: gcd(5, 8) = 1 strand, 5 × (8 − 1) = 35
                         ' crossings and 2 × 5 = 10 DP, the rules
                         ' BrinsEtCroisementsSuiventLesRèglesDuBonnetTurc checks.
                         Assert.Equal("5", F.numEmpilementBas.Value.ToString)
                         Assert.Equal("8", F.numLargeur.Value.ToString)
                         Assert.Equal("1", F.txtStrand.Text)
                         Assert.Equal("35", F.txtCroise.Text)
                         Assert.Equal("10", F.txtNbDP.Text)
                         Assert.Equal(0, ZTR(0).Mode)
                         For Each Seq In Sequences(F)
                             ' Seven letters, one per crossing of a lead (8 − 1); the second
                             ' argument shows the offending sequence on failure.
                             Assert.True(Seq = "O U O U O U O" OrElse Seq = "U O U O U O U", Seq)
                         Next
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub SixPassesNeufGansesAnse1DonneTroisBrinsEnTroisCouleurs()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     ' With Reponse at 1 an anse of 1 is kept, whereas at 0
                     ' LEvaluationRamèneLAnseA2EtRefuseLePreset13L21B sees it raised to 2. The
                     ' Finally restores 0 even if Figures throws.
                     ZTR(0).Reponse = 1
                     Try
                         Figures(F, 9, 6, 1)
                     Finally
                         ZTR(0).Reponse = 0
                     End Try
                     ' gcd(9, 6) = 3 strands, 9 × (6 − 1) = 45 crossings, one colour per strand.
                     Assert.Equal("3", F.txtStrand.Text)
                     Assert.Equal("45", F.txtCroise.Text)
                     Assert.Equal(3, CouleursDessinees(CType(F.pcbAriane.Image, Bitmap)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub LesAnsesDeLEvaluationDonnentChacuneUnNoeud()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     For Anse As Integer = 2 To 4
                         Figures(F, 9, 6, Anse)
                         Assert.Equal(Anse, CInt(F.numAnseBas.Value))
                         Assert.True(CInt(F.txtCroise.Text) > 0)
                         Assert.Equal(CInt(F.txtNbDP.Text), F.lstResultat.Items.Count)
                         For Each Seq In Sequences(F)
                             ' Letters are separated by single spaces, so "O O" or "U U" appears
                             ' only where two crossings in a row go the same way; neither means
                             ' the sequence alternates.
                             Assert.DoesNotContain("O O", Seq)
                             Assert.DoesNotContain("U U", Seq)
                         Next
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub LEvaluationRamèneLAnseA2EtRefuseLePreset13L21B()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Figures(F, 9, 6, 2)
                     F.numAnseBas.Value = 1
                     ' NumEmpilementBas_Click serves numAnseBas here and numEmpilementHaut further
                     ' down; for anse 1 it answers "limitée" and sets the anse back to 2.
                     Dim Texte = Messages(Sub() Appel(F, "NumEmpilementBas_Click", F.numAnseBas, EventArgs.Empty))
                     Assert.Contains("limitée", Texte)
                     Assert.Equal(2, CInt(F.numAnseBas.Value))
                     Dim Avant = F.txtCroise.Text
                     ' The preset is refused with a message, leaving the bights at 9 and the
                     ' crossings unchanged.
                     Texte = Messages(Sub() F.L21BToolStripMenuItem.PerformClick())
                     Assert.Contains("Pour lever cette limite", Texte)
                     Assert.Equal(9, CInt(F.numEmpilementBas.Value))
                     Assert.Equal(Avant, F.txtCroise.Text)
                 End Sub)
    End Sub

    ''' <summary>A click on a spinner's up or down arrow, as the window system hands it to the arrow part.</summary>
    Private Shared Sub Fleche(Compteur As NumericUpDown, Haut As Boolean)
        ' The arrow part is a non-public child type, found by name; First throws if none exists.
        Dim Partie = Compteur.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "UpDownSpinner")
        ' Packs y in the high 16 bits and x in the low, as Windows mouse messages expect. For a
        ' part 16 wide and 20 high, up gives (2 << 16) Or 8 = 131080, and down uses y = 18.
        Dim Position As New IntPtr((If(Haut, 2, Partie.Height - 2) << 16) Or (Partie.Width \ 2))
        ' Left-button down, with the left-button flag 1 in wParam, then up. Both are handed
        ' straight to the protected WndProc by reflection, so the click is handled before Fleche
        ' returns.
        For Each Numero In {&H201, &H202}
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Partie, {Message.Create(Partie.Handle, Numero, New IntPtr(If(Numero = &H201, 1, 0)), Position)})
        Next
    End Sub

    <Fact>
    Public Sub UnClicSurUneFlecheFaitUnPasEtLaLimiteDeLEvaluationTient()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Figures(F, 9, 6, 2)
                     ' One up click from 6 passes raises no message and steps to 7.
                     Assert.Equal("", Messages(Sub() Fleche(F.numLargeur, True)))
                     Assert.Equal("7", F.txtLead.Text)
                     F.numLargeur.Value = 12
                     ' The message stays up a second, as a user reads it, while the arrow's repeat could run on.
                     Assert.Contains("limitée", Messages(Sub() Fleche(F.numLargeur, True), Attente:=1000))
                     ' The wait gives any held repeat time to act; the value must still be 12
                     ' afterwards.
                     Attendre(300)
                     Assert.Equal(12, CInt(F.numLargeur.Value))
                     Assert.Equal("12", F.txtLead.Text)
                     ' Puts the figures back to 9, 6 and 2 so the window does not stay at 12
                     ' passes.
                     Figures(F, 9, 6, 2)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LesModesEtLesTypesChangentLeursPanneaux()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Figures(F, 9, 6, 2)
                     ' Mode numbers run one below the radio numbers: rad2 gives 1, rad3 gives 2,
                     ' rad4 gives 3, and rad4 also shows frmArianeCouleur.
                     F.rad2.PerformClick()
                     Assert.Equal(1, ZTR(0).Mode)
                     F.rad4.PerformClick()
                     Assert.Equal(3, ZTR(0).Mode)
                     Assert.True(Global.Ariane.My.MyProject.Forms.frmArianeCouleur.Visible)
                     F.btnNormal.PerformClick()
                     Assert.Equal(0, ZTR(0).Mode)
                     Assert.True(F.rad1.Checked)
                     Assert.False(Global.Ariane.My.MyProject.Forms.frmArianeCouleur.Visible)
                     F.btnPasAPas.PerformClick()
                     Assert.True(F.rad2.Checked)
                     ' Mode 2 swaps grpDonnees for GroupBox4; rad1 brings back the data panel with
                     ' a computed knot.
                     F.rad3.PerformClick()
                     Assert.Equal(2, ZTR(0).Mode)
                     Assert.True(F.GroupBox4.Visible)
                     Assert.False(F.grpDonnees.Visible)
                     F.rad1.PerformClick()
                     Assert.True(F.grpDonnees.Visible)
                     Assert.True(CInt(F.txtCroise.Text) > 0)
                     ' Panel2 shows only for type 2; ending on radType1 leaves type 1 for later
                     ' tests.
                     F.radType2.PerformClick()
                     Assert.Equal(2, ZTR(0).TypNoeud)
                     Assert.True(F.Panel2.Visible)
                     F.radType1.PerformClick()
                     Assert.Equal(1, ZTR(0).TypNoeud)
                     Assert.False(F.Panel2.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub BrinsEtCroisementsSuiventLesRèglesDuBonnetTurc()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     ZTR(0).Reponse = 1
                     Try
                         ' Each pair is {bights, passes}, all with anse 1, hence Reponse at 1.
                         For Each Cas In {({4, 3}), ({5, 3}), ({6, 4}), ({12, 8}), ({7, 10})}
                             Figures(F, Cas(0), Cas(1), 1)
                             Dim a = Cas(0), b = Cas(1)
                             ' Euclid's algorithm: for {12, 8}, t = 4 gives (8, 4), then t = 0
                             ' gives (4, 0), so 4 strands.
                             While b <> 0
                                 Dim t = a Mod b : a = b : b = t
                             End While
                             Assert.Equal(a.ToString, F.txtStrand.Text)
                             ' Crossings are bights × (passes − 1) and DP twice the bights: {7,
                             ' 10} gives 63 and 14.
                             Assert.Equal((Cas(0) * (Cas(1) - 1)).ToString, F.txtCroise.Text)
                             Assert.Equal((2 * Cas(0)).ToString, F.txtNbDP.Text)
                         Next
                     Finally
                         ZTR(0).Reponse = 0
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub UneFigureImpossibleEstRefuseeSansToucherAuNoeud()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Figures(F, 9, 6, 2)
                     Dim Avant = F.txtCroise.Text
                     F.radType2.PerformClick()
                     ' In type 2 a top stack of 7 over 9 bights is refused with a message and the
                     ' knot keeps its crossings, while 6 is accepted and recomputes.
                     F.numEmpilementHaut.Value = 7
                     Dim Texte = Messages(Sub() Appel(F, "NumEmpilementBas_Click", F.numEmpilementHaut, EventArgs.Empty))
                     Assert.Contains("empilement du haut", Texte)
                     Assert.Equal(Avant, F.txtCroise.Text)
                     F.numEmpilementHaut.Value = 6
                     Appel(F, "NumEmpilementBas_Click", F.numEmpilementHaut, EventArgs.Empty)
                     Assert.NotEqual(Avant, F.txtCroise.Text)
                     F.radType1.PerformClick()
                     F.numLargeur.Value = 0
                     ' With 0 passes NumX_Click answers "nul"; numLargeur is then set back to 6
                     ' without rerunning a handler.
                     Texte = Messages(Sub() Appel(F, "NumX_Click", F.numX, EventArgs.Empty))
                     Assert.Contains("nul", Texte)
                     F.numLargeur.Value = 6
                 End Sub)
    End Sub

End Class
