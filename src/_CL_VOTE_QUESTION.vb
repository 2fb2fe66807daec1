''' <summary>
''' Holds one question's vote record: tag, time, attempt count, vote, result, points, penalty and
''' category.
''' </summary>
Public Class _CL_VOTE_QUESTION
    Property TagCode As String = ""
    Property Temps As Double = 0
    Property Nb_Tentatives As Integer = 0

    Property aVoté As String = ""
    Property Résultat As _RESULTAT_VOTE = _RESULTAT_VOTE.Faux
    Property Point As Integer = 1
    Property PointPénalité As Integer = 0
    Property Categorie As String = ""

End Class
