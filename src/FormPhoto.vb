Public Class FormPhoto
    Dim url As String = ""
    Public Sub New(media As CL_MEDIA, Optional ByVal fullscreen As Boolean = False)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        url = media.Fichier
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub
    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click

        Me.Close()
    End Sub

    Private Sub FormPhoto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The file name is taken relative to the questionnaire folder. A missing file closes the
        ' window before any load is tried.
        If IO.File.Exists(Questionnaire_Chemin & url) = False Then
            MsgBox("Le fichier photo est introuvable : " & Questionnaire_Chemin & url)
            Me.Close()
            Exit Sub
        End If
        ' Read through the file API so the path's separators are mapped; the file is not kept open.
        Obj_Photo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Questionnaire_Chemin & url)))
    End Sub

    Private Sub Obj_Photo_Click(sender As Object, e As EventArgs) Handles Obj_Photo.Click

    End Sub

    Private Sub FormPhoto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Obj_Photo.Image IsNot Nothing Then
            Dim img As Image = Obj_Photo.Image
            Obj_Photo.Image = Nothing
            img.Dispose()
        End If
    End Sub
End Class
