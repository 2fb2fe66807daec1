' Issue [séance]: a séance of a questionnaire for a group, votes through the receiver's decoding
' (MOTEUR.COM._Action_Pression, as its reader thread does) or over the stand-in's pty (Recepteur).
Public Class SeanceTests
    Private ReadOnly M As CL_MOTEUR
    Private ReadOnly D As String

    Public Sub New()
        Programme.Preparer()
        M = Programme.MOTEUR
        D = CL_Variables.Chemin_Application & "seance_test\"
    End Sub

    ' A 3-question questionnaire (question 2 shows only A and B, right answer A), a group on remotes
    ' 1 to 3 and a profile without shuffling, written by the program's own writers, then loaded.
    Private Sub Fichiers()
        Directory.CreateDirectory(D)
        M.SEANCE.NAVIGATION.ACTION_Abandonner()
        M.SEANCE.Nouveau_Questionnaire()
        For i As Integer = 1 To 3
            Dim q As New CL_QUIZ With {.BonneReponse = "A", .Temps_Limite = 600}
            q.Question.Texte = "Question " & i
            For r As Integer = 0 To If(i = 2, 1, 3)
                q.Reponses(r).Titre.Texte = "Réponse " & "ABCD"(r)
            Next
            CL_Questionnaire.Liste_Questions.Add(q)
        Next
        M.SEANCE.QUESTIONNAIRE.Enregistrer_Fichier(D & "test.quiz.xml", False, D)
        CL_Groupe.Liste_Participants.Clear()
        For n As Integer = 1 To 3
            CL_Groupe.Liste_Participants.Add(New _CL_PARTICIPANT(n, "Eleve" & n, "Élève " & n, n, "", False))
        Next
        M.SEANCE.GROUPE._Enregistrer_Fichier(D & "test.groupe.xml", False)
        CL_SEANCE.PROFILS._PROFIL = New _CL_PROFIL(M) With {.OPTION_Reponses_Melanger = False, .Temps_Minimum_Si_Tout_Le_Monde_A_Voté = 0}
        CL_SEANCE.PROFILS._Enregistrer_Fichier(D & "test.profil.xml", False)
    End Sub

    <Fact>
    Public Sub Fabrique()
        Fichiers()
    End Sub
End Class
