' Main window of the application: it turns menu choices into calls on the shared MOTEUR engine,
' and it keeps the menus and status bar in step with session, serial port and cloud state through
' a periodic timer. The constructor creates MOTEUR before any handler can run. Shown fills in the
' translated captions, initialises the engine and only then starts Obj_Timer_Synchro, so the tick
' never sees an uninitialised engine. Each tick calls _Mise_A_Jour_Interface, which reads global
' flags from CL_Variables, CL_SEANCE and CL_CLOUD and pushes them onto controls. Most handlers
' either forward to MOTEUR.SEANCE, NAVIGATION or RAPPORT, or open a dialog modally and dispose it.
' Quitting saves the INI settings, disposes the engine and ends the process.
Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Time of the last attempt to open the serial port. _Mise_A_Jour_Interface retries only once
    ''' TIMER() has moved more than 1 past this value, so a missing port is not hammered on every
    ''' tick.
    ''' </summary>
    Private Temporisation_Timer As Double = CL_Outils.TIMER()
    ''' <summary>
    ''' Makes the one-time lock-down for DesactiverRecepteur run only once per form lifetime,
    ''' although the flag stays True on every later tick.
    ''' </summary>
    Private cestFait As Boolean = False
    ''' <summary>
    ''' Time of the last refresh of the recent lists. Because it starts at Date.Now, the first
    ''' refresh comes about 20 seconds after the form is created, not on the first tick.
    ''' </summary>
    Private delais_raffraichir As Date = Date.Now

#Region "[ MENU APPLICATION ]"

    ''' <summary>
    ''' Closing the window takes the same path as the Quit menu. Because _QUITTER ends with End, the
    ''' normal form close never finishes, but the settings are saved either way.
    ''' </summary>
    Private Sub FormPrincipal_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _QUITTER()
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_APPLICATION_QUITTER.Click
        _QUITTER()
    End Sub

    ''' <summary>
    ''' The order matters: the INI settings are written before the engine is disposed, and End stops
    ''' execution at once with no further events. Any cleanup must therefore go before the End line.
    ''' </summary>
    Private Sub _QUITTER()

        CL_INI.ENREGISTRER()

        MOTEUR._Dispose()

        ' Lets pending window messages from the disposal run before End stops the process.
        Application.DoEvents()

        End

    End Sub

    ''' <summary>
    ''' Sets each menu and status caption from CL_LANGUAGE.MSG by numeric message id. A menu item
    ''' that is added later keeps its designer text unless a line is added here. It runs from Shown,
    ''' before the engine starts.
    ''' </summary>
    Private Sub Charger_Language()

        'MENU APPLICATION
        MENU_APPLICATION.Text = CL_LANGUAGE.MSG(20600)
        '-affciher menu
        MENU_APPLICATION_AFFICHER_MENU.Text = CL_LANGUAGE.MSG(20601)
        '-plein écran
        MENU_APPLICATION_PLEIN_ECRAN.Text = CL_LANGUAGE.MSG(20602)
        '-materiels
        MENU_APPLICATION_MATERIELS.Text = CL_LANGUAGE.MSG(20603)
        'configurer USB
        MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Text = CL_LANGUAGE.MSG(20604)
        'nouveau boitier
        MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.Text = CL_LANGUAGE.MSG(20605)
        'connexion
        MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Text = CL_LANGUAGE.MSG(20606)
        '-données
        MENU_APPLICATION_DONNEES.Text = CL_LANGUAGE.MSG(20609)
        'exporter
        MENU_APPLICATION_DONNEES_EXPORTER.Text = CL_LANGUAGE.MSG(20610)
        'importer
        MENU_APPLICATION_DONNEES_IMPORTER.Text = CL_LANGUAGE.MSG(20611)
        '-parametres
        MENU_APPLICATION_PARAMETRES.Text = CL_LANGUAGE.MSG(20612)
        '-quitter
        MENU_APPLICATION_QUITTER.Text = CL_LANGUAGE.MSG(20613)
        'recents
        MENU_RECENTS.Text = CL_LANGUAGE.MSG(20658)
        'dernieres seance
        MENU_RECENTS_SEANCES.Text = CL_LANGUAGE.MSG(20659)
        'derniers groupes
        MENU_RECENTS_GROUPES.Text = CL_LANGUAGE.MSG(20660)
        'derniers questionnaires
        MENU_RECENTS_QUESTIONNAIRES.Text = CL_LANGUAGE.MSG(20661)
        'derniers profils
        MENU_RECENTS_PROFILS.Text = CL_LANGUAGE.MSG(20662)

        'MENU SEANCE
        MENU_SEANCE.Text = CL_LANGUAGE.MSG(20614)
        'modifier formateur
        MENU_SEANCE_MODIFIER_FORMATEUR.Text = CL_LANGUAGE.MSG(20615)
        'nouvelle seance
        MENU_SEANCE_NOUVELLE.Text = CL_LANGUAGE.MSG(20616)
        'charger seance
        MENU_SEANCE_CHARGER.Text = CL_LANGUAGE.MSG(20617)
        'enregistrer seance
        MENU_SEANCE_ENREGISTRER.Text = CL_LANGUAGE.MSG(20618)
        'demarrer
        MENU_SEANCE_DEMARRER.Text = CL_LANGUAGE.MSG(20620)
        'pause
        MENU_SEANCE_PAUSE.Text = CL_LANGUAGE.MSG(20621)
        'abandonner
        MENU_SEANCE_ABANDONNER.Text = CL_LANGUAGE.MSG(20622)
        ' The recovery item is captioned here but disabled later in _Mise_A_Jour_Interface when
        ' DesactiverRecepteur is set.
        MENU_SEANCE_RECUPERATION.Text = CL_LANGUAGE.MSG(20664)


        'MENU GROUPE
        MENU_GROUPE.Text = CL_LANGUAGE.MSG(20623)
        'selectionner
        MENU_GROUPE_CHARGER.Text = CL_LANGUAGE.MSG(20624)
        'gerer
        MENU_GROUPE_GERER.Text = CL_LANGUAGE.MSG(20625)
        'changer de boitier
        MENU_GROUPE_ECHANGER.Text = CL_LANGUAGE.MSG(20626)
        'exporter html
        MENU_GROUPE_EXPORTER.Text = CL_LANGUAGE.MSG(20627)

        'MENU QUESTION
        MENU_QUESTION.Text = CL_LANGUAGE.MSG(20628)
        'selectionner
        MENU_QUESTION_CHARGER.Text = CL_LANGUAGE.MSG(20629)
        'gerer
        MENU_QUESTION_GERER.Text = CL_LANGUAGE.MSG(20630)
        'importer
        MENU_QUESTION_IMPORTER.Text = CL_LANGUAGE.MSG(20631)
        'exporter
        MENU_QUESTION_EXPORTER.Text = CL_LANGUAGE.MSG(20632)
        'export html
        MENU_QUESTION_EXPORTER_HTML.Text = CL_LANGUAGE.MSG(20633)
        'export pdf
        MENU_QUESTION_EXPORTER_PAPIER.Text = CL_LANGUAGE.MSG(20634)
        'export jpg
        MENU_QUESTION_EXPORTER_JPG.Text = CL_LANGUAGE.MSG(20635)

        ' The next and previous question items are captioned along with the question menu. Their
        ' enabled state follows the running session in _Mise_A_Jour_Interface.
        MENU_SEANCE_QUESTION_SUIVANTE.Text = CL_LANGUAGE.MSG(20636)
        MENU_SEANCE_QUESTION_PRECEDENTE.Text = CL_LANGUAGE.MSG(20637)

        'MENU PROFIL
        MENU_PROFIL.Text = CL_LANGUAGE.MSG(20638)
        'selectionner
        MENU_PROFIL_CHARGER.Text = CL_LANGUAGE.MSG(20639)
        'gerer
        MENU_PROFIL_GERER.Text = CL_LANGUAGE.MSG(20640)
        MENU_PROFIL_DEFAUT.Text = CL_LANGUAGE.MSG(20641)
        MENU_PROFIL_APPLIQUER_DEFAUT.Text = CL_LANGUAGE.MSG(20642)

        'MENU STATISTIQUE
        MENU_STATISTIQUES.Text = CL_LANGUAGE.MSG(20643)
        MENU_STATISTIQUES_CHARGER.Text = CL_LANGUAGE.MSG(20644)

        'RAPPORT / EXPORTS
        MENU_RAPPORT_EXPORTER.Text = CL_LANGUAGE.MSG(20645)

        MENU_RAPPORT_PROGRESSION.Text = CL_LANGUAGE.MSG(20656)

        'MENU AIDE
        MENU_AIDE.Text = CL_LANGUAGE.MSG(20646)
        '-aide en ligne
        MENU_AIDE_LIGNE.Text = CL_LANGUAGE.MSG(20647)
        'rechercher
        MENU_AIDE_RECHERCHER.Text = CL_LANGUAGE.MSG(20648)
        'journal
        MENU_AIDE_JOURNAL.Text = CL_LANGUAGE.MSG(20650)
        'a propos
        MENU_AIDE_APROPOS.Text = CL_LANGUAGE.MSG(20651)

        ' The status bar labels get a trailing ":" after the translated text, because the matching
        ' value labels such as Obj_Eti_Groupe sit next to them.
        Obj_Eti_Animateur.Text = CL_LANGUAGE.MSG(20652) & ":"
        ToolStripStatusLabel2.Text = CL_LANGUAGE.MSG(20653) & ":"
        Obj_Eti_Barre_Groupe.Text = CL_LANGUAGE.MSG(20654) & ":"
        Obj_Eti_Barre_Profil.Text = CL_LANGUAGE.MSG(20655) & ":"


    End Sub
    ''' <summary>
    ''' Sets the captions first, then calls DoEvents so the window repaints with the translated text
    ''' before MOTEUR.Initialiser runs. The timer is enabled only after initialisation, because
    ''' every tick uses MOTEUR.
    ''' </summary>
    Private Sub FormPrincipal_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Charger_Language()
        Application.DoEvents()

        MOTEUR.Initialiser()

        Obj_Timer_Synchro.Enabled = True

        ' The update check runs at startup only when the cloud flag is set. The Help menu calls
        ' the same Rechercher with False instead of True.
        If CL_CLOUD.CLOUD Then
            _CL_UPDATE.Rechercher(True)
        End If

        ' The title is built from CL_Variables.Evvanex, then " 20" joined to the part of Version
        ' before the first dot, so a Version of "X.Y" gives " 20X". Next comes " CONNECT" when
        ' DesactiverRecepteur is True, and finally the full version in brackets.
        Me.Text = CL_Variables.Evvanex & " 20" & Split(CL_Variables.Version, ".").First & IIf(DesactiverRecepteur = True, " CONNECT", "") & "      (v" & CL_Variables.Version & ")"


        ' Logs the startup time in seconds, rounded to 4 decimals. It is measured from
        ' TEMPS_CHARGEMENT with DateAndTime.Timer, which counts seconds since midnight.
        LOGS_ADD(vbTab & " => ############### TEMPS DEMARRAGE : " & Math.Round((DateAndTime.Timer - TEMPS_CHARGEMENT), 4) & "s", "")

    End Sub
    ''' <summary>
    ''' For the session, questionnaire, group and profile in turn, it compares the current path plus
    ''' file name with the stored DOSSIERS_RECENTS entry and writes the INI only when they differ.
    ''' It then shows the name and its tooltip. The session has no label; it is only persisted.
    ''' </summary>
    Private Sub _AFFICHER_SETTINGS()

        Dim Chemin_Lu As String = ""
        Dim Cle As String = ""

        Cle = "CHEMIN_Dernier_Seance"
        Chemin_Lu = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)
        If (Seance_Chemin & Seance_NomFichier <> Chemin_Lu) Then
            CL_INI.ECRIRE("DOSSIERS_RECENTS", Cle, Seance_Chemin & Seance_NomFichier)
        End If

        Cle = "CHEMIN_Dernier_Questionnaire"
        Chemin_Lu = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)
        If (Questionnaire_Chemin & Questionnaire_NomFichier <> Chemin_Lu) Then
            CL_INI.ECRIRE("DOSSIERS_RECENTS", Cle, Questionnaire_Chemin & Questionnaire_NomFichier)
        End If
        ' Split(...).First keeps the text before the first dot, so a file "quiz.v2.xml" with 12
        ' questions shows "quiz (12)".
        Obj_Eti_Questionnaire.Text = Split(Questionnaire_NomFichier, ".").First & " (" & CL_Questionnaire.Liste_Questions.Count & ")"
        ' The tooltip is read back from the INI rather than built from the variables, so it shows
        ' exactly what was stored just above.
        Obj_Eti_Questionnaire.ToolTipText = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)

        Cle = "CHEMIN_Dernier_Groupe"
        Chemin_Lu = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)
        If (Groupe_Chemin & Groupe_NomFichier <> Chemin_Lu) Then
            CL_INI.ECRIRE("DOSSIERS_RECENTS", Cle, Groupe_Chemin & Groupe_NomFichier)
        End If
        ' The group label adds the number of registered participants in brackets. The profile
        ' label below shows only the name.
        Obj_Eti_Groupe.Text = Split(Groupe_NomFichier, ".").First & " (" & CL_Groupe.Nombre_Participants_Enregistrés & ")"
        Obj_Eti_Groupe.ToolTipText = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)

        Cle = "CHEMIN_Dernier_Profil"
        Chemin_Lu = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)
        If (Profil_Chemin & Profil_NomFichier <> Chemin_Lu) Then
            CL_INI.ECRIRE("DOSSIERS_RECENTS", Cle, Profil_Chemin & Profil_NomFichier)
        End If
        Obj_Eti_Profil.Text = Split(Profil_NomFichier, ".").First
        Obj_Eti_Profil.ToolTipText = CL_INI.LIRE("DOSSIERS_RECENTS", Cle)

        Obj_Eti_Animateur2.Text = CL_SEANCE.Animateur

    End Sub


    Private Sub AfficherCacherCeMenuToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_APPLICATION_AFFICHER_MENU.Click
        ' Only flips the flag. The menu and status bar are shown or hidden on a timer tick, and
        ' only while VAR_Menu_Visible_MAJ is True.
        VAR_Menu_Visible = Not VAR_Menu_Visible
    End Sub

    Private Sub DémarrerToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_SEANCE_DEMARRER.Click
        MOTEUR.SEANCE.NAVIGATION.Démarrer()
    End Sub

    ''' <summary>
    ''' Var_Modification stays True only while the group dialog is open, and it is reset after the
    ''' dialog closes.
    ''' </summary>
    Private Sub GestionGroupesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_GROUPE_GERER.Click

        'réactualise l'objet groupe depuis les données de l'interface
        Var_Modification = True
        Dim _FormGroupe As New FormGroupe(MOTEUR)
        ' ShowDialog blocks until the dialog closes. A form shown modally is hidden, not disposed,
        ' when it closes, hence the explicit Dispose that follows. The other dialog handlers use
        ' the same pattern.
        _FormGroupe.ShowDialog()
        _FormGroupe.Dispose()

        Var_Modification = False

    End Sub

    Private Sub ConfigurerUSBCOMToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Click
        Dim formCOM As New FormCOM(MOTEUR)
        formCOM.ShowDialog()
        formCOM.Dispose()
    End Sub


    Private Sub PleinÉcranToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_APPLICATION_PLEIN_ECRAN.Click
        ' Like the menu toggle, this only flips the flag. _Mise_A_Jour_Interface applies the
        ' border and window state when VAR_Plein_Ecran_MAJ is True.
        VAR_Plein_Ecran = Not VAR_Plein_Ecran
    End Sub

    Private Sub ModifierToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_QUESTION_GERER.Click

        ' Var_Modification brackets the questionnaire editor the same way it brackets the group
        ' dialog.
        Var_Modification = True
        Dim formquiz As New FormQuiz(MOTEUR)
        formquiz.ShowDialog()
        formquiz.Dispose()

        Var_Modification = False

    End Sub

    Private Sub PauseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_PAUSE.Click
        MOTEUR.SEANCE.NAVIGATION.ACTION_Pause()
    End Sub

    Private Sub ChargerToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MENU_PROFIL_GERER.Click
        Dim FormProfil As New FormProfil(MOTEUR)
        FormProfil.ShowDialog()
        FormProfil.Dispose()
    End Sub

    Private Sub JournalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_AIDE_JOURNAL.Click
        ' Opens the log window without blocking, using its default form instance.
        FormLogs.Show()
    End Sub

    Private Sub EchangerTélécommandeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_GROUPE_ECHANGER.Click

        ' With no participants it shows a warning and returns without opening the exchange dialog.
        If CL_Groupe.Liste_Participants.Count = 0 Then
            MsgBox(MSG(8003), MsgBoxStyle.Exclamation, MSG(6113))
            Exit Sub
        End If

        Dim formTelco As New FormChangeTelco(MOTEUR)
        formTelco.ShowDialog()
        formTelco.Dispose()

    End Sub

    Private Sub AbandonnerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_ABANDONNER.Click
        MOTEUR.SEANCE.NAVIGATION.ACTION_Abandonner()
    End Sub

#End Region

    ''' <summary>
    ''' MOTEUR is created after InitializeComponent and receives this form, so the engine can use
    ''' controls that already exist. Every handler and the timer tick use this instance.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MOTEUR = New CL_MOTEUR(Me)
        CL_Outils._Init_CPU()
    End Sub

    Private Sub ChargerUnQuestionnaireToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_QUESTION_CHARGER.Click
        ' Any session in progress is abandoned before a different questionnaire is browsed for and
        ' loaded.
        MOTEUR.SEANCE.NAVIGATION.ACTION_Abandonner()
        MOTEUR.SEANCE.QUESTIONNAIRE.Charger_Parcourir(False)
    End Sub

#Region "[ SYNCHRONISATION CLOUD ]"

    ''' <summary>
    ''' All periodic UI updates happen on the UI thread through this Tick, so they may touch
    ''' controls directly.
    ''' </summary>
    Private Sub Obj_Timer_Synchro_Tick(sender As System.Object, e As System.EventArgs) Handles Obj_Timer_Synchro.Tick

        _Mise_A_Jour_Interface()

    End Sub

#End Region

#Region "[ Mise_A_Jour_Interface ]"

    ''' <summary>
    ''' Refreshes the whole interface from global state on every tick. It applies the one-time
    ''' lock-down, any pending full-screen or menu changes and the session-dependent menu states,
    ''' refreshes the recent lists every 20 seconds, runs engine tasks, and updates the port and
    ''' cloud indicators.
    ''' </summary>
    Private Sub _Mise_A_Jour_Interface()

        ' Skips the entire refresh when the engine does not exist yet.
        If (MOTEUR Is Nothing) Then
            Debug.Print("[ GRAVE ] - Moteur Nothing")
            Exit Sub
        End If


        'Groupe unique/boitier
        If DesactiverRecepteur And Not cestFait Then
            ' Set first, so that the lock-down below runs exactly once.
            cestFait = True

            Obj_ZT_Com.Visible = False

            Obj_Eti_USB.Visible = False
            MENU_APPLICATION_MATERIELS_CONFIGURER_USB.Enabled = False
            MENU_APPLICATION_MATERIELS_CONFIGURER_CALIBRATION.Enabled = False
            MENU_APPLICATION_MATERIELS_CONFIGURER_TELECOMMANDE.Enabled = False
            MENU_GROUPE.Enabled = False
            MENU_PROFIL.Enabled = False
            MENU_STATISTIQUES.Enabled = False

            Obj_Eti_Barre_Groupe.Visible = False
            Obj_Eti_Barre_Profil.Visible = False
            Obj_Eti_Groupe.Visible = False
            Obj_Eti_Profil.Visible = False

            ' Turns off both automatic result exports on the current profile and forces
            ' single-user mode. The INI value written is always "1", because Utilisateur_Unique
            ' was just set to True.
            CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_ExportAuto = False
            CL_SEANCE.PROFILS._PROFIL.OPTION_Multiples_Resultats_ExportAuto = False
            Utilisateur_Unique = True
            CL_INI.ECRIRE("PROGRAMME", "UTILISATEUR_UNIQUE", IIf(CL_Variables.Utilisateur_Unique = True, "1", "0"))

            MENU_SEANCE_RECUPERATION.Enabled = False

            ' Marks the serial port inactive, so the port-opening block further down never runs in
            ' this mode.
            _CL_PortSerie.PortActif = False

        End If

        ' Applies a pending full-screen change once and then clears the pending flag. Full screen
        ' uses no border and a maximised window; normal mode uses a fixed border and the normal
        ' window state.
        If (VAR_Plein_Ecran_MAJ = True) Then
            If (VAR_Plein_Ecran = True) Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.WindowState = FormWindowState.Normal
            End If
            ' The 2D view fills the form and stretches its image in both modes, so it follows the
            ' new window size.
            MOTEUR.MOTEUR2D.VUE.Dock = DockStyle.Fill
            MOTEUR.MOTEUR2D.VUE.SizeMode = PictureBoxSizeMode.StretchImage
            VAR_Plein_Ecran_MAJ = False
        End If

        If (VAR_Menu_Visible_MAJ = True) Then
            Me.Obj_Menu.Visible = VAR_Menu_Visible
            Me.Obj_Etat.Visible = VAR_Menu_Visible
        End If

        '#> -> UTILISATEUR UNIQUE
        MENU_GROUPE_UNIQUE.Checked = Utilisateur_Unique
        ' CBool turns any non-zero Etat_Seance into True, so the single-user item is disabled only
        ' when the state value is zero.
        MENU_GROUPE_UNIQUE.Enabled = CBool(CL_SEANCE.Etat_Seance)

        '#> -> GROUPES
        MENU_GROUPE_CHARGER.Enabled = Not Utilisateur_Unique
        ' All group actions are disabled in single-user mode.
        MENU_GROUPE_EXPORTER.Enabled = Not Utilisateur_Unique
        MENU_GROUPE_ECHANGER.Enabled = Not Utilisateur_Unique
        MENU_GROUPE_GERER.Enabled = Not Utilisateur_Unique

        ' DESACTIVER LES MENU NON POSSIBLES SUR UNE SEANCE EN COURS
        Dim _AUTORISER_MENUS_ACTIVER_SEANCE As Boolean = (CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Cours And CL_SEANCE.Etape <> CL_SEANCE.Phase.Fin)
        MENU_SEANCE_PAUSE.Enabled = _AUTORISER_MENUS_ACTIVER_SEANCE
        MENU_SEANCE_TERMINER.Enabled = _AUTORISER_MENUS_ACTIVER_SEANCE
        MENU_SEANCE_ABANDONNER.Enabled = _AUTORISER_MENUS_ACTIVER_SEANCE
        MENU_SEANCE_DEMARRER.Enabled = Not _AUTORISER_MENUS_ACTIVER_SEANCE
        MENU_SEANCE_QUESTION_SUIVANTE.Enabled = _AUTORISER_MENUS_ACTIVER_SEANCE
        MENU_SEANCE_QUESTION_PRECEDENTE.Enabled = _AUTORISER_MENUS_ACTIVER_SEANCE

        '#################
        '#> -> RAFRAICHISSEMENT DES RECENTS toutes les 20 secondes
        '#################
        If DateDiff(DateInterval.Second, delais_raffraichir, Date.Now) > 20 Then
            Mise_A_Jour_Recents()
            _AFFICHER_SETTINGS()
            delais_raffraichir = Date.Now
        End If

        '#################
        '#> -> SYNCHRO COM
        '#################
        MOTEUR.Execute_Taches_InterThreads()

        If MOTEUR.COM Is Nothing Then
            ' "/!\" in the port area means no COM object exists. Otherwise the area shows the port
            ' name.
            Obj_ZT_Com.Text = "/!\"
        Else
            Obj_ZT_Com.Text = MOTEUR.COM.serialPortComName
        End If

        ' The port-opening attempt runs only when Me.Focused() returns True.
        If Me.Focused() Then 'SI LE LOGICIEL EST AU PREMIER PLAN

            '#> -> ACTIVER/ARRETER LA COM
            If (_CL_PortSerie.PortActif = True) Then
                ' At most one open attempt per throttle interval, and only when the port is not
                ' already open. Success shows black text with the key image; failure shows red
                ' text with no image.
                If TIMER() - Temporisation_Timer > 1 Then
                    Temporisation_Timer = TIMER()
                    If _CL_PortSerie.IsOpen = False Then
                        If MOTEUR.COM.Open() Then
                            Obj_ZT_Com.ForeColor = Color.Black
                            Obj_ZT_Com.Image = My.Resources.cle
                        Else
                            Obj_ZT_Com.ForeColor = Color.Red
                            Obj_ZT_Com.Image = Nothing
                        End If
                    End If
                End If
            End If

        End If

        ' #####################
        ' #> -> SYNCHRO CLOUD
        ' #####################

        MENU_CLOUD.Visible = CL_CLOUD.CLOUD

        obj_img_cloud.Visible = CL_CLOUD.CONNECTE

        MENU_CLOUD_GERER.Enabled = CL_CLOUD.CONNECTE
        MENU_CLOUD_VERIFIER_QUIZS.Enabled = CL_CLOUD.CONNECTE

        ' Sending a questionnaire requires at least one projected question and an active cloud
        ' connection. With And, both parts are always evaluated.
        MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Enabled = CL_Questionnaire.NbQuestionsProjectéesMEM > 0 And CL_CLOUD.CONNECTE

        ' License management is shown only when connected, and only when the author is the manager
        ' or has an access level below 2.
        MENU_CLOUD_GERER_LICENCES.Visible = CL_CLOUD.CONNECTE And (CL_CLOUD.AUTEUR_ID = CL_CLOUD.GESTIONNAIRE_ID Or CL_CLOUD.AUTEUR_ACCES < 2)

        ' changement d'état connecté
        If CL_CLOUD.CONNECTE Then
            ' The connect item acts as a toggle, and while connected its caption includes the
            ' login.
            MENU_CLOUD_SE_CONNECTER.Text = "Se déconnecter (" & CL_CLOUD.ACCES_LOGIN & ") ..."
        Else
            MENU_CLOUD_SE_CONNECTER.Text = "Se connecter ..."
        End If


    End Sub


    ''' <summary>
    ''' Rebuilds the recent-item menus only when the recents-modified flag is set, and clears the
    ''' flag first. Each list shows its last three entries, newest first, so the list [a, b, c, d]
    ''' gives "1. d", "2. c", "3. b".
    ''' </summary>
    Private Sub Mise_A_Jour_Recents()

        If CL_Variables.Liste_Recents_A_Ete_Modifie Then

            CL_Variables.Liste_Recents_A_Ete_Modifie = False

            Dim _boolean As Boolean

            'menu recents seance
            With MENU_RECENTS_SEANCES1
                .Visible = CL_Variables.Liste_Seances_Recentes.Count > 0
                ' Available, not Visible: Visible reads False while the drop-down is closed.
                If .Available Then .Text = "1. " & CL_Variables.Liste_Seances_Recentes(CL_Variables.Liste_Seances_Recentes.Count - 1)
            End With
            ' The second and third session entries use the same Available test as the first. The
            ' group, questionnaire and profile entries set their text from the count test instead.
            With MENU_RECENTS_SEANCES2
                .Visible = CL_Variables.Liste_Seances_Recentes.Count > 1
                If .Available Then .Text = "2. " & CL_Variables.Liste_Seances_Recentes(CL_Variables.Liste_Seances_Recentes.Count - 2)
            End With
            With MENU_RECENTS_SEANCES3
                .Visible = CL_Variables.Liste_Seances_Recentes.Count > 2
                If .Available Then .Text = "3. " & CL_Variables.Liste_Seances_Recentes(CL_Variables.Liste_Seances_Recentes.Count - 3)
            End With

            'menu recents groupes
            MENU_RECENTS_GROUPES.Visible = Not DesactiverRecepteur
            With MENU_RECENTS_GROUPES1
                _boolean = CL_Variables.Liste_Groupes_Recents.Count > 0
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "1. " & CL_Variables.Liste_Groupes_Recents(CL_Variables.Liste_Groupes_Recents.Count - 1)
            End With
            With MENU_RECENTS_GROUPES2
                _boolean = CL_Variables.Liste_Groupes_Recents.Count > 1
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "2. " & CL_Variables.Liste_Groupes_Recents(CL_Variables.Liste_Groupes_Recents.Count - 2)
            End With
            With MENU_RECENTS_GROUPES3
                _boolean = CL_Variables.Liste_Groupes_Recents.Count > 2
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "3. " & CL_Variables.Liste_Groupes_Recents(CL_Variables.Liste_Groupes_Recents.Count - 3)
            End With

            'menu recents questions
            With MENU_RECENTS_QUESTIONNAIRES1
                _boolean = CL_Variables.Liste_Questionnaires_Recents.Count > 0
                .Visible = _boolean
                If _boolean Then .Text = "1. " & CL_Variables.Liste_Questionnaires_Recents(CL_Variables.Liste_Questionnaires_Recents.Count - 1)
            End With
            With MENU_RECENTS_QUESTIONNAIRES2
                _boolean = CL_Variables.Liste_Questionnaires_Recents.Count > 1
                .Visible = _boolean
                If _boolean Then .Text = "2. " & CL_Variables.Liste_Questionnaires_Recents(CL_Variables.Liste_Questionnaires_Recents.Count - 2)
            End With
            With MENU_RECENTS_QUESTIONNAIRES3
                _boolean = CL_Variables.Liste_Questionnaires_Recents.Count > 2
                .Visible = _boolean
                If _boolean Then .Text = "3. " & CL_Variables.Liste_Questionnaires_Recents(CL_Variables.Liste_Questionnaires_Recents.Count - 3)
            End With

            'menu recents profil
            MENU_RECENTS_PROFILS.Visible = Not DesactiverRecepteur
            With MENU_RECENTS_PROFILS1
                _boolean = CL_Variables.Liste_Profil_Recents.Count > 0
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "1. " & CL_Variables.Liste_Profil_Recents(CL_Variables.Liste_Profil_Recents.Count - 1)
            End With
            With MENU_RECENTS_PROFILS2
                _boolean = CL_Variables.Liste_Profil_Recents.Count > 1
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "2. " & CL_Variables.Liste_Profil_Recents(CL_Variables.Liste_Profil_Recents.Count - 2)
            End With
            With MENU_RECENTS_PROFILS3
                _boolean = CL_Variables.Liste_Profil_Recents.Count > 2
                .Visible = _boolean And Not DesactiverRecepteur
                If _boolean Then .Text = "3. " & CL_Variables.Liste_Profil_Recents(CL_Variables.Liste_Profil_Recents.Count - 3)
            End With


        End If

        ' These two items are updated on every refresh, outside the modified-flag check.
        ToolStripMenuItem29.Visible = Not DesactiverRecepteur
        ToolStripMenuItem3.Visible = Not DesactiverRecepteur

    End Sub

#End Region


    Private Sub NouveauToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub SelectionnerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_GROUPE_CHARGER.Click
        MOTEUR.SEANCE.GROUPE._Charger_Parcourir()
    End Sub

    Private Sub ModifierLeNomDuFormateurToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_MODIFIER_FORMATEUR.Click

        ' The prompt starts with the current animator name. InputBox returns an empty string on
        ' Cancel, so the line after it leaves the name unchanged.
        Dim _nom As String = InputBox(MSG(8000),
                                       MSG(8001),
                                       CL_SEANCE.Animateur)
        If _nom = "" Then Exit Sub
        CL_SEANCE.Animateur = _nom

        ' The new name is stored under ANIMATEUR_RECENT so it is kept between runs.
        CL_INI.ECRIRE("ANIMATEUR_RECENT", "NOM", CL_SEANCE.Animateur)

    End Sub


    Private Sub ParamètresToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_APPLICATION_PARAMETRES.Click
        Dim Form_Configuration_Application As New FormConfigApplication(MOTEUR)
        Form_Configuration_Application.ShowDialog()
        Form_Configuration_Application.Dispose()
    End Sub


#Region "[ EXPORTER ]"

    ' GROUPE -----------------------------------------------
    Private Sub ExporterHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_GROUPE_EXPORTER.Click
        MOTEUR.RAPPORT.Intégrer_Export_Groupe()
    End Sub

    ' QUESTIONNAIRE ----------------------------------------
    Private Sub QuestionnaireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_QUESTION_EXPORTER_HTML.Click
        MOTEUR.RAPPORT._Intégrer_Export_Questionnaire(True)
    End Sub


#End Region

    Private Sub FusionnerQuestionnairesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim FormProfil As New FormProfil(MOTEUR)
        FormProfil.ShowDialog()
        FormProfil.Dispose()
    End Sub

    Private Sub ChargerProfilToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_PROFIL_CHARGER.Click
        CL_SEANCE.PROFILS._Charger_Parcourir()
    End Sub

    Private Sub ChargerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_CHARGER.Click
        ' The current session is abandoned before another session file is browsed for.
        MOTEUR.SEANCE.NAVIGATION.ACTION_Abandonner()
        MOTEUR.SEANCE._Charger_Parcourir()
    End Sub

    Private Sub EnregistrerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_ENREGISTRER.Click
        MOTEUR.SEANCE.Enregistrer_Parcourir()
    End Sub

    Private Sub ImagesJPEGToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_QUESTION_EXPORTER_JPG.Click
        MOTEUR.SEANCE.QUESTIONNAIRE.Exporter_JPEG(False)
    End Sub

    Private Sub RechercheMisesÀJourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_AIDE_RECHERCHER.Click
        _CL_UPDATE.Rechercher(False)
    End Sub

    Private Sub NouvelleSéanceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SEANCE_NOUVELLE.Click

        ' Abandons the current session, clears all eight path and file-name globals, then replaces
        ' MOTEUR.SEANCE. After this, handlers that use MOTEUR.SEANCE reach the new session object.
        MOTEUR.SEANCE.NAVIGATION.ACTION_Abandonner()

        'RAZ CHEMINS
        CL_Variables.Seance_Chemin = ""
        CL_Variables.Seance_NomFichier = ""
        CL_Variables.Questionnaire_Chemin = ""
        CL_Variables.Questionnaire_NomFichier = ""
        CL_Variables.Groupe_Chemin = ""
        CL_Variables.Groupe_NomFichier = ""
        CL_Variables.Profil_Chemin = ""
        CL_Variables.Profil_NomFichier = ""

        MOTEUR.SEANCE = New CL_SEANCE(MOTEUR, False)

    End Sub

    Private Sub ExporterToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MENU_RAPPORT_EXPORTER.Click
        ' Exports the report with an empty first argument and False.
        MOTEUR.RAPPORT._Generer("", False)
    End Sub

    Private Sub ImporterCSVToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_QUESTION_IMPORTER.Click
        ' Opens the CSV import dialog in questionnaire mode.
        Dim importCSV As New FormImportCSV(FormImportCSV.ENUM_IMPORTCSV.Questionnaires, MOTEUR)
        importCSV.ShowDialog()
        importCSV.Dispose()
    End Sub

    Private Sub InformationsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        MsgBox(MSG(4226) & " : " & Seance_Chemin & Seance_NomFichier & vbLf &
               MSG(4227) & " : " & Groupe_Chemin & Groupe_NomFichier & vbLf &
               MSG(4228) & " : " & Questionnaire_Chemin & Questionnaire_NomFichier & vbLf &
               MSG(4229) & " : " & Profil_Chemin & Profil_NomFichier, vbInformation, MSG(8002))
    End Sub

    Private Sub NouveauBoitierVirtuelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_APPLICATION_MATERIELS_NOUVEAU_BOITIER.Click
        ' The virtual remote opens without blocking and is not disposed here, so several can be
        ' open at the same time.
        Dim form As New FormRemoteVirtuel(MOTEUR)
        form.Show()
    End Sub

    Private Sub AProposToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MENU_AIDE_APROPOS.Click
        ' The About box is shown modally through its default form instance.
        FormApropos.ShowDialog()
    End Sub

End Class
