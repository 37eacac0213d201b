' A licence dialog that works in two modes, chosen by the form's Tag. In request mode, the name,
' first name and email boxes are validated one by one, and each valid box ORs its own Tag into
' Indic; any edit clears that box's bit again. When Indic reaches 7, the OK handler stores the
' details and builds a request message, which it sends either as a mailto link or as a text file
' opened in Notepad. In code mode (Tag = 1), the stored details are shown read-only and the
' entered code is checked through ArianeDivers, whose state is then saved.
Imports System.IO
Imports System.ComponentModel
Imports System.Resources
Public Class frmArianeLicence
    ''' <summary>
    ''' Bitmask of the boxes that are currently valid, built from each box's Tag. The request is
    ''' only built when it equals 7.
    ''' </summary>
    Dim Indic As Integer
    Dim Licence As New ArianeDivers
    Dim MessageRessource As New Resources.ResourceManager("Ariane.MessageAriane", GetType(frmAriane).Assembly)

    Private Sub btnemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFichier.Click, btnemail.Click
        Dim mailto As String
        ' Code mode: the result of Verif(0, ...) goes into ZTR(0).SansModif, which decides below
        ' whether a second Verif and save run.
        If Me.Tag = 1 Then
            Configuration.LicenceCode = txtCode.Text
            Dim Texte As String = ""
            ZTR(0).SansModif = Licence.Verif(0, Texte)
        Else
            ' If not every box is valid, nothing is sent or stored, but the save and close below
            ' still run.
            If Indic = 7 Then
                If sender.name = "btnemail" Then
                    mailto = "mailto:licences@mail.example?subject=Demande de licence Ariane"
                    ' The mailto body uses %0A as its URL-encoded line break, while the file
                    ' version below uses vbCrLf.
                    mailto = mailto & "&body=" & MessageRessource.GetString("Message27") & "%0A" & MessageRessource.GetString("Message28") & My.Computer.Name & "%0A" & MessageRessource.GetString("Message29") & My.User.Name & "%0A" & MessageRessource.GetString("Message30") & txtNom.Text & "%0A" & MessageRessource.GetString("Message31") & txtPrenom.Text & "%0A" & MessageRessource.GetString("Message32") & txtMail.Text
                Else
                    mailto = MessageRessource.GetString("Message27") & vbCrLf & MessageRessource.GetString("Message28") & My.Computer.Name & vbCrLf & MessageRessource.GetString("Message29") & My.User.Name & vbCrLf & MessageRessource.GetString("Message30") & txtNom.Text & vbCrLf & MessageRessource.GetString("Message31") & txtPrenom.Text & vbCrLf & MessageRessource.GetString("Message32") & txtMail.Text
                End If
                Configuration.LicenceNom = txtNom.Text.Trim
                Configuration.LicencePrenom = txtPrenom.Text.Trim
                Configuration.LicenceEmail = txtMail.Text.Trim
                ' Tag 1 on the menu item marks that a request was made; the "raz" code in
                ' txtCode_Validating sets it back to 0.
                frmAriane.DemandeToolStripMenuItem.Tag = 1
                frmAriane.DemandeToolStripMenuItem.Text = MessageRessource.GetString("Message33")
                ' Failures opening the mail client or writing the file are silently ignored, and
                ' the details already stored in Configuration are kept.
                Try
                    If sender.name = "btnemail" Then
                        frmAriane.OuvertureBureau(mailto)
                    Else
                        ' FileMode.Create overwrites any earlier request file.
                        Dim fs As New FileStream(My.Application.Info.DirectoryPath & "\Ariane email.txt", FileMode.Create, FileAccess.Write)
                        Dim sWrt As New StreamWriter(fs)
                        sWrt.WriteLine(mailto)
                        sWrt.WriteLine()
                        sWrt.Close()
                        ' The path is wrapped in quotes because the file name contains a space.
                        Process.Start("notepad.exe", """" & Path.Combine(My.Application.Info.DirectoryPath, "Ariane email.txt") & """")


                    End If
                Catch ex As Exception
                End Try
            End If
        End If
        ' SerialSauve runs on every path through this handler, even when nothing was validated.
        Licence.SerialSauve()

        ' In request mode, SansModif keeps whatever value it held before this click.
        If ZTR(0).SansModif Then
            Licence.Verif(1, Configuration.Ctrl)
            Licence.SerialSauve()
        End If


        Me.Close()
        ZTR(0).DebutThread = 1
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Code mode locks the detail boxes and turns the single button into OK.
    ''' </summary>
    Private Sub frmDrariVexBuilderLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Tag = 1 Then
            txtNom.Text = Configuration.LicenceNom
            txtPrenom.Text = Configuration.LicencePrenom
            txtMail.Text = Configuration.LicenceEmail
            txtCode.Text = Configuration.LicenceCode.Trim

            txtNom.Enabled = False
            txtPrenom.Enabled = False
            txtMail.Enabled = False
            btnFichier.Enabled = False
            btnemail.Text = "OK"
            lblCode.Visible = True
            txtCode.Visible = True
            ' The group caption for this mode is stored in the group's Tag.
            grpLicence.Text = grpLicence.Tag
        End If
    End Sub

    ''' <summary>
    ''' Shared by the name and first-name boxes, each of which needs at least 3 characters.
    ''' </summary>
    Private Sub txtNom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNom.Validating, txtPrenom.Validating
        If sender.Text.Length < 3 Then
            ErrorProvider.SetError(sender, MessageRessource.GetString("Message39"))
            Beep()
        Else
            ErrorProvider.Clear()
            Indic = (Indic Or sender.Tag)
        End If
    End Sub

    ''' <summary>
    ''' The email must be at least 9 characters long, contain "@", and have a "." at or after the
    ''' "@". For example, "abc@defgh" has 9 characters and "@" at position 4, but no dot, so it gets
    ''' Message38.
    ''' </summary>
    Private Sub txtMail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMail.Validating
        Dim Indic2 As Integer
        Indic2 = InStr(sender.text, "@")
        If txtMail.Text.Length < 9 Then
            ErrorProvider.SetError(sender, MessageRessource.GetString("Message36"))
        ElseIf InStr(txtMail.Text, "@") = 0 Then
            ErrorProvider.SetError(sender, MessageRessource.GetString("Message37"))
        ElseIf InStr(Indic2, txtMail.Text, ".") = 0 Then
            ErrorProvider.SetError(sender, MessageRessource.GetString("Message38"))
        Else
            Indic = (Indic Or sender.Tag)
            Exit Sub
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' The "raz" code wipes every stored licence detail, resets the menu item and disables the two
    ''' stacking controls.
    ''' </summary>
    Private Sub txtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCode.Validating
        If txtCode.Text = "raz" Then
            Configuration.LicenceNom = ""
            Configuration.LicencePrenom = ""
            Configuration.LicenceEmail = ""
            Configuration.LicenceCode = ""
            frmAriane.DemandeToolStripMenuItem.Tag = 0
            frmAriane.DemandeToolStripMenuItem.Text = MessageRessource.GetString("Message34")
            frmAriane.numEmpilementBas.Enabled = False
            frmAriane.numEmpilementHaut.Enabled = False
            ' Fermer le formulaire valide de nouveau ses boîtes : vidée, celle-ci ne relance pas la remise à
            ' zéro. La fermeture attend la fin de l'événement en cours (le clic qui a validé la boîte).
            txtCode.Text = ""
            ' Closing is deferred until the current event has finished.
            BeginInvoke(New Action(Sub() Cancel_Click(sender, e)))
            Licence.SerialSauve()
            Licence.Verif(1, Configuration.Ctrl)
            Licence.SerialSauve()
        End If
        ' A licence code needs at least 10 characters.
        If txtCode.Text.Length < 10 Then
            ErrorProvider.SetError(txtCode, MessageRessource.GetString("Message35"))
            Beep()
        Else
            Indic = (Indic Or sender.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Any edit removes that box's bit from Indic and clears every error mark.
    ''' </summary>
    Private Sub txtNom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNom.TextChanged, txtPrenom.TextChanged, txtCode.TextChanged, txtMail.TextChanged
        Indic = (Indic And Not sender.Tag)
        ErrorProvider.Clear()
    End Sub

    Private Sub imgPayPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgPayPal.Click
        Try
            ' The page is opened through frmAriane.OuvertureBureau; a failure only shows a
            ' message.
            frmAriane.OuvertureBureau("https://www.paypal.fr")
        Catch ex As Exception
            MsgBox("Erreur au lancement de votre navigateur")
        End Try
    End Sub

    Private Sub lbl2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl2.LinkClicked
        Try
            ' The link label's own text is used as the address to open.
            frmAriane.OuvertureBureau(lbl2.Text)
        Catch ex As Exception
            MsgBox("Erreur au lancement de votre navigateur")
        End Try
    End Sub
End Class
