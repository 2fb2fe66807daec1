''' <summary>
''' Choix des auteurs du compte à ajouter comme membres d'une équipe.
''' </summary>
Public Class FormCloud_AssocierMembres : Inherits FormCloud_Associer

    Public Sub New(ByVal idEquipe As Integer, ByVal titre As String)
        MyBase.New(titre)
        Obj_Colonne_Description.Text = "Email"
        Obj_Colonne_Auteur.Text = "Pseudo"
        ' True : les auteurs du compte qui ne sont pas encore dans l'équipe.
        For Each p As CL_CLOUD.TABLE_PARTICIPANTS In CL_CLOUD_SQL.SELECT_Liste_Membres_Equipe(idEquipe, True)
            Ajouter(p.IDENTITE.Id, p.IDENTITE.Nom, p.IDENTITE.Email, p.IDENTITE.Pseudo, p.IDENTITE.Actif)
        Next
        INSERER = Function(ids) CL_CLOUD_SQL._INSERT_Membres_Equipe(idEquipe, ids)
    End Sub

End Class
