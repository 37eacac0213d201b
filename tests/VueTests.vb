''' <summary>View controls: zoom, grid angle, sizes, scrolling, layout, display toggles.</summary>
Public Class VueTests

    Private Shared Function Empreinte(F As Global.Ariane.frmAriane) As Long
        Dim Image As Bitmap = CType(F.pcbAriane.Image, Bitmap)
        ' The size seeds the print, so images of different sizes differ even if their samples
        ' match.
        Dim Somme As Long = Image.Width * 7919L + Image.Height
        For X As Integer = 0 To Image.Width - 1 Step 3
            For Y As Integer = 0 To Image.Height - 1 Step 2
                ' Rolling hash over every third column and second row. Taking the remainder by
                ' 1000000007 keeps Somme × 31 plus an ARGB value inside a Long, and VB Mod keeps
                ' the dividend's sign, so prints may be negative. Changes in unsampled pixels go
                ' unseen.
                Somme = (Somme * 31 + Image.GetPixel(X, Y).ToArgb()) Mod 1000000007L
            Next
        Next
        Return Somme
    End Function

    ''' <summary>Pixels of the strands' colours.</summary>
    Private Shared Function Encre(F As Global.Ariane.frmAriane) As Integer
        Dim Image As Bitmap = CType(F.pcbAriane.Image, Bitmap)
        Dim Nombre As Integer = 0
        For X As Integer = 0 To Image.Width - 1
            For Y As Integer = 0 To Image.Height - 1
                Dim Teinte = Image.GetPixel(X, Y)
                ' Counts pixels equal in full ARGB to either of the first two Couleur entries.
                If Teinte.ToArgb() = Couleur(0).ToArgb() OrElse Teinte.ToArgb() = Couleur(1).ToArgb() Then Nombre += 1
            Next
        Next
        Return Nombre
    End Function

    Private Shared Sub Normal(F As Global.Ariane.frmAriane)
        ' Mode 0, type 1, the L5B preset, then Normal, so each view test starts from one knot at
        ' 100 %.
        F.rad1.PerformClick()
        If ZTR(0).TypNoeud <> 1 Then F.radType1.PerformClick()
        F.L5BToolStripMenuItem.PerformClick()
        F.Normal.PerformClick()
    End Sub

    <Fact>
    Public Sub ChaqueZoomChangeLEchelleEtLeTaux()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     Dim Largeur = F.pcbAriane.Width
                     Assert.Equal("100 %", F.txtZoom.Text)
                     Dim Precedente = Largeur
                     ' Items must be listed by growing zoom: each must widen the picture past the
                     ' last, and txtZoom shows its Tag × 100, so a Tag of 2 shows "200 %".
                     For Each Choix In {F.ToolStripMenuItem2, F.Item1, F.Item2, F.Item3, F.Item4, F.Item5, F.Item6, F.Item7, F.Item8, F.Item9, F.Item10, F.Item11}
                         Choix.PerformClick()
                         Assert.True(F.pcbAriane.Width > Precedente, Choix.Name)
                         Assert.Equal(CInt(Choix.Tag) * 100 & " %", F.txtZoom.Text)
                         Precedente = F.pcbAriane.Width
                     Next
                     ' The zoom button returns to the width measured at 100 %.
                     F.ToolStripZoom.PerformButtonClick()
                     Assert.Equal(Largeur, F.pcbAriane.Width)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LAngleDeLaGrilleInclineLeNoeud()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     F.radGrille3.PerformClick()
                     Dim Hauteur45 = F.pcbAriane.Height
                     F.radGrille1.PerformClick()
                     ' radGrille1 gives 30 and a shorter picture than radGrille3; radGrille2 gives
                     ' 60 and a taller one.
                     Assert.Equal(30, ZTR(0).TypGrille)
                     ' Rerunning TraitementNum must leave txtRatioLg unchanged.
                     Dim Ratio = F.txtRatioLg.Text : Appel(F, "TraitementNum") : Assert.Equal(F.txtRatioLg.Text, Ratio)
                     Assert.True(F.pcbAriane.Height < Hauteur45)
                     F.radGrille2.PerformClick()
                     Assert.Equal(60, ZTR(0).TypGrille)
                     Assert.True(F.pcbAriane.Height > Hauteur45)
                     ' An angle of 50 shows in txtDeg with no grid radio checked; ctxMenuGrille3
                     ' then checks radGrille3 and brings back the first height.
                     Appel(F, "TrackGrille_Scroll", F.trackGrille, New ScrollEventArgs(ScrollEventType.EndScroll, 50))
                     Assert.Equal("50", F.txtDeg.Text)
                     Assert.False(F.radGrille1.Checked Or F.radGrille2.Checked Or F.radGrille3.Checked)
                     F.ctxMenuGrille3.PerformClick()
                     Assert.True(F.radGrille3.Checked)
                     Assert.Equal(Hauteur45, F.pcbAriane.Height)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LesBarresChangentTailleDesCroisementsEtEpaisseur()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     Dim Largeur = F.pcbAriane.Width
                     F.trackCroise.Value = 30
                     ' TrackCroise_Scroll serves both bars, told apart by sender: wider crossings
                     ' enlarge the picture, and a thicker line adds strand-coloured pixels.
                     Appel(F, "TrackCroise_Scroll", F.trackCroise, New ScrollEventArgs(ScrollEventType.EndScroll, 30))
                     Assert.True(F.pcbAriane.Width > Largeur)
                     Dim Fine = Encre(F)
                     F.trackEpaisseur.Value = 8
                     Appel(F, "TrackCroise_Scroll", F.trackEpaisseur, New ScrollEventArgs(ScrollEventType.EndScroll, 8))
                     Assert.True(Encre(F) > Fine)
                     ' Both bars go back to 15 and 3, followed by one handler call with
                     ' trackCroise as sender.
                     F.trackCroise.Value = 15 : F.trackEpaisseur.Value = 3
                     Appel(F, "TrackCroise_Scroll", F.trackCroise, New ScrollEventArgs(ScrollEventType.EndScroll, 15))
                 End Sub)
    End Sub

    <Fact>
    Public Sub LesBarresDeDefilementDeplacentUnDessinPlusGrand()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     ' Item11, the last zoom step, enables both bars; the picture's location is
                     ' minus their values, and ToolStripButton1 returns it to the origin.
                     F.Item11.PerformClick()
                     Assert.True(F.hBarPcb.Enabled And F.vBarPcb.Enabled)
                     F.hBarPcb.Value = 120
                     F.vBarPcb.Value = 80
                     Assert.Equal(New Point(-120, -80), F.pcbAriane.Location)
                     F.ToolStripButton1.PerformClick()
                     Assert.Equal(New Point(0, 0), F.pcbAriane.Location)
                     F.Normal.PerformClick()
                 End Sub)
    End Sub

    <Fact>
    Public Sub LeBoutonInverseurEtLesSeparateursRangentLaFenetre()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     F.boutonInverseur.PerformClick()
                     Assert.True(F.SplitAriane.Panel1Collapsed)
                     F.boutonInverseur.PerformClick()
                     Assert.False(F.SplitAriane.Panel1Collapsed)
                     F.SplitAriane.SplitterDistance = 40
                     ' The double-click sets the splitter to grpDonnees.Height + 5, whatever it
                     ' was before.
                     Appel(F, "SplitAriane_DoubleClick", F.SplitAriane, EventArgs.Empty)
                     Assert.Equal(F.grpDonnees.Height + 5, F.SplitAriane.SplitterDistance)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ChaqueBasculeChangeLeDessinEtRevient()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     ' Each toggle must change the print, and a second click must restore it
                     ' exactly.
                     For Each Bascule In {F.ToolStripQuadrillage, F.ToolStripPins, F.ToolStripCroise, F.ToolStripInverse, F.ToolStripCouleur, F.ToolStripRotation, F.ToolStripPostIt}
                         Dim Avant = Empreinte(F)
                         Bascule.PerformClick()
                         Assert.NotEqual(Avant, Empreinte(F))
                         Bascule.PerformClick()
                         Assert.Equal(Avant, Empreinte(F))
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub LeFondSuitLaCouleurChoisieEtToutBleuPoseLesCroisements()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Normal(F)
                     ' The colour dialog runs its own modal loop, in which a forms timer still
                     ' ticks. The timer waits until the non-public form field is visible, stops so
                     ' it acts once, sets yellow and clicks OK.
                     Dim Minuteur As New Windows.Forms.Timer With {.Interval = 100}
                     AddHandler Minuteur.Tick, Sub()
                                                   Dim Forme = CType(GetType(CommonDialog).GetField("form", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F.ColorDialog), Form)
                                                   If Forme Is Nothing OrElse Not Forme.Visible Then Exit Sub
                                                   Minuteur.Stop()
                                                   F.ColorDialog.Color = Color.Yellow
                                                   Dim Ok = CType(GetType(ColorDialog).GetField("okButton", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F.ColorDialog), Button)
                                                   Ok.PerformClick()
                                               End Sub
                     Minuteur.Start()
                     F.CouleurDuFondToolStripMenuItem.PerformClick()
                     ' Pixel (1, 1) shows the background, now yellow.
                     Assert.Equal(Color.Yellow.ToArgb(), CType(F.pcbAriane.Image, Bitmap).GetPixel(1, 1).ToArgb())
                     ' Fond is set back to white in ZTR(0) directly, without a redraw.
                     ZTR(0).Fond = Color.White
                     F.btnToutBleu.PerformClick()
                     ' After btnToutBleu no CroiEtat entry is 2 and PresenceMatrice is 1; btnRaZ
                     ' then shows 0 in txtAmpErreur.
                     Assert.DoesNotContain(2, ZTC(0).CroiEtat)
                     Assert.Equal(1, ZTR(0).PresenceMatrice)
                     F.btnRaZ.PerformClick()
                     Assert.Equal("0", F.txtAmpErreur.Text)
                 End Sub)
    End Sub

End Class
