' Issue [start]: the program starts to its main window.
Public Class DemarrageTests
    Public Sub New()
        Programme.Preparer()
    End Sub

    <Fact>
    Public Sub Demarre_Moteur_Initialise_Et_Legendes_Francaises()
        Dim f As FormPrincipal = Programme.Fenetre
        Assert.NotNull(Programme.MOTEUR.SEANCE.QUESTIONNAIRE)
        Assert.True(File.Exists(CL_Variables.Chemin_Application & "config.ini"))
        Assert.True(Directory.Exists(CL_Variables.Chemin_Temporaire & "Avatars\"))
        Assert.Equal(CL_LANGUAGE.MSG(20600), f.MENU_APPLICATION.Text)
        Assert.DoesNotContain("[", f.MENU_APPLICATION.Text)
        Assert.Equal("EvvaNex 2023      (v23.0320.1)", f.Text)
        Assert.True(f.Obj_Timer_Synchro.Enabled)
    End Sub
End Class
