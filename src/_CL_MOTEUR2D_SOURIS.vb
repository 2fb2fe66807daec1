' Turns double-clicks on the engine's view into answers by hit-testing rectangles stored in bitmap
' coordinates, scaled to the view's current client size. A hit on zone "A" to "D" sends two press
' commands through the engine, tints the zone, redraws and signals "SUIVANTE" to another thread,
' while "AUDIO REPETE" replays the current question's media. Mouse moves only record the latest
' event arguments in _PROPRIETES. The constructor stores the engine, _Initialiser must run before
' zones are added because it replaces the dictionary, and Dispose detaches both handlers.
Imports System.Drawing
Imports System.Windows.Forms
Public Class _CL_MOTEUR2D_SOURIS

    Dim MOTEUR As cl_moteur
    ''' <summary>
    ''' Keys select the action; rectangles are in bitmap pixels, not view pixels.
    ''' </summary>
    Public Liste_Zones_Reponses As New Dictionary(Of String, Rectangle)

    Public Property Coeff_X As Double = 0
    Public Property Coeff_Y As Double = 0

    Public _PROPRIETES As Windows.Forms.MouseEventArgs

    ''' <summary>
    ''' Needs MOTEUR from the constructor, and clears any zones registered earlier.
    ''' </summary>
    Public Sub _Initialiser()
        Liste_Zones_Reponses = New Dictionary(Of String, Rectangle)
        AddHandler MOTEUR.MOTEUR2D.VUE.MouseDoubleClick, AddressOf _ANIMATION_GESTION_SOURIS_EVENT
        AddHandler MOTEUR.MOTEUR2D.VUE.MouseMove, AddressOf _ANIMATION_GESTION_SOURIS_EVENT_PASSER_DESSUS
    End Sub

    Private Sub _ANIMATION_GESTION_SOURIS_EVENT_PASSER_DESSUS(sender As Object, e As MouseEventArgs)
        _PROPRIETES = e
    End Sub
    Private Sub _ANIMATION_GESTION_SOURIS_EVENT(sender As Object, e As MouseEventArgs)
        If Liste_Zones_Reponses.Count = 0 Then Exit Sub

        ' Scale factors from bitmap to view, recomputed on each click so resizing is followed;
        ' e.g. a 1280-wide view over a 640-wide bitmap gives Coeff_X = 2.
        Coeff_X = MOTEUR.MOTEUR2D.VUE.ClientSize.Width / MOTEUR.MOTEUR2D.BMP.Width
        Coeff_Y = MOTEUR.MOTEUR2D.VUE.ClientSize.Height / MOTEUR.MOTEUR2D.BMP.Height

        For Each Choix In Liste_Zones_Reponses
            Dim X As Integer = Coeff_X * Choix.Value.X
            Dim Y As Integer = Coeff_Y * Choix.Value.Y
            ' Despite its name this is the scaled right edge: with Coeff_X = 2, X = 100 and Width
            ' = 50 the zone spans 200 to 300 in view pixels.
            Dim LARGEUR As Integer = Coeff_X * (Choix.Value.X + Choix.Value.Width)
            Dim HAUTEUR As Integer = Coeff_Y * (Choix.Value.Y + Choix.Value.Height)

            If e.X >= X And e.X <= LARGEUR And e.Y >= Y And e.Y <= HAUTEUR Then
                Dim VALEUR As Integer = 0
                Dim AXE As Integer = 1

                Select Case Choix.Key
                    ' Each answer maps to a distinct power of two, sent as the second field of the
                    ' press command.
                    Case "A" : VALEUR = 1
                    Case "B" : VALEUR = 2
                    Case "C" : VALEUR = 4
                    Case "D" : VALEUR = 8
                    Case "AUDIO REPETE"
                        If CL_Questionnaire.QuestionCourante IsNot Nothing Then CL_Questionnaire.QuestionCourante.Lecture_Media()
                End Select

                If VALEUR > 0 Then
                    ' When the single-user flag is off, nothing is sent, drawn or signalled.
                    If Not CL_Variables.Utilisateur_Unique Then Exit Sub
                    MOTEUR.COM._Action_Pression("1 16 49 17 90 1 210")
                    MOTEUR.COM._Action_Pression("1 " & CStr(VALEUR) & " 49 17 90 1 210")
                    Using Pinceau As New SolidBrush(Color.FromArgb(60, Color.Red))
                        ' The tint is drawn in bitmap coordinates on the engine's graphics, then
                        ' rendered and refreshed.
                        MOTEUR.MOTEUR2D.GR.FillRectangle(Pinceau, New Rectangle(Choix.Value.X, Choix.Value.Y, Choix.Value.Width, Choix.Value.Height))
                    End Using
                    MOTEUR.MOTEUR2D.Rendu()
                    MOTEUR.MOTEUR2D._Raffraichir()
                    ' Holds the highlighted frame for 300 ms on the calling thread before
                    ' signalling.
                    Threading.Thread.Sleep(300)
                    CL_Variables.VAR_ACTION_Interthread = "SUIVANTE"
                End If

                ' Only the first matching zone in dictionary order is handled.
                Exit For
            End If
        Next

    End Sub

    Public Sub Dispose()
        RemoveHandler MOTEUR.MOTEUR2D.VUE.MouseDoubleClick, AddressOf _ANIMATION_GESTION_SOURIS_EVENT
        RemoveHandler MOTEUR.MOTEUR2D.VUE.MouseMove, AddressOf _ANIMATION_GESTION_SOURIS_EVENT_PASSER_DESSUS
    End Sub

    Public Sub New(ByRef _m As cl_moteur)
        MOTEUR = _m
    End Sub

End Class
