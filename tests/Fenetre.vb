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
    Private Principale As Ariane.frmAriane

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
            ' The windows are disposed on their thread before the domain unloads: under Mono, a
            ' tool strip finalized with its window still alive throws from the finalizer.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Executer(Sub()
                                                                             Dim Formes As New List(Of Form)
                                                                             For Each F As Form In Application.OpenForms : Formes.Add(F) : Next
                                                                             For Each F In Formes : F.Dispose() : Next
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
    Friend Function Ariane() As Ariane.frmAriane
        If Principale Is Nothing Then
            Dim App As New Ariane.My.MyApplication
            GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(App, Nothing)
            Principale = Global.Ariane.My.MyProject.Forms.frmAriane
            Principale.Show()
            Attendre(200)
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
    ''' Runs Travail and answers every message box it opens (OK, or the button Reponse).
    ''' Returns the texts shown, one line each.
    ''' </summary>
    Friend Function Messages(Travail As Action, Optional Reponse As DialogResult = DialogResult.OK) As String
        Dim Textes As New System.Text.StringBuilder
        Dim Minuteur As New Windows.Forms.Timer With {.Interval = 50}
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

    ''' <summary>Calls a private member of the form.</summary>
    Friend Function Appel(Objet As Object, Nom As String, ParamArray Arguments() As Object) As Object
        Return Objet.GetType().GetMethod(Nom, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Objet, Arguments)
    End Function

End Module
