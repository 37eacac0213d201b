Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading
Imports Ariane
Imports Ariane.ArianeDonnees

''' <summary>Licence, réglages, démarrage, minuteurs, Configuration, A propos et Quitter.</summary>
Public Class LicenceTests

    ''' <summary>
    ''' Reads the program's own MessageAriane resources, so expected texts follow the resource file
    ''' instead of being copied into the tests.
    ''' </summary>
    Private Shared ReadOnly Ressource As New Resources.ResourceManager("Ariane.MessageAriane", GetType(frmAriane).Assembly)

    Private Shared Function Msg(Numero As Integer) As String
        ' Resource keys are "Message" followed by the number, e.g. Msg(39) reads Message39.
        Return Ressource.GetString("Message" & Numero)
    End Function

    ''' <summary>
    ''' Tag picks the form's mode: 0 opens the request with its name fields, and 1 opens code entry
    ''' (code box shown, name box disabled). The 100 ms wait lets the form appear before its default
    ''' instance is returned.
    ''' </summary>
    Private Shared Function Licence(Tag As Integer) As frmArianeLicence
        Dim F = FenetreAriane()
        F.DemandeToolStripMenuItem.Tag = Tag
        Appel(F, "DemandeToolStripMenuItem_Click", F.DemandeToolStripMenuItem, EventArgs.Empty)
        Attendre(100)
        Return Global.Ariane.My.MyProject.Forms.frmArianeLicence
    End Function

    Private Shared Function Valider(L As frmArianeLicence, Boite As TextBox, Texte As String) As String
        ' Focus is put on the box first, as a user would, before the private Validating handler is
        ' called by reflection.
        Boite.Select()
        Boite.Text = Texte
        ' Any box other than txtMail or txtCode goes to txtNom_Validating, so txtPrenom is checked
        ' by that same handler.
        Appel(L, "txt" & If(Boite Is L.txtMail, "Mail", If(Boite Is L.txtCode, "Code", "Nom")) & "_Validating", Boite, New CancelEventArgs)
        ' A validation can close the form (the raz code does), so the error is read only while the
        ' form is not disposed.
        Return If(L.IsDisposed, "", L.ErrorProvider.GetError(Boite))
    End Function

    Private Shared Function Fil() As Thread
        ' NouveauThread is a private shared field of frmAriane that holds the program's background
        ' thread.
        Return GetType(frmAriane).GetField("NouveauThread", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
    End Function

    Private Shared Sub AttendreLeFil()
        Dim Fin = Date.Now.AddSeconds(3)
        ' Waits at most 3 s for that thread to end, pumping messages meanwhile, then 50 ms more
        ' for the last updates.
        Do While Fil.IsAlive And Date.Now < Fin : Attendre(20) : Loop
        Attendre(50)
    End Sub

    Private Shared Sub Noms()
        ' Fills the three licence fields of the shared Configuration, so code entry finds them
        ' already set.
        Configuration.LicenceNom = "Dupont" : Configuration.LicencePrenom = "Jean" : Configuration.LicenceEmail = "jean@dupont.fr"
    End Sub

    <Fact>
    Public Sub LeDemarrageDonneLaVersionDEvaluationEtLAccueilPartSeul()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' At start the program is in evaluation: Info 1, Reponse 0, Poursuite 1.
            Assert.Equal(1, ZTR(0).Info) : Assert.Equal(0, ZTR(0).Reponse) : Assert.Equal(1, ZTR(0).Poursuite)
            Dim Fin = Date.Now.AddSeconds(5)
            ' The start-up Timer must stop by itself within 5 s. After that the main layout panel
            ' is hidden and the licence label shows the text kept in its Tag.
            Do While F.Timer.Enabled And Date.Now < Fin : Attendre(50) : Loop
            Assert.False(F.Timer.Enabled)
            Assert.False(F.MainLayoutPanel.Visible)
            Assert.Equal(CStr(F.lblLicence.Tag), F.lblLicence.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub LeLabelDeLicenceSuitLEtat()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' Clearing the label first shows that Timer1_Tick writes it back from its Tag.
            F.lblLicence.Text = ""
            Appel(F, "Timer1_Tick", F.Timer1, EventArgs.Empty)
            Assert.Equal(CStr(F.lblLicence.Tag), F.lblLicence.Text)
            ' FinDuThreadEventHandler is called from another thread, as the background check would
            ' call it. The label is read only after that thread ends and messages have been
            ' pumped.
            Dim Autre As New Thread(Sub() Appel(F, "FinDuThreadEventHandler", "Version enregistrée : test", 1000))
            Autre.Start()
            Do While Autre.IsAlive : Attendre(20) : Loop
            Assert.Equal("Version enregistrée : test", F.lblLicence.Text)
            ' The registered text hides the Demo submenu.
            Assert.False(F.DemoToolStripMenuItem.Available)
            ' With Reponse 1, the tick stops Timer1 and leaves the label alone, and Verification
            ' returns 0 and clears Poursuite; the Finally puts back 0.
            ZTR(0).Reponse = 1
            Try
                Appel(F, "Timer1_Tick", F.Timer1, EventArgs.Empty)
                Assert.False(F.Timer1.Enabled)
                Assert.Equal("Version enregistrée : test", F.lblLicence.Text)
                Assert.Equal(0, Appel(F, "Verification"))
                Assert.Equal(0, ZTR(0).Poursuite)
            Finally
                ZTR(0).Reponse = 0
            End Try
            ' Back in evaluation, Verification sets Poursuite and Info to 1.
            Assert.Equal(0, Appel(F, "Verification"))
            Assert.Equal(1, ZTR(0).Poursuite) : Assert.Equal(1, ZTR(0).Info)
            ' The evaluation text brings back the Demo submenu and restarts Timer1.
            Appel(F, "FinDuThreadEventHandler", "Version d'évaluation", 6000)
            Assert.True(F.DemoToolStripMenuItem.Available) : Assert.True(F.Timer1.Enabled)
        End Sub)
    End Sub

    <Fact>
    Public Sub LeCodeEnregistreEstControleAuDemarrage()
        Executer(Sub()
            Dim F = FenetreAriane()
            Dim S As New ArianeDivers
            Configuration.LicenceCode = "ABCD-EFGH-IJKL-MNOP"
            ' The configuration is saved with this code, then Ctrl is changed so it no longer
            ' matches, and the start-up check leaves SansModif at 0.
            S.SerialSauve()
            Configuration.Ctrl = "autre"
            Appel(F, "DemarrageCtrlCode")
            Assert.Equal(0, ZTR(0).SansModif) : Assert.Equal(0, ZTR(0).Reponse)
            ' After Verif(1, …) on the current Ctrl, the same start-up check gives SansModif 1;
            ' Reponse stays 0 both times.
            S.Verif(1, Configuration.Ctrl)
            Appel(F, "DemarrageCtrlCode")
            Assert.Equal(1, ZTR(0).SansModif) : Assert.Equal(0, ZTR(0).Reponse)
            Assert.Equal(0, S.Verif(0, ""))
            Assert.Equal(0, S.EtatLicence())
            ' Clears the code so that later tests start without it.
            Configuration.LicenceCode = ""
        End Sub)
    End Sub

    <Fact>
    Public Sub LaDemandeControleChaqueChamp()
        Executer(Sub()
            Dim L = Licence(0)
            ' A two-letter name gets message 39 and a full name passes; an empty first name gets
            ' the same message.
            Assert.Equal(Msg(39), Valider(L, L.txtNom, "ab"))
            Assert.Equal("", Valider(L, L.txtNom, "Dupont"))
            Assert.Equal(Msg(39), Valider(L, L.txtPrenom, ""))
            Assert.Equal("", Valider(L, L.txtPrenom, "Jean"))
            ' Three mail errors have three messages: 36 for the short address, 37 when the @ is
            ' missing, 38 when there is no dot after the @. A full address passes.
            Assert.Equal(Msg(36), Valider(L, L.txtMail, "a@b.fr"))
            Assert.Equal(Msg(37), Valider(L, L.txtMail, "jeandupont.fr"))
            Assert.Equal(Msg(38), Valider(L, L.txtMail, "jean@dupont"))
            Assert.Equal("", Valider(L, L.txtMail, "jean@dupont.fr"))
            L.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub LeBoutonFichierEcritLaDemandeEtPasseALaSaisieDuCode()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' The request file is written beside the program's assembly. It is deleted first so
            ' the lines read come from this click.
            Dim Fichier = Path.Combine(Path.GetDirectoryName(GetType(frmAriane).Assembly.Location), "Ariane email.txt")
            File.Delete(Fichier)
            Dim L = Licence(0)
            Valider(L, L.txtNom, "Dupont") : Valider(L, L.txtPrenom, "Jean") : Valider(L, L.txtMail, "jean@dupont.fr")
            ' btnemail_Click serves both buttons: with btnFichier as sender it writes the file,
            ' and with btnemail it opens mail (next test).
            Appel(L, "btnemail_Click", L.btnFichier, EventArgs.Empty)
            Dim Lignes = File.ReadAllLines(Fichier)
            Assert.Equal(Msg(27), Lignes(0))
            Assert.Equal(Msg(28) & My.Computer.Name, Lignes(1))
            Assert.Equal(Msg(30) & "Dupont", Lignes(3))
            Assert.Equal(Msg(31) & "Jean", Lignes(4))
            Assert.Equal(Msg(32) & "jean@dupont.fr", Lignes(5))
            ' After the request, the menu shows message 33 with Tag 1, so its next opening is code
            ' entry. The form is closed and the names are saved in the configuration file.
            Assert.Equal(Msg(33), F.DemandeToolStripMenuItem.Text)
            Assert.Equal(1, CInt(F.DemandeToolStripMenuItem.Tag))
            Assert.True(L.IsDisposed)
            Assert.Equal("Dupont", ArianeDivers.SerialCharge().LicenceNom)
            ' DebutThread 1 leads Timer3 to start the background check. One tick stops Timer3, and
            ' the thread then leaves Reponse 0 and the evaluation text.
            Assert.Equal(1, ZTR(0).DebutThread)
            Appel(F, "Timer3_Tick", F.Timer3, EventArgs.Empty)
            Assert.False(F.Timer3.Enabled)
            AttendreLeFil()
            Assert.Equal(0, ZTR(0).Reponse)
            Assert.Equal("Version d'évaluation", F.lblLicence.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub LaDemandeParEmailPasseAuBureauAvecLesValeursTapees()
        Executer(Sub()
            FenetreAriane()
            Dim L = Licence(0)
            Valider(L, L.txtNom, "Dupont") : Valider(L, L.txtPrenom, "Jean") : Valider(L, L.txtMail, "jean@dupont.fr")
            ' The mail click opens a mailto link through the desktop opener, logged as a single
            ' line.
            Dim Lignes = Ouvertures(1, Sub() Appel(L, "btnemail_Click", L.btnemail, EventArgs.Empty))
            Assert.Single(Lignes)
            Assert.StartsWith("xdg-open mailto:", Lignes(0))
            ' The body's fields are joined by %0A, the URL-encoded line feed.
            Assert.Contains(Msg(30) & "Dupont%0A" & Msg(31) & "Jean%0A" & Msg(32) & "jean@dupont.fr", Lignes(0))
        End Sub)
    End Sub

    <Fact>
    Public Sub UnCodeSaisiEstRefuse()
        Executer(Sub()
            Dim F = FenetreAriane()
            Noms()
            Dim L = Licence(1)
            Assert.True(L.txtCode.Visible) : Assert.False(L.txtNom.Enabled)
            ' A code that is too short gets message 35.
            Assert.Equal(Msg(35), Valider(L, L.txtCode, "court"))
            L.txtCode.Text = "ABCD-EFGH-IJKL-MNOP"
            ' A well-formed but unknown code leaves SansModif at 0. After the timer and the thread
            ' run, the program stays in evaluation.
            Appel(L, "btnemail_Click", L.btnemail, EventArgs.Empty)
            Assert.Equal(0, ZTR(0).SansModif)
            Appel(F, "Timer3_Tick", F.Timer3, EventArgs.Empty)
            AttendreLeFil()
            Assert.Equal(0, ZTR(0).Reponse) : Assert.Equal(1, ZTR(0).Poursuite)
            Configuration.LicenceCode = ""
        End Sub)
    End Sub

    <Fact>
    Public Sub RazRemetLaDemandeAZero()
        Executer(Sub()
            Dim F = FenetreAriane()
            Noms()
            Dim L = Licence(1)
            ' Validating raz closes the form and wipes the names both in memory and in the saved
            ' configuration; the menu goes back to message 34 with Tag 0.
            Valider(L, L.txtCode, "raz")
            Attendre(100)
            Assert.True(L.IsDisposed)
            Assert.Equal("", Configuration.LicenceNom & Configuration.LicencePrenom & Configuration.LicenceEmail)
            Assert.Equal("", ArianeDivers.SerialCharge().LicenceNom)
            Assert.Equal(0, CInt(F.DemandeToolStripMenuItem.Tag))
            Assert.Equal(Msg(34), F.DemandeToolStripMenuItem.Text)
            ' Enables the two controls again so later tests can drive them.
            F.numEmpilementBas.Enabled = True : F.numEmpilementHaut.Enabled = True
        End Sub)
    End Sub

    <Fact>
    Public Sub LesNomsSurviventAUnRedemarrage()
        Executer(Sub()
            FenetreAriane()
            Noms()
            ' A throwaway instance saves the configuration; SerialCharge then reads the saved file
            ' back.
            Call New ArianeDivers().SerialSauve()
            Dim Relu = ArianeDivers.SerialCharge()
            Assert.Equal("Dupont Jean jean@dupont.fr", Relu.LicenceNom & " " & Relu.LicencePrenom & " " & Relu.LicenceEmail)
        End Sub)
    End Sub

    <Fact>
    Public Sub LEnregistrementEstRefuseEnEvaluation()
        Executer(Sub()
            Dim F = FenetreAriane()
            ' In evaluation, the save and JPEG buttons answer with message 52 instead of a dialog.
            ' GestionErreur shows the exception's message in a box, and the window stays open.
            Assert.Contains(Msg(52), Messages(Sub() Appel(F, "EnregistrerToolStripButton_Click", F.EnregistrerToolStripButton, EventArgs.Empty)))
            Assert.Contains(Msg(52), Messages(Sub() Appel(F, "JpgTool_Click", F.JpgTool, EventArgs.Empty)))
            Assert.Contains("Erreur de test", Messages(Sub() Appel(F, "GestionErreur", New Exception("Erreur de test"), 0, 0, 0, 0)))
            Assert.True(F.Visible)
        End Sub)
    End Sub

    <Fact>
    Public Sub LaConfigurationSertAuDemarrageSuivant()
        Executer(Sub()
            Dim F = FenetreAriane()
            Appel(F, "ConfigurationToolStripMenuItem_Click", F.ConfigurationToolStripMenuItem, EventArgs.Empty)
            Dim C = Global.Ariane.My.MyProject.Forms.frmArianeConfiguration
            ' The configuration window allows at most 12 for numEcartement.
            Assert.Equal(12, C.numEcartement.Maximum)
            C.numEmpilement.Value = 11
            ' OK saves the configuration and closes the window.
            Appel(C, "BtnOK_Click", C.btnOK, EventArgs.Empty)
            Assert.True(C.IsDisposed)
            Try
                ' Reading the file back replaces the shared Configuration, which a new window
                ' applies when it loads.
                Configuration = ArianeDivers.SerialCharge()
                Assert.Equal(11, Configuration.Empilement)
                ' Demarre 0 makes the new frmAriane run its Load as at program start, so it shows
                ' the saved 11.
                ZTR(0).Demarre = 0
                Dim Suivant As New frmAriane
                Suivant.Show() : Attendre(200)
                Assert.Equal(11, Suivant.numEmpilementBas.Value)
                Suivant.Close()
            Finally
                ' Puts back 9 and saves it, so later starts use the usual value.
                Configuration.Empilement = 9
                Call New ArianeDivers().SerialSauve()
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub AProposMontreLeNomEtLaVersion()
        Executer(Sub()
            Dim F = FenetreAriane()
            Appel(F, "AProposDArianeToolStripMenuItem_Click", F.AProposDArianeToolStripMenuItem, EventArgs.Empty)
            Dim A = Global.Ariane.My.MyProject.Forms.frmArianeAPropos
            Assert.True(A.Visible)
            Assert.Equal("Ariane", A.lblProduit.Text)
            ' The version label contains the assembly version.
            Assert.Contains(GetType(frmAriane).Assembly.GetName().Version.ToString(), A.lblVersion.Text)
            A.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub QuitterFermeLaFenetreEtSonFil()
        Executer(Sub()
            FenetreAriane()
            ' A second window of the program, started as the first was (Demarre 0 until its Load ends).
            ZTR(0).Demarre = 0
            Dim Autre As New frmAriane
            Autre.Show() : Attendre(200)
            ' The background thread is taken before quitting, so the test can check that quitting
            ' ends it.
            Dim Controle = Fil()
            ' Deleting the configuration file shows that quitting writes it again.
            File.Delete(ArianeDivers.FichierConfiguration())
            Appel(Autre, "QuitterToolMenu_Click", Autre.QuitterToolMenu, EventArgs.Empty)
            Assert.True(Autre.IsDisposed)
            Assert.False(Controle.IsAlive)
            Assert.True(File.Exists(ArianeDivers.FichierConfiguration()))
        End Sub)
    End Sub

End Class
