' Downloads a list of avatar file names from a server, caches each image in a temporary Avatars
' folder, shows a scrollable page of them and returns the chosen one. A timer drives the loading.
' Its first tick reads list.txt into LISTE_AVATARS. Each later tick fetches up to five missing
' images and advances position. The trackbar Obj_Position sets the first entry of the page that
' Afficher_Liste rebuilds, and a selection stores the item's text in Fichier before closing.
Imports System.IO
Imports System.Net

Public Class FormAvatars

    ''' <summary>
    ''' Read by the caller after the form closes; stays empty if the form closes without a
    ''' selection.
    ''' </summary>
    Public Fichier As String = ""

    ''' <summary>
    ''' Keys are 0 to Count-1 in load order, so entries are read by index like a list.
    ''' </summary>
    Private LISTE_AVATARS As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Index of the next entry the timer will check; equals Count once every entry has been
    ''' handled.
    ''' </summary>
    Private position As Integer = 0
    Private init As Boolean = False
    ''' <summary>
    ''' Set while a tick is working so any tick arriving meanwhile returns at once.
    ''' </summary>
    Private stopTimer As Boolean = False

    Private Sub Obj_Bt_Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

    Private Sub Obj_Chargement_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Chargement.Tick

        If stopTimer Then Exit Sub

        If Not init Then
            'init
            stopTimer = True

            Obj_Eti_Message.Text = "Chargement de liste des avatars ..."
            Dim request As HttpWebRequest = CL_CLOUD.HTTPWEBREQUEST(Url_Avatars & "list.txt")
            If DEV_DEBUG Then Debug.Print(Url_Avatars & "list.txt")
            Try
                Using response As WebResponse = request.GetResponse()
                Dim receiveStream As Stream = response.GetResponseStream()
                Using readStream As New StreamReader(receiveStream)
                Dim line As String = ""
                Do
                    line = readStream.ReadLine()
                    ' Names are trimmed and kept only if they resolve inside the Avatars folder.
                    If line IsNot Nothing AndAlso Dans_Dossier_Avatars(Trim(line)) Then LISTE_AVATARS.Add(LISTE_AVATARS.Count, Trim(line))
                Loop While line IsNot Nothing
                End Using
                End Using

            Catch ex As Exception
                ' Whatever was read before the error is kept, so the form carries on with a
                ' partial or empty list.
                LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            End Try

            ' Maximum equals Count, one past the last index; Afficher_Liste's i < Count check
            ' absorbs this.
            Obj_Position.Maximum = LISTE_AVATARS.Count
            Obj_Position.Value = 0
            init = True
            stopTimer = False

        Else

            stopTimer = True
            ' With 12 entries, successive ticks move position 0→5→10→12; the extra passes on the
            ' last tick do nothing.
            For i As Integer = 1 To 5
                ' Computed before this step; for 12 entries at position 5 it shows 100/12*5 =
                ' 41.67%.
                Obj_Eti_Message.Text = "Chargement en cours " & Math.Round(100 / LISTE_AVATARS.Count * position, 2) & "%"

                If position < LISTE_AVATARS.Count Then
                    Dim fichier As String = Chemin_Temporaire & "Avatars\" & LISTE_AVATARS(position)
                    If Not System.IO.File.Exists(fichier) Then
                        Dim url As String = HTTP_SERVEUR & "/avatars/" & LISTE_AVATARS(position)
                        DownloadImage(url, fichier)
                    End If
                    position += 1
                End If

            Next
            stopTimer = False
        End If

        ' Checked after both branches, so an empty list stops the timer on the first tick.
        If position = LISTE_AVATARS.Count Then
            Obj_Eti_Message.Text = LISTE_AVATARS.Count & " avatars chargés."
            Obj_Chargement.Enabled = False
        End If

        ' Early ticks redraw so the first page fills in as images arrive; later redraws come only
        ' from scroll, resize or show.
        If position < 30 Then
            'rafraichir liste
            Afficher_Liste()
        End If


    End Sub


    Private Function Dans_Dossier_Avatars(ByVal nom As String) As Boolean
        Try
            ' GetFullPath resolves "..\" segments, so a name that climbs out of the folder fails
            ' the prefix test; invalid names throw and return False.
            Dim dossier As String = Path.GetFullPath(Chemin_Temporaire & "Avatars\")
            Dim complet As String = Path.GetFullPath(Chemin_Temporaire & "Avatars\" & nom)
            Return complet.StartsWith(dossier, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub FormAvatars_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Obj_Chargement.Enabled = True

        Afficher_Liste()

    End Sub

    Private Sub Obj_Bt_Chargement_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Chargement.Click

        Obj_Chargement.Enabled = Not Obj_Chargement.Enabled

        If Obj_Chargement.Enabled Then
            Obj_Bt_Chargement.Text = "&Arrêter Chargement"
        Else
            Obj_Eti_Message.Text = "Arrêt du chargement " & Math.Round(100 / LISTE_AVATARS.Count * position, 2) & "%"
            Obj_Bt_Chargement.Text = "&Reprendre Chargement"
        End If

    End Sub

    Private Sub FormAvatars_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Obj_Position_Scroll(sender As Object, e As EventArgs) Handles Obj_Position.Scroll
        Afficher_Liste()
    End Sub

    Private Sub Afficher_Liste()

        ' Both lists are rebuilt on every call, so the visible images are reloaded from disk each
        ' time.
        Obj_Liste_Images.Images.Clear()
        Obj_Liste_Avatars.Items.Clear()

        ' VB "/" yields Doubles and the product is rounded to Integer: 650×300 gives 5×3 = 15, and
        ' the inclusive loop then shows up to 16 items.
        Dim nbAafficher As Integer = Obj_Liste_Avatars.Width / 130 * (Obj_Liste_Avatars.Height / 100)
        For i As Integer = Obj_Position.Value To (Obj_Position.Value + nbAafficher)
            If i < LISTE_AVATARS.Count Then
                Dim fichier As String = Chemin_Temporaire & "Avatars\" & LISTE_AVATARS(i)
                If Not System.IO.File.Exists(fichier) Then
                    Dim url As String = HTTP_SERVEUR & "/avatars/" & LISTE_AVATARS(i)
                    DownloadImage(url, fichier)
                End If

                If System.IO.File.Exists(fichier) Then
                    Dim img As System.Drawing.Image
                    img = System.Drawing.Image.FromFile(fichier)
                    Obj_Liste_Images.Images.Add(LISTE_AVATARS(i), img)
                    ' Once its handle exists the image list keeps its own copy of the picture.
                    If Obj_Liste_Images.HandleCreated Then img.Dispose()
                    ' The text drops everything from the first ".png"; ImageKey ties the item to
                    ' the image added under the full name.
                    Obj_Liste_Avatars.Items.Add(Split(LISTE_AVATARS(i), ".png").First).ImageKey = LISTE_AVATARS(i)

                End If
            End If
        Next

        Obj_Eti_Position.Text = Obj_Position.Value & " / " & Obj_Position.Maximum

    End Sub

    Private Sub FormAvatars_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Afficher_Liste()
    End Sub

    Private Sub Obj_Liste_Avatars_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Avatars.DoubleClick
        Selection()
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Confirmer.Click
        Selection()
    End Sub

    Private Sub Selection()
        ' Acts only when exactly one item is selected; otherwise the form stays open.
        If Obj_Liste_Avatars.SelectedItems.Count = 1 Then
            Fichier = Obj_Liste_Avatars.SelectedItems(0).Text
            Me.Close()
        End If
    End Sub
End Class
