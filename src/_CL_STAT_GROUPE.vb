''' <summary>
''' Builds one statistics row per active participant, in the order of the sorted participant list,
''' from that participant's vote sums. Each call replaces DONNEES. The overall note is scaled to the
''' profile's NotationSur, with penalties subtracted when the penalty mode is on. Negative notes are
''' kept only when the profile allows them. For every questionnaire category it adds a percentage, a
''' state text and an HTML background attribute taken from _CL_CATEGORIES._Retourne_Etat.
''' </summary>
Public Class _CL_STAT_GROUPE
    Dim _MOTEUR As cl_moteur
    Public DONNEES As New List(Of _CL_STAT_GROUPES_STR)
    Public Class _CL_STAT_GROUPES_STR
        Public Property Numero As Integer = 1

        Public Property Résultat As Boolean = False
        Public Property NomAffiché As String = ""
        Public Property NomComplet As String = ""
        ''' <summary>
        ''' Array properties hold {obtained, maximum} pairs; the defaults apply only until _Generer
        ''' fills them.
        ''' </summary>
        Public Property Justes() As Integer() = {0, 10}
        Public Property Points() As Integer() = {0, 10}
        Public Property Points_Pénalité() As Integer() = {0, 10}
        Public Property Note() As Double() = {0, 20}
        Public Property SommeTemps As Double = 0
        Public Property Tentatives As Integer = 0
        Public ListeCategories As New Dictionary(Of String, _CL_STAT_GROUPES_CATEGORIE)

        Public Class _CL_STAT_GROUPES_CATEGORIE
            Public Property Taux As Integer = 0
            Public Property Etat As String = ""
            Public Property CouleurHTML As String = ""
        End Class
    End Class

    Public Sub New(ByRef _m As cl_moteur)
        _MOTEUR = _m
    End Sub

    Public Sub _Generer()
        ' Les grilles sont générées dans PRES_STAT_GROUPE_ECRAN

        Dim NOTATION_SUR As Integer = cl_seance.PROFILS._PROFIL.NotationSur

        DONNEES = New List(Of _CL_STAT_GROUPES_STR)

        For Each PARTICIPANT In CL_Groupe._Retourner_Liste_Participants_Triee
            If Not PARTICIPANT.Actif Then Continue For
            Dim STAT As New _CL_STAT_GROUPES_STR
            ' Sums over all questions; the category loop below requests the same sums per category
            ' key.
            Dim RESULTAT As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = PARTICIPANT._Resultat_Votes(False, "")
            Dim NOTE As Double = 0

            ' With no points available the note stays 0 and no division happens.
            If RESULTAT.Points_Max > 0 Then

                Dim Points_Max As Integer = RESULTAT.Points_Max
                Dim Points_Score As Integer = RESULTAT.Points_Score
                If cl_seance.PROFILS._PROFIL.OPTION_Mode_Pénalités Then
                    Points_Score -= RESULTAT.Points_Pénalités
                End If
                ' E.g. NotationSur 20, Points_Max 40, score 30 and 4 penalty points: 20 / 40 * 26
                ' = 13.
                NOTE = System.Math.Round((NOTATION_SUR / Points_Max) * Points_Score, 2)
                If Not cl_seance.PROFILS._PROFIL.OPTION_Mode_Pénalités_ValeursNegatives And NOTE < 0 Then NOTE = 0
            End If

            With STAT
                ' Pass mark is half the scale rounded by CInt, which rounds halves to even: 20
                ' gives 10, and 15 gives 7.5, which rounds to 8.
                .Résultat = NOTE >= CInt(NOTATION_SUR / 2)
                .Numero = PARTICIPANT.Numero_Telecommande
                .NomAffiché = PARTICIPANT.Nom
                .NomComplet = PARTICIPANT.NomComplet
                .Justes = {RESULTAT.NbReponsesJuste, RESULTAT.NbReponses}
                ' Points keeps the raw score before penalties, while Note already includes them.
                .Points = {RESULTAT.Points_Score, RESULTAT.Points_Max}
                .Points_Pénalité = {RESULTAT.Points_Pénalités, RESULTAT.Pénalités_Max}
                .Note = {NOTE, NOTATION_SUR}
                .SommeTemps = RESULTAT.TempsReponseTotal
                .Tentatives = RESULTAT.NbTentatives
                '-- LISTE DES CATEGORIES

                For Each CAT In CL_Questionnaire.Liste_Categories

                    Dim RESULTAT_CATEGORIE As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = PARTICIPANT._Resultat_Votes(True, CAT.Key)

                    Dim pPourcCAT As Integer = 0
                    Dim pMaximum As Integer = RESULTAT_CATEGORIE.Points_Max
                    Dim pScore As Integer = RESULTAT_CATEGORIE.Points_Score
                    If cl_seance.PROFILS._PROFIL.OPTION_Mode_Pénalités Then
                        pScore -= RESULTAT_CATEGORIE.Points_Pénalités
                    End If

                    ' E.g. 20 of 30 points gives 100 / 30 * 20 = 66.67, stored as 67; it stays 0
                    ' when the category has no points.
                    If RESULTAT_CATEGORIE.Points_Max > 0 Then pPourcCAT = System.Math.Round(100 / pMaximum * pScore, 0)
                    ' Unlike the overall note, category rates are always clamped at 0.
                    If pPourcCAT < 0 Then pPourcCAT = 0
                    Dim html_couleur As String = "bgcolor=#ffffff"
                    Dim etat As String = _CL_CATEGORIES._Retourne_Etat(pPourcCAT, CAT.Key)

                    ' A state containing "|*|" carries segments: index 1 is the displayed text and
                    ' index 2 a colour level 0, 1 or 2; without it the raw state is shown on
                    ' white.
                    If etat.Contains("|*|") Then
                        ' A non-numeric level or another number leaves the white background.
                        Try
                            Select Case CInt(Split(etat, "|*|")(2))
                                Case 0 : html_couleur = "bgcolor=#ffb0ac"
                                Case 1 : html_couleur = "bgcolor=#fdd78f"
                                Case 2 : html_couleur = "bgcolor=#d2f2bb"
                            End Select
                        Catch ex As Exception

                        End Try

                        etat = Split(etat, "|*|")(1)
                    End If
                    ' Dictionary.Add throws if the same category key comes twice for one
                    ' participant.
                    STAT.ListeCategories.Add(CAT.Key, New _CL_STAT_GROUPES_STR._CL_STAT_GROUPES_CATEGORIE With {.Etat = etat, .Taux = pPourcCAT, .CouleurHTML = html_couleur})
                Next
            End With
            DONNEES.Add(STAT)
            RESULTAT = Nothing
        Next

    End Sub


End Class
