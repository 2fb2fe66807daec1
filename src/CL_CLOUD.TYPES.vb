Partial Public Class CL_CLOUD

#Region "CLOUD-TYPES-ENUM"

#Region "GROUPES-DE-TRAVAIL-TYPES-ENUM"

    Public Enum Acces
        Administrateur      'Administrateur (accès total)
        Gestionnaire        'Gestionnaire   (accès modification - création - Lecture) => Non utilisé
        Auteur              'Auteur         (accès total sur ces ressources)
        Participant         'Participant    (accès restreint - visionneur)
        Visiteur            'Visiteur       (accès restreint - lecture)

    End Enum

#End Region

#Region "CLOUD-TYPES-ENUM"

    Public Enum Icones
        Inactif = 0     'Licence verrouillée
        Actif = 1       'Licence déverrouillée
        A_la_une = 2
        Prive = 3       'Licence verrouillée
        Rien = 4        'Type utilisé dans l'explorateur => rien du tout
        Publique = 5    'Type utilisé dans l'explorateur
        Equipes = 6     'Type utilisé dans l'explorateur
    End Enum

#End Region

#End Region

End Class
