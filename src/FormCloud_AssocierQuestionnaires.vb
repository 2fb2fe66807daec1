''' <summary>
''' Choix de questionnaires à associer (ressource, groupe, équipe) ou d'un questionnaire pour un examen.
''' </summary>
Public Class FormCloud_AssocierQuestionnaires : Inherits FormCloud_Associer

    Public Sub New(ByVal _id As Integer, ByVal op As CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire, ByVal titre As String)
        MyBase.New(titre)
        ' Titre and Rubrique fill the name and description columns, hence the relabelled headers.
        Obj_Colonne_Nom.Text = "Titre"
        Obj_Colonne_Description.Text = "Rubrique"
        For Each q As CL_CLOUD.TABLE_QUESTIONNAIRES In CL_CLOUD_SQL.SELECT_Liste_Questionnaires(op, _id)
            Ajouter(q.Id, q.Titre, q.Rubrique, CL_CLOUD.FCT_VOUS(q.Id_Auteur, q.Nom_Auteur), q.Actif)
        Next
        ' Equipe and NotEquipe both write through the same team insert. Any option not listed
        ' leaves INSERER Nothing, which turns the form into a single-choice picker whose answer is
        ' read from id.
        Select Case op
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotRessource
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Questionnaires_A_La_Ressource(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotGroupe
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Questionnaires_Au_Groupe(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.Equipe, CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.NotEquipe
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Questionnaires_Equipe(_id, ids)
        End Select
    End Sub

End Class
