' Holds the application's global state: shared version strings, storage paths, recent-file lists,
' display flags and a session time limit, plus per-instance timer values and references to the
' main objects. Paths are usually filled by _Creer_Dossiers_Stockages, which builds an EvvaNex
' folder tree and records each newly created subfolder. Liste_Recents_Update writes the recent
' lists to the RECENTS section through CL_INI. The full-screen, menu and modification setters keep
' the menu state consistent and raise _MAJ flags that other code can poll. _TEMPS_MAX reads
' CL_SEANCE and CL_Questionnaire to choose the current countdown length.
Imports System.IO

Public Class CL_Variables
#Region "Informations générales"
    Public Shared Property Version As String = "23.0320.1"
    Public Shared Property Evvanex As String = "EvvaNex"
    Public Shared CRYPT_PASS As String = "CRYPT_PASS_PLACEHOLDER"

    Public Shared Property DesactiverRecepteur As Boolean = False
    Public Shared Property _INCONNU_NOM As String = "Inconnu"
    Public Shared Property _INCONNU_DESCRIPTION As String = "ANONYME"
    ''' <summary>
    ''' Computed once when the shared fields initialize, so Chemin_Temporaire is derived from this
    ''' first value and does not follow later changes to it.
    ''' </summary>
    Public Shared Property Chemin_Application As String = Application.StartupPath & "\"
    Public Shared Property Chemin_Temporaire As String = Chemin_Application & "Tmp\"
#End Region

#Region "Gestion des fichiers : Groupe/Questionnaire/Séance"
    'Questionnaires
    Private Shared var_Questionnaire_Chemin As String = "" 'Chemin dans lequel sont enregistrés les questionnaires
    Public Shared Property Questionnaire_Chemin As String
        Get
            Return var_Questionnaire_Chemin
        End Get
        Set(ByVal value As String)
            ' Only this path is normalised to end with a backslash, so "C:\Q" becomes "C:\Q\"
            ' while an empty value stays empty; the other path properties store whatever they are
            ' given.
            If Right(value, 1) <> "\" And value <> "" Then value &= "\"
            var_Questionnaire_Chemin = value
        End Set
    End Property
    Public Shared Property Questionnaire_NomFichier As String = "" 'Nom du questionnaire courant
    'Groupe
    Public Shared Property Groupe_Chemin As String = ""
    Public Shared Property Groupe_NomFichier As String = ""
    'Votant
    Public Shared Property Profil_Chemin As String = ""
    Public Shared Property Profil_NomFichier As String = ""
    'Séance
    Public Shared Property Seance_Chemin As String = ""
    Public Shared Property Seance_NomFichier As String = ""
    Public Shared Property Utilisateur_Unique As Boolean = False
    'Export
    Public Shared Property Export_Chemin As String = ""
    'Rapport
    Public Shared Property Rapport_NomFichier As String = ""
    Public Shared Property Rapport_Chemin As String = ""
    'ComboboxRecents
    Public Shared Liste_Groupes_Recents As New List(Of String)
    Public Shared Liste_Seances_Recentes As New List(Of String)
    Public Shared Liste_Profil_Recents As New List(Of String)
    Public Shared Liste_Questionnaires_Recents As New List(Of String)
    Public Shared Liste_Recents_A_Ete_Modifie As Boolean = True
    ''' <summary>
    ''' For i = 1 to 3, key _i takes element Count - i, so a list [a, b, c, d] gives SEANCE_1 = d,
    ''' SEANCE_2 = c, SEANCE_3 = b. A list shorter than three writes only as many keys as it has
    ''' elements, and an empty list writes none. Each of the four lists is handled independently,
    ''' and the modified flag is raised afterwards.
    ''' </summary>
    Public Sub Liste_Recents_Update()
        For i As Integer = 1 To 3
            If Liste_Seances_Recentes.Count > i - 1 Then
                CL_INI.ECRIRE("RECENTS", "SEANCE_" & i, Liste_Seances_Recentes(Liste_Seances_Recentes.Count - i))
            End If
            If Liste_Groupes_Recents.Count > i - 1 Then
                CL_INI.ECRIRE("RECENTS", "GROUPE_" & i, Liste_Groupes_Recents(Liste_Groupes_Recents.Count - i))
            End If
            If Liste_Questionnaires_Recents.Count > i - 1 Then
                CL_INI.ECRIRE("RECENTS", "QUESTIONNAIRE_" & i, Liste_Questionnaires_Recents(Liste_Questionnaires_Recents.Count - i))
            End If
            If Liste_Profil_Recents.Count > i - 1 Then
                CL_INI.ECRIRE("RECENTS", "PROFIL_" & i, Liste_Profil_Recents(Liste_Profil_Recents.Count - i))
            End If
        Next
        Liste_Recents_A_Ete_Modifie = True
    End Sub

    'Vote virtuel par telecommande
    Public Shared Virtuel_Telecommande As New List(Of Integer)

    ''' <summary>
    ''' Does nothing unless the given folder already exists. Each subfolder's path property is
    ''' assigned only when that subfolder is created here, so an existing folder leaves the current
    ''' setting untouched. The confirmation box appears whenever the base folder exists, even if
    ''' nothing was created.
    ''' </summary>
    Public Shared Sub _Creer_Dossiers_Stockages(_dossiers As String)
        If Directory.Exists(_dossiers) Then
            If Not Directory.Exists(_dossiers & "\EvvaNex") Then Directory.CreateDirectory(_dossiers & "\EvvaNex")
            ' From here every subfolder is created under the EvvaNex folder.
            _dossiers = _dossiers & "\EvvaNex"
            ' No separator is added between the EvvaNex path and the CL_LANGUAGE.MSG text, so the
            ' returned string is appended directly.
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5100)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5100))
                CL_Variables.Questionnaire_Chemin = _dossiers & CL_LANGUAGE.MSG(5100)
                CL_Variables.Questionnaire_NomFichier = ""
            End If
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5101)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5101))
                CL_Variables.Groupe_Chemin = _dossiers & CL_LANGUAGE.MSG(5101)
                CL_Variables.Groupe_NomFichier = ""
            End If
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5102)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5102))
                CL_Variables.Rapport_Chemin = _dossiers & CL_LANGUAGE.MSG(5102)
            End If
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5103)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5103))
                CL_Variables.Profil_Chemin = _dossiers & CL_LANGUAGE.MSG(5103)
                CL_Variables.Profil_NomFichier = ""
            End If
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5104)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5104))
                CL_Variables.Seance_Chemin = _dossiers & CL_LANGUAGE.MSG(5104)
                CL_Variables.Seance_NomFichier = ""
            End If
            If Not Directory.Exists(_dossiers & CL_LANGUAGE.MSG(5105)) Then
                Directory.CreateDirectory(_dossiers & CL_LANGUAGE.MSG(5105))
                CL_Variables.Export_Chemin = _dossiers & CL_LANGUAGE.MSG(5105)
            End If
            MsgBox(CL_LANGUAGE.MSG(5106) & vbLf & _dossiers, MsgBoxStyle.Information, CL_LANGUAGE.MSG(5107))
        End If
    End Sub
#End Region

    'Timer Global
    Public Shared Property TEMPS_CHARGEMENT As Double = Microsoft.VisualBasic.Timer
    ''' <summary>
    ''' Records the construction time via CL_Outils.TIMER and sets the media timer to -1.
    ''' </summary>
    Public Sub New() 'Mise a jour du timer
        Vars_Temps_Timer = CL_Outils.TIMER()
        Vars_Temps_Timer_Media = -1
    End Sub

    'Plein Ecran
    Private Shared _VAR_Plein_Ecran As Boolean = False
    Public Shared Property VAR_Plein_Ecran() As Boolean
        Get
            Return _VAR_Plein_Ecran
        End Get
        Set(ByVal value As Boolean)
            ' Any assignment raises VAR_Plein_Ecran_MAJ, even when the value is unchanged.
            _VAR_Plein_Ecran = value
            VAR_Plein_Ecran_MAJ = True
            ' Writes the menu's backing field directly, so VAR_Menu_Visible_MAJ is not raised.
            ' Leaving full screen does not make the menu visible again.
            If _VAR_Plein_Ecran Then _VAR_Menu_Visible = False 'Si plein ecran , on cache le menu
        End Set
    End Property
    Public Shared Property VAR_Plein_Ecran_MAJ As Boolean = True

    'Menu
    Public Shared _VAR_Menu_Visible As Boolean = True
    Public Shared Property VAR_Menu_Visible() As Boolean
        Get
            Return _VAR_Menu_Visible
        End Get
        Set(ByVal value As Boolean)
            _VAR_Menu_Visible = value
            VAR_Menu_Visible_MAJ = True
        End Set
    End Property
    Public Shared Property VAR_Menu_Visible_MAJ As Boolean = True
    'Affichage
    Public Shared VAR_ACTION_Interthread As String = ""
    'Timer
    Public Property Vars_Temps_Timer As Double
    Public Property Vars_Temps_Timer_Media As Double
    ''' <summary>
    ''' Picks a duration from the session phase. A forced profile time takes priority only when it
    ''' is greater than 0; for example, in the Question phase with no sub-phase, forcing 0 and
    ''' Temps_Limite 30 gives 30, while forcing 45 gives 45. IIf evaluates both branches and its
    ''' Object result is converted to Integer.
    ''' </summary>
    Public ReadOnly Property _TEMPS_MAX As Integer
        Get
            Select Case CL_SEANCE.Etape
                Case CL_SEANCE.Phase.Init
                    Return _CL_PARAMETRES.Temps_Activation_Telecommandes
                Case CL_SEANCE.Phase.Reponse_Simple
                    If CL_Questionnaire.QuestionCourante IsNot Nothing Then
                        Return IIf(CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Temps_Forcer > 0, CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Temps_Forcer, CL_Questionnaire.QuestionCourante.Temps_Correction)
                    Else
                        ' Leads to the fallback below, which returns 300 because no question is
                        ' current.
                        Exit Select
                    End If
                Case CL_SEANCE.Phase.Mort_Subite
                    Return CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite_Temps_Affichage
                Case CL_SEANCE.Phase.Question
                    'Si c'est une question avec vidéo, on affiche pas de timer
                    If CL_Questionnaire.QuestionCourante IsNot Nothing Then
                        ' Sub-phases other than Aucun and Video return nothing here and fall
                        ' through to the fallback, which returns 120.
                        If CL_SEANCE.Sous_Etape = CL_SEANCE.Sous_Phase.Aucun Then
                            Return IIf(CL_SEANCE.PROFILS._PROFIL.OPTION_Questions_Temps_Forcer > 0, CL_SEANCE.PROFILS._PROFIL.OPTION_Questions_Temps_Forcer, CL_Questionnaire.QuestionCourante.Temps_Limite)
                        ElseIf CL_SEANCE.Sous_Etape = CL_SEANCE.Sous_Phase.Video Then
                            Return 99999
                        End If
                    End If
                Case CL_SEANCE.Phase.Fin
                    Return 300
            End Select
            ' Reached from Init only if it returns nothing, from phases without a case, and from
            ' the Exit Select and sub-phase fall-throughs.
            If CL_Questionnaire.QuestionCourante Is Nothing Then
                Return 300
            Else
                Return 120
            End If
        End Get
    End Property

    'Classes Generales
    Public FORM As FormPrincipal
    Public ANIMATION_SEANCE As Timer
    Public COM As _CL_PortSerie
    Public MOTEUR2D As CL_MOTEUR2D
    Public SEANCE As CL_SEANCE
    Public RAPPORT As _CL_RAPPORT
    Public CLOUD As CL_CLOUD

    'Themes
    Public THEME As List(Of String)

    Private Shared _Priv_Var_Modification_Menu As Boolean = False 'Argument Private
    Private Shared _Priv_Var_Modification As Boolean = False 'Argument Private
    ''' <summary>
    ''' Setting True saves the current menu visibility and hides the menu; setting False restores
    ''' the saved value. Calls must alternate, because two True settings in a row save the already
    ''' hidden state, and the next False then leaves the menu hidden.
    ''' </summary>
    Public Shared Property Var_Modification As Boolean 'Argument Public
        Set(ByVal value As Boolean) 'Infos Chargement
            _Priv_Var_Modification = value
            If value Then
                _Priv_Var_Modification_Menu = VAR_Menu_Visible
                VAR_Menu_Visible = False
            Else
                VAR_Menu_Visible = _Priv_Var_Modification_Menu
            End If
        End Set
        Get
            Return _Priv_Var_Modification
        End Get
    End Property

End Class
