''' <summary>The pin board (mode 2, issue 6): through the program's own handlers and mouse.</summary>
Public Class PinsTests

    ''' <summary>Runs Travail on the window, then puts back mode 0 and type 1.</summary>
    Private Shared Sub Sur(Travail As Action(Of Global.Ariane.frmAriane))
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
                         Travail(F)
                     Finally
                         F.chkPinTracage.Checked = False
                         F.rad1.PerformClick()
                         If ZTR(0).TypNoeud <> 1 Then F.radType1.PerformClick()
                     End Try
                 End Sub)
    End Sub

    ''' <summary>rad3 opens a fresh board, sized as a user sets its spinners.</summary>
    Private Shared Sub Tableau(F As Global.Ariane.frmAriane, Largeur As Integer, Hauteur As Integer, Ecart As Integer, Decalage As Integer)
        F.rad3.PerformClick()
        F.numPinEcartement.Value = Ecart : F.numPinDecalage.Value = Decalage
        F.numPinLargeur.Value = Largeur : F.numPinHauteur.Value = Hauteur
        Appel(F, "NumPin_Click", F.numPinHauteur, EventArgs.Empty)
    End Sub

    ''' <summary>Clicks on pcbAriane at lattice points X, Y, X, Y...</summary>
    Private Shared Sub Clic(F As Global.Ariane.frmAriane, ParamArray Points() As Double)
        For i As Integer = 0 To Points.Length - 1 Step 2
            Dim P = CType(Appel(F, "Ecran", Points(i), Points(i + 1)), PointF)
            Appel(F, "PcbAriane_MouseDown", F.pcbAriane, New MouseEventArgs(MouseButtons.Left, 1, CInt(P.X), CInt(P.Y), 0))
        Next
    End Sub

    ''' <summary>The 3 leads 4 bights Turk's head, pin to pin on a board 8 wide and 3 high.</summary>
    Private Shared Sub TeteDeTurc(F As Global.Ariane.frmAriane)
        Tableau(F, 8, 3, 2, 1)
        F.chkPinTracage.Checked = True
        Clic(F, 0, 0, 3, 3, 6, 0, 1, 3, 4, 0, 7, 3, 2, 0, 5, 3, 0, 0)
    End Sub

    Private Shared Function Codes(Code As Integer) As Integer
        Return ZTC(0).Cadre.Cast(Of Integer).Count(Function(c) c = Code)
    End Function

    <Fact>
    Public Sub LeTableauSuitSesCompteurs()
        Sur(Sub(F)
                Tableau(F, 12, 4, 3, 1)
                Assert.Equal(2, ZTR(0).Mode)
                Assert.True(F.GroupBox4.Visible)
                Assert.Equal(12, ZTC(0).Circonference)
                Assert.Equal(41, ZTC(0).DimensionY)
                ' Columns 0, 3, 6, 9 at the bottom, 1, 4, 7, 10 at the top.
                Assert.Equal(205, ZTC(0).Cadre(1 + 9 * 10, 0))
                Assert.Equal(205, ZTC(0).Cadre(1 + 10 * 10, 40))
                Assert.Equal(8, Codes(205))
                Dim Largeur = F.pcbAriane.Image.Width
                F.numPinLargeur.Value = 18
                Appel(F, "NumPin_Click", F.numPinLargeur, EventArgs.Empty)
                Assert.Equal(12, Codes(205))
                Assert.True(F.pcbAriane.Image.Width > Largeur)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnClicPoseUnePin()
        Sur(Sub(F)
                Tableau(F, 8, 3, 2, 1)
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
                    Assert.Equal(9, .NumHP)
                    ' Each half-pass goes 3 columns on around the cylinder: three turns.
                    Assert.Equal(1 + 24 * 10, .RouteX(8))
                    Assert.Equal(8, .NbDP)
                    Assert.Equal(1, .NbBrin)
                    Assert.Equal(220, .Cadre(1, 0))
                    Assert.Equal(0, .Sens)
                End With
                Assert.False(F.btnChgtSens.Visible)
                Dim Milieu = CType(Appel(F, "Ecran", 1.5, 1.5), PointF)
                Assert.Equal(Couleur(0).ToArgb(), CType(F.pcbAriane.Image, Bitmap).GetPixel(CInt(Milieu.X), CInt(Milieu.Y)).ToArgb())
                ' Off a pin nothing moves; a click on the current pin ends a strand.
                Clic(F, 1, 1)
                Assert.Equal(9, ZTC(0).NumHP)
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
                Clic(F, 0, 0, 3, 3, 6, 0)
                Assert.True(F.btnChgtSens.Visible)
                F.btnChgtSens.PerformClick()
                Assert.Equal(220, ZTC(0).Cadre(61, 0))
                Assert.Equal(1, ZTC(0).X)
                ' The other way round from the start, back to where the direction changed.
                Clic(F, 5, 3, 2, 0, 7, 3, 4, 0, 1, 3, 6, 0)
                With ZTC(0)
                    Assert.Equal(9, .NumHP)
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
                Assert.Equal(0, Codes(230) + Codes(220))
                Assert.Equal(8, Codes(205))
                Assert.Equal(0, ZTC(0).NumHP)
                Assert.Equal(0, ZTC(0).NbDP)
                ' An open given up finds no strand start: the trace still starts one.
                Dialogue(F.ArianeOuvrir, Nothing, Sub() F.btnPinOuvrir.PerformClick())
                F.chkPinTracage.Checked = True
                Clic(F, 2, 0)
                Assert.Equal(1, ZTC(0).Strand)
                Assert.Equal(21, ZTR(0).PoseMemoDepart(0, 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub LEvaluationRefuseDeSauverLeTableau()
        Sur(Sub(F)
                TeteDeTurc(F)
                Dim Poursuite = ZTR(0).Poursuite
                ZTR(0).Poursuite = 1
                Try
                    Assert.Contains("version d'évaluation", Messages(Sub() F.btnPinSauve.PerformClick()))
                    Assert.Null(ZTI(0).FichierLong)
                Finally
                    ZTR(0).Poursuite = Poursuite
                End Try
            End Sub)
    End Sub

End Class
