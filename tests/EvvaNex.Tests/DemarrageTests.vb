Imports System.Windows.Forms

' The program starts to its main window.
Public Class DemarrageTests
    ''' <summary>
    ''' Runs Programme.Preparer before each test, as every test class here does.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
    End Sub

    <Fact>
    Public Sub Demarre_Moteur_Initialise_Et_Legendes_Francaises()
        Dim f As FormPrincipal = Programme.Fenetre
        ' After start-up, the session has a questionnaire, config.ini and the Avatars temporary
        ' folder exist, and the menu caption is resolved text, since an unknown message id would
        ' show as "[id]".
        Assert.NotNull(Programme.MOTEUR.SEANCE.QUESTIONNAIRE)
        Assert.True(File.Exists(CL_Variables.Chemin_Application & "config.ini"))
        Assert.True(Directory.Exists(CL_Variables.Chemin_Temporaire & "Avatars\"))
        Assert.Equal(CL_LANGUAGE.MSG(20600), f.MENU_APPLICATION.Text)
        Assert.DoesNotContain("[", f.MENU_APPLICATION.Text)
        Assert.Equal("EvvaNex 2023      (v23.0320.1)", f.Text)
        Assert.True(f.Obj_Timer_Synchro.Enabled)
    End Sub

    ' Each main-menu item that opens a screen opens it with no exception, and it closes again.
    <Fact>
    Public Sub Menus_Ouvrent_Leur_Ecran_Sans_Exception()
        Dim f As FormPrincipal = Programme.Fenetre
        ' With Utilisateur_Unique set to False, the test waits until MENU_GROUPE_GERER is enabled
        ' before it clicks any item.
        CL_Variables.Utilisateur_Unique = False
        Programme.Attendre(Function() f.MENU_GROUPE_GERER.Enabled)
        Dim Erreurs As New List(Of String)
        ' Exceptions raised on the UI thread during the clicks are collected through
        ' Application.ThreadException instead of ending the run, and are checked once at the end.
        Dim h As New Threading.ThreadExceptionEventHandler(Sub(s, e) Erreurs.Add(e.Exception.ToString()))
        AddHandler Application.ThreadException, h
        Try
            For Each m As ToolStripMenuItem In {f.MENU_APPLICATION_MATERIELS_CONFIGURER_USB, f.MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE,
                    f.MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION, f.MENU_APPLICATION_PARAMETRES, f.MENU_SEANCE_RECUPERATION,
                    f.MENU_GROUPE_GERER, f.MENU_QUESTION_CHARGER, f.MENU_QUESTION_IMPORTER, f.MENU_PROFIL_GERER, f.MENU_RAPPORT_CONSULTER,
                    f.MENU_CLOUD_SE_CONNECTER, f.MENU_AIDE_VERSION_AUTONOME, f.MENU_AIDE_APROPOS}
                ' Each listed item must bring up at least one dialog, and the item name serves as
                ' the failure message.
                Assert.True(Programme.Avec_Dialogues(Sub() m.PerformClick()).Count > 0, m.Name)
            Next
            ' These two items are clicked directly; the FormRemoteVirtuel and FormLogs windows are
            ' then found in OpenForms and closed, and First throws if either one did not open.
            f.MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.PerformClick()
            f.MENU_AIDE_JOURNAL.PerformClick()
            For Each t As Type In {GetType(FormRemoteVirtuel), GetType(FormLogs)}
                Application.OpenForms.Cast(Of Form)().First(Function(o) o.GetType() Is t).Close()
            Next
        Finally
            ' Removed in Finally so the handler does not outlive this test.
            RemoveHandler Application.ThreadException, h
        End Try
        Assert.Empty(Erreurs)
        ' Only the main window may still be visible at the end.
        Assert.Equal({f}, Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible))
    End Sub
End Class
