''' <summary>
''' Fenêtre principale de l'application
''' </summary>
Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

#Region "Propriétés"
#End Region

#Region "Méthodes"
#End Region
#Region "Objets communs"
    'Bar de statut
    'Etiquette (Questionnaire)
    'Etiquette (Groupe)
#End Region

End Class
