''' <summary>
''' Plays a local video file from the questionnaire folder in a maximized Windows Media Player
''' control, optionally starting at a given second and pausing once playback passes an end second.
''' The constructor reads the media's start and end values, checks that the file exists and
''' configures the player, and playback starts when the form is shown. On each timer tick, the
''' position is compared with finVideo, which stays -1 when there is no end limit. The restart menu
''' seeks back to the start and sets the limit again, and closing the form stops the player.
''' </summary>
Public Class FormVideo
    ''' <summary>
    ''' Holds the end limit in seconds that the tick handler checks; -1 means the video plays to its
    ''' natural end.
    ''' </summary>
    Private finVideo As Integer = -1 'fin de la vidéo
    Private url As String = ""

    Private Debut As Integer = 0 'Heure debut de la vidéo
    Private Fin As Integer = 0 'heure de fin de la vidéo

    Public Sub New(media As CL_MEDIA, Optional fullscreen As Boolean = False)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Try
            WindowState = FormWindowState.Maximized

            url = media.Fichier
            Debut = media.Debut
            Fin = media.Fin

            ' Builds a query suffix: Debut 10 and Fin 30 give \?start=10&end=30, Fin 30 alone
            ' gives \?end=30, and both zero leave the file name unchanged.
            If Debut > 0 Or Fin > 0 Then url &= "\?"
            If Debut > 0 Then
                url &= "start=" & Debut
                If Fin > 0 Then url &= "&"
            End If
            If Fin > 0 Then url &= "end=" & Fin

            ' If the file is missing, a message is shown, the form closes, and the player setup
            ' below is skipped.
            If Not System.IO.File.Exists(CL_Variables.Questionnaire_Chemin & media.Fichier) Then
                MsgBox("Le fichier vidéo est introuvable : " & CL_Variables.Questionnaire_Chemin & media.Fichier)
                Me.Close()
                Exit Sub
            End If

            Obj_Video.URL = CL_Variables.Questionnaire_Chemin & media.Fichier
            Obj_Video.uiMode = "mini"
            Obj_Video.stretchToFit = True
            ' The start position is only set when Debut > 0. Otherwise playback begins at zero.
            If Debut > 0 Then Obj_Video.Ctlcontrols.currentPosition = Debut
            ' Only a positive Fin sets the limit; otherwise finVideo keeps its initial -1.
            If Fin > 0 Then finVideo = Fin


        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try

    End Sub

    Private Sub FormVideo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Obj_Video.Ctlcontrols.play()

    End Sub

    Private Sub Controle_Duree_Video(sender As Object, e As EventArgs) Handles Obj_Controle_Fin_Video.Tick
        Try

            ' With Fin 30, the video pauses on the first tick where the position is past 30
            ' seconds, so it can run slightly beyond 30 depending on the timer interval.
            If finVideo > -1 Then
                If Obj_Video.Ctlcontrols.currentPosition > finVideo Then
                    Obj_Video.Ctlcontrols.pause()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub FormVideo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Obj_Video.Ctlcontrols.stop()
    End Sub

    Private Sub RecommencerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RecommencerToolStripMenuItem1.Click
        ' Restart seeks back to Debut and re-arms the end limit. A Fin of zero or less leaves no
        ' limit.
        Obj_Video.Ctlcontrols.currentPosition = Debut
        finVideo = -1
        If Fin > 0 Then
            finVideo = Fin
        End If
        Obj_Video.Ctlcontrols.play()

    End Sub

    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Toggles the player: it pauses if the video is playing and resumes play in any other
        ' state.
        If Obj_Video.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Obj_Video.Ctlcontrols.pause()
        Else
            Obj_Video.Ctlcontrols.play()
        End If
    End Sub


    Private Sub FormVideo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Obj_Video_Enter(sender As Object, e As EventArgs) Handles Obj_Video.Enter
    End Sub
End Class
