''' <summary>
''' Builds one summary record per question from the session's vote results, for questionnaire
''' reports. _Generer looks up each question by its tag, shortens its title, and copies counts,
''' timings and the answer distribution. Penalty, success counts and percentage are filled only
''' under the profile's percentage option. DONNEES is rebuilt on each call.
''' </summary>
Public Class _CL_STAT_QUESTIONNAIRE
    Private _MOTEUR As CL_MOTEUR
    Public DONNEES As New List(Of _CL_STAT_QUESTIONNAIRE_STR)
    Public Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
    End Sub
    Public Sub _Generer()
        Dim _NOTE_BaremeA100 As Boolean = CL_SEANCE.PROFILS._PROFIL.OPTION_Note_Questionnaire
        DONNEES = New List(Of _CL_STAT_QUESTIONNAIRE_STR)
        '--------------------------------------------------------------
        For Each ITEM As KeyValuePair(Of String, CL_Questionnaire._RESULTATS_VOTES_QUESTIONS) In _MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Votes_Questions()
            Dim STAT As New _CL_STAT_QUESTIONNAIRE_STR
            STAT.Tag = ITEM.Key
            ' A question counts as passed when correct answers at least equal wrong plus
            ' unanswered ones: 5 correct against 3 wrong and 2 blank passes, while 4 against the
            ' same fails.
            STAT.Résultat = (ITEM.Value.Succes >= ITEM.Value.Echec + ITEM.Value.Sans_Réponse)
            Dim Q As CL_QUIZ = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(ITEM.Key)
            STAT.Numero = Q.Id
            '---------------------------------------------------------------------------------------------------------------------------------------
            Dim _Titre As String = Q.Question.Texte
            _Titre = Replace(_Titre, "#SAUT#", "<br/>")
            If IsNothing(_Titre) = True Then _Titre = " "
            ' Same 60-character limit as the individual results: first and last 30 characters of
            ' the raw text, its markers replaced after the cut.
            If _Titre.Length > 60 Then _Titre = Replace(Mid(Q.Question.Texte, 1, 30) & " ... " & Mid(Q.Question.Texte, Q.Question.Texte.Length - 29, 30), "#SAUT#", "<br/>")
            '------------------------------------------------------------------------------------------------------------------------------------------
            STAT.Categorie = Q.Categorie
            STAT.Titre = CL_Outils._SP(_Titre)
            ' Without the percentage option, penalty, counts and success percentage keep their
            ' zero defaults.
            If _NOTE_BaremeA100 = True Then
                STAT.PointPénalité = Q.Point_Penalité
                STAT.Juste = ITEM.Value.Succes
                STAT.Faux = ITEM.Value.Echec
                STAT.Nul = ITEM.Value.Sans_Réponse
                Dim P As Double = 0
                Dim S As Integer = ITEM.Value.Succes + ITEM.Value.Echec + ITEM.Value.Sans_Réponse
                ' The percentage of correct answers among all counted answers. CInt rounds a half
                ' to the even neighbour, so 3 correct of 8 gives 37.5 and then 38, and 1 of 8
                ' gives 12.5 and then 12. With no counted answers it stays 0.
                If S > 0 Then P = 100 / S * ITEM.Value.Succes
                STAT.Pourcentage_Réussite = CInt(P)
            End If
            STAT.Rapide = ITEM.Value.Temps
            STAT.Nb_Réponses = ITEM.Value.Nb_Réponses
            If STAT.Nb_Réponses > 0 AndAlso (ITEM.Value.Succes + ITEM.Value.Echec) > 0 Then
                ' The divisor counts only correct and wrong answers, not Nb_Réponses: with poll
                ' answers alone the average stays 0.
                STAT.Moyenne = ITEM.Value.Somme_Temps / (ITEM.Value.Succes + ITEM.Value.Echec)
            End If
            STAT.Tentative = ITEM.Value.Tentative
            ' The answer distribution in the fixed order A, B, C, D replaces the default
            ' four-element array.
            STAT.Reponses = {ITEM.Value.Nb_A, ITEM.Value.Nb_B, ITEM.Value.Nb_C, ITEM.Value.Nb_D}
            '------------------------------------------------------------------------------------------------------------------------------------------
            DONNEES.Add(STAT)
        Next
    End Sub
    Public Class _CL_STAT_QUESTIONNAIRE_STR
        Public Property Numero As Integer = 1
        Public Property Tag As String = ""
        Public Property Categorie As String = ""
        Public Property Résultat As Boolean = False
        Public Property Titre As String = ""
        '---------------------------------------------------------
        Public Property Pourcentage_Réussite As Double = 0
        Public Property PointPénalité As Integer = 0
        Public Property Juste As Integer = 0
        Public Property Faux As Integer = 0
        Public Property Nul As Integer = 0
        '---------------------------------------------------------
        Public Property Rapide As Double = 0
        Public Property Moyenne As Double = 0
        Public Property Tentative As Integer = 0
        Public Property Nb_Réponses As Integer = 0
        '---------------------------------------------------------
        Public Property Reponses() As Integer() = New Integer(3) {}
    End Class
End Class
