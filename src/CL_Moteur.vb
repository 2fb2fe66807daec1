' Core engine of the application, built around the main form: the constructor loads the language
' and creates the 2D engine, mouse handler, session, report and cloud objects, and Initialiser
' must run afterwards because it uses SEANCE and CLOUD. Initialiser reads the INI settings,
' collects theme images, creates the temporary folders, restores recent paths and lists, opens the
' serial port, builds the refresh timer and reloads the last questionnaire, group and profile.
' Each timer tick draws the current question and checks session time. A flag file records crash
' state between runs, and _Dispose clears it and tears the engine down.
#Region "Imports"
Imports System.IO
#End Region

Public Class CL_MOTEUR
    Inherits CL_Variables

#Region "Constructeur"
    ''' <summary>
    ''' Language is loaded before anything else, and MOTEUR2D must exist before its SOURIS is
    ''' initialised; each sub-object receives Me so it can reach the engine.
    ''' </summary>
    Public Sub New(ByRef _f As FormPrincipal)

        ''''''''''''''''' INITIALISATION DE LA LANGUE
        CL_LANGUAGE._Charger()

        FORM = _f
        Me.MOTEUR2D = New CL_MOTEUR2D(Me, False)
        MOTEUR2D.SOURIS._Initialiser()
        Me.SEANCE = New CL_SEANCE(Me, False)
        Me.RAPPORT = New _CL_RAPPORT(Me)
        Me.CLOUD = New CL_CLOUD(Me)
    End Sub
#End Region

#Region "PROCEDURES DE FERMETURE"
    ''' <summary>
    ''' The crash flag is deleted first, so a normal close does not trigger the crash message at the
    ''' next start. Setting MOTEUR2D to Nothing makes _ANIMATION_BOUCLE exit early if the timer
    ''' still fires.
    ''' </summary>
    Public Sub _Dispose()
        _FLAG_CRASH_END()
        If Me.MOTEUR2D IsNot Nothing Then
            If Me.MOTEUR2D.SOURIS IsNot Nothing Then
                Me.MOTEUR2D.SOURIS.Dispose()
            End If
        End If
        Me.MOTEUR2D = Nothing

        If _CL_PortSerie.IsOpen Then
            Me.COM.Close()
        End If
        _CL_PortSerie._Application_En_Cours_De_Fermeture = True
    End Sub
#End Region

#Region "INITIALISATION"
    Public Sub Initialiser()

        '--------------------------------------------ETAPE 0 - lecture du fichier de configuration
        CL_INI.Initialisation()
        CL_INI.CHARGER()

        'Chargement des chemins d'accès aux fonds Theme
        Me.THEME = New List(Of String)

        Try
            ' Recursive search for every .png under Images; on any exception the THEME list keeps
            ' only the entries added before the failure.
            Dim RépertoireScanné As String() = System.IO.Directory.GetFileSystemEntries(CL_Variables.Chemin_Application & "Images\", "*.png", IO.SearchOption.AllDirectories)
            Dim RépertoireAtteint As Integer = RépertoireScanné.GetUpperBound(0) + 1
            Dim Fichier_N As Integer = 0
            Dim VerifFichier As String
            For Each VerifFichier In RépertoireScanné
                ' Any path containing "theme" in any case is kept, lowercased and relative to the
                ' Images folder, e.g. with Chemin_Application "C:\App\",
                ' "C:\App\Images\Fonds\Theme1.png" becomes "fonds\theme1.png".
                If LCase(VerifFichier).Contains("theme") Then
                    THEME.Add(Replace(LCase(VerifFichier), LCase(CL_Variables.Chemin_Application & "Images\"), ""))
                    Debug.Print("[ THEME ] " & VerifFichier)
                End If
            Next
        Catch ex As Exception
            Debug.Print("[ THEME ] [ Erreur ] => " & ex.Message)
        End Try

        'Creer le dossier Temporaire s'il n'existe pas
        If IO.Directory.Exists(CL_Variables.Chemin_Temporaire) = False Then
            Debug.Print("[ CREATION DOSSIER ] [ TEMPORAIRE ] : " & CL_Variables.Chemin_Temporaire)
            IO.Directory.CreateDirectory(CL_Variables.Chemin_Temporaire)
        End If
        If IO.Directory.Exists(CL_Variables.Chemin_Temporaire & "Avatars\") = False Then
            Debug.Print("[ CREATION DOSSIER ] [ AVATARS ] : " & CL_Variables.Chemin_Temporaire & "Avatars\")
            IO.Directory.CreateDirectory(CL_Variables.Chemin_Temporaire & "Avatars\")
        End If

        'Lecture du port COM
        Dim PORTCOM_Notification As String = CL_INI.LIRE("PROGRAMME", "PORTCOM_Notification")
        ' A non-numeric value is treated as "0", which lets CInt at the port check below convert
        ' it.
        If Not IsNumeric(PORTCOM_Notification) Then
            PORTCOM_Notification = "0"
        End If

        ' The default is 100 ms. A numeric value outside 50–500 is reset to 100 and written back
        ' to the INI, e.g. 30 becomes 100. A non-numeric value keeps 100 without rewriting the
        ' file.
        Dim DELAI_REFRESH As Integer = 100
        If IsNumeric(CL_INI.LIRE("CONFIG", "VAR_Raffraichissement")) = True Then
            DELAI_REFRESH = CInt(CL_INI.LIRE("CONFIG", "VAR_Raffraichissement"))
            If DELAI_REFRESH < 50 Or DELAI_REFRESH > 500 Then
                CL_INI.ECRIRE("CONFIG", "VAR_Raffraichissement", "100")
                DELAI_REFRESH = 100
            End If
        End If

        'Lecture des variables
        Dim _ANIMATEUR As String = CL_INI.LIRE("ANIMATEUR_RECENT", "NOM")
        ' A blank name keeps the value CL_SEANCE.Animateur already holds.
        If Trim(_ANIMATEUR) = "" Then
            _ANIMATEUR = CL_SEANCE.Animateur
        End If
        CL_SEANCE.Animateur = _ANIMATEUR

        'Lecture FPS
        Dim _FPS As String = CL_INI.LIRE("CONFIG", "VAR_Fps")
        If Not IsNumeric(_FPS) = True Then
            CL_MOTEUR2D.FPS = False
        Else
            ' Only the value 1 enables FPS display; "2" or "0" disable it.
            CL_MOTEUR2D.FPS = CInt(_FPS) = 1
        End If

        'Fichier config utilisateur
        Dim Telecommande_Maitre As String = CL_INI.LIRE("CONFIG", "VAR_Telecommande_Maitre")
        If IsNumeric(Telecommande_Maitre) Then
            _CL_PARAMETRES.Telecommande_Maitre = CInt(Telecommande_Maitre)
        End If

        'Récupère les infos de la dernière séance
        CL_Variables.Seance_NomFichier = Split(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Seance"), "\").Last
        CL_Variables.Seance_Chemin = Left(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Seance"), InStrRev(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Seance"), "\"))

        CL_Variables.Questionnaire_NomFichier = Split(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire"), "\").Last
        CL_Variables.Questionnaire_Chemin = Left(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire"), InStrRev(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Questionnaire"), "\"))

        CL_Variables.Groupe_NomFichier = Split(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe"), "\").Last
        CL_Variables.Groupe_Chemin = Left(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe"), InStrRev(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe"), "\"))

        CL_Variables.Profil_NomFichier = Split(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil"), "\").Last
        CL_Variables.Profil_Chemin = Left(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil"), InStrRev(CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil"), "\"))

        '------------------------------------

        Dim _USER_UNIQUE As String = CL_INI.LIRE("PROGRAMME", "UTILISATEUR_UNIQUE")
        If Not IsNumeric(_USER_UNIQUE) = True Then
            CL_Variables.Utilisateur_Unique = False
        Else
            CL_Variables.Utilisateur_Unique = CInt(_USER_UNIQUE) = 1
        End If

        ' ####################################################################################
        ' Récupère les infos du CLOUD 
        ' ####################################################################################
        'Récupère les infos Proxy
        Dim _PROXY As String = CL_INI.LIRE("PROXY", "ACTIF")
        ' A non-numeric value leaves CL_CLOUD.PROXY unchanged; only 1 enables it.
        If Not IsNumeric(_PROXY) = True Then
        Else
            CL_CLOUD.PROXY = CInt(_PROXY) = 1
        End If

        CL_CLOUD.PROXY_HTTP_SERVEUR = CL_INI.LIRE("PROXY", "SERVEUR_HTTP")
        CL_CLOUD.PROXY_USER = CL_INI.LIRE("PROXY", "UTILISATEUR")
        ' The proxy password is stored encrypted in the INI and decrypted here with CRYPT_PASS.
        CL_CLOUD.PROXY_PASSWORD = CL_Outils.AES_Decrypt(CL_INI.LIRE("PROXY", "MOT_DE_PASSE"), CL_Variables.CRYPT_PASS)
        CL_CLOUD.PROXY_FTP_SERVEUR = CL_INI.LIRE("PROXY", "SERVEUR_FTP")

        'Recupère les infos de la derniere connexion
        Me.CLOUD.Initialisation_Authentification()
        Me.CLOUD.Initialisation_Groupes_de_travail()

        'Collecte des informations de fichiers récents
        With Liste_Questionnaires_Recents
            ' Each recent list is rebuilt from three INI slots in slot order. Blank slots are
            ' skipped, so a list can hold fewer than three items and later slots move up.
            .Clear()
            If Trim(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_1")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_1"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_2")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_2"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_3")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "QUESTIONNAIRE_3"))
            End If
        End With

        With Liste_Groupes_Recents
            .Clear()
            If Trim(CL_INI.LIRE("RECENTS", "GROUPE_1")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "GROUPE_1"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "GROUPE_2")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "GROUPE_2"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "GROUPE_3")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "GROUPE_3"))
            End If
        End With

        With Liste_Profil_Recents
            .Clear()
            If Trim(CL_INI.LIRE("RECENTS", "PROFIL_1")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "PROFIL_1"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "PROFIL_2")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "PROFIL_2"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "PROFIL_3")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "PROFIL_3"))
            End If
        End With

        With Liste_Seances_Recentes
            .Clear()
            If Trim(CL_INI.LIRE("RECENTS", "SEANCE_1")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "SEANCE_1"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "SEANCE_2")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "SEANCE_2"))
            End If
            If Trim(CL_INI.LIRE("RECENTS", "SEANCE_3")) <> "" Then
                .Add(CL_INI.LIRE("RECENTS", "SEANCE_3"))
            End If
        End With

        'Lecture config Récepteur
        Dim _ReceptorState As String = CL_INI.LIRE("RECEPTEUR", "ACTIF")
        ' A non-numeric value leaves DesactiverRecepteur unchanged; 0 disables the receptor and
        ' any other number enables it.
        If Not IsNumeric(_ReceptorState) = True Then
        Else
            CL_Variables.DesactiverRecepteur = CInt(_ReceptorState) = 0
        End If

        ' An empty port setting falls back to COM16, always at 115200 baud.
        Me.COM = New _CL_PortSerie(Me, IIf(CL_INI.LIRE("USB", "VAR_PortUSB") = "", "COM16", CL_INI.LIRE("USB", "VAR_PortUSB")), 115200)
        If CL_Variables.DesactiverRecepteur = False Then
            ' The port dialog appears only when the receptor is enabled, the port failed to open
            ' and notifications are not suppressed (value 0).
            If _CL_PortSerie.IsOpen = False And CInt(PORTCOM_Notification) = 0 Then
                Dim F As New FormCOM(Me)
                F.ShowDialog()
            End If
        End If

        ' The timer is created disabled with the validated interval and is not started here; each
        ' tick runs the main loop.
        ANIMATION_SEANCE = New Timer()
        ANIMATION_SEANCE.Interval = DELAI_REFRESH
        ANIMATION_SEANCE.Enabled = False
        AddHandler ANIMATION_SEANCE.Tick, AddressOf ANIMATION_BOUCLE_EVENT

        'Auto chargement du dernier questionnaire utilisé
        If Trim(CL_Variables.Questionnaire_NomFichier) <> "" Then
            ' Auto-loading depends on the file names parsed from DOSSIERS_RECENTS above.
            SEANCE.QUESTIONNAIRE.Lecture_Fichier_Questionnaire(False)
        End If

        'Auto chargement du dernier groupe utilisé
        If Trim(CL_Variables.Groupe_NomFichier) <> "" Then
            SEANCE.GROUPE.Charger_Fichier()
        End If

        'Auto chargement du dernier profil utilisé
        If Trim(CL_Variables.Profil_NomFichier) <> "" Then
            CL_SEANCE.PROFILS._Charger_Fichier("")
        End If


        'MsgBox si FLAG Crash
        If _FLAG_CRASH_CHECK() Then
            MsgBox(CL_LANGUAGE.MSG(22762), MsgBoxStyle.Information, "EvvaNex - Crash")
            _FLAG_CRASH_END()
        End If
    End Sub
#End Region

#Region "BOUCLE DE CONTROLE - BOUCLE PRINCIPALE"

    Public Sub _ANIMATION_BOUCLE()
        ' Guards against ticks that arrive after _Dispose has released the 2D engine.
        If MOTEUR2D Is Nothing Then Exit Sub

        MOTEUR2D.Dessiner(CL_Questionnaire.QuestionCourante)
        SEANCE.Controle_Temps()
    End Sub

    Private Sub ANIMATION_BOUCLE_EVENT(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _ANIMATION_BOUCLE()
    End Sub

#End Region

#Region "Procédure appelée dans la bouche graphique (niveau de l'INIT) à partir des Thread (inter-thread action impossible)"
    ''' <summary>
    ''' Runs on the graphics loop thread and executes an action that another thread stored as a
    ''' string. Unrecognised values fall through and are still cleared.
    ''' </summary>
    Public Sub Execute_Taches_InterThreads()
        Dim Temp As String = CL_Variables.VAR_ACTION_Interthread
        Select Case Temp
            Case "LECTURE"
                CL_Questionnaire.QuestionCourante.Lecture_Media()
            Case "PAUSE"
                SEANCE.NAVIGATION.ACTION_Pause()
            Case "DEMARRER"
                SEANCE.NAVIGATION.Démarrer()
            Case "PRECEDENTE"
                SEANCE.QUESTIONNAIRE.Passer_Question_Précédente()
            Case "SUIVANTE"
                SEANCE.NAVIGATION.Passer_A_La_Suite(False)
        End Select
        ' The field is reset only if it still equals the value just handled, so an action written
        ' by another thread during execution is kept for the next call.
        System.Threading.Interlocked.CompareExchange(CL_Variables.VAR_ACTION_Interthread, "", Temp)
    End Sub
#End Region

#Region "CRASH FLAG"

    ''' <summary>
    ''' Evaluated when the instance is built, so a later change to Chemin_Application does not move
    ''' the flag file.
    ''' </summary>
    Private Property _Crash_Fichier As String = CL_Variables.Chemin_Application & "\Tmp\Crash.tmp"

    ''' <summary>
    ''' Recreates the flag as an empty file, overwriting any previous one; errors are only logged.
    ''' </summary>
    Public Sub _FLAG_CRASH_START()
        _FLAG_CRASH_END()
        Try
            Dim Writer As IO.StreamWriter
            Writer = New IO.StreamWriter(_Crash_Fichier, False)
            Writer.Close()
        Catch ex As Exception
            Debug.Print("/!\ ERREUR - _FLAG_CRASH_START /!\ " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The existing file is deleted before appending, so after each call the flag holds only the
    ''' latest txt line.
    ''' </summary>
    Public Sub _FLAG_CRASH_UPDATE(ByVal txt As String)
        _FLAG_CRASH_END()
        Try
            Dim Writer As IO.StreamWriter
            Writer = New IO.StreamWriter(_Crash_Fichier, True)
            Writer.WriteLine(txt)
            Writer.Close()
        Catch ex As Exception
            Debug.Print("/!\ ERREUR - _FLAG_CRASH_START /!\ " & ex.Message)
        End Try
    End Sub

    Public Sub _FLAG_CRASH_END()
        Try
            If IO.File.Exists(_Crash_Fichier) Then
                IO.File.Delete(_Crash_Fichier)
            End If
        Catch ex As Exception
            Debug.Print("/!\ ERREUR - _FLAG_CRASH_END /!\ " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the file's existence is tested; its content is ignored.
    ''' </summary>
    Public Function _FLAG_CRASH_CHECK() As Boolean
        Return IO.File.Exists(_Crash_Fichier)
    End Function
#End Region

End Class
