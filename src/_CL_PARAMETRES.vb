''' <summary>
''' Réglages du matériel et de l'écran de séance. CanalRadio et IdBoitier sont renvoyés par le
''' récepteur ; Telecommande_Maitre vient de [CONFIG] VAR_Telecommande_Maitre (0 = aucune).
''' </summary>
Public Class _CL_PARAMETRES
    Public Shared Property Telecommande_Maitre As Integer = 0
    Public Shared Property CanalRadio As Integer = 76
    Public Shared Property IdBoitier As Integer = 210
    ''' <summary>Plus grand numéro de télécommande (les numéros vont de 1 à 60).</summary>
    Public Shared Property NombreMaxTelecommandes As Integer = 60
    ''' <summary>Vignettes des non-votants dessinées dans la barre latérale.</summary>
    Public Shared Property Max_Participants_NonVotant As Integer = 10
    ''' <summary>Durée en secondes de la page d'activation des télécommandes.</summary>
    Public Shared Property Temps_Activation_Telecommandes As Integer = 20
End Class
