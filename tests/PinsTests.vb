''' <summary>The pin board (mode 2): through the program's own handlers and mouse.</summary>
Public Class PinsTests

    ''' <summary>Runs Travail on the window, then puts back mode 0 and the knot type it found.</summary>
    Private Shared Sub Sur(Travail As Action(Of Global.Ariane.frmAriane))
        Executer(Sub()
                     Dim F = FenetreAriane()
                     ' Type and Haut are read before Travail runs, so the Finally can restore them
                     ' whatever the test changed.
                     Dim Type = ZTR(0).TypNoeud, Haut = F.numEmpilementHaut.Value
                     Try
                         Travail(F)
                     Finally
                         ' Tracing is turned off before rad1 is clicked; the clicks run inside
                         ' Messages so any message they raise is collected there.
                         F.chkPinTracage.Checked = False
                         Messages(Sub()
                                      F.rad1.PerformClick()
                                      ' In this single-line If the Else belongs to the inner If.
                                      ' So a type other than 2, such as the 3 btnPinFin sets, is
                                      ' restored with radType1, and only if the type changed.
                                      If ZTR(0).TypNoeud <> Type Then If Type = 2 Then F.radType2.PerformClick() Else F.radType1.PerformClick()
                                  End Sub)
                         F.numEmpilementHaut.Value = Haut
                     End Try
                 End Sub)
    End Sub

    ''' <summary>rad3 opens a fresh board, sized as a user sets its spinners.</summary>
    Private Shared Sub Tableau(F As Global.Ariane.frmAriane, Largeur As Integer, Hauteur As Integer, Ecart As Integer, Decalage As Integer)
        ' rad3 sets mode 2; spacing and offset go in before the size, and one NumPin_Click with
        ' numPinHauteur as sender builds the board from all four.
        F.rad3.PerformClick()
        F.numPinEcartement.Value = Ecart : F.numPinDecalage.Value = Decalage
        F.numPinLargeur.Value = Largeur : F.numPinHauteur.Value = Hauteur
        Appel(F, "NumPin_Click", F.numPinHauteur, EventArgs.Empty)
    End Sub

    ''' <summary>Clicks on pcbAriane at lattice points X, Y, X, Y...</summary>
    Private Shared Sub Clic(F As Global.Ariane.frmAriane, ParamArray Points() As Double)
        ' Points come in pairs, and an odd count makes Points(i + 1) throw. Ecran turns lattice
        ' coordinates into a PointF, which CInt rounds for the mouse event.
        For i As Integer = 0 To Points.Length - 1 Step 2
            Dim P = CType(Appel(F, "Ecran", Points(i), Points(i + 1)), PointF)
            Appel(F, "PcbAriane_MouseDown", F.pcbAriane, New MouseEventArgs(MouseButtons.Left, 1, CInt(P.X), CInt(P.Y), 0))
        Next
    End Sub

    ''' <summary>The 3 leads 4 bights Turk's head, pin to pin on a board 8 wide and 3 high.</summary>
    Private Shared Sub TeteDeTurc(F As Global.Ariane.frmAriane)
        Tableau(F, 8, 3, 2, 1)
        F.chkPinTracage.Checked = True
        ' Each click moves 3 columns on and alternates rows 0 and 3: 0, 3, 6, then 9, 12… taken
        ' round 8 columns as 1, 4, 7, 2, 5, back to 0. Nine pins give eight half-passes over three
        ' turns.
        Clic(F, 0, 0, 3, 3, 6, 0, 1, 3, 4, 0, 7, 3, 2, 0, 5, 3, 0, 0)
    End Sub

    Private Shared Function Codes(Code As Integer) As Integer
        ' Cast flattens the two-dimensional Cadre, so every cell is counted.
        Return ZTC(0).Cadre.Cast(Of Integer).Count(Function(c) c = Code)
    End Function

    ''' <summary>Saves with btnPinSauve or btnPinFin, the licence state set behind the check.</summary>
    Private Shared Function Sauve(F As Global.Ariane.frmAriane, Bouton As Button) As String
        ' The process id keeps separate test processes off one file; the path is returned so the
        ' caller can delete it.
        Dim Fichier = Path.Combine(Path.GetTempPath(), "ariane-pins-" & Process.GetCurrentProcess().Id & ".Ari")
        Dim Reponse = ZTR(0).Reponse, Poursuite = ZTR(0).Poursuite
        ' Reponse and Poursuite run the save at 1 and 0 and are restored in Finally even if the
        ' dialogue fails; with Poursuite at 1 LEvaluationRefuseDeSauverLeTableau gets the refusal.
        ZTR(0).Reponse = 1 : ZTR(0).Poursuite = 0
        Try
            Dialogue(F.ArianeSauve, Fichier, Sub() Bouton.PerformClick())
        Finally
            ZTR(0).Reponse = Reponse : ZTR(0).Poursuite = Poursuite
        End Try
        Return Fichier
    End Function

    <Fact>
    Public Sub LeTableauSuitSesCompteurs()
        Sur(Sub(F)
                Tableau(F, 12, 4, 3, 1)
                Assert.Equal(2, ZTR(0).Mode)
                Assert.True(F.GroupBox4.Visible)
                ' Lattice column c sits at cell index 1 + 10 × c and row r at 10 × r, so 4 rows
                ' give 4 × 10 + 1 = 41.
                Assert.Equal(12, ZTC(0).Circonference)
                Assert.Equal(41, ZTC(0).DimensionY)
                ' Columns 0, 3, 6, 9 at the bottom, 1, 4, 7, 10 at the top.
                Assert.Equal(205, ZTC(0).Cadre(1 + 9 * 10, 0))
                Assert.Equal(205, ZTC(0).Cadre(1 + 10 * 10, 40))
                ' Width 12, spacing 3, offset 1: four bottom plus four top columns make 8 cells at
                ' 205.
                Assert.Equal(8, Codes(205))
                Dim Largeur = F.pcbAriane.Image.Width
                F.numPinLargeur.Value = 18
                Appel(F, "NumPin_Click", F.numPinLargeur, EventArgs.Empty)
                ' At width 18 there are 0, 3 … 15 below and 1, 4 … 16 above, six each, so 12
                ' cells, and the picture widens.
                Assert.Equal(12, Codes(205))
                Assert.True(F.pcbAriane.Image.Width > Largeur)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnClicPoseUnePin()
        Sur(Sub(F)
                Tableau(F, 8, 3, 2, 1)
                ' Only (4, 2) lands, at cell (1 + 4 × 10, 2 × 10) = (41, 20); (9.5, 1) and (2, −1)
                ' place nothing, hence one 230.
                Clic(F, 4, 2, 9.5, 1, 2, -1)
                Assert.Equal(230, ZTC(0).Cadre(41, 20))
                Assert.Equal(1, Codes(230))
                ' The right edge is the left edge: the board goes round the cylinder.
                Clic(F, 8, 1)
                Assert.Equal(230, ZTC(0).Cadre(1, 10))
            End Sub)
    End Sub

    <Fact>
    Public Sub UnBrinTraceDePinEnPinSeFermeASonDepart()
        Sur(Sub(F)
                TeteDeTurc(F)
                With ZTC(0)
                    ' RouteX keeps counting past the circumference instead of wrapping, so the
                    ' ninth point is 241 though it is back on column 0.
                    Assert.Equal(9, .NumHP)
                    ' Each half-pass goes 3 columns on around the cylinder: three turns.
                    Assert.Equal(1 + 24 * 10, .RouteX(8))
                    Assert.Equal(8, .NbDP)
                    Assert.Equal(1, .NbBrin)
                    ' The start cell (1, 0) holds 220 once the strand closes, and btnChgtSens is
                    ' hidden again.
                    Assert.Equal(220, .Cadre(1, 0))
                    Assert.Equal(0, .Sens)
                End With
                Assert.False(F.btnChgtSens.Visible)
                ' (1.5, 1.5) lies midway between pins (0, 0) and (3, 3), on the first half-pass,
                ' drawn in Couleur(0).
                Dim Milieu = CType(Appel(F, "Ecran", 1.5, 1.5), PointF)
                Assert.Equal(Couleur(0).ToArgb(), CType(F.pcbAriane.Image, Bitmap).GetPixel(CInt(Milieu.X), CInt(Milieu.Y)).ToArgb())
                ' Off a pin nothing moves; a click on the current pin ends a strand.
                Clic(F, 1, 1)
                Assert.Equal(9, ZTC(0).NumHP)
                ' A second strand runs from (3, 3) to (4, 0), and the repeated (4, 0) ends it, so
                ' cell 1 + 4 × 10 = 41 on row 0 holds 220.
                Clic(F, 3, 3, 4, 0, 4, 0)
                Assert.Equal(2, ZTC(0).NbBrin)
                Assert.Equal(220, ZTC(0).Cadre(41, 0))
                Assert.Equal(0, ZTC(0).Sens)
            End Sub)
    End Sub

    <Fact>
    Public Sub LeChangementDeSensRepartDuDepart()
        Sur(Sub(F)
                Tableau(F, 8, 3, 2, 1)
                F.chkPinTracage.Checked = True
                ' After (0, 0), (3, 3), (6, 0) btnChgtSens appears; clicking it puts 220 at cell
                ' (61, 0), column 6, and sets X to 1.
                Clic(F, 0, 0, 3, 3, 6, 0)
                Assert.True(F.btnChgtSens.Visible)
                F.btnChgtSens.PerformClick()
                Assert.Equal(220, ZTC(0).Cadre(61, 0))
                Assert.Equal(1, ZTC(0).X)
                ' The other way round from the start, back to where the direction changed.
                Clic(F, 5, 3, 2, 0, 7, 3, 4, 0, 1, 3, 6, 0)
                With ZTC(0)
                    Assert.Equal(9, .NumHP)
                    ' RouteX restarts at the turning pin: 61, then 31, the start at 1, and on
                    ' leftward to −29, column −3, which is column 5 on the cylinder. The ninth
                    ' entry is 61 − 240 = −179.
                    Assert.Equal({61, 31, 1, -29}, .RouteX.Take(4).ToArray())
                    Assert.Equal(61 - 24 * 10, .RouteX(8))
                    Assert.Equal(8, .NbDP)
                    Assert.Equal(0, .Sens)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub LEffacementVideLeTableau()
        Sur(Sub(F)
                TeteDeTurc(F)
                F.chkPinTracage.Checked = False
                Clic(F, 2, 2)
                F.btnRazPosePins.PerformClick()
                ' btnRazPosePins removes every 230 and 220 and zeroes the counters, while the
                ' board's 8 cells at 205 for width 8 stay.
                Assert.Equal(0, Codes(230) + Codes(220))
                Assert.Equal(8, Codes(205))
                Assert.Equal(0, ZTC(0).NumHP)
                Assert.Equal(0, ZTC(0).NbDP)
                ' An open given up finds no strand start: the trace still starts one.
                Dialogue(F.ArianeOuvrir, Nothing, Sub() F.btnPinOuvrir.PerformClick())
                F.chkPinTracage.Checked = True
                Clic(F, 2, 0)
                ' The first trace point (2, 0) is stored as 1 + 2 × 10 = 21.
                Assert.Equal(1, ZTC(0).Strand)
                Assert.Equal(21, ZTR(0).PoseMemoDepart(0, 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub LEvaluationRefuseDeSauverLeTableau()
        Sur(Sub(F)
                If ZTR(0).TypNoeud <> 1 Then F.radType1.PerformClick()
                TeteDeTurc(F)
                Dim Poursuite = ZTR(0).Poursuite
                ZTR(0).Poursuite = 1
                Try
                    Assert.Contains("version d'évaluation", Messages(Sub() F.btnPinSauve.PerformClick()))
                    Assert.Null(ZTI(0).FichierLong)
                    ' Back in step by step, a click shows the next half-pass from pin to pin.
                    Clic(F, 1, 1)
                    ' Pins lists the Turk's head order; k, read from the status strip, selects the
                    ' pair the tooltips must show for half-pass k.
                    Dim Pins = {"0,0", "3,3", "6,0", "1,3", "4,0", "7,3", "2,0", "5,3", "0,0"}, k = CInt(F.TooltxtDPEnCours.Text)
                    Assert.Equal({Pins(k - 1), Pins(k)}, {F.TooltxtPinDep.Text, F.TooltxtPinArr.Text})
                Finally
                    ZTR(0).Poursuite = Poursuite
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LeTableauSauveSeRouvreDansLeMemeEtat()
        Dim Fichier As String = Nothing
        Sur(Sub(F)
                TeteDeTurc(F)
                F.chkPinTracage.Checked = False
                Clic(F, 2, 2)
                ' Clone copies the Integer cells and New Bitmap copies the picture, so these
                ' snapshots survive later redraws.
                Dim Cadre = CType(ZTC(0).Cadre.Clone(), Integer(,)), Routes = ZTC(0).RouteX.Take(9).ToArray()
                Dim Image = New Bitmap(F.pcbAriane.Image)
                Fichier = Sauve(F, F.btnPinSauve)
                ' Changing the width to 10 before reopening means the checks below can only pass
                ' with values the file brought back.
                F.numPinLargeur.Value = 10
                Appel(F, "NumPin_Click", F.numPinLargeur, EventArgs.Empty)
                Dialogue(F.ArianeOuvrir, Fichier, Sub() F.btnPinOuvrir.PerformClick())
                Assert.Equal(2, ZTR(0).Mode)
                Assert.Equal(8, CInt(F.numPinLargeur.Value))
                Assert.Equal(Cadre, ZTC(0).Cadre)
                ' Assert.Equal on sequences also compares lengths, so the reopened RouteX must
                ' hold exactly these nine entries; start column 0 is stored as 1.
                Assert.Equal(Routes, ZTC(0).RouteX)
                Assert.Equal(1, ZTR(0).PoseMemoDepart(0, 0))
                Dim Apres = CType(F.pcbAriane.Image, Bitmap)
                Assert.Equal(Image.Size, Apres.Size)
                ' Compares one pixel per column, on a diagonal that wraps at the image height.
                For X As Integer = 0 To Image.Width - 1
                    Assert.Equal(Image.GetPixel(X, X Mod Image.Height), Apres.GetPixel(X, X Mod Image.Height))
                Next
                ' The trace goes on with a new strand.
                F.chkPinTracage.Checked = True
                ' A new strand from (2, 0) to the pin at (2, 2) adds a ninth half-pass.
                Clic(F, 2, 0, 2, 2)
                Assert.Equal(9, ZTC(0).NbDP)
                Assert.Equal(2, ZTC(0).NbBrin)
            End Sub)
        ' Fichier is set inside the lambda, and the delete runs after Sur has restored the window.
        File.Delete(Fichier)
    End Sub

    <Fact>
    Public Sub LaFinDuTableauDessineLeNoeudEtSesCroisements()
        Dim Fichier As String = Nothing
        Sur(Sub(F)
                TeteDeTurc(F)
                Dim Tableau = New Bitmap(F.pcbAriane.Image)
                Fichier = Sauve(F, F.btnPinFin)
                ' btnPinFin saves, then switches to type 3 and the normal panels; Sur restores
                ' type 1 afterwards, since 3 is not 2.
                Assert.Equal(3, ZTR(0).TypNoeud)
                Assert.True(F.radType3.Checked)
                Assert.False(F.GroupBox4.Visible)
                ' One strand of eight half-passes crossing eight times gives one crossing per row.
                Assert.Equal("8", F.txtCroise.Text)
                Assert.Equal("1", F.txtStrand.Text)
                Assert.Equal("8", F.txtNbDP.Text)
                Assert.Equal(8, F.lstResultat.Items.Count)
                For Each Ligne As ListViewItem In F.lstResultat.Items
                    Assert.True(Ligne.SubItems(3).Text = "O U" OrElse Ligne.SubItems(3).Text = "U O", Ligne.SubItems(3).Text)
                Next
                ' The strand under a crossing is cut there, the board's trace was not.
                Dim P = CType(Appel(F, "Ecran", (ZTC(0).CroiX(0) - 1) / 10, ZTC(0).CroiY(0) / 10), PointF)
                ' Counts Couleur(0) pixels in an 11 × 11 square centred on P; the knot must show
                ' fewer than the board trace copied before saving.
                Dim Trait = Function(B As Bitmap) (From X In Enumerable.Range(CInt(P.X) - 5, 11) From Y In Enumerable.Range(CInt(P.Y) - 5, 11)
                                                   Where B.GetPixel(X, Y).ToArgb() = Couleur(0).ToArgb()).Count()
                Assert.True(Trait(CType(F.pcbAriane.Image, Bitmap)) < Trait(Tableau))
            End Sub)
        File.Delete(Fichier)
    End Sub

    <Fact>
    Public Sub UnTableauSansTraceSeRouvre()
        Dim Fichier As String = Nothing
        Sur(Sub(F)
                Tableau(F, 8, 3, 2, 1)
                Clic(F, 2, 2)
                Fichier = Sauve(F, F.btnPinSauve)
                F.btnRazPosePins.PerformClick()
                Dialogue(F.ArianeOuvrir, Fichier, Sub() F.btnPinOuvrir.PerformClick())
                ' The pin at (2, 2), cell (21, 20), returns from the file with no trace.
                Assert.Equal(230, ZTC(0).Cadre(21, 20))
                Assert.Equal(0, ZTC(0).NumHP)
                F.chkPinTracage.Checked = True
                ' Tracing from that pin to (4, 0) gives exactly one half-pass.
                Clic(F, 2, 2, 4, 0)
                Assert.Equal(1, ZTC(0).NbDP)
            End Sub)
        File.Delete(Fichier)
    End Sub

End Class
