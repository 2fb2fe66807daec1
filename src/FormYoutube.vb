''' <summary>
''' Shows a YouTube video in an embedded browser control by writing a small HTML page whose iframe
''' points at the embed address for the media's file value. The constructor builds the url string
''' with optional start and end parameters and then calls Jouer; the restart menu calls Jouer again
''' with the same url.
''' </summary>
Public Class FormYoutube

    Private url As String = ""
    Private Debut As Integer = 0  'Heure debut de la vidéo
    Private Fin As Integer = 0  'heure de fin de la vidéo


    Public Sub New(media As CL_MEDIA, Optional fullscreen As Boolean = False)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Try
            WindowState = FormWindowState.Maximized

            url = media.Fichier
            Debut = media.Debut
            Fin = media.Fin

            ' Debut 10 and Fin 30 append \?start=10&end=30, while Fin 30 alone appends \?end=30.
            If Debut > 0 Or Fin > 0 Then url &= "\?"
            If Debut > 0 Then
                url &= "start=" & Debut
                If Fin > 0 Then url &= "&"
            End If
            If Fin > 0 Then url &= "end=" & Fin

            Jouer()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Jouer()
        Dim content = "<html><head>"
        content &= "<meta content='IE=Edge' http-equiv='X-UA-Compatible'/>"
        content &= "<iframe id='video' src= 'https://www.youtube.com/embed/{0}' style='width:100%;height:100%;position:absolute;left:0px;top:0px;' frameborder='0' allowfullscreen></iframe>"
        content &= "</body></html>"
        ' String.Format puts url into the {0} placeholder of the iframe source, and setting
        ' DocumentText replaces the whole page, which reloads the video.
        Obj_Youtube.DocumentText = String.Format(content, url)

    End Sub

    Private Sub RecommencerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RecommencerToolStripMenuItem1.Click
        Jouer()

    End Sub

    Private Sub PauseToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click
        Me.Close()
    End Sub


End Class
