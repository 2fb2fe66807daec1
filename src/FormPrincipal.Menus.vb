' Menu handlers for the main form. Most of them open a modal dialog built around the shared MOTEUR
' object, flip a flag in CL_Variables, or pass the action on to the session, questionnaire, group
' or profile objects under MOTEUR.SEANCE. The twelve recent-file items all go through
' _Charger_Recents. It takes the file path from the item's caption, stores the folder and file
' name in CL_Variables, and then calls the matching loader, which reads those variables. Several
' handlers open files or server pages with Process.Start and report failures in message boxes
' whose text comes from CL_LANGUAGE.
#Region "Imports"

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO

#End Region

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

#Region "Déclarations"

    'Requise par le Concepteur Windows Form

#End Region

#Region "Chargement du formulaire"

    ' Lorsque le formulaire est lancé 
    Private Sub FormPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The cloud menu is made visible each time the form loads, whatever state the designer
        ' left it in.
        MENU_CLOUD.Visible = True
    End Sub

#End Region

#Region "Evenement des menus"

    ''' <summary>
    ''' Linear search of the shared question list. It returns the first item whose Id matches, so if
    ''' Ids are duplicated the earliest one wins, and it returns Nothing when no item matches or the
    ''' list is empty.
    ''' </summary>
    Public Function _ID_Quiz(ByVal _id As Integer) As CL_QUIZ
        For Each Q_Data As CL_QUIZ In CL_Questionnaire.Liste_Questions

            If (Q_Data.Id = _id) Then
                Return Q_Data
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Shared loader for every recent-file menu item. The sender must be a ToolStripMenuItem whose
    ''' caption is a numbered prefix followed by a full path, and _type chooses which set of
    ''' CL_Variables is filled and which loader runs.
    ''' </summary>
    Private Sub _Charger_Recents(ByVal _type As _REC, ByVal sender As Object)

        Dim _Chemin As String

        _Chemin = CType(sender, ToolStripMenuItem).Text
        ' Removes the numbering prefix from the caption. For example, "2. C:\Data\a.xml" splits on
        ' ". " into the first piece "2", so "2. " is replaced with nothing and "C:\Data\a.xml" is
        ' left after trimming.
        _Chemin = Trim(Replace(_Chemin, Split(_Chemin, ". ").First & ". ", ""))

        ' A recent entry can point to a file that has since been moved or deleted. That case is
        ' caught here and reported with the path instead of being passed on to a loader.
        If (IO.File.Exists(_Chemin)) Then

            Select Case _type

                Case _REC.SEANCE
                    ' The file name is the text after the last backslash ("a.xml"), and the folder
                    ' is everything up to and including that backslash ("C:\Data\"). Both are set
                    ' before the load call because the loader reads them.
                    CL_Variables.Seance_NomFichier = Split(_Chemin, "\").Last
                    CL_Variables.Seance_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))
                    MOTEUR.SEANCE.Charger_Fichier()

                Case _REC.QUESTIONNAIRE
                    CL_Variables.Questionnaire_NomFichier = Split(_Chemin, "\").Last
                    CL_Variables.Questionnaire_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))
                    MOTEUR.SEANCE.QUESTIONNAIRE.Lecture_Fichier_Questionnaire(False)

                Case _REC.GROUPE
                    CL_Variables.Groupe_NomFichier = Split(_Chemin, "\").Last
                    CL_Variables.Groupe_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))
                    MOTEUR.SEANCE.GROUPE.Charger_Fichier()

                Case _REC.PROFIL
                    CL_Variables.Profil_NomFichier = Split(_Chemin, "\").Last
                    CL_Variables.Profil_Chemin = Strings.Left(_Chemin, InStrRev(_Chemin, "\"))
                    ' The profile loader gets an empty name here, unlike the default-profile
                    ' handler further down, which passes an explicit file name.
                    CL_SEANCE.PROFILS._Charger_Fichier("")


            End Select

        Else
            ' The missing file's full path is appended on a new line under the localized warning.
            MsgBox(CL_LANGUAGE.MSG(20663) & vbLf & _Chemin, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
        End If

    End Sub

    ''' <summary>
    ''' Each of the three session slots passes its own menu item as sender, so the path comes from
    ''' the caption of the item that was clicked.
    ''' </summary>
    Private Sub MENU_RECENTS_SEANCES1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_SEANCES1.Click
        _Charger_Recents(_REC.SEANCE, sender)
    End Sub

    Private Sub MENU_RECENTS_SEANCES2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_SEANCES2.Click
        _Charger_Recents(_REC.SEANCE, sender)
    End Sub

    Private Sub MENU_RECENTS_SEANCES3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_SEANCES3.Click
        _Charger_Recents(_REC.SEANCE, sender)
    End Sub

    Private Sub MENU_RECENTS_GROUPES1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_GROUPES1.Click
        _Charger_Recents(_REC.GROUPE, sender)
    End Sub

    Private Sub MENU_RECENTS_GROUPES2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_GROUPES2.Click
        _Charger_Recents(_REC.GROUPE, sender)
    End Sub

    Private Sub MENU_RECENTS_GROUPES3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_GROUPES3.Click
        _Charger_Recents(_REC.GROUPE, sender)
    End Sub

    Private Sub MENU_RECENTS_QUESTIONNAIRES1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_QUESTIONNAIRES1.Click
        _Charger_Recents(_REC.QUESTIONNAIRE, sender)
    End Sub

    Private Sub MENU_RECENTS_QUESTIONNAIRES2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_QUESTIONNAIRES2.Click
        _Charger_Recents(_REC.QUESTIONNAIRE, sender)
    End Sub

    Private Sub MENU_RECENTS_QUESTIONNAIRES3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_QUESTIONNAIRES3.Click
        _Charger_Recents(_REC.QUESTIONNAIRE, sender)
    End Sub

    Private Sub MENU_RECENTS_PROFILS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_PROFILS1.Click
        _Charger_Recents(_REC.PROFIL, sender)
    End Sub

    Private Sub MENU_RECENTS_PROFILS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_PROFILS2.Click
        _Charger_Recents(_REC.PROFIL, sender)
    End Sub

    Private Sub MENU_RECENTS_PROFILS3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RECENTS_PROFILS3.Click
        _Charger_Recents(_REC.PROFIL, sender)
    End Sub

    ''' <summary>
    ''' This sub has no Handles clause, so this declaration does not attach it to any menu event.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MOTEUR.MOTEUR2D._Dessiner_Etoile_Test()
    End Sub

    Private Sub FormPrincipal_StyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.StyleChanged

    End Sub

    Private Sub FormPrincipal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Click
        ' ShowDialog blocks until the dialog closes. A form shown modally is not disposed when it
        ' closes, so Dispose is called right after; the same pattern is used for every dialog in
        ' this file.
        Dim Frm As New FormConfigTel(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION.Click
        Dim Frm As New FormRemoteCalibrage(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub MENU_SEANCE_RECUPERATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_SEANCE_RECUPERATION.Click
        Dim Frm As New FormSeanceRecup(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub MENU_GROUPE_UNIQUE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_GROUPE_UNIQUE.Click
        ' Flips the single-user setting in memory and writes it to the configuration file at once
        ' as "1" or "0" under section PROGRAMME, key UTILISATEUR_UNIQUE, so the choice persists.
        CL_Variables.Utilisateur_Unique = Not CL_Variables.Utilisateur_Unique
        CL_INI.ECRIRE("PROGRAMME", "UTILISATEUR_UNIQUE", CStr(IIf(CL_Variables.Utilisateur_Unique, "1", "0")))
    End Sub

    Private Sub MENU_AIDE_VERSION_AUTONOME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_AIDE_VERSION_AUTONOME.Click
        Dim FBD As FolderBrowserDialog
        Dim Resultat As MsgBoxResult

        ' Only a Yes answer goes on. No and Cancel both leave without doing anything.
        Resultat = MsgBox(CL_LANGUAGE.MSG(22727), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22740))

        If (Resultat = MsgBoxResult.Yes) Then
            FBD = New FolderBrowserDialog
            ' The Using block disposes the folder dialog on every exit path, including the early
            ' Exit Sub when the user cancels the folder choice.
            Using FBD
            FBD.Description = CL_LANGUAGE.MSG(22728)
            FBD.ShowNewFolderButton = True
            If (FBD.ShowDialog() <> DialogResult.OK) Then
                Exit Sub
            End If
            Try

                ' Copies the application's startup folder into the chosen folder, overwriting
                ' files that already exist. The current configuration file is then copied next to
                ' it under the fixed name config.ini.
                My.Computer.FileSystem.CopyDirectory(Replace(System.Windows.Forms.Application.StartupPath & "\", "\\", ""), Replace(FBD.SelectedPath & "\", "\\", "\"), True)
                My.Computer.FileSystem.CopyFile(CL_INI.Nom_Fichier_Configuration, Replace(FBD.SelectedPath & "\", "\\", "\") & "config.ini", True)

            Catch EX As Exception
                ' Any copy failure, such as access denied or a locked file, ends up here and is
                ' shown with the exception text. Files copied before the failure are left in
                ' place.
                MsgBox(CL_LANGUAGE.MSG(22729) & EX.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22740))

            End Try
            End Using
        End If


    End Sub

    Private Sub MENU_AIDE_ACTIVATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _LICENCE As String

        ' Gets the machine's licence key and sends it over the open serial port as one line
        ' prefixed with "&ID+:". Nothing is sent when the key is Nothing or the port is closed.
        _LICENCE = HardwareId.KEY_LICENCE()

        Try
            If _LICENCE IsNot Nothing And _CL_PortSerie.serialPort.IsOpen Then
                _CL_PortSerie.serialPort.WriteLine("&ID+:" & _LICENCE)
            End If
        Catch ex As Exception
            ' Errors from the serial write are only printed to the debug output. The user sees
            ' nothing.
            Debug.Print("Erreur")
        End Try

    End Sub

    Private Sub MENU_RAPPORT_CONSULTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_RAPPORT_CONSULTER.Click


        ' Opens the most recent report with the program associated with its file type. The path is
        ' trimmed before both the existence check and the launch.
        Debug.Print("/!\ FICHIER RAPPORT : " & _CL_RAPPORT.Dernier_Fichier_Rapport)

        Try
            If (System.IO.File.Exists(Trim(_CL_RAPPORT.Dernier_Fichier_Rapport))) Then
                Process.Start(Trim(_CL_RAPPORT.Dernier_Fichier_Rapport))
            Else
                ' When the file does not exist, two cases get different messages. An empty path
                ' means no report has been produced yet. Otherwise the missing path replaces the
                ' %%1 marker in the message text.
                If (Trim(_CL_RAPPORT.Dernier_Fichier_Rapport) = "") Then
                    MsgBox(CL_LANGUAGE.MSG(22730), MsgBoxStyle.Information, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22741))
                Else
                    MsgBox(Replace(CL_LANGUAGE.MSG(22731), "%%1", _CL_RAPPORT.Dernier_Fichier_Rapport), MsgBoxStyle.Information, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22741))
                End If

            End If
        Catch ex As Exception
            ' Launch failures show the path through the same %%1 replacement, followed by the
            ' exception message.
            MsgBox(Replace(CL_LANGUAGE.MSG(22732), "%%1", _CL_RAPPORT.Dernier_Fichier_Rapport) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22741))

        End Try



    End Sub

    Private Sub MENU_PROFIL_DEFAUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_PROFIL_DEFAUT.Click
        ' Saves the current profile under the fixed name defaut.profil.xml. The handler just below
        ' reloads that same name, so the two names must stay identical.
        CL_SEANCE.PROFILS._Enregistrer_Fichier("defaut.profil.xml", False)
    End Sub

    Private Sub MENU_PROFIL_APPLIQUER_DEFAUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_PROFIL_APPLIQUER_DEFAUT.Click
        CL_SEANCE.PROFILS._Charger_Fichier("defaut.profil.xml")
    End Sub

    Private Sub MENU_SEANCE_TERMINER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_SEANCE_TERMINER.Click
        MOTEUR.SEANCE.NAVIGATION._ACTION_Terminer()
    End Sub

#Region "Action sur les menus du Cloud"

    Private Sub MENU_CLOUD_ENVOYER_QUESTIONNAIRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Click


        MOTEUR.CLOUD.Transfert_Questionnaire()


    End Sub

    Private Sub MENU_CLOUD_GERER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_GERER.Click
        Dim Frm As New FormCloud(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub TestToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MENU_CLOUD_SE_CONNECTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_SE_CONNECTER.Click
        Dim Frm As New FormConnect(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub MENU_CLOUD_GERER_LICENCES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_GERER_LICENCES.Click
        Dim Frm As New FormCloud_Licences(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' After moving on, the shared CL_MOTEUR2D.BACKBUFFER_OK flag is cleared. The context-menu
    ''' handlers below repeat this same pair of calls for next and previous, so a change to one pair
    ''' should be made to the other as well.
    ''' </summary>
    Private Sub MENU_SEANCE_QUESTION_SUIVANTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_SEANCE_QUESTION_SUIVANTE.Click
        MOTEUR.SEANCE.NAVIGATION.Passer_A_La_Suite(True)
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    Private Sub MENU_SEANCE_QUESTION_PRECEDENTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_SEANCE_QUESTION_PRECEDENTE.Click
        MOTEUR.SEANCE.QUESTIONNAIRE.Passer_Question_Précédente()
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    Private Sub MENU_CLOUD_ACCEDER_MOBILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_ACCEDER_MOBILE.Click
        Try
            ' Opens the server address held in CL_CLOUD. Any failure is written to the log under
            ' the CLOUD category and also shown to the user.
            Process.Start(CL_CLOUD.HTTP_SERVEUR)
        Catch ex As Exception
            CL_Outils.LOGS_ADD("Accéder à la plateforme mobile impossible. Erreur : " & ex.Message, "CLOUD")
            MsgBox("Impossible d'acceder à la plategorme mobile. " & vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)


        End Try
    End Sub

    Private Sub CréerUnNouveauQuestionnaireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CréerUnNouveauQuestionnaireToolStripMenuItem.Click
        ' Asks for confirmation only when questions are already loaded. Any answer other than Yes
        ' keeps the current questionnaire untouched.
        If (CL_Questionnaire.Liste_Questions.Count > 0) Then
            If Not (MsgBox("Un questionnaire est actuellement en cours, cette opération va effacer tout le contenu.Etes vous sur de vouloir continuer ?", MsgBoxStyle.YesNoCancel, "Créer un nouveau questionnaire") = MsgBoxResult.Yes) Then

                Exit Sub
            End If
        End If
        MOTEUR.SEANCE.Nouveau_Questionnaire()
        ' The modification flag stays True for exactly as long as the modal quiz editor is open.
        ' It is set before ShowDialog and cleared after the form is disposed.
        CL_Variables.Var_Modification = True
        Dim Frm As New FormQuiz(MOTEUR)
        Frm.ShowDialog()
        Frm.Dispose()
        CL_Variables.Var_Modification = False

    End Sub

    Private Sub FormPrincipal_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

    End Sub

    Private Sub MENU_AIDE_LIGNE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_AIDE_LIGNE.Click
        Try
            Process.Start("http://support.example")
        Catch ex As Exception
            CL_Outils.LOGS_ADD("Accéder au support en ligne impossible. Erreur : " & ex.Message, "CLOUD")
            MsgBox("Impossible d'acceder au support en ligne. " & vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)


        End Try

    End Sub

    Private Sub MENU_CLOUD_ENVOYER_RAPPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_ENVOYER_RAPPORT.Click

    End Sub

    Private Sub FormPrincipal_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RightToLeftChanged

    End Sub

    Private Sub Obj_Menu_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Obj_Menu.ItemClicked

    End Sub

    Private Sub AfficherCacherCeMenuToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles AfficherCacherCeMenuToolStripMenuItem.Click
        ' Only flips the shared flags. Whatever reads CL_Variables applies the actual menu
        ' visibility or full-screen change.
        CL_Variables.VAR_Menu_Visible = Not CL_Variables.VAR_Menu_Visible
    End Sub

    Private Sub PleinÉcranToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PleinÉcranToolStripMenuItem.Click
        CL_Variables.VAR_Plein_Ecran = Not CL_Variables.VAR_Plein_Ecran
    End Sub

    Private Sub DémarrerLaSéanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DémarrerLaSéanceToolStripMenuItem.Click
        MOTEUR.SEANCE.NAVIGATION.Démarrer()
    End Sub

    Private Sub MettreEnPauseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MettreEnPauseToolStripMenuItem.Click
        MOTEUR.SEANCE.NAVIGATION.ACTION_Pause()
    End Sub

    Private Sub MettreFinÀLaSéanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MettreFinÀLaSéanceToolStripMenuItem.Click
        MOTEUR.SEANCE.NAVIGATION._ACTION_Terminer()
    End Sub

    Private Sub AbandonnerLaSéanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbandonnerLaSéanceToolStripMenuItem.Click
        ' After abandoning, the menu is shown again and full screen is turned off, whatever state
        ' they were in before.
        MOTEUR.SEANCE.NAVIGATION.ACTION_Abandonner()
        CL_Variables.VAR_Menu_Visible = True
        CL_Variables.VAR_Plein_Ecran = False
    End Sub

    Private Sub PasserÀLaQuestionSuivanteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasserÀLaQuestionSuivanteToolStripMenuItem.Click
        MOTEUR.SEANCE.NAVIGATION.Passer_A_La_Suite(True)
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    Private Sub RevenirÀLaQuestionPrécédenteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RevenirÀLaQuestionPrécédenteToolStripMenuItem.Click
        MOTEUR.SEANCE.QUESTIONNAIRE.Passer_Question_Précédente()
        CL_MOTEUR2D.BACKBUFFER_OK = False
    End Sub

    Private Sub VérifierLaPrésenceDerreursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CLOUD_VERIFIER_QUIZS.Click
        Try
            MsgBox("Cette opération est longue, veuillez patienter ...", MsgBoxStyle.Information, CL_Variables.Evvanex)
            ' The user is warned first because the check can take a while. The page address is
            ' built from the server address, the check page name, and the author id passed as
            ' query parameter a.
            Process.Start(CL_CLOUD.HTTP_SERVEUR & "\" & CL_CLOUD.HTTP_CHECK & "?a=" & CL_CLOUD.AUTEUR_ID)
        Catch ex As Exception
            CL_Outils.LOGS_ADD("Impossible, d'accéder à la page de vérification. Erreur : " & ex.Message, "CLOUD")
            MsgBox("Impossible d'acceder à la page de vérification " & vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try

    End Sub

#End Region

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Releases the designer-created components only on an explicit Dispose, not during
            ' finalization. The base Dispose runs in Finally so it happens even if releasing
            ' components throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
