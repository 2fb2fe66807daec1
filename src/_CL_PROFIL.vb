''' <summary>
''' The _Moteur field is serialized along with the settings, so its type must be serializable unless
''' the field is Nothing.
''' </summary>
<Serializable()> _
Public Class _CL_PROFIL

    Private _Moteur As CL_MOTEUR
    Public Sub New(ByRef _m As CL_MOTEUR)
        _Moteur = _m
    End Sub
    ''' <summary>
    ''' This constructor leaves _Moteur as Nothing. The property initializers still run here, so
    ''' every default below applies.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Temps minimum avant d'auto changement de question grace au décompte.
    ''' </summary>
    ''' <value>Temps en secondes</value>
    ''' <returns>Temps en secondes</returns>
    Public Property Temps_Minimum_Si_Tout_Le_Monde_A_Voté As Double = 10
    Public Property Changement_Question_Automatique As Boolean = True
    ''' <summary>
    ''' Pour la notation. Exemple 20 => Note sur 20.
    ''' </summary>
    ''' <value>Note maximum.</value>
    ''' <returns>Note maximum.</returns>
    Public Property NotationSur As Integer = 20

#Region "Dans Gestion Des Votes"

    Public Property OPTION_Questions_Temps As Boolean = True
    Public Property OPTION_Questions_Temps_Forcer As Integer = 0
    Public Property OPTION_Question_Delais_Media As Double = 1
    Public Property OPTION_Obligation_Votes As Boolean = False
    Public Property OPTION_Annulation_Votes As Boolean = False
    Public Property OPTION_Annulation_Votes_NbTentatives As Integer = 2

#End Region

#Region "Dans Réponses"

    Public Property OPTION_Melanger_Questionnaire As Boolean = False
    ''' <summary>
    ''' Si tu choisis TRUE, alors tu autorises l'affichage des notes dans "EXPORT" et "SCORES".
    ''' </summary>
    Public Property OPTION_Note_Questionnaire As Boolean = True

    ''' <summary>
    ''' Fin_Seance is the enum's zero value, so an unset Moment_Reponse means end of session, not
    ''' the Apres_Question default below.
    ''' </summary>
    Public Enum Moment_Reponse
        Fin_Seance
        Apres_Question
        Desactiver
    End Enum

    Public Property OPTION_Reponses_Temps As Boolean = True
    Public Property OPTION_Reponses_Temps_Forcer As Integer = 0
    ''' <summary>
    ''' après la questions => grace à la fonction pause, puis la correction.
    ''' </summary>
    Public Property OPTION_Reponses_Correction As Moment_Reponse = Moment_Reponse.Apres_Question
    Public Property OPTION_Reponses_Afficher_Vitesses As Boolean = True 'Puisque avec les choix de temps, peu etre autorisé plus de temps à certain et on veut pas qu'on puisse voir
    Public Property OPTION_Reponses_Afficher_NbVotes As Boolean = True
    Public Property OPTION_Reponses_Melanger As Boolean = True
    Public Property OPTION_Reponses_Afficher_Choix As Boolean = True

#End Region

#Region "Dans Résultats"
    ''' <summary>
    ''' Si TRUE => exporte et sauvegarde  les résultats après chaque questions.
    ''' </summary>
    Public Property OPTION_ModeForceSondage As Boolean = False
    Public Property OPTION_Resultats_ExportAuto As Boolean = True
    Public Property OPTION_Multiples_Resultats_ExportAuto As Boolean = True
    Public Property OPTION_Graphique_Resultats_ExportAuto As Boolean = True
    Public Property OPTION_Resultats_AfficherTableauxScores As Boolean = True
    Public Property OPTION_Resultats_Masquer_Nom_TableauxScores As Boolean = False
    Public Property OPTION_Resultats_Triés_Par_Numéro As Boolean = False
#End Region



#Region "Dans Mode Mort Subite"

    Public Property OPTION_Mode_MortSubite As Boolean = False
    Public Property OPTION_Mode_MortSubite_Nb_Chances As Integer = 1
    Public Property OPTION_Mode_MortSubite_Temps_Affichage As Integer = 10

#End Region

    Public Property OPTION_Mode_Pénalités As Boolean = True
    ''' <summary>
    ''' Automatiquement désactivé si OPTION_Mode_Pénalités=FALSE
    ''' </summary>
    ''' <returns>FALSE si OPTION_Mode_Pénalités=FALSE</returns>
    Public Property OPTION_Mode_Pénalités_ValeursNegatives As Boolean
        Get
            ' Returning Nothing from a Boolean getter yields False, so callers see False while
            ' penalties are off. The stored value is kept and comes back when penalties are turned
            ' on again.
            If OPTION_Mode_Pénalités = False Then Return Nothing
            Return _OPTION_Mode_Pénalités_ValeursNegatives
        End Get
        Set(value As Boolean)
            ' The setter stores the value even while penalties are off, so it can be set before
            ' enabling the penalty mode.
            _OPTION_Mode_Pénalités_ValeursNegatives = value
        End Set
    End Property
    Private _OPTION_Mode_Pénalités_ValeursNegatives As Boolean = False


End Class
