''' <summary>
''' Checks that the main window, started once on the shared window thread, is visible, is the
''' project's default instance, and has the assembly version at the end of its title.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub LaFenetrePrincipaleSOuvreAvecSaVersion()
        Executer(Sub()
                     Dim F = FenetreAriane()
                     Assert.True(F.Visible)
                     Assert.Same(F, Global.Ariane.My.MyProject.Forms.frmAriane)
                     Assert.EndsWith(" - V" & GetType(Global.Ariane.frmAriane).Assembly.GetName().Version.ToString(), CStr(Depart("Titre")))
                 End Sub)
    End Sub

End Class
