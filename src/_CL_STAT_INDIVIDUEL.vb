''' <summary>
''' Builds one result record per participant who answered at least one question, for session
''' reports. _Generer walks the sorted participant list and first computes an overall grade on the
''' profile's scale. For each category with linked questions it then computes a success rate and
''' feeds a star or bubble chart with the category's state thresholds, the group's rate and the
''' participant's rate. It ends with one detail entry per answered question. The engine given to the
''' constructor supplies the session group, the questionnaire and the 2D drawing engine, and DONNEES
''' is rebuilt on each call, so it reflects only the last run.
''' </summary>
Public Class _CL_STAT_INDIVIDUEL
    Private _MOTEUR As CL_MOTEUR
    Public DONNEES As New List(Of _CL_STAT_INDIVIDUEL_STR)
    Public Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
    End Sub
    Public Sub _Generer()
        Dim _NOTE_BaremeA100 As Boolean = CL_SEANCE.PROFILS._PROFIL.OPTION_Note_Questionnaire
        ' Each call starts from a new empty list, so results never accumulate across calls.
        DONNEES = New List(Of _CL_STAT_INDIVIDUEL_STR)
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        For Each ITEM As _CL_PARTICIPANT In CL_Groupe._Retourner_Liste_Participants_Triee
            ' Participants without any recorded answer are skipped, so DONNEES can hold fewer
            ' records than the group has participants, in the order of the sorted list.
            If ITEM.Liste_Reponses.Count <= 0 Then Continue For
            Dim SOMME_PARTICIPANT As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = ITEM._Resultat_Votes(False, "")
            Dim STAT As New _CL_STAT_INDIVIDUEL_STR
            '-------------------------------------------------------------------------------------------------------------------------------
            Dim _NotationSur As Integer = CL_SEANCE.PROFILS._PROFIL.NotationSur
            Dim _Note As Double = 0
            If SOMME_PARTICIPANT.Points_Max > 0 Then
                Dim n As Integer = SOMME_PARTICIPANT.Points_Max
                Dim p As Integer = SOMME_PARTICIPANT.Points_Score
                ' The grade is scaled to the profile's maximum and rounded to two decimals:
                ' NotationSur 20, Points_Max 8 and Points_Score 5 give 20 / 8 * 5 = 12.5. With no
                ' points available the grade stays 0.
                _Note = Math.Round(_NotationSur / n * p, 2)
            End If
            '-------------------------------------------------------------------------------------------------------------------------------
            STAT.Résultat = (_Note < CInt(_NotationSur / 2))
            STAT.Numero = ITEM.Numero_Telecommande
            STAT.NomAffiché = ITEM.Nom
            STAT.NomComplet = ITEM.NomComplet
            ' Note carries the grade together with its scale, for example 12.5 and 20.
            STAT.Note = {_Note, _NotationSur}
            '-----------------------------------------------------------------------------
            ' ETOILE
            '-----------------------------------------------------------------------------
            Dim ETOILE As New Dictionary(Of String, List(Of CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE))
            For Each K As KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories
                ' Categories with no linked questions are left out of both ListeCategories and the
                ' chart.
                Dim Lien_Quiz As Integer = _CL_CATEGORIES._Nb_Questions_Liees(K.Key)
                If Lien_Quiz > 0 Then
                    ' Sums for this participant within the category; the next line takes the same
                    ' sums over the whole session group for comparison.
                    Dim SOMME_GROUPE_CATEGORIE As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = ITEM._Resultat_Votes(True, K.Key)
                    Dim SOMME_PARTICIPANT_CATEGORIE As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = _MOTEUR.SEANCE.GROUPE._Resultat_Votes(True, K.Key)
                    '---------------------------------------------------
                    Dim _Taux As Integer = 0
                    Dim _Etat As String = ""
                    Dim TT As Integer = -1
                    If _NOTE_BaremeA100 = True Then
                        ' Under the percentage option only, the participant's category rate
                        ' becomes a rounded integer percentage: 3 points of 7 give 42.857, which
                        ' rounds to 43. Without the option Taux is stored as -1 and Etat stays
                        ' empty, while the chart still receives 0 for this rate.
                        If SOMME_GROUPE_CATEGORIE.Points_Max > 0 Then _Taux = CInt(Math.Round(100 / SOMME_GROUPE_CATEGORIE.Points_Max * SOMME_GROUPE_CATEGORIE.Points_Score, 0))
                        ' The state text for the rate is split on "|*|" and its second piece is
                        ' kept as the label. A text without that separator leaves Etat empty.
                        Dim ETAT As String() = Split(_CL_CATEGORIES._Retourne_Etat(_Taux, K.Key), "|*|")
                        If ETAT.Count > 1 Then _Etat = ETAT(1)
                        TT = _Taux
                    End If
                    STAT.ListeCategories.Add(K.Key, New _CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE With {.Description = K.Value.Description, .Etat = _Etat, .Taux = TT})
                    '-------------------------------------------------
                    Dim _Participant As Integer = 0
                    ' The group's rate in the category is computed the same way and plotted as the
                    ' reference series.
                    If SOMME_PARTICIPANT_CATEGORIE.Points_Max > 0 Then _Participant = CInt(Math.Round(100 / SOMME_PARTICIPANT_CATEGORIE.Points_Max * SOMME_PARTICIPANT_CATEGORIE.Points_Score, 0))
                    ' Chart series are keyed by category key and description, for example "2.
                    ' Security". Dictionary.Add throws if the same label occurs twice.
                    ETOILE.Add(K.Key & ". " & K.Value.Description, New List(Of CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE))
                    Dim LISTE As List(Of CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE) = ETOILE(K.Key & ". " & K.Value.Description)
                    '-----------------------------------------------
                    LISTE.Add(New CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE With {.Quoi = CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = CInt(Split(K.Value.Liste_Etats(1), "|*|").First), .Index = 0})
                    LISTE.Add(New CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE With {.Quoi = CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = CInt(Split(K.Value.Liste_Etats(2), "|*|").First), .Index = 1})
                    LISTE.Add(New CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE With {.Quoi = CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = 100, .Index = 2})
                    '-----------------------------------------------
                    LISTE.Add(New CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE With {.Quoi = CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE._Type.Participant, .Sur = 100, .Note = _Participant, .Index = 0})
                    LISTE.Add(New CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE With {.Quoi = CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE._Type.Participant, .Sur = 100, .Note = _Taux, .Index = 0})
                    LISTE = Nothing
                End If
            Next
            ' More than two categories give a 3D star chart. With zero, one or two categories a
            ' circle/bubble chart is drawn instead, titled with the remote number and the name.
            If ETOILE.Count > 2 Then
                STAT.Graphique = _MOTEUR.MOTEUR2D._Dessiner_Etoile3d(ETOILE, ITEM.Numero_Telecommande & "-" & ITEM.Nom)
            Else
                STAT.Graphique = _MOTEUR.MOTEUR2D._Dessiner_CercleBulle(ETOILE, ITEM.Numero_Telecommande & "-" & ITEM.Nom)
            End If
            '------------------------------------------------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------------------------------------------
            Dim LISTE_QUIZ As Dictionary(Of String, CL_Questionnaire._RESULTATS_VOTES_QUESTIONS) = _MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Votes_Questions()
            For Each K As KeyValuePair(Of String, CL_Questionnaire._RESULTATS_VOTES_QUESTIONS) In LISTE_QUIZ
                Dim _Tag As String = K.Key
                If ITEM.Liste_Reponses.ContainsKey(_Tag) = True Then
                    Dim QUIZ As New _CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ
                    Dim RV As _CL_VOTE_QUESTION = ITEM.Liste_Reponses(_Tag)
                    ' The question is looked up by its tag code. Its Id, category, points and text
                    ' fill the entry alongside the participant's own result, answer, time and
                    ' attempts.
                    Dim Q As CL_QUIZ = CL_Questionnaire.Trouver_Question_A_Partir_TagCode(_Tag)
                    QUIZ.Tag = _Tag
                    QUIZ.Résultat = RV.Résultat
                    QUIZ.Reponse = RV.aVoté
                    '-----------------------------------------------------------------------------------------------------------
                    '-----------------------------------------------------------------------------------------------------------
                    ' Titre d'une question trop grosse
                    Dim _Titre As String = Q.Question.Texte
                    _Titre = Replace(_Titre, "#SAUT#", "<br/>")
                    If IsNothing(_Titre) = True Then _Titre = " "
                    ' A title whose converted form exceeds 60 characters is cut to the first 30
                    ' and last 30 characters of the raw text around " ... ". A 100-character text
                    ' keeps characters 1-30 and 71-100, and markers are converted after the cut.
                    If _Titre.Length > 60 Then _Titre = Replace(Mid(Q.Question.Texte, 1, 30) & " ... " & Mid(Q.Question.Texte, Q.Question.Texte.Length - 29, 30), "#SAUT#", "<br/>")
                    '-----------------------------------------------------------------------------------------------------------
                    QUIZ.Titre = CL_Outils._SP(_Titre)
                    QUIZ.Temps = RV.Temps
                    QUIZ.Numero = Q.Id
                    ' The category is stored upper-cased for display.
                    QUIZ.Catégorie = UCase(Q.Categorie)
                    QUIZ.Point = Q.Point
                    QUIZ.PointPénalité = Q.Point_Penalité
                    QUIZ.Tentative = RV.Nb_Tentatives
                    RV = Nothing
                    '-----------------------------------------------------------------------------------------------------------
                    STAT.ListeQuestions.Add(QUIZ)
                End If
            Next
            '----------------------------------------------------------------------------
            '----------------------------------------------------------------------------
            DONNEES.Add(STAT)
            SOMME_PARTICIPANT = Nothing
        Next
    End Sub
    ''' <summary>
    ''' The per-participant record holds identity, pass flag, grade pair, per-category rates, chart
    ''' bitmap and per-question details.
    ''' </summary>
    Public Class _CL_STAT_INDIVIDUEL_STR
        Public Property Numero As Integer = 1
        Public Property NomAffiché As String = ""
        Public Property NomComplet As String = ""
        Public Property Résultat As Boolean = False
        Public ListeCategories As New Dictionary(Of String, _CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE)
        Public Class _CL_STAT_INDIVIDUEL_CATEGORIE
            ''' <summary>
            ''' Holds a 0-100 percentage, or -1 when the percentage option is off.
            ''' </summary>
            Public Property Taux As Integer = 0
            Public Property Etat As String = ""
            Public Property Description As String = ""
        End Class
        ''' <summary>
        ''' The default grade pair is 0 out of 20, and _Generer overwrites it with the computed
        ''' grade and the profile scale.
        ''' </summary>
        Public Property Note As Double() = {0, 20}
        Public Graphique As Bitmap = Nothing
        Public ListeQuestions As New List(Of _CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ)
        Public Class _CL_STAT_INDIVIDUEL_QUIZ
            Public Property Résultat As _RESULTAT_VOTE = _RESULTAT_VOTE.Faux
            Public Property Catégorie As String = ""
            Public Property Numero As Integer = 1
            Public Property Tag As String = ""
            Public Property Titre As String = ""
            Public Property Point As Integer = 1
            Public Property PointPénalité As Integer = 0
            Public Property Temps As Double = 0
            Public Property Reponse As String = ""
            Public Property Tentative As Integer = 0
        End Class
    End Class
End Class
