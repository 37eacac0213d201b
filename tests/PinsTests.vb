''' <summary>The pin board (mode 2, issue 6): through the program's own handlers and mouse.</summary>
Public Class PinsTests

    ''' <summary>rad3 opens a fresh board, sized as a user sets its spinners.</summary>
    Private Shared Sub Tableau(F As Global.Ariane.frmAriane, Largeur As Integer, Hauteur As Integer, Ecart As Integer, Decalage As Integer)
        F.rad3.PerformClick()
        F.numPinEcartement.Value = Ecart : F.numPinDecalage.Value = Decalage
        F.numPinLargeur.Value = Largeur : F.numPinHauteur.Value = Hauteur
        Appel(F, "NumPin_Click", F.numPinHauteur, EventArgs.Empty)
    End Sub

    ''' <summary>A click on pcbAriane at the lattice point X, Y.</summary>
    Private Shared Sub Clic(F As Global.Ariane.frmAriane, X As Double, Y As Double)
        Dim P = CType(Appel(F, "Ecran", X, Y), PointF)
        Appel(F, "PcbAriane_MouseDown", F.pcbAriane, New MouseEventArgs(MouseButtons.Left, 1, CInt(P.X), CInt(P.Y), 0))
    End Sub

    ''' <summary>The 3 leads 4 bights Turk's head, pin to pin on a board 8 wide and 3 high.</summary>
    Private Shared ReadOnly TeteDeTurc(,) As Integer = {{0, 0}, {3, 3}, {6, 0}, {1, 3}, {4, 0}, {7, 3}, {2, 0}, {5, 3}, {0, 0}}

    Private Shared Sub TraceTeteDeTurc(F As Global.Ariane.frmAriane)
        Tableau(F, 8, 3, 2, 1)
        F.chkPinTracage.Checked = True
        For i As Integer = 0 To TeteDeTurc.GetUpperBound(0)
            Clic(F, TeteDeTurc(i, 0), TeteDeTurc(i, 1))
        Next
    End Sub

    Private Shared Function Codes(Code As Integer) As Integer
        Return ZTC(0).Cadre.Cast(Of Integer).Count(Function(c) c = Code)
    End Function

    Private Shared Sub Retour(F As Global.Ariane.frmAriane)
        F.chkPinTracage.Checked = False
        F.rad1.PerformClick()
        If ZTR(0).TypNoeud <> 1 Then F.radType1.PerformClick()
    End Sub

    <Fact>
    Public Sub LeTableauSuitSesCompteurs()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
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
                     Finally
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub UnClicPoseUnePin()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
                         Tableau(F, 8, 3, 2, 1)
                         Clic(F, 4, 2)
                         Clic(F, 9.5, 1)
                         Clic(F, 2, -1)
                         Assert.Equal(230, ZTC(0).Cadre(41, 20))
                         Assert.Equal(1, Codes(230))
                         ' The right edge is the left edge: the board goes round the cylinder.
                         Clic(F, 8, 1)
                         Assert.Equal(230, ZTC(0).Cadre(1, 10))
                     Finally
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub UnBrinTraceDePinEnPinSeFermeASonDepart()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
                         TraceTeteDeTurc(F)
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
                         Dim Image = CType(F.pcbAriane.Image, Bitmap)
                         Dim Milieu = CType(Appel(F, "Ecran", 1.5, 1.5), PointF)
                         Assert.Equal(Couleur(0).ToArgb(), Image.GetPixel(CInt(Milieu.X), CInt(Milieu.Y)).ToArgb())
                         ' Off a pin, the trace does not move; a click on the pin where it is ends a strand.
                         Clic(F, 1, 1)
                         Assert.Equal(9, ZTC(0).NumHP)
                         Clic(F, 3, 3) : Clic(F, 4, 0) : Clic(F, 4, 0)
                         Assert.Equal(2, ZTC(0).NbBrin)
                         Assert.Equal(220, ZTC(0).Cadre(41, 0))
                         Assert.Equal(0, ZTC(0).Sens)
                     Finally
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub LeChangementDeSensRepartDuDepart()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
                         Tableau(F, 8, 3, 2, 1)
                         F.chkPinTracage.Checked = True
                         Clic(F, 0, 0) : Clic(F, 3, 3) : Clic(F, 6, 0)
                         Assert.True(F.btnChgtSens.Visible)
                         F.btnChgtSens.PerformClick()
                         Assert.Equal(220, ZTC(0).Cadre(61, 0))
                         Assert.Equal(1, ZTC(0).X)
                         ' The other way round from the start, back to where the direction changed.
                         For Each P In {({5, 3}), ({2, 0}), ({7, 3}), ({4, 0}), ({1, 3}), ({6, 0})}
                             Clic(F, P(0), P(1))
                         Next
                         With ZTC(0)
                             Assert.Equal(9, .NumHP)
                             Assert.Equal({61, 31, 1, -29}, .RouteX.Take(4).ToArray())
                             Assert.Equal(61 - 24 * 10, .RouteX(8))
                             Assert.Equal(8, .NbDP)
                             Assert.Equal(0, .Sens)
                         End With
                     Finally
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub LEffacementVideLeTableau()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Try
                         TraceTeteDeTurc(F)
                         F.chkPinTracage.Checked = False
                         Clic(F, 2, 2)
                         F.btnRazPosePins.PerformClick()
                         Assert.Equal(0, Codes(230) + Codes(220))
                         Assert.Equal(8, Codes(205))
                         Assert.Equal(0, ZTC(0).NumHP)
                         Assert.Equal(0, ZTC(0).NbDP)
                         F.chkPinTracage.Checked = True
                         Clic(F, 2, 0)
                         Assert.Equal(1, ZTC(0).Strand)
                         Assert.Equal(21, ZTR(0).PoseMemoDepart(0, 0))
                     Finally
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub LEvaluationRefuseDeSauverLeTableau()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Dim Poursuite = ZTR(0).Poursuite
                     Try
                         TraceTeteDeTurc(F)
                         ZTR(0).Poursuite = 1
                         Dim Texte = Messages(Sub() F.btnPinSauve.PerformClick())
                         Assert.Contains("version d'évaluation", Texte)
                         Assert.Null(ZTI(0).FichierLong)
                     Finally
                         ZTR(0).Poursuite = Poursuite
                         Retour(F)
                     End Try
                 End Sub)
    End Sub

End Class
