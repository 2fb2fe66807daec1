''' <summary>
''' CL_QUIZ holds one quiz question: its four answer slots, timing, scoring and media.
''' Melanger_Reponses builds a display order in OrdreReponses and the matching correct-answer letter
''' in OrdreBonneReponse. Select_Reponse and Select_BonneReponse read that order only while the
''' profile's shuffle option is on; otherwise they return the stored order. Callers should therefore
''' read answers through these methods rather than through Reponses and BonneReponse. Clone copies
''' the question together with its CL_REPONSE answers and their CL_IMAGE pictures.
''' </summary>
Public Class CL_QUIZ
    Property Checked As Boolean = False
    Property Activée As Boolean = True
    Property Id As Integer = 0

    Property Temps_Limite As Integer = 60
    Property Temps_Correction As Integer = 20
    Property Modele As Integer = 0
    Property Categorie As String = "A"
    Property Point As Integer = 1
    Property Point_Penalité As Integer = 0
    Property Tag As String = CL_Questionnaire.Generer_Tag()

    Property Slide_Fichier As New CL_IMAGE()
    Property Media As New CL_MEDIA("")
    Property Media_Correction As New CL_MEDIA("")

    Public Question As CL_STYLE.CL_TEXTE = CL_MOTEUR2D._VAR2_THEME_QUESTION.Clone()
    ''' <summary>
    ''' There are always four slots. A slot counts as empty when its title, image file name and
    ''' description are all blank after Trim.
    ''' </summary>
    Public Reponses() As CL_REPONSE = {New CL_REPONSE(), New CL_REPONSE(), New CL_REPONSE(), New CL_REPONSE()}
    Property BonneReponse As String = ""

    ''' <summary>
    ''' Maps each display position to an index in Reponses. OrdreBonneReponse is the correct letter
    ''' at its shuffled position, or "" when no shuffle was made.
    ''' </summary>
    Public OrdreReponses() As Integer = {0, 1, 2, 3}
    Public OrdreBonneReponse As String = ""

    Public CorrectionSource As New CL_SOURCE("")

    Function Clone() As CL_QUIZ
        Dim NouveauQuiz As New CL_QUIZ
        With NouveauQuiz
            .Checked = Checked
            .Activée = Activée
            .Id = Id

            .Temps_Limite = Temps_Limite
            .Temps_Correction = Temps_Correction
            .Modele = Modele
            .Categorie = Categorie
            .Point = Point
            .Point_Penalité = Point_Penalité
            ' The clone gets a freshly generated tag instead of sharing the source's tag.
            .Tag = CL_Questionnaire.Generer_Tag()

            .Slide_Fichier = Slide_Fichier.Clone()
            .Media = Media.Clone()
            .Media_Correction = Media_Correction.Clone()

            .Question = Question.Clone()
            For i = 0 To 3
                .Reponses(i) = Reponses(i).Clone
            Next
            .BonneReponse = BonneReponse
            .CorrectionSource = CorrectionSource.Clone()

            ' Arrays are reference types, so the clone shares this array with the source until
            ' Melanger_Reponses assigns a new one.
            .OrdreReponses = OrdreReponses
            .OrdreBonneReponse = OrdreBonneReponse
        End With
        Return NouveauQuiz
    End Function

    ''' <summary>
    ''' _idT is a display position, so when shuffling is on this tests the answer shown there, not
    ''' Reponses(_idT).
    ''' </summary>
    Function Reponse_Doit_Etre_Affichee(_idT As Integer) As Boolean
        Return Not (Trim(Select_Reponse(_idT).Titre.Texte) = "" And Trim(Select_Reponse(_idT).Image.NomFichier) = "" And Trim(Select_Reponse(_idT).Description.Texte) = "")
    End Function

    Function Combien_Reponses_Doit_Etre_Affichees() As Integer
        Dim Retour As Integer = 0
        For i As Integer = 0 To 3
            If Not (Trim(Select_Reponse(i).Titre.Texte) = "" And Trim(Select_Reponse(i).Image.NomFichier) = "" And Trim(Select_Reponse(i).Description.Texte) = "") Then Retour += 1
        Next
        Return Retour
    End Function

    ReadOnly Property Est_Une_Question As Boolean
        Get
            Return (Modele <> _CL_QUESTION.Modeles_de_question.Image)
        End Get
    End Property

    Function Select_Reponse(_id As Integer) As CL_REPONSE
        If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger Then
            Return Reponses(OrdreReponses(_id))
        Else
            Return Reponses(_id)
        End If
    End Function

    Function Select_BonneReponse() As String
        ' Falls back to BonneReponse when there is no correct answer, when shuffling is off, or
        ' when no shuffle has been made.
        If BonneReponse <> "" And CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger And OrdreBonneReponse <> "" Then Return OrdreBonneReponse
        Return BonneReponse
    End Function

    Sub Melanger_Reponses()

        ' Id follows the correct answer's position through the swaps. If BonneReponse is not A to
        ' D, Id stays 0 and the final letter is ignored by Select_BonneReponse when BonneReponse
        ' is "".
        Dim Id As Integer = 0
        Select Case BonneReponse
            Case "A" : Id = 0
            Case "B" : Id = 1
            Case "C" : Id = 2
            Case "D" : Id = 3
        End Select

        ' The reset comes before the early exits, so an exit leaves the identity order and no
        ' shuffled letter.
        OrdreReponses = {0, 1, 2, 3}
        OrdreBonneReponse = ""
        If Combien_Reponses_Doit_Etre_Affichees() = 2 Then Exit Sub
        If Not CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger Then Exit Sub
        Dim i As Integer
        For i = 0 To 100
            ' Rnd is in [0,1), so Rnd()*3 is in [0,3) and converts with rounding to 0..3. For
            ' example, 0.9*3 = 2.7 becomes 3.
            Dim R1 As Integer = Rnd() * (OrdreReponses.Count - 1)
            Dim R2 As Integer = Rnd() * (OrdreReponses.Count - 1)
            If R1 <> R2 Then
                ' If either swapped position holds the correct answer, Id moves with it to the
                ' other position.
                If R1 = Id Then
                    Id = R2
                ElseIf R2 = Id Then
                    Id = R1
                End If
                Dim Save As Integer = OrdreReponses(R1)
                OrdreReponses(R1) = OrdreReponses(R2)
                OrdreReponses(R2) = Save
            End If
        Next

        ' Moves the visible answers to the front while keeping their order. For example,
        ' [empty,X,Y,Z] becomes [X,empty,Y,Z], then [X,Y,empty,Z], then [X,Y,Z,empty].
        Dim j As Integer = 0
        For i = 0 To 3
            If Reponse_Doit_Etre_Affichee(i) Then
                If i <> j Then
                    Dim SAVE As Integer = OrdreReponses(j)
                    OrdreReponses(j) = OrdreReponses(i)
                    OrdreReponses(i) = SAVE
                    If Id = i Then Id = j
                End If
                j += 1
            End If
        Next

        ' Turns the final position of the correct answer back into a letter.
        Select Case Id
            Case 0 : OrdreBonneReponse = "A"
            Case 1 : OrdreBonneReponse = "B"
            Case 2 : OrdreBonneReponse = "C"
            Case 3 : OrdreBonneReponse = "D"
        End Select

    End Sub

    ''' <summary>
    ''' Stops any playing sound first. An audio file plays only if it exists under the questionnaire
    ''' folder, and other media open in modal forms. Any exception is logged with the path and is
    ''' not rethrown.
    ''' </summary>
    Sub Lecture_Media()
        Try
            My.Computer.Audio.Stop()
            If Trim(Media.Fichier) = "" Then Exit Sub
            If Media.isAudio Then
                If System.IO.File.Exists(CL_Variables.Questionnaire_Chemin & Media.Fichier) Then
                    My.Computer.Audio.Play(CL_Variables.Questionnaire_Chemin & Media.Fichier)
                End If
            Else
                If Media.isVideo Then
                    Dim YOUTUBE_VIDEO_ENTRE As New FormVideo(Media, True)
                    YOUTUBE_VIDEO_ENTRE.ShowDialog()
                ElseIf Media.isPhoto Then
                    Call New FormPhoto(Media, True).ShowDialog()
                Else
                    Dim YOUTUBE_VIDEO_ENTRE As New FormYoutube(Media, True)
                    YOUTUBE_VIDEO_ENTRE.ShowDialog()
                End If
            End If

        Catch ex As Exception
            CL_Outils.LOGS_ADD("Lecture fichier audio  (" & CL_Variables.Questionnaire_Chemin & Media.Fichier & ") - Erreur : " & ex.Message, "BUG")
        End Try
    End Sub


End Class
''' <summary>
''' Starts from clones of the theme's first title and description styles, so edits never touch the
''' theme objects.
''' </summary>
Public Class CL_REPONSE

    Property Image As New CL_IMAGE()
    Property Titre As CL_STYLE.CL_TEXTE = CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(0).Clone()
    Property Description As CL_STYLE.CL_TEXTE = CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(0).Clone()

    ''' <summary>
    ''' Copies the image, title and description, so the clone shares none of them with the source.
    ''' </summary>
    Function Clone() As CL_REPONSE
        Dim REPONSE As New CL_REPONSE
        REPONSE.Image = Image.Clone()
        REPONSE.Titre = Titre.Clone()
        REPONSE.Description = Description.Clone()
        Return REPONSE
    End Function

End Class
''' <summary>
''' Stores the picture's file name and selected zone. Rectangle is a structure, so Clone copies the
''' zone by value.
''' </summary>
Public Class CL_IMAGE
    Private var_NomFichier As String = ""
    Public Property NomFichier() As String
        Get
            Return var_NomFichier
        End Get
        Set(ByVal value As String)
            var_NomFichier = value
        End Set
    End Property

    Property ZoneSelectionnee As New Rectangle

    Function Clone() As CL_IMAGE
        Dim IMAGE As New CL_IMAGE
        IMAGE.NomFichier = NomFichier
        IMAGE.ZoneSelectionnee = ZoneSelectionnee
        Return IMAGE
    End Function
End Class
