''' <summary>
''' Choix de ressources à associer à une équipe, un questionnaire ou un groupe.
''' </summary>
Public Class FormCloud_AssocierRessources : Inherits FormCloud_Associer

    Public Sub New(ByVal _id As Integer, ByVal op As CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources, ByVal titre As String)
        MyBase.New(titre)
        ' Titre and Type_Media fill the name and description columns, hence the relabelled
        ' headers.
        Obj_Colonne_Nom.Text = "Titre"
        Obj_Colonne_Description.Text = "Type"
        For Each r As CL_CLOUD.TABLE_RESSOURCES In CL_CLOUD_SQL._SELECT_Liste_Ressources(op, _id)
            Ajouter(r.Id, r.Titre, r.Type_Media, CL_CLOUD.FCT_VOUS(r.Id_Auteur, r.Nom_Auteur), r.Actif)
        Next
        ' Only these three options set INSERER. With any other op it stays Nothing, so the form
        ' falls back to single selection and Resultat stays 0.
        Select Case op
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotEquipe
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Ressources_Equipe(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotQuestionnaire
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Ressources_Au_Questionnaire(_id, ids)
            Case CL_CLOUD_SQL.ENUM_SELECT_Liste_Ressources.NotGroupe
                INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Ressources_Au_Groupe(_id, ids)
        End Select
    End Sub

End Class
