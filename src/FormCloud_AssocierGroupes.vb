''' <summary>
''' Choix de groupes à associer (ressource, équipe, questionnaire) ou d'un groupe pour un examen.
''' </summary>
Public Class FormCloud_AssocierGroupes : Inherits FormCloud_Associer

    ''' <summary>
    ''' The rows come from the same op and _id that choose the insert below. FCT_VOUS supplies the
    ''' author column from the author id and name.
    ''' </summary>
    Public Sub New(ByVal _id As Integer, ByVal op As CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe, ByVal titre As String)
        MyBase.New(titre)
        For Each g As CL_CLOUD.TABLE_GROUPES In CL_CLOUD_SQL.SELECT_Liste_Groupes(op, _id)
            Ajouter(g.Id, g.Nom, g.Description, CL_CLOUD.FCT_VOUS(g.Id_Auteur, g.Nom_Auteur), g.Actif)
        Next
        ' Only the three options below set INSERER. Any other op leaves it Nothing, so the base
        ' form shows no check boxes and hands back the single chosen id, as for an exam.
        Select Case op
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotRessource
                ' The lambda captures _id, so the base form only supplies the checked ids joined
                ' by commas, e.g. "4,7".
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Groupes_A_La_Ressource(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotEquipe
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Groupes_Equipe(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.NotQuestionnaire
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Groupes_Au_Questionnaire(_id, ids)
        End Select
    End Sub

End Class
