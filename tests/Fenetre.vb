Imports System.Reflection
Imports System.Threading
Imports System.Collections.Concurrent

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test runs on one window thread, where the program is started once through its own
''' start (My.MyApplication). The settings go to a folder of the tests.
''' </summary>
Friend Module Fenetre

    Private ReadOnly Travaux As New BlockingCollection(Of Action)
    Private Fil As Thread
    Private Principale As Global.Ariane.frmAriane
    ''' <summary>What the window showed right after its start (later tests change it).</summary>
    Friend Depart As New Dictionary(Of String, Object)

    Friend Sub Executer(Travail As Action)
        If Fil Is Nothing Then
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "ariane-tests-" & Process.GetCurrentProcess().Id))
            Fil = New Thread(Sub()
                                 For Each t In Travaux.GetConsumingEnumerable()
                                     t()
                                 Next
                             End Sub)
            Fil.SetApartmentState(ApartmentState.STA)
            Fil.IsBackground = True
            Fil.Start()
            ' The windows are disposed before the runner ends: left to the finalizers, Mono's tool strips throw.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Executer(Sub()
                                                                              For Each Ouverte In Application.OpenForms.Cast(Of Form).ToList()
                                                                                  Ouverte.Dispose()
                                                                              Next
                                                                          End Sub)
        End If
        Dim Erreur As Exception = Nothing
        Dim Fini As New ManualResetEventSlim
        Travaux.Add(Sub()
                        Try
                            Travail()
                        Catch ex As Exception
                            Erreur = ex
                        Finally
                            Fini.Set()
                        End Try
                    End Sub)
        Fini.Wait()
        If Erreur IsNot Nothing Then Throw New Exception(Erreur.Message, Erreur)
    End Sub

    ''' <summary>The main window, started once as the program starts it.</summary>
    Friend Function FenetreAriane() As Global.Ariane.frmAriane
        If Principale Is Nothing Then
            Dim App As New Ariane.My.MyApplication
            GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(App, Nothing)
            Principale = Global.Ariane.My.MyProject.Forms.frmAriane
            ' Started without arguments, as a user starts it: the runner's own arguments are no knot file.
            GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Global.Ariane.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(New List(Of String)))
            Principale.Show()
            Attendre(200)
            Depart("Titre") = Principale.Text
            Depart("Croisements") = Principale.txtCroise.Text
            Depart("DP") = Principale.txtNbDP.Text
            Depart("Lignes") = Principale.lstResultat.Items.Count
            Depart("Image") = New Bitmap(Principale.pcbAriane.Image)
        End If
        Return Principale
    End Function

    Friend Sub Attendre(Millisecondes As Integer)
        Dim Fin = Date.Now.AddMilliseconds(Millisecondes)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Date.Now < Fin
    End Sub

    ''' <summary>
    ''' Runs Travail and answers every message box it opens (OK, or the button Reponse), each after
    ''' about Attente ms. Returns the texts shown, one line each.
    ''' </summary>
    Friend Function Messages(Travail As Action, Optional Reponse As DialogResult = DialogResult.OK, Optional Attente As Integer = 50) As String
        Dim Textes As New System.Text.StringBuilder
        Dim Minuteur As New Windows.Forms.Timer With {.Interval = Attente}
        AddHandler Minuteur.Tick, Sub()
                                      For Each F As Form In Application.OpenForms
                                          If F.GetType().Name = "MessageBoxForm" AndAlso F.Visible Then
                                              Textes.AppendLine(CStr(F.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(F)))
                                              F.DialogResult = Reponse
                                              Exit For
                                          End If
                                      Next
                                  End Sub
        Minuteur.Start()
        Try
            Travail()
            Attendre(100)
        Finally
            Minuteur.Stop()
        End Try
        Return Textes.ToString()
    End Function

    ''' <summary>
    ''' Runs Travail and answers the file dialog Boite with Fichier (Nothing: cancels it). Message boxes
    ''' it opens (e.g. the overwrite question) are answered Yes/OK. Returns their texts.
    ''' </summary>
    Friend Function Dialogue(Boite As FileDialog, Fichier As String, Travail As Action) As String
        Dim Minuteur As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Minuteur.Tick, Sub()
                                      Dim Forme = CType(GetType(CommonDialog).GetField("form", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Boite), Form)
                                      If Forme Is Nothing OrElse Not Forme.Visible Then Exit Sub
                                      Minuteur.Stop()
                                      If Fichier Is Nothing Then
                                          CType(GetType(FileDialog).GetField("cancelButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Boite), Button).PerformClick()
                                      Else
                                          CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Boite), ComboBox).Text = Fichier
                                          CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Boite), Button).PerformClick()
                                      End If
                                  End Sub
        Minuteur.Start()
        Try
            Return Messages(Travail, DialogResult.Yes)
        Finally
            Minuteur.Stop()
        End Try
    End Function

    ''' <summary>
    ''' Runs Travail with the desktop stand-ins (stubs/xdg-open, notepad.exe) writing to a journal of
    ''' their own; returns its lines once Nombre are there (5 s at the most).
    ''' </summary>
    Friend Function Ouvertures(Nombre As Integer, Travail As Action) As String()
        Dim Journal = Path.Combine(Path.GetTempPath(), "ariane-" & Guid.NewGuid().ToString("N") & ".log")
        Environment.SetEnvironmentVariable("ARIANE_JOURNAL", Journal)
        Try
            Travail()
            Dim Fin = Date.Now.AddSeconds(5)
            While (Not File.Exists(Journal) OrElse File.ReadAllLines(Journal).Length < Nombre) AndAlso Date.Now < Fin
                Attendre(50)
            End While
            Return If(File.Exists(Journal), File.ReadAllLines(Journal), {})
        Finally
            Environment.SetEnvironmentVariable("ARIANE_JOURNAL", Nothing)
            File.Delete(Journal)
        End Try
    End Function

    ''' <summary>Calls a private member of the form.</summary>
    Friend Function Appel(Objet As Object, Nom As String, ParamArray Arguments() As Object) As Object
        Return Objet.GetType().GetMethod(Nom, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Objet, Arguments)
    End Function

End Module
