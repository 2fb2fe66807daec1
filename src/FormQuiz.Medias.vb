' Handles the quiz editor's controls for the questionnaire intro media, the current question's
' illustration and correction media, tag regeneration, the title style and the difficulty level.
' Each play handler reads a name from its text box: text containing a dot is a file under
' Questionnaire_Chemin, opened in a modal viewer or played as audio, and other non-blank text is
' taken as a YouTube video ID. Text-box and combo handlers write to the questionnaire model only
' while their control has focus, so filling the controls from code leaves the model unchanged.
Imports System.Windows.Forms
Imports System.IO

Partial Public Class FormQuiz
    Inherits System.Windows.Forms.Form

    '    #######################
    '    #######   CARRE   #####################################################################
    '    #######################

    Private Sub Bouton_Jouer_Media_Introduction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Questionnaire_Media_Play.Click
        With Obj_Zt_Questionnaire_Media_Url
            Dim _Media As CL_MEDIA = MOTEUR.SEANCE.QUESTIONNAIRE.Media
            ' _Media is read before this check but used only after it, so a questionnaire without
            ' media makes the button do nothing.
            If MOTEUR.SEANCE.QUESTIONNAIRE.Media Is Nothing Then Exit Sub

            ' A dot anywhere marks a local file, so "intro.wav" is looked up as a path while
            ' "abc123" goes to the YouTube viewer.
            If .Text.Contains(".") Then
                If IO.File.Exists(Questionnaire_Chemin + .Text) Then
                    ' The media object's type flags, not the text, choose the viewer; an existing
                    ' file with none of the three flags set is ignored.
                    If _Media.isVideo Then 'VIDEO
                        Dim _f As New FormVideo(_Media, False)
                        Call _f.ShowDialog()
                    ElseIf _Media.isAudio Then 'AUDIO
                        ' Audio.Play returns at once and plays in the background, unlike the modal
                        ' video and photo viewers.
                        My.Computer.Audio.Play(Questionnaire_Chemin + .Text)
                    ElseIf _Media.isPhoto Then 'Photo
                        Dim _f As New FormPhoto(_Media, False)
                        Call _f.ShowDialog()
                    End If
                Else
                    MsgBox("Fichier média introuvable : " + Questionnaire_Chemin + .Text, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            Else 'PAS DE FICHIER LOCAL : VIDEO YOUTUBE
                ' Blank text is refused with a message instead of opening the YouTube viewer with
                ' an empty ID.
                If Trim(.Text) <> "" Then
                    Dim _f As New FormYoutube(_Media, False)
                    Call _f.ShowDialog()
                Else
                    MsgBox("Vous devez entrer le VideoID de la video Youtube.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If

            End If

        End With
    End Sub

    Private Sub Obj_Zt_Questionnaire_Media_Start_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Zt_Questionnaire_Media_Start.TextChanged
        ' Only the user's typing is saved; text set from code while another control has focus
        ' never reaches setDebut.
        If CType(sender, TextBox).Focused = False Then Exit Sub
        With MOTEUR.SEANCE.QUESTIONNAIRE.Media
            .setDebut(Obj_Zt_Questionnaire_Media_Start.Text)
        End With
    End Sub

    Private Sub Obj_Zt_Questionnaire_Media_End_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Zt_Questionnaire_Media_End.TextChanged
        ' Same focus guard as the start box, passing the raw text to setFin.
        If CType(sender, TextBox).Focused = False Then Exit Sub
        With MOTEUR.SEANCE.QUESTIONNAIRE.Media
            .setFin(Obj_Zt_Questionnaire_Media_End.Text)
        End With
    End Sub

    '    ###################################
    '    #######   MEDIA IILUSTRATION  #####################################################################
    '    ###################################

    Private Sub Bouton_Charger_Media(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Question_Charger_Media.Click
        ' Loads into the current question's illustration media with True as the second argument,
        ' unlike the False used for correction media, then shows the resulting file name.
        Call FCT.Charger_Media(CL_Questionnaire.QuestionCourante.Media, True)
        Obj_Zt_Question_Media_Url.Text = CL_Questionnaire.QuestionCourante.Media.Fichier
    End Sub

    Private Sub Bouton_Jouer_Media(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Question_Media_Play.Click
        With Obj_Zt_Question_Media_Url
            Dim _Media As CL_MEDIA = CL_Questionnaire.QuestionCourante.Media
            ' Same dispatch as the intro media button, applied to the current question's
            ' illustration media.
            If CL_Questionnaire.QuestionCourante.Media Is Nothing Then Exit Sub

            If .Text.Contains(".") Then
                If IO.File.Exists(Questionnaire_Chemin + .Text) Then
                    If _Media.isVideo Then   'VIDEO
                        Dim _f As New FormVideo(_Media, False)
                        Call _f.ShowDialog()
                    ElseIf _Media.isAudio Then  'AUDIO
                        My.Computer.Audio.Play(Questionnaire_Chemin + .Text)
                    ElseIf _Media.isPhoto Then 'Photo
                        Dim _f As New FormPhoto(_Media, False)
                        Call _f.ShowDialog()
                    End If
                Else
                    MsgBox("Fichier média introuvable : " + Questionnaire_Chemin + .Text, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            Else   'YOUTUBE
                If Trim(.Text) <> "" Then
                    Dim _f As New FormYoutube(_Media, False)
                    Call _f.ShowDialog()
                Else
                    MsgBox("Vous devez entrer le VideoID de la video Youtube.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        End With
    End Sub

    '    ########################################
    '    #######   MEDIA CORRECTION  #####################################################################
    '    ########################################

    Private Sub Bouton_Charger_Media_Correction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Question_MediaCorrection_Charger.Click
        ' Loads the correction media, then shows its file name in the text box that the correction
        ' play button reads.
        Call FCT.Charger_Media(CL_Questionnaire.QuestionCourante.Media_Correction, False)
        Obj_Zt_Question_MediaCorrection_Url.Text = CL_Questionnaire.QuestionCourante.Media_Correction.Fichier
    End Sub

    Private Sub Bouton_Jouer_Media_Correction(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Question_MediaCorrection_Lecture.Click
        Dim _Media As CL_MEDIA = CL_Questionnaire.QuestionCourante.Media_Correction
        If CL_Questionnaire.QuestionCourante.Media_Correction Is Nothing Then Exit Sub
        With Obj_Zt_Question_MediaCorrection_Url

            ' Correction media is classified by the name text; only photos use the media flag.
            If .Text.Contains(".") Then
                If IO.File.Exists(Questionnaire_Chemin + .Text) Then
                    ' Contains matches the extension anywhere in the name. Photos go to the photo
                    ' viewer, and any other existing file goes to the audio player.
                    If .Text.ToLower.Contains(".mp4") Or .Text.ToLower.Contains(".avi") Or .Text.ToLower.Contains(".webm") Or .Text.ToLower.Contains(".mkv") Then 'VIDEO
                        Dim _f As New FormVideo(_Media, False)
                        Call _f.ShowDialog()
                    ElseIf _Media.isPhoto Then 'Photo
                        Dim _f As New FormPhoto(_Media, False)
                        Call _f.ShowDialog()
                    Else 'AUDIO
                        ' Audio.Play plays wave data only; a file it cannot play raises
                        ' InvalidOperationException, which is reported as an unsupported format
                        ' and does not escape the click handler.
                        Try
                            My.Computer.Audio.Play(Questionnaire_Chemin + .Text)
                        Catch ex As InvalidOperationException
                            MsgBox("Format audio non pris en charge : " + Questionnaire_Chemin + .Text, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                        End Try
                    End If
                Else
                    MsgBox("Fichier média introuvable : " + Questionnaire_Chemin + .Text, MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            Else 'YOUTUBE
                If Trim(.Text) <> "" Then
                    Dim _f As New FormYoutube(_Media, False)
                    Call _f.ShowDialog()
                Else
                    MsgBox("Vous devez entrer le VideoID de la video Youtube.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            End If
        End With
    End Sub

    Private Sub Obj_Bt_Regenerer_Tags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Regenerer_Tags.Click
        ' Only a Yes answer proceeds; No and Cancel both leave the tags unchanged.
        If MsgBox("La régénération des tags du questionnaire rendra impossible la correspondance avec les rapports précédents. Êtes-vous sûr de vouloir continuer ?", MsgBoxStyle.YesNoCancel, "EvvaNex - Régénération Tags") = MsgBoxResult.Yes Then
            Call CL_Questionnaire.Regenerer_Tous_Tags()
            ' The thumbnails are keyed by tag, so they are rebuilt before the list is redrawn.
            FCT.Générer_Miniatures(True)
            ' The question list is redrawn with the new tags, and the questionnaire is then
            ' flagged as modified.
            Call FCT.Afficher_Questions_Dans_La_Liste()
            CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        End If
    End Sub

    Private Sub Obj_Bt_Titre_Proprietes_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Titre_Proprietes.Click
        FCT.Modifier_Style(MOTEUR.SEANCE.QUESTIONNAIRE.Titre, True)
    End Sub

    Private Sub Obj_Zt_Questionnaire_Difficulte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Questionnaire_Difficulte.SelectedIndexChanged
        ' The focus guard keeps a selection made from code from writing the level back to the
        ' questionnaire.
        If Obj_Zt_Questionnaire_Difficulte.Focused = False Then Exit Sub
        ' The selected text is converted with CInt, so "3" stores level 3, and the items must be
        ' numeric text. CL_MOTEUR2D.BACKBUFFER_OK is cleared after the level change, and the
        ' questionnaire is flagged as modified.
        MOTEUR.SEANCE.QUESTIONNAIRE.Niveau = CInt(Obj_Zt_Questionnaire_Difficulte.Text)
        CL_MOTEUR2D.BACKBUFFER_OK = False
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub


End Class
