' Renders a quiz projection onto the 1024x768 bitmap BMP through GR, then hands that bitmap to the
' PictureBox VUE. Dessiner picks a page from the session phase: activation, question, statistics
' or conclusion. Each page draws its static part once, caches it with _CREER_BACKBUFFER, and on
' later frames restores that copy before drawing the live participant labels and the time bar on
' top. Question pages choose a layout from the quiz's Modele; each layout sizes a question zone,
' draws answers through _Dessiner_Reponse and _Afficher_Score_Votes, and records clickable
' rectangles in SOURIS and capture rectangles in LISTE_ZONES_EXPORTS. The chart functions work
' apart from this, on the shared _bmpGraphe/_grGraphe surface, where Bresenham walks each axis and
' stores where every data value falls.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Public Class CL_MOTEUR2D
    ''' <summary>
    ''' Brush pairs for _Dessiner_Barre3D: index 0 fills a bar's front faces and index 1 its top
    ''' cap, so every pair passed there must hold two brushes.
    ''' </summary>
    Public Property _COLOR_BLEU As Brush() = {
            New SolidBrush(Color.FromArgb(255, 36, 152, 209)),
            New SolidBrush(Color.FromArgb(255, 0, 99, 158))
        }

    Public Property _COLOR_JAUNE As Brush() = {
            New SolidBrush(Color.FromArgb(255, 155, 156, 0)),
            New SolidBrush(Color.FromArgb(255, 205, 209, 1))
        }

    Public Property _COLOR_VERT As Brush() = {
            New SolidBrush(Color.FromArgb(255, 36, 209, 152)),
            New SolidBrush(Color.FromArgb(255, 0, 158, 99))
        }

    Public Property _COLOR_ROUGE As Brush() = {
            New SolidBrush(Color.FromArgb(255, 158, 0, 0)),
            New SolidBrush(Color.FromArgb(255, 210, 50, 2))
        }

    Public Property _COLOR_ORANGE As Brush() = {
            New SolidBrush(Color.FromArgb(255, 208, 50, 2)),
            New SolidBrush(Color.FromArgb(255, 255, 158, 0))
        }

    ''' <summary>
    ''' Clears the mouse answer zones, draws the layout chosen by Modele (values outside 0 to 3 draw
    ''' no question or answers), then, outside the Question phase, the share of participants who did
    ''' not vote, and finally the audio icon.
    ''' </summary>
    Private Sub Dessiner_Questionnaire(ByVal _idQuiz As CL_QUIZ)
        ' My.Computer.Audio.Stop halts any sound started through My.Computer.Audio, so each redraw
        ' of the question ends playback that was under way.
        My.Computer.Audio.Stop()

        ' BITMAP/GRAPHIC MODE APERCU
        Dim voteON As Boolean = Not CL_SEANCE.Etape = CL_SEANCE.Phase.Question
        With _idQuiz
            ' OMBRE DE LA ZONE

            If Calques Then
                ' Calques paints translucent overlays of the layout zones so they can be checked
                ' on screen; it changes no geometry.
                GR.FillRectangle(New SolidBrush(Color.FromArgb(64, 255, 0, 0)), _ZonePrincipale)
            End If
            ' The layouts below re-add one zone per drawn answer; clearing first keeps zones of a
            ' previous question or layout from staying clickable.
            If SOURIS IsNot Nothing Then SOURIS.Liste_Zones_Reponses.Clear()

            ' Each layout sets Question._Zone itself before drawing text, so that zone is only
            ' valid after this dispatch.
            Select Case .Modele
                Case 0 : Dessiner_Question_Modele0(_idQuiz)
                Case 1 : Dessiner_Question_Modele1(_idQuiz)
                Case 2 : Dessiner_Question_Modele2_Slide(_idQuiz)
                Case 3 : Dessiner_Question_Modele3(_idQuiz)
            End Select

            ' -- NAPASVOTE -------------------------------------------------------------------------------------------------
            If voteON And MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Sans_Vote > 0 Then
                ' -- AFFICHER STRING CONTOUR --------------------------------------------------------------------------------
                Dim _x, _y As Integer
                ' The no-vote icon is drawn at half its bitmap size, 20 px from the left and 16 px
                ' above the bottom edge.
                _x = 20 : _y = BMP.Height - (_IMG_image_napasvote.Height >> 1) - 16
                ' Percentage of participants without a vote, rounded to a whole number: with 20
                ' participants and 3 without a vote, 100 / 20 × 3 = 15, shown as "15%".
                Dim _txt As String = Math.Round(100 / MOTEUR.SEANCE.GROUPE.Nombre_Participants * MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Sans_Vote, 0) & "%"
                GR.DrawImage(_IMG_image_napasvote, _x, _y, _IMG_image_napasvote.Width >> 1, _IMG_image_napasvote.Height >> 1)
                ' The measured width centres the text in a 100 px slot that starts 60 px right of
                ' the icon: a 60 px wide text starts at _x + 60 + 20.
                Dim _w As Single = GR.MeasureString(_txt, New Font(_FONTC, 28, FontStyle.Bold)).Width

                FCT_STRING_S(_txt,
                             New Font(_FONTC, 28, FontStyle.Bold),
                             _x + 60 + (CInt(100 - _w) >> 1),
                             _y + 10,
                             New Pen(Color.Black, 6),
                             Brushes.White)

            End If

            ' -- AFFICHAGE DU PICTO AUDIO ET CLIQUABLE -------------------------------------------------------------------
            If Not _idQuiz Is Nothing Then
                ' The icon appears only for an audio medium with a non-empty file name.
                If _idQuiz.Media.Fichier <> "" And .Media.isAudio() Then
                    Dim _debX As Integer = _IMG_bandeau.Width + Interface_Bandeau.X
                    ' Same anchor that Dessiner_Barre_Temps computes for the time frame: centred
                    ' in the width right of the banner, 15 px above the bottom; the icon is placed
                    ' just right of that frame.
                    Dim _Pts As Point = New Point(OffSet_ZonePrincipale.X + ((BMP.Width - _debX - _IMG_image_temps_cadre.Width) >> 1) + _debX, OffSet_ZonePrincipale.Y + BMP.Height - _IMG_image_temps_cadre.Height - 15)
                    Dim _bob As Integer = 0
                    If Not SOURIS Is Nothing Then
                        If Not SOURIS._PROPRIETES Is Nothing Then
                            ' Hover test on the 64x64 icon area; while the mouse is inside, _bob
                            ' takes TIMER() Mod 5, lifting the icon by 0 to 4 px so it jitters
                            ' from frame to frame.
                            If SOURIS._PROPRIETES.X >= _Pts.X + _IMG_image_temps_cadre.Width And SOURIS._PROPRIETES.X <= _Pts.X + _IMG_image_temps_cadre.Width + 64 Then
                                If SOURIS._PROPRIETES.Y >= _Pts.Y - 16 And SOURIS._PROPRIETES.Y <= _Pts.Y - 16 + 64 Then _bob = TIMER() Mod 5
                            End If
                        End If
                    End If
                    ' _bob raises the rectangle, so the clickable zone follows the drawn icon.
                    Dim ZoneS As Rectangle = New Rectangle(_Pts.X + _IMG_image_temps_cadre.Width, _Pts.Y - 16 - _bob, 64, 64)
                    GR.DrawImage(_IMG_AUDIO, ZoneS)
                    ' Registered under the key "AUDIO REPETE", so a click on the icon is
                    ' recognised by SOURIS like an answer zone.
                    If Not SOURIS Is Nothing Then SOURIS.Liste_Zones_Reponses.Add("AUDIO REPETE", ZoneS)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Layout 0: answer tiles of VAR_IMG_SOURCE(0) size in a two-column grid under the question,
    ''' with a third answer centred when there are exactly three.
    ''' </summary>
    Private Sub Dessiner_Question_Modele0(ByVal idQuiz As CL_QUIZ)
        ' VOTEON DETERMINE SI LA ZONE GERE OU NON L'APPARITIOND E LA SOURIS
        Dim voteON As Boolean = Not CL_SEANCE.Etape = CL_SEANCE.Phase.Question
        With idQuiz
            ' DETERMINATION ZONE QUESTION
            Dim ind As Integer = 0, _nb As Integer = idQuiz.Combien_Reponses_Doit_Etre_Affichees()
            If _nb = 2 Then ind = 2
            ' _Y2 is the top of the first answer row: main zone bottom minus 30 minus one or two
            ' rows of tile height + 10; with two rows of 171 px it is 392 px above the bottom.
            Dim _Y2 As Integer = _ZonePrincipale.Y + _ZonePrincipale.Height - 30 - (((VAR_IMG_SOURCE(.Modele).Height + 10) * CInt(IIf(ind = 2, 1, 2))))
            ' The question zone fills the main zone from 10 px inside its top down to 50 px above
            ' the answer rows.
            idQuiz.Question._Zone = New Rectangle(_ZonePrincipale.X + 10, _ZonePrincipale.Y + 10, _ZonePrincipale.Width - 20, _Y2 - _ZonePrincipale.Y - 50)
            Dessiner_Texte_Question(idQuiz)
            If CL_CLOUD.CLOUD_CAPTURE Then
                ' Inside the object initializer .X is the export zone's own X, set just before, so
                ' the width reaches from 10 px left of the main zone to the right edge of BMP.
                LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = "T",
                       .X = _ZonePrincipale.X - 10,
                       .Y = _ZonePrincipale.Y,
                       .Width = BMP.Width - .X,
                       .Height = idQuiz.Question._Zone.Height + 10})
            End If

            ' CALCUL DES PARAMETRES DES 4 REPONSES
            Dim saut As Integer = 60
            ' The column gap grows from 60 to 110 px once votes are shown, to leave room for the
            ' score text to the right of each tile.
            If voteON Then saut = 110
            ' The two columns plus the gap are centred in the question zone; with 308 px tiles and
            ' a 60 px gap the grid is 676 px wide.
            Dim _wTot As Integer = (VAR_IMG_SOURCE(.Modele).Width << 1) + saut
            Dim _xDebut As Integer = idQuiz.Question._Zone.X + ((idQuiz.Question._Zone.Width - _wTot) >> 1)

            ' Slot X positions: slots 0 and 2 in the left column, 1 and 3 in the right.
            Dim _x() As Integer = {_xDebut,
                                   _xDebut + VAR_IMG_SOURCE(.Modele).Width + saut,
                                   _xDebut,
                                   _xDebut + VAR_IMG_SOURCE(.Modele).Width + saut}
            ' _Decoupe tells _Dessiner_Reponse which export zone to record: 0 left half, 1 right
            ' half, 2 full width.
            Dim _Decoupe() As Integer = {0, 1, 0, 1}
            ' With three answers the third tile moves half a column plus half a gap to the right,
            ' centring it under the pair above: 308 + 60 = 368, so 184 px from the left column,
            ' with a full-width export zone.
            If _nb = 3 Then
                _x(2) = _xDebut + ((VAR_IMG_SOURCE(.Modele).Width + saut) >> 1)
                _Decoupe(2) = 2
            End If

            ' LIGNE HORIZONTALE
            _Dessiner_Ligne_Horizontale(_ZonePrincipale.X + ((_ZonePrincipale.Width - _IMG_sep.Width) >> 1), _Y2 - 40)

            ' TRAITEMENT D'AFFICHAGE POUR LES 4 REPONSES POSSIBLES
            For N As Integer = 0 To 3
                If idQuiz.Reponse_Doit_Etre_Affichee(N) Then
                    ' After voting each tile moves 50 px left to make room for its score; while
                    ' editing (Var_Modification) tiles keep their place and no scores are drawn.
                    If voteON And Not Var_Modification Then _x(ind) -= 50
                    _Dessiner_Reponse(idQuiz, N, _x(ind), _Y2, _Decoupe(ind))
                    ' The score starts 10 px past the tile's right edge.
                    _Afficher_Score_Votes(idQuiz, N, _x(ind), _Y2, VAR_IMG_SOURCE(.Modele).Width + 10)
                    ind += 1
                    ' Only the second tile drawn moves _Y2 down a row; when ind starts at 2 it
                    ' never equals 2 here, so both tiles stay on the one reserved row.
                    If ind = 2 Then _Y2 += VAR_IMG_SOURCE(.Modele).Height + 10
                End If

            Next

            '  LIGNE HORIZONTALE
            Dessiner_Ligne_Horizontale(-1, _ZonePrincipale)
        End With
    End Sub

    ''' <summary>
    ''' Layout 1: one wide tile per answer, stacked in a single centred column under the question.
    ''' </summary>
    Private Sub Dessiner_Question_Modele1(ByVal _idQuiz As CL_QUIZ)
        ' VOTEON DETERMINE SI LA ZONE GERE OU NON L'APPARITIOND E LA SOURIS
        Dim voteON As Boolean = Not CL_SEANCE.Etape = CL_SEANCE.Phase.Question

        With _idQuiz
            ' DETERMINATION ZONE QUESTION
            Dim _nb As Integer = _idQuiz.Combien_Reponses_Doit_Etre_Affichees()
            ' Reserves one row per displayed answer: with 4 answers and 75 px tiles, 4 × 85 = 340
            ' px plus 30 above the bottom.
            Dim _Y2 As Integer = _ZonePrincipale.Y + _ZonePrincipale.Height - 30 - (((VAR_IMG_SOURCE(.Modele).Height + 10) * _nb))
            _idQuiz.Question._Zone = New Rectangle(_ZonePrincipale.X + 10, _ZonePrincipale.Y + 10, _ZonePrincipale.Width - 20, _Y2 - _ZonePrincipale.Y - 50)
            Dessiner_Texte_Question(_idQuiz)

            ' CALCUL : CREATION ZONE EXPORT
            If CL_CLOUD.CLOUD_CAPTURE Then
                LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = "T",
                       .X = _ZonePrincipale.X - 10,
                       .Y = _ZonePrincipale.Y,
                       .Width = BMP.Width - .X,
                       .Height = _idQuiz.Question._Zone.Height + 10})
            End If

            ' LIGNE HORIZONTALE
            _Dessiner_Ligne_Horizontale(_ZonePrincipale.X + ((_ZonePrincipale.Width - _IMG_sep.Width) >> 1), _Y2 - 40)

            ' TRAITEMENT D'AFFICHAGE POUR LES 4 REPONSES POSSIBLES
            For N As Integer = 0 To 3
                If _idQuiz.Reponse_Doit_Etre_Affichee(N) Then
                    ' Each tile is centred horizontally in the main zone.
                    Dim _x = _ZonePrincipale.X + ((_ZonePrincipale.Width - VAR_IMG_SOURCE(.Modele).Width) >> 1)
                    ' After voting the tile shifts 60 px left to leave room for the score.
                    If voteON And Not Var_Modification Then
                        _x -= 60
                    End If
                    ' Decoupe 2 records a full-width export zone for each row.
                    _Dessiner_Reponse(_idQuiz, N, _x, _Y2, 2)
                    _Afficher_Score_Votes(_idQuiz, N, _x, _Y2, VAR_IMG_SOURCE(.Modele).Width + 20)
                    ' Rows advance by tile height + 14.
                    _Y2 += VAR_IMG_SOURCE(.Modele).Height + 14
                End If
            Next

            ' LIGNE HORIZONTALE
            Dessiner_Ligne_Horizontale(-1, _ZonePrincipale)
        End With
    End Sub

    ''' <summary>
    ''' Layout 2: the question sits at a fixed place over the slide picture, answers in a two-column
    ''' grid 90 px below it, with the third of three answers centred.
    ''' </summary>
    Private Sub Dessiner_Question_Modele2_Slide(ByVal idQuiz As CL_QUIZ)
        Dim voteON As Boolean = Not CL_SEANCE.Etape = CL_SEANCE.Phase.Question
        With idQuiz
            ' Fixed question zone: 34 px in from the left, 160 px down, 72 px narrower than the
            ' main zone and 140 px high.
            idQuiz.Question._Zone = New Rectangle(_ZonePrincipale.X + 34, _ZonePrincipale.Y + 160, _ZonePrincipale.Width - 72, 140)
            ' True asks Dessiner_Texte_Question to measure the text first so a dark band can be
            ' drawn behind it.
            Dessiner_Texte_Question(idQuiz, True)

            If CL_CLOUD.CLOUD_CAPTURE Then
                ' The capture zone has a fixed height of 340 px here, not one derived from the
                ' text.
                LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = "T",
                       .X = _ZonePrincipale.X - 10,
                       .Y = _ZonePrincipale.Y,
                       .Width = BMP.Width - .X,
                       .Height = 340})
            End If

            ' LIGNE HORIZONTALE
            Dessiner_Ligne_Horizontale(40, idQuiz.Question._Zone)

            ' The separator above is drawn 40 px under the question zone, and the first answer row
            ' starts 90 px under it.
            Dim _yDebut As Integer = idQuiz.Question._Zone.Y + idQuiz.Question._Zone.Height + 90
            Dim saut As Integer = 60
            If voteON Then saut = 110
            Dim _wTot As Integer = (VAR_IMG_SOURCE(.Modele).Width << 1) + saut
            Dim _xDebut As Integer = idQuiz.Question._Zone.X + ((idQuiz.Question._Zone.Width - _wTot) >> 1)

            Dim _x() As Integer = {_xDebut,
                                    _xDebut + VAR_IMG_SOURCE(.Modele).Width + saut,
                                    _xDebut,
                                    _xDebut + VAR_IMG_SOURCE(.Modele).Width + saut}
            ' Row Y positions per slot: slots 0 and 1 on the first row, 2 and 3 one tile height +
            ' 10 lower.
            Dim _y() As Integer = {_yDebut,
                                    _yDebut,
                                    _yDebut + VAR_IMG_SOURCE(.Modele).Height + 10,
                                    _yDebut + VAR_IMG_SOURCE(.Modele).Height + 10}

            ' The three-answer case is handled as in layout 0: the third slot is recentred and
            ' exported at full width.
            Dim _nb As Integer = idQuiz.Combien_Reponses_Doit_Etre_Affichees(), _Decoupe() As Integer = {0, 1, 0, 1}
            If _nb = 3 Then
                _x(2) = _xDebut + ((VAR_IMG_SOURCE(.Modele).Width + saut) >> 1)
                _Decoupe(2) = 2
            End If

            ' Unlike layout 0, slots always start at 0, so two answers share the first row.
            Dim ind As Integer = 0
            For N As Integer = 0 To 3
                If idQuiz.Reponse_Doit_Etre_Affichee(N) Then
                    If voteON And Not Var_Modification Then
                        _x(ind) -= 50
                    End If
                    _Dessiner_Reponse(idQuiz, N, _x(ind), _y(ind), _Decoupe(ind))
                    _Afficher_Score_Votes(idQuiz, N, _x(ind), _y(ind), VAR_IMG_SOURCE(.Modele).Width + 10)
                    ind += 1
                End If
            Next

            ' LIGNE HORIZONTALE
            Dessiner_Ligne_Horizontale(-1, _ZonePrincipale)

        End With
    End Sub

    ''' <summary>
    ''' Layout 3: text-only answers listed in 70 px rows, with the question image as a strip down
    ''' the left edge.
    ''' </summary>
    Private Sub Dessiner_Question_Modele3(ByVal _idQuiz As CL_QUIZ)
        With _idQuiz

            ' The slide picture is stretched into a 166 px wide strip over the full bitmap height;
            ' when it cannot be loaded the strip is left out.
            Dim img As Bitmap = Charger_Image_Question(_idQuiz)
            If Not img Is Nothing Then
                GR.DrawImage(img, 0, 0, 166, BMP.Height)
            End If

            ' DETERMINATION ZONE QUESTION
            Dim _nb As Integer = _idQuiz.Combien_Reponses_Doit_Etre_Affichees()
            ' Reserves 70 px per displayed answer above the bottom margin.
            Dim _Y2 As Integer = _ZonePrincipale.Y + _ZonePrincipale.Height - 30 - (70 * _nb)

            If CL_CLOUD.CLOUD_CAPTURE Then
                ' One capture zone spans the whole width and nearly all of the main zone height.
                LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = "T",
                                       .X = 0,
                                       .Y = _ZonePrincipale.Y,
                                       .Width = BMP.Width,
                                       .Height = _ZonePrincipale.Height - 20})
            End If

            ' The question zone ends 70 px above the first answer row.
            _idQuiz.Question._Zone = New Rectangle(_ZonePrincipale.X + 10, _ZonePrincipale.Y + 10, _ZonePrincipale.Width - 20, _Y2 - _ZonePrincipale.Y - 70)
            Dessiner_Texte_Question(_idQuiz)

            ' LIGNE HORIZONTALE
            _Dessiner_Ligne_Horizontale(_ZonePrincipale.X + ((_ZonePrincipale.Width - _IMG_sep.Width) >> 1), _Y2 - 70)

            ' TRAITEMENT D'AFFICHAGE POUR LES 4 REPONSES POSSIBLES
            For N As Integer = 0 To 3
                If _idQuiz.Reponse_Doit_Etre_Affichee(N) Then
                    ' Each answer gets a 700x50 text zone, 50 px in from the main zone and 4 px
                    ' below the row top.
                    Dim _Zone As Rectangle = New Rectangle(_ZonePrincipale.X + 50, _Y2 + 4, 700, 50)
                    Dim _R As CL_REPONSE = _idQuiz.Select_Reponse(N)

                    ' TITRE
                    Dim TT As CL_TEXTE = _R.Titre
                    ' A default-styled title is drawn from a clone of the theme entry for this
                    ' model, so setting Texte and _Zone changes neither the shared theme nor the
                    ' other answers.
                    If _R.Titre._Par_Defaut Then
                        TT = _VAR2_THEME_REPONSES_TITRE(_idQuiz.Modele).Clone()
                        TT.Texte = _R.Titre.Texte
                    End If
                    ' FCT_Dessiner_Zone_Texte insets _Zone by the margins in place, so the zone is
                    ' assigned again on every draw before the call.
                    TT._Zone = _Zone
                    FCT_Dessiner_Zone_Texte(TT, False)

                    ' DESCRIPTION
                    Dim DD As CL_TEXTE = _R.Description
                    If _R.Description._Par_Defaut Then
                        DD = _VAR2_THEME_REPONSES_DESCRIPTION(_idQuiz.Modele).Clone()
                        DD.Texte = _R.Description.Texte
                    End If
                    With DD
                        ._Zone = _Zone
                        ' Description and title share one zone; line spacing is reset to 0 and the
                        ' theme alignment, bottom right by default, keeps the description below
                        ' the title.
                        ._EspacementY = 0
                    End With
                    FCT_Dessiner_Zone_Texte(DD, False)
                    _Y2 += 70
                End If
            Next

            ' LIGNE HORIZONTALE
            Dessiner_Ligne_Horizontale(-1, _ZonePrincipale)
        End With
    End Sub

    ''' <summary>
    ''' Draws the question text with its own style or a clone of the theme style; with _fond it
    ''' first measures the text so a dark band can sit behind it.
    ''' </summary>
    Private Sub Dessiner_Texte_Question(ByVal _idQuiz As CL_QUIZ, Optional ByVal _fond As Boolean = False)
        Dim txt As String = _idQuiz.Question.Texte
        ' Blank or whitespace-only text draws nothing, not even the Calques overlay.
        If Trim(txt) = "" Then Exit Sub
        If Calques Then GR.FillRectangle(New SolidBrush(Color.FromArgb(64, 0, 0, 255)), _idQuiz.Question._Zone)
        With _idQuiz
            Dim TT As CL_TEXTE = .Question

            ' Only a default style needs the zone copied in; a custom style object is the question
            ' itself, whose _Zone the layout has just set.
            If .Question._Par_Defaut Then
                TT = _VAR2_THEME_QUESTION.Clone()
                TT.Texte = .Question.Texte
                TT._Zone = .Question._Zone
            End If
            If _fond Then
                ' The simulation pass draws nothing and returns {height of all lines, top Y of the
                ' first line}: two lines of 30 px give h = 60.
                Dim tabHc() As Integer = FCT_Dessiner_Zone_Texte(TT, True)
                Dim _h As Integer = tabHc(0) : Dim _y As Integer = tabHc(1)
                Dim Zone As Rectangle
                With TT
                    ' The simulation call has already inset TT._Zone by the margins, so this band
                    ' is built from the zone as it stands after that call.
                    Zone = New Rectangle(._Zone.X + ._Marges.Gauche, _y, ._Zone.Width - ._Marges.Gauche - ._Marges.Droite, _h)
                End With
                ' The band is drawn only when the question asks for it, in black at alpha 120.
                If .Question.FondsurTitre Then
                    GR.FillRectangle(New SolidBrush(Color.FromArgb(120, Color.Black)), Zone)
                End If
            End If
            FCT_Dessiner_Zone_Texte(TT, False)

        End With
    End Sub

    ''' <summary>
    ''' Draws one answer tile: sprite from the theme atlas, optional answer picture, letter, title
    ''' and description, and records its mouse and capture zones.
    ''' </summary>
    Private Sub _Dessiner_Reponse(ByVal _idQuiz As CL_QUIZ, N As Integer, ByVal _x As Integer, ByVal _y As Integer, ByVal _decoupe As Integer)
        ' RECUPERATION DE LA LETTRE DE REPONSES A AFFICHER
        Dim l As String = "A" : If N = 1 Then
            l = "B"
        ElseIf N = 2 Then
            l = "C"
        ElseIf N = 3 Then
            l = "D"
        End If

        ' RECUPERATION DES COORDONNES DU PICTO A CHARGER DANS L'IMAGE DE REFERENCE
        Dim Zi As Rectangle
        With _idQuiz
            ' wImage is the width kept at the tile's left for the letter; the text zone and the
            ' answer picture start after it.
            Dim wImage As Integer = 70
            Dim I As Bitmap = _IMG_theme
            ' Zi is the tile's source rectangle in _IMG_theme; models 0 and 2 switch to a second
            ' tile when the answer has a picture file, and any other model leaves Zi empty.
            Select Case .Modele
                Case 0 : If .Select_Reponse(N).Image.NomFichier = "" Then
                        Zi = New Rectangle((1), (153), (VAR_IMG_SOURCE(.Modele).Width), (VAR_IMG_SOURCE(.Modele).Height))
                    Else : Zi = New Rectangle((310), (153), (VAR_IMG_SOURCE(.Modele).Width), (VAR_IMG_SOURCE(.Modele).Height))
                    End If
                Case 1 : Zi = New Rectangle((1), (77), (VAR_IMG_SOURCE(.Modele).Width), (VAR_IMG_SOURCE(.Modele).Height))
                Case 2 : If .Select_Reponse(N).Image.NomFichier = "" Then
                        Zi = New Rectangle((1), (1), (VAR_IMG_SOURCE(.Modele).Width), (VAR_IMG_SOURCE(.Modele).Height))
                    Else : Zi = New Rectangle((310), (1), (VAR_IMG_SOURCE(.Modele).Width), (VAR_IMG_SOURCE(.Modele).Height))
                    End If
            End Select

            ' CALCUL : CREATION DE LA ZONE A EXPORTER
            If CL_CLOUD.CLOUD_CAPTURE Then

                ' Capture zones split the width from 10 px left of the main zone to the bitmap
                ' edge: with X = 290 and a 1024 px bitmap, the left half is 367 px wide and the
                ' right half starts at 657.
                With _ZonePrincipale
                    Dim X As Integer = .X - 10
                    ' In cases 0 and 2, .X inside the initializer is the new zone's X, already set
                    ' to X, so the widths are measured from that same point.
                    Select Case _decoupe
                        Case 0 : LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = l,
                               .X = X,
                               .Y = _y - 5,
                               .Width = (BMP.Width - .X) >> 1,
                               .Height = Zi.Height + 10})
                        Case 1 : LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = l,
                               .X = X + ((BMP.Width - X) >> 1),
                               .Y = _y - 5,
                               .Width = (BMP.Width - X) >> 1,
                               .Height = Zi.Height + 10})
                        Case 2 : LISTE_ZONES_EXPORTS.Add(New _ZONE_EXPORT With {.Nom = l,
                               .X = X,
                               .Y = _y - 5,
                               .Width = BMP.Width - .X,
                               .Height = Zi.Height + 10})
                    End Select
                End With
            End If

            ' AFFICHAGE DU PICTO
            Dim PathSrc As String
            ' While the answer is revealed, every tile except the correct letter is grayed; with
            ' OPTION_Note_Questionnaire off, the correct one is grayed too.
            If CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple Then
                PathSrc = _idQuiz.Select_BonneReponse()
                If PathSrc <> l Or Not CL_SEANCE.PROFILS._PROFIL.OPTION_Note_Questionnaire Then
                    I = _Convertir_NoirEtBlanc(I)
                End If
            End If

            ' AFFICHAGE DES REPONSES
            Dim P As Point = New Point(_x, _y)

            ' si image zone pour les modèles 0 et 2
            If .Modele = 0 Or .Modele = 2 Then
                ' The picture is read from bytes in memory, so the file is not left open; when the
                ' file is missing the edit placeholder _IMG_modifier is drawn instead.
                If .Select_Reponse(N).Image.NomFichier <> "" Then
                    Dim img As Bitmap = _IMG_modifier
                    If IO.File.Exists(Questionnaire_Chemin & _idQuiz.Select_Reponse(N).Image.NomFichier) Then
                        img = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Questionnaire_Chemin & _idQuiz.Select_Reponse(N).Image.NomFichier)))
                    End If
                    Dim zo As Rectangle = New Rectangle(0, 0, img.Width, img.Height)
                    ' An empty ZoneSelectionnee keeps the whole picture as source; any other
                    ' rectangle crops it.
                    If _idQuiz.Select_Reponse(N).Image.ZoneSelectionnee <> Nothing Then
                        If _idQuiz.Select_Reponse(N).Image.ZoneSelectionnee <> New Rectangle(0, 0, 0, 0) Then
                            zo = _idQuiz.Select_Reponse(N).Image.ZoneSelectionnee
                        End If
                    End If

                    ' The picture fills the VAR_IMG_DST slot for this model, placed just past the
                    ' letter area and 11 px down.
                    GR.DrawImage(img,
                                 New Rectangle(P.X + wImage - 3,
                                               P.Y + 11,
                                               VAR_IMG_DST(.Modele).Width,
                                               VAR_IMG_DST(.Modele).Height),
                                               zo,
                                               GraphicsUnit.Pixel)
                    img = Nothing
                End If
            End If

            ' The tile is drawn after the picture, so it lies on top of it.
            GR.DrawImage(I, New Rectangle(P.X, P.Y, Zi.Width, Zi.Height), Zi, GraphicsUnit.Pixel)

            ' MISE EN PLACE DE LA ZONE REPONSE DE LA SOURIS
            If Not SOURIS Is Nothing Then SOURIS.Liste_Zones_Reponses.Add(l, New Rectangle(P.X, P.Y, Zi.Width, Zi.Height))


            ' AFFICHAGE DE LA LETTRE DE LA REPONSE
            With _VAR_THEME_REPONSES_LETTRE(.Modele)
                ' The letter is drawn twice: the shadow at the margins, then the colour 2 px up
                ' and left of it; the letter style array holds only models 0 to 2.
                GR.DrawString(l, ._Font, _VAR_THEME_OMBRE, P.X + ._Marges.Gauche, P.Y + ._Marges.Haut)
                GR.DrawString(l, ._Font, ._Couleur._Brush, P.X + ._Marges.Gauche - 2, P.Y + ._Marges.Haut - 2)
            End With

            ' Text zone: from the end of the letter area to 6 px short of the tile's right edge, 4
            ' px down and 10 px shorter than the tile.
            Dim Zone As Rectangle = New Rectangle(P.X + wImage, P.Y + 4, Zi.Width - wImage - 6, Zi.Height - 10)

            ' TITRE REPONSE
            Dim _R As CL_REPONSE = _idQuiz.Select_Reponse(N), TT As CL_TEXTE = _R.Titre
            If _R.Titre._Par_Defaut Then
                TT = _VAR2_THEME_REPONSES_TITRE(.Modele).Clone()
                TT.Texte = _R.Titre.Texte
            End If
            TT._Zone = Zone
            FCT_Dessiner_Zone_Texte(TT, False)

            ' COMMENTAIRES REPONSES
            Dim DD As CL_TEXTE = _R.Description
            If _R.Description._Par_Defaut Then
                DD = _VAR2_THEME_REPONSES_DESCRIPTION(.Modele).Clone()
                DD.Texte = _R.Description.Texte
            End If
            With DD
                ._Zone = Zone
                ._EspacementY = 0
            End With
            FCT_Dessiner_Zone_Texte(DD, False)

        End With
    End Sub

    ''' <summary>
    ''' Draws the vote count and mean response time beside one answer; it stops in the Question
    ''' phase, while editing, or when both display options are off.
    ''' </summary>
    Private Sub _Afficher_Score_Votes(ByVal _idQuiz As CL_QUIZ, ByVal N As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal ref As Integer)
        If CL_SEANCE.Etape = CL_SEANCE.Phase.Question Then Exit Sub
        If Var_Modification Then Exit Sub
        If Not CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Vitesses And Not CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_NbVotes Then Exit Sub
        ' RECUPERATION DE LA LETTRE DE REPONSES A AFFICHER
        Dim l As String = "A" : If N = 1 Then
            l = "B"
        ElseIf N = 2 Then
            l = "C"
        ElseIf N = 3 Then
            l = "D"
        End If
        ' Each letter maps to an array whose index 0 is drawn as the vote count and index 1 as a
        ' time in seconds; letters without an entry get nothing.
        Dim dic As Dictionary(Of String, Double()) = MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Votes_De_La_Question_Courante()
        If dic.ContainsKey(l) Then
            Dim bReponse As String = _idQuiz.Select_BonneReponse()
            ' SCORE
            Dim _c As Brush = IIf(bReponse = l Or bReponse = "", Brushes.Green, Brushes.Red)
            Dim _b As String = dic(l)(0)
            FCT_STRING_S(_b,
                         New Font(_FONTC, 38, FontStyle.Bold),
                         X2 + ref,
                         Y2,
                         New Pen(Color.Black, 6),
                         _c)

            ' Measured with the same path-based text so the votes label starts 8 px after the
            ' number's ink.
            Dim w As Integer = _MESURE_STRING_S(_b, New Font(_FONTC, 38, FontStyle.Bold)).Width

            ' The label gets a trailing "s" when the count is above 1.
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_NbVotes Then
                ' LABEL VOTES
                FCT_STRING_S(
                     IIf(dic(l)(0) > 1, CL_LANGUAGE.MSG(3002) & "s", CL_LANGUAGE.MSG(3002)),
                     New Font(_FONTC, 18, FontStyle.Bold),
                     X2 + ref + w + 8,
                     Y2,
                     New Pen(Color.Black, 6),
                     _c)
            End If

            ' The time is rounded to two decimals, drawn in white 40 px under the count.
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Vitesses Then
                ' TEMPS DE REPONSE
                FCT_STRING_S(Math.Round(dic(l)(1), 2) & "s",
                             New Font(_FONTC, 24, FontStyle.Bold),
                             X2 + ref,
                             Y2 + 40,
                             New Pen(Color.Black, 6),
                             Brushes.White)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The first call draws the statistics page (normal background, participant table and labels)
    ''' and caches it; later calls only restore the cache, so those parts stay frozen until the
    ''' cache flag is cleared.
    ''' </summary>
    Public Sub Dessiner_Page_Statistiques()
        If Not BACKBUFFER_OK Then
            GR.Clear(Color.Black)
            Dessiner_Fond(Nothing, 1)

            Dim _x As Integer = 190 : Dim _y As Integer = 620

            ' Dessiner_Fond gets no quiz and an _Id of 1, which selects the plain normal
            ' background rather than the slide.
            _Dessiner_Tableau_Participant(_x)
            _Dessiner_Etiquettes_Participants(Nothing)
            _CREER_BACKBUFFER()

        Else : _RESTORER_BACKBUFFER()
        End If
    End Sub

    ''' <summary>
    ''' Draws a per-question results table from _Resultat_Votes_Questions: four 100 px columns
    ''' headed by language messages, one row per question.
    ''' </summary>
    Public Sub _Dessiner_Tableau(ByVal _posX As Integer)
        Dim yT As Integer = 90
        Dim _FontG As Font = New Font(_FONTC, 18, FontStyle.Bold),
            _FontP As Font = New Font(_FONTC, 18, FontStyle.Regular)

        ' Line height is the height of a full block character in the bold font; each row starts
        ' this far below the previous one.
        Dim _h As Integer = GR.MeasureString("█", _FontG).Height

        Dim _w As Integer = 0

        With GR
            Dim TXT() As String = {CL_LANGUAGE.MSG(3200),
                                   CL_LANGUAGE.MSG(3201),
                                   CL_LANGUAGE.MSG(3202),
                                   CL_LANGUAGE.MSG(3203)},
                l() As Integer = {100, 100, 100, 100}

            Dim _x As Integer = _posX
            For C As Integer = 0 To TXT.Count - 1
                .FillRectangle(New SolidBrush(Color.FromArgb(80, 255, 255, 255)),
                               New Rectangle(_x, yT, l(C) - 6, _h - 4))
                _w = .MeasureString(TXT(C), _FontG).Width
                ' Each header is centred in its column: a 60 px wide word in a 100 px column
                ' starts 20 px in.
                .DrawString(TXT(C), _FontG, Brushes.White, New Point(_x + CInt((l(C) - _w) >> 1), yT))
                _x = _x + l(C)
            Next


            Dim I As Integer = 0
            For Each P As KeyValuePair(Of String, CL_Questionnaire._RESULTATS_VOTES_QUESTIONS) In MOTEUR.SEANCE.QUESTIONNAIRE._Resultat_Votes_Questions()
                yT += _h
                _x = _posX

                ' Row cells: question key, success, failure and no-answer values.
                TXT = {P.Key, P.Value.Succes, P.Value.Echec, P.Value.Sans_Réponse}
                For C As Integer = 0 To TXT.Count - 1
                    ' Rows alternate between alpha 15 and 30 white to form stripes.
                    .FillRectangle(New SolidBrush(Color.FromArgb(IIf(I Mod 2 = 1, 15, 30), 255, 255, 255)),
                                   New Rectangle(_x, yT, l(C) - 6, 26))
                    _w = .MeasureString(TXT(C), _FontG).Width
                    .DrawString(TXT(C), _FontG, Brushes.White, New Point(CInt(_x + ((l(C) - _w) >> 1)), yT))
                    _x = _x + l(C)
                Next


                I += 1
            Next


        End With
    End Sub

    ''' <summary>
    ''' Draws only a fixed end-of-session sentence at (30, 90).
    ''' </summary>
    Public Sub _Dessiner_Ecran_de_Fin(ByVal _posX As Integer)
        Dim yT As Integer = 90
        Dim _FontG As Font = New Font(_FONTC, 18, FontStyle.Bold),
            _FontP As Font = New Font(_FONTC, 18, FontStyle.Regular)
        Dim _h As Integer = GR.MeasureString("█", _FontG).Height

        Dim _w As Integer = 0
        With GR
            .DrawString("La séance est terminée.", _FontG, Brushes.White, New Point(30, yT))


        End With
    End Sub

    ''' <summary>
    ''' Builds one sortable string per participant, sorts them, then lays out active participants in
    ''' a column of up to 21 rows, with a second column at x 620.
    ''' </summary>
    Public Sub _Dessiner_Tableau_Participant(ByVal _posX As Integer)
        Dim yT As Integer = 90
        Dim _yOrigine As Integer = yT
        Dim _FontG As Font = New Font(_FONTC, 18, FontStyle.Bold),
            _FontP As Font = New Font(_FONTC, 18, FontStyle.Regular)
        Dim _h As Integer = GR.MeasureString("█", _FontG).Height

        Dim _l As List(Of String) = New List(Of String)

        ' Every participant is listed here; inactive ones are filtered when rows are drawn.
        For Each Joueur As _CL_PARTICIPANT In CL_Groupe.Liste_Participants

            Dim _score As String = ""
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite Then
                ' Survival mode scores the level reached over the number of projected questions;
                ' otherwise correct answers over answers given.
                _score = Joueur.MortSubite_Level & "/" & CL_Questionnaire.NbQuestionsProjectées
            Else : _score = Joueur._Resultat_Votes(False, "").NbReponsesJuste & "/" & Joueur._Resultat_Votes(False, "").NbReponses
            End If

            If CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_Triés_Par_Numéro Then
                ' Number ordering: the remote number is padded to two digits so the string sort
                ' follows it ("07" before "12"); the fields joined by "|*|" are key, active flag,
                ' name, score, score.
                _l.Add(IIf(Joueur.Numero_Telecommande < 10, "0" & Joueur.Numero_Telecommande, Joueur.Numero_Telecommande) & "|*|" & IIf(Joueur.Actif, "1", "0") & "|*|" & Joueur.Nom & "|*|" & _score & "|*|" & _score)
            Else
                ' Score ordering: zeros are prefixed by length so the string sort follows the
                ' score: "3/10" becomes "003/10" and "12/20" becomes "012/20", which sorts above
                ' it once reversed.
                Dim _hh As String = _score
                If _hh.Length < 4 Then
                    _hh = "000" & _hh
                ElseIf _hh.Length < 5 Then
                    _hh = "00" & _hh
                Else
                    _hh = "0" & _hh
                End If
                ' Field 3 carries the remote number here, because field 0 holds the padded score.
                _l.Add(_hh & "|*|" & IIf(Joueur.Actif, "1", "0") & "|*|" & Joueur.Nom & "|*|" & Joueur.Numero_Telecommande & "|*|" & _score)
            End If


        Next

        ' Number mode keeps ascending order; score mode reverses it so the best scores come first.
        _l.Sort() : If Not CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_Triés_Par_Numéro Then _l.Reverse()

        Dim I As Integer = 0, _Newline As Boolean = False
        Dim TXT() As String = {"#",
                               CL_LANGUAGE.MSG(3204),
                               CL_LANGUAGE.MSG(3205)},
            l() As Integer = {60, 200, 120}
        Dim _x As Integer = _posX, N As Integer = 0

        With GR
            For Each S As String In _l
                ' A header is drawn at the top of each column before its first entry, and the row
                ' counter restarts.
                If _Newline = False Then
                    N = 0
                    TXT = {"#",
                           CL_LANGUAGE.MSG(3204),
                           CL_LANGUAGE.MSG(3205)}
                    _x = _posX
                    For C As Integer = 0 To TXT.Count - 1
                        .FillRectangle(New SolidBrush(Color.FromArgb(80, 255, 255, 255)),
                                       New Rectangle(_x, _yOrigine, l(C) - 6, _h - 4))
                        N = .MeasureString(TXT(C), _FontG).Width
                        .DrawString(TXT(C), _FontG, Brushes.White, New Point(_x + CInt((l(C) - N) >> 1), _yOrigine))
                        _x = _x + l(C)
                    Next
                    _Newline = True
                    I = 0
                End If

                Dim Tab() As String = Split(S, "|*|")

                ' Only active participants produce a row and count toward the 21-row limit.
                If Tab(1) = "1" Then
                    yT = yT + _h
                    _x = _posX
                    If CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_Triés_Par_Numéro Then
                        ' The first cell shows the remote number: field 0 in number mode (still
                        ' zero-padded), field 3 otherwise.
                        TXT = {Trim(Tab(0)), Tab(2), Tab(4)}
                    Else
                        TXT = {Trim(Tab(3)), Tab(2), Tab(4)}
                    End If

                    For C As Integer = 0 To TXT.Count - 1
                        .FillRectangle(New SolidBrush(Color.FromArgb(IIf(I Mod 2 = 1, 15, 30), 255, 255, 255)),
                                       New Rectangle(_x, yT, l(C) - 6, 26))

                        Dim _ok As Boolean = True
                        ' With the hide-names option the name cell keeps its background but no
                        ' text.
                        If CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_Masquer_Nom_TableauxScores And C = 1 Then _ok = False

                        If _ok Then
                            N = .MeasureString(TXT(C), _FontG).Width
                            .DrawString(TXT(C), _FontG, Brushes.White, New Point(_x + CInt((l(C) - N) >> 1), yT))
                        End If
                        _x = _x + l(C)
                    Next
                    I += 1
                End If
                ' Changement de colonne
                If I > 20 Then
                    ' After 21 rows, the next entry starts a new column at x = 620 with its own
                    ' header; once that column is full too, the table ends.
                    If _posX >= 620 Then Exit For
                    yT = _yOrigine
                    _posX = 620
                    _Newline = False
                Else
                    ' Stops at once when the caller's start X is already past 620.
                    If _posX > 620 Then
                        Exit For
                    End If
                End If
            Next

        End With
    End Sub


    ''' <summary>
    ''' Draws three 3D bars for _v(0), _v(1) and _v(2), scaled so the total _v(3) would reach _max
    ''' px: with _max 200 and a total of 20, a value of 5 gives a 50 px bar; a zero total draws
    ''' nothing.
    ''' </summary>
    Public Sub _Dessiner_Graph(ByVal _v() As Integer, ByVal _max As Integer)
        If _v(3) = 0 Then Exit Sub
        Dim _Off As Point = New Point(60, 600)
        ' Grid positions 0, 1 and 2 with Y = 1 set the diagonal placement worked out in
        ' _Dessiner_Barre3D; the bar depth unit is 8.
        _Dessiner_Barre3D(_Off, New Point(0, 1), _COLOR_VERT, (_max / _v(3)) * _v(0), 8)
        _Dessiner_Barre3D(_Off, New Point(1, 1), _COLOR_ROUGE, (_max / _v(3)) * _v(1), 8)
        _Dessiner_Barre3D(_Off, New Point(2, 1), _COLOR_BLEU, (_max / _v(3)) * _v(2), 8)
    End Sub

    ''' <summary>
    ''' Draws one isometric bar: a black diamond base, front faces raised by _V in _Couleur(0), and
    ''' a top cap in _Couleur(1). VB names ignore case, so _C2, _C4, _C12 and _C14 below are the
    ''' locals declared here, not the brushes of the same names.
    ''' </summary>
    Public Sub _Dessiner_Barre3D(ByVal _Off As Point, ByVal _Po As Point, ByVal _Couleur As Brush(), ByVal _V As Integer, ByVal _C As Integer)
        Dim _c2 As Integer = _C << 1,
            _c4 As Integer = _C << 2,
            _c12 As Integer = _C >> 1,
            _c14 As Integer = _C >> 2
        Dim _P As Point = New Point(_Off.X, _Off.Y)
        ' _Of is half and a quarter of the unit: 4 and 2 for _C = 8.
        Dim _Of As Point = New Point((_C >> 1), (_C >> 2))
        ' Grid position shifts the base along a diagonal by (X - Y) × (2C + C/2, C + C/4): with C
        ' = 8 and Y = 1, positions 0, 1 and 2 land at (40, 590), (60, 600) and (80, 610).
        Dim _New As Point = New Point(_P.X + (((_Po.X - _Po.Y) * (_C2 + _Of.X))), _P.Y + (((_Po.X - _Po.Y) * (_C + _Of.Y))))
        With _GR
            Dim _GRP As GraphicsPath
            '#1 ------------------------------------------------------------------------------------------------------------------------
            _GRP = New GraphicsPath
            ' The base is a diamond 4C wide and 2C high, 32x16 px for C = 8, filled black beneath
            ' the bar.
            _GRP.AddLine(_New.X, _New.Y + _C, _New.X + _C2, _New.Y)
            _GRP.AddLine(_New.X + _C2, _New.Y, _New.X + _C4, _New.Y + _C)
            _GRP.AddLine(_New.X + _C4, _New.Y + _C, _New.X + (_C2), _New.Y + (_C2))
            .FillPath(Brushes.Black, _GRP)

            '#2 ------------------------------------------------------------------------------------------------------------------------
            _GRP = New GraphicsPath
            ' Front faces are inset by C/2 on each side and rise _V px from the base; a larger _V
            ' gives a taller bar.
            _GRP.AddLine(_New.X + _C12, _New.Y + _C + _C14, _New.X + _C2, _New.Y + (_C2))
            _GRP.AddLine(_New.X + _C2, _New.Y + (_C2), _New.X + _C4 - _C12, _New.Y + _C + _C14)
            _GRP.AddLine(_New.X + _C4 - _C12, _New.Y + _C - _C14, _New.X + _C4 - _C12, _New.Y + _C + _C14 - _V)
            _GRP.AddLine(_New.X + _C4 - _C12, _New.Y + _C + _C14 - _V, _New.X + _C2, _New.Y + (_C2) - _V)
            _GRP.AddLine(_New.X + _C2, _New.Y + (_C2) - _V, _New.X + _C12, _New.Y + _C + _C14 - _V)
            .FillPath(_Couleur(0), _GRP)

            '#3 ------------------------------------------------------------------------------------------------------------------------
            _GRP = New GraphicsPath
            ' The cap repeats the raised top edge and closes back towards the centre, filled with
            ' the second brush.
            _GRP.AddLine(_New.X + _C12, _New.Y + _C + _C14 - _V, _New.X + _C2, _New.Y + (_C2) - _V)
            _GRP.AddLine(_New.X + _C2, _New.Y + (_C2) - _V, _New.X + _C4 - _C12, _New.Y + _C + _C14 - _V)
            _GRP.AddLine(_New.X + _C4 - _C12, _New.Y + _C + _C14 - _V, _New.X + _C2, _New.Y - _V + _C12)
            .FillPath(_Couleur(1), _GRP)
        End With
    End Sub

    ''' <summary>
    ''' Fills seven sample categories with three Etat items at 50, 75 and 100 out of 100 and two
    ''' Participant items with random notes (Rnd gives 0 up to below 1), then shows
    ''' _Dessiner_Etoile3d on VUE.
    ''' </summary>
    Public Sub _Dessiner_Etoile_Test()
        Dim liste As Dictionary(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) = New Dictionary(Of String, List(Of _CL_DONNEES_GRAPHIQUE))
        For I As Integer = 1 To 7
            liste.Add("Notions de base" & I, New List(Of _CL_DONNEES_GRAPHIQUE))
            With liste("Notions de base" & I)
                .Add(New _CL_DONNEES_GRAPHIQUE With {.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = 50, .Index = 0})
                .Add(New _CL_DONNEES_GRAPHIQUE With {.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = 75, .Index = 1})
                .Add(New _CL_DONNEES_GRAPHIQUE With {.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Etat, .Sur = 100, .Note = 100, .Index = 2})
                .Add(New _CL_DONNEES_GRAPHIQUE With {.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Participant, .Sur = 100, .Note = Rnd() * 100, .Index = 0})
                .Add(New _CL_DONNEES_GRAPHIQUE With {.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Participant, .Sur = 100, .Note = Rnd() * 100, .Index = 0})
            End With
        Next
        MOTEUR.MOTEUR2D.VUE.Image = _Dessiner_Etoile3d(liste, "")
    End Sub

    ''' <summary>
    ''' Palette of the chart functions: _c0 pale centre, _c1 light ring, _c2 blue disc, _c3 and _c4
    ''' arcs; _c3s and _c4s are translucent versions for filled polygons.
    ''' </summary>
    Private Property _c0 As Color = Color.FromArgb(255, 231, 246, 253)
    Private Property _c1 As SolidBrush = New SolidBrush(Color.FromArgb(255, 138, 214, 228))
    Private Property _c2 As SolidBrush = New SolidBrush(Color.FromArgb(255, 0, 162, 214))
    Private Property _c3 As SolidBrush = New SolidBrush(Color.FromArgb(255, 92, 17, 139))
    Private Property _c4 As SolidBrush = New SolidBrush(Color.FromArgb(255, 36, 34, 97))
    Private Property _c3s As SolidBrush = New SolidBrush(Color.FromArgb(220, 92, 17, 139))
    Private Property _c4s As SolidBrush = New SolidBrush(Color.FromArgb(128, 36, 34, 97))

    ''' <summary>
    ''' Shared drawing surface of the chart functions. Bresenham and _Enregistrer_Point draw on it
    ''' too, so it must point at the chart being built before they run.
    ''' </summary>
    Private _bmpGraphe As Bitmap = New Bitmap(600, 600)
    ''' <summary>
    ''' Both fields are replaced by every chart function before drawing, so this first surface only
    ''' matters if Bresenham runs before any chart.
    ''' </summary>
    Private _grGraphe As Graphics = Graphics.FromImage(_bmpGraphe)

    ''' <summary>
    ''' Draws one 750 px ring panel per category whose item 3 note is above 0, stacked vertically;
    ''' each category list must hold at least five items (indexes 0, 1, 3 and 4 are read).
    ''' </summary>
    Public Function _Dessiner_CercleBulle(ByRef liste_categories As Dictionary(Of String, List(Of _CL_DONNEES_GRAPHIQUE)), ByVal _Participant As String) As Bitmap
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        ' More than five categories returns Nothing before any drawing.
        If liste_categories.Count > 5 Then Exit Function

        Dim NumR = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
            If P.Value(3).Note > 0 Then NumR += 1
        Next

        ' Height is reserved for every category, drawn or not, so skipped categories leave blank
        ' panels at the bottom.
        _bmpGraphe = New Bitmap(750, 750 * liste_categories.Count)

        _grGraphe = Graphics.FromImage(_bmpGraphe)
        _grGraphe.TextRenderingHint = TextRenderingHint.AntiAlias
        _grGraphe.SmoothingMode = SmoothingMode.AntiAlias

        Dim pWidth As Integer = 500
        Dim pSaut As Integer = 80
        Dim pTaille As Integer = 60

        Dim ind As Integer = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            If P.Value(3).Note > 0 Then
                ' Panel origin is 120 px in and 120 px down inside its 750 px slot; ind counts
                ' only drawn panels.
                Dim _Pts As Point = New Point((pSaut * 1.5), ((pSaut * 1.5)) + (ind * 750))


                ' BASE
                Dim _Note As Double = P.Value(4).Note
                ' Items 0 and 1 are the two thresholds that split the red, orange and green ring;
                ' item 3 is the group value and item 4 the participant value.
                Dim _nMoyA As Double = P.Value(3).Note
                Dim _nMoyB As Double = P.Value(0).Note
                Dim _nMoyG As Double = P.Value(1).Note
                Dim _Theme As String = P.Key

                ' CORRECTIF
                If _Note > 100 Then _Note = 0
                If _nMoyA > 100 Then _nMoyA = 0
                ' FIN CONTROL ERROR

                With _grGraphe

                    .TextRenderingHint = TextRenderingHint.AntiAlias
                    .CompositingQuality = CompositingQuality.HighQuality
                    .SmoothingMode = SmoothingMode.AntiAlias

                    Dim pOutline As Integer = 6
                    ' Concentric rings from outside in: black outline, light ring, blue disc, then
                    ' the arcs; each inner ring is inset by pOutline on every side.
                    .FillEllipse(Brushes.Black, _Pts.X - pOutline, _Pts.Y - pOutline, pWidth + (pOutline << 1), pWidth + (pOutline << 1))
                    .FillEllipse(_c1, _Pts.X, _Pts.Y, pWidth, pWidth)
                    pOutline = 6
                    .FillEllipse(_c2, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1))
                    ' Arcs start at the top (-90 degrees) and sweep 3.6 degrees per percent: 25 %
                    ' gives a quarter circle, 50 % a half.
                    .FillPie(_c3, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1), -90, CSng(3.6 * _Note))

                    pOutline += 20
                    ' The group arc sits 20 px further in than the participant arc.
                    .FillPie(_c4, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1), -90, CSng(3.6 * _nMoyA))
                    pOutline += 40
                    .FillEllipse(_c1, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1))
                    'PERFORMANCE GLOBALE
                    pOutline += 6
                    ' Red runs from 0 to the first threshold, orange from the first to the second,
                    ' green from the second to 100; with thresholds 40 and 70 the sweeps are 144,
                    ' 108 and 108 degrees.
                    .FillPie(Brushes.Red, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1), -90, CSng(3.6 * _nMoyB))
                    .FillPie(Brushes.Orange, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1), CSng(-90 + (3.6 * _nMoyB)), CSng(3.6 * (_nMoyG - _nMoyB)))
                    .FillPie(Brushes.Green, _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1), CSng(-90 + (3.6 * _nMoyG)), CSng(3.6 * (100 - _nMoyG)))

                    ' 3-degree black wedges centred on the participant and group angles act as
                    ' tick marks on two outer radii.
                    .FillPie(Brushes.Black, _Pts.X - 80, _Pts.Y - 80, pWidth + 160, pWidth + 160, CSng((-90 + (3.6 * _Note)) - 1.5), 3)
                    .FillPie(Brushes.Black, _Pts.X - 40, _Pts.Y - 40, pWidth + 80, pWidth + 80, CSng((-90 + (3.6 * _nMoyA)) - 1.5), 3)

                    pOutline = pOutline + 12
                    .FillEllipse(New SolidBrush(_c0), _Pts.X + pOutline, _Pts.Y + pOutline, pWidth - (pOutline << 1), pWidth - (pOutline << 1))


                    Dim str As String = _Note & "%"

                    Dim f As Font = New Font("Arial Black", 60, FontStyle.Regular)
                    Dim s As SizeF = _grGraphe.MeasureString(str, f)
                    ' The big percentage is centred 40 px above the disc's middle; the theme and
                    ' the two value lines follow 90, 60 and 26 px lower.
                    Dim Hy As Integer = _Pts.Y + ((pWidth - s.Height) >> 1) - 40
                    .DrawString(str, f, _c3, _Pts.X + ((pWidth - s.Width) >> 1), Hy)

                    Hy = Hy + 90
                    str = _Theme
                    f = New Font("Arial", 20, FontStyle.Regular)
                    s = _grGraphe.MeasureString(str, f)
                    .DrawString(str, f, _c3, _Pts.X + ((pWidth - s.Width) >> 1), Hy)

                    Hy = Hy + 60
                    str = "Participant : " & _Note & "%"
                    f = New Font("Arial", 20, FontStyle.Bold)
                    s = _grGraphe.MeasureString(str, f)
                    .DrawString(str, f, Brushes.Black, _Pts.X + ((pWidth - s.Width) >> 1), Hy)

                    Hy = Hy + 26
                    str = "Groupe : " & _nMoyA & "%"
                    f = New Font("Arial", 20, FontStyle.Bold)
                    s = _grGraphe.MeasureString(str, f)
                    .DrawString(str, f, Brushes.Black, _Pts.X + ((pWidth - s.Width) >> 1), Hy)
                    Dim r As Double
                    Dim ox As Integer
                    Dim oy As Integer

                    ' Threshold bubbles sit 170 px from the centre ((500 - 160) / 2) at their
                    ' angles: a threshold of 0 puts the bubble straight above the centre.
                    r = (-90 + (3.6 * (_nMoyB))) * Math.PI / 180
                    ox = _Pts.X + (pWidth >> 1) + ((((pWidth - 160) >> 1) * Math.Cos(r)))
                    oy = _Pts.Y + (pWidth >> 1) + ((((pWidth - 160) >> 1) * Math.Sin(r)))
                    .FillEllipse(_c1, ox - (pTaille >> 1), oy - (pTaille >> 1), pTaille, pTaille)
                    .FillEllipse(Brushes.Orange, ox - (pTaille >> 1) + 6, oy - (pTaille >> 1) + 6, pTaille - 12, pTaille - 12)
                    str = _nMoyB & "%"
                    f = New Font("Arial Black", 12, FontStyle.Bold)
                    s = _grGraphe.MeasureString(str, f)
                    .DrawString(str, f, Brushes.Black, ox - (s.Width >> 1), oy - (s.Height >> 1))

                    r = (-90 + (3.6 * (_nMoyG))) * Math.PI / 180
                    ox = _Pts.X + (pWidth >> 1) + ((((pWidth - 160) >> 1) * Math.Cos(r)))
                    oy = _Pts.Y + (pWidth >> 1) + ((((pWidth - 160) >> 1) * Math.Sin(r)))
                    .FillEllipse(_c1, ox - (pTaille >> 1), oy - (pTaille >> 1), pTaille, pTaille)
                    .FillEllipse(Brushes.Green, ox - (pTaille >> 1) + 6, oy - (pTaille >> 1) + 6, pTaille - 12, pTaille - 12)
                    str = _nMoyG & "%"
                    f = New Font("Arial Black", 12, FontStyle.Bold)
                    s = _grGraphe.MeasureString(str, f)
                    .DrawString(str, f, Brushes.Black, ox - (s.Width >> 1), oy - (s.Height >> 1))

                    r = (-90 + (3.6 * _nMoyA)) * Math.PI / 180
                    ' The group bubble sits on a 280 px radius, outside the disc.
                    ox = _Pts.X + (pWidth >> 1) + ((((pWidth + 60) >> 1) * Math.Cos(r)))
                    oy = _Pts.Y + (pWidth >> 1) + ((((pWidth + 60) >> 1) * Math.Sin(r)))

                    .FillEllipse(Brushes.Black, ox - (pSaut >> 1) - 4, oy - (pSaut >> 1) - 4, pSaut + 8, pSaut + 8)

                    Dim _c As Brush = Nothing
                    ' Bubble colour: below the first threshold red, below the second orange,
                    ' otherwise green.
                    Select Case _nMoyA
                        Case Is < _nMoyB
                            _c = Brushes.Red
                        Case Is < _nMoyG
                            _c = Brushes.Orange
                        Case Else
                            _c = Brushes.Green
                    End Select

                    ' CERCLE NOTE VANTABLE
                    .FillEllipse(_c, ox - (pSaut >> 1), oy - (pSaut >> 1), pSaut, pSaut)
                    .FillEllipse(_c2, ox - (pSaut >> 1) + 6, oy - (pSaut >> 1) + 6, pSaut - 12, pSaut - 12)

                    Dim icone As Bitmap = My.Resources.duo
                    .DrawImage(icone, New Rectangle(ox - 27, oy - 27, 54, 54))

                    '' PERFORMANCE PARTICIPANT
                    r = (-90 + (3.6 * (_Note))) * Math.PI / 180
                    ' The participant bubble uses a 320 px radius, so it stays outside the group
                    ' bubble.
                    ox = _Pts.X + (pWidth >> 1) + ((((pWidth + 140) >> 1) * Math.Cos(r)))
                    oy = _Pts.Y + (pWidth >> 1) + ((((pWidth + 140) >> 1) * Math.Sin(r)))
                    .FillEllipse(Brushes.Black, ox - (pSaut >> 1) - 4, oy - (pSaut >> 1) - 4, pSaut + 8, pSaut + 8)

                    Select Case _Note
                        Case Is < _nMoyB
                            _c = Brushes.Red
                        Case Is < _nMoyG
                            _c = Brushes.Orange
                        Case Else
                            _c = Brushes.Green
                    End Select

                    .FillEllipse(_c, ox - (pSaut >> 1), oy - (pSaut >> 1), pSaut, pSaut)
                    .FillEllipse(_c2, ox - (pSaut >> 1) + 6, oy - (pSaut >> 1) + 6, pSaut - 12, pSaut - 12)

                    Dim img As Bitmap = My.Resources.solo
                    .DrawImage(img, New Rectangle(ox - 24, oy - 32, 64, 64))

                    _Note += 2 : _nMoyA += 1

                End With
                ind += 1
            End If
        Next
        Return _bmpGraphe
    End Function

    ''' <summary>
    ''' Draws an 800x800 radar chart with a legend: one axis per category, filled polygons for items
    ''' 0 to 2, and closed outlines with percentage labels for items 3 and 4.
    ''' </summary>
    Public Function _Dessiner_Etoile3d_2(ByRef liste_categories As Dictionary(Of String, List(Of _CL_DONNEES_GRAPHIQUE))) As Bitmap
        Dim _Px = 800
        _bmpGraphe = New Bitmap(_Px, _Px)
        _grGraphe = Graphics.FromImage(_bmpGraphe)
        _grGraphe.TextRenderingHint = TextRenderingHint.AntiAlias
        _grGraphe.SmoothingMode = SmoothingMode.AntiAlias
        ' Radius 800 / 3.33 rounds to 240 px around the centre (400, 400); si is the angle between
        ' axes, 90 degrees for four categories.
        Dim d As Integer = _bmpGraphe.Width / 3.33,
            ctr As Point = New Point(_bmpGraphe.Width \ 2, _bmpGraphe.Height \ 2),
            si As Double = 360 / liste_categories.Count

        With _grGraphe
            ' Each legend line is drawn black, then coloured 1 px lower and right, giving a
            ' shadow.
            .DrawString("COURBE : MOYENNE DU GROUPE",
                       New Font("Arial", 18, FontStyle.Bold),
                        Brushes.Black,
                        New Point(15, 15))
            .DrawString("COURBE : MOYENNE DU GROUPE",
                        New Font("Arial", 18, FontStyle.Bold),
                        Brushes.Green,
                        New Point(16, 16))

            .DrawString("COURBE : PARTICIPANT",
                       New Font("Arial", 18, FontStyle.Bold),
                        Brushes.Black,
                        New Point(15, 41))
            .DrawString("COURBE : PARTICIPANT",
                        New Font("Arial", 18, FontStyle.Bold),
                        Brushes.Blue,
                        New Point(16, 42))

            ' Translucent gray disc with a 2 px black rim, drawn before the axes.
            .FillEllipse(New SolidBrush(Color.FromArgb(60, 128, 128, 128)), ctr.X - d, ctr.Y - d, d << 1, d << 1)
            .DrawEllipse(New Pen(Brushes.Black, 2), ctr.X - d, ctr.Y - d, d << 1, d << 1)
        End With

        Dim ind = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
            ' Angle 0 points right and angles grow clockwise on screen, since Y grows downward.
            Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + (d * Math.Cos(_r)),
                oy As Integer = ctr.Y + (d * Math.Sin(_r))
            ' Bresenham draws the axis and stores each item's Position; the polygons below read
            ' those positions.
            Bresenham(ctr.X, ctr.Y, ox, oy, P.Value)

            Dim xx As Integer = 0, yy As Integer = 0
            Dim sz As SizeF = _grGraphe.MeasureString(P.Key.ToString, New Font("Arial", 12, FontStyle.Regular))
            ' Labels above or left of the centre are shifted by their own size so they stay
            ' outside the axis end.
            If oy < ctr.Y Then yy = -sz.Height
            If ox < ctr.X Then xx = -sz.Width

            _grGraphe.DrawString(P.Key.ToString, New Font("Arial", 12, FontStyle.Regular), Brushes.Black, ox + xx, oy + yy)

            ind += 1
        Next

        ' Dessiner étoiles
        Dim Bru() As Brush = {New SolidBrush(Color.FromArgb(128, Color.Red)),
                              New SolidBrush(Color.FromArgb(128, Color.Orange)),
                              New SolidBrush(Color.FromArgb(128, Color.Green))}
        Dim gP As GraphicsPath = Nothing, dg As _CL_DONNEES_GRAPHIQUE = Nothing
        ' Item layers are filled from index 2 down to 0, so the later, smaller polygons stay
        ' visible over the larger ones.
        For ind = 2 To 0 Step -1
            gP = New GraphicsPath : dg = Nothing
            For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
                ' Each category adds its item at this index to one chain of lines; categories
                ' without that item are skipped.
                If P.Value.Count > ind Then
                    If dg Is Nothing Then
                        dg = P.Value(ind)
                    Else : gP.AddLine(dg.Position, P.Value(ind).Position)
                        dg = P.Value(ind)
                    End If

                End If
            Next

            ' At least two points are needed; FillPath closes the figure itself.
            If gP.PointCount > 1 Then _grGraphe.FillPath(Bru(ind), gP)
        Next


        ' Lignes directrices
        ind = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + (d * Math.Cos(_r)),
                oy As Integer = ctr.Y + (d * Math.Sin(_r))
            ' With no data, Bresenham only plots axis pixels, putting the guide lines back on top
            ' of the fills.
            Bresenham(ctr.X, ctr.Y, ox, oy, Nothing)
            ind += 1
        Next

        ' Cercle
        ind = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + (d * Math.Cos(_r)),
                oy As Integer = ctr.Y + (d * Math.Sin(_r))
            ' A third pass redraws axis pixels and the dots of Etat items above the polygons.
            Bresenham(ctr.X, ctr.Y, ox, oy, P.Value)
            ind += 1
        Next

        _grGraphe.FillEllipse(Brushes.Black, ctr.X - 4, ctr.Y - 4, 8, 8)

        ' Vecteurs coté bas et haut
        Dim p1 As GraphicsPath = Nothing, p2 As GraphicsPath = Nothing
        dg = Nothing
        ' Indexes 3 and 4 become closed outlines: a wide black path underneath, then a narrower
        ' coloured one, chartreuse for 3 and blue for 4.
        For ind = 3 To 4
            p1 = New GraphicsPath : p2 = New GraphicsPath : dg = Nothing
            For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
                If P.Value.Count > ind Then
                    If dg Is Nothing Then
                        dg = P.Value(ind)
                    Else
                        p1.AddLine(dg.Position, P.Value(ind).Position)
                        p2.AddLine(dg.Position, P.Value(ind).Position)
                        dg = P.Value(ind)
                    End If

                End If
            Next

            If p2.PointCount > 1 Then
                p2.CloseFigure()
                p1.CloseFigure()
                _grGraphe.DrawPath(New Pen(Brushes.Black, IIf(ind = 3, 4, 6)), p2)
                _grGraphe.DrawPath(New Pen(If(ind = 3, Brushes.Chartreuse, Brushes.Blue), IIf(ind = 3, 2, 3)), p1)
            End If
        Next

        ' Points
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            For ind = 3 To 4
                If P.Value.Count > ind Then
                    ' Each point gets its rounded note as a percentage, outlined text drawn on
                    ' _grGraphe.
                    FCT_STRING_S(Math.Round(P.Value(ind).Note, 0).ToString & "%",
                                 New Font("Arial", If(ind = 3, 14, 18), FontStyle.Bold),
                                 P.Value(ind).Position.X,
                                 P.Value(ind).Position.Y,
                                 New Pen(Brushes.Black, 4),
                                 IIf(ind = 3, Brushes.Chartreuse, Brushes.White),
                                 _grGraphe)
                End If
            Next

        Next

        Return _bmpGraphe
    End Function

    ''' <summary>
    ''' Draws a 900x800 radar chart: axes with labels, two coloured bubbles per axis for items 3 and
    ''' 4, filled polygons for items 0 to 2, and translucent filled outlines for items 3 and 4.
    ''' </summary>
    Public Function _Dessiner_Etoile3d(ByRef liste_categories As Dictionary(Of String, List(Of _CL_DONNEES_GRAPHIQUE)), ByVal _Participant As String) As Bitmap
        Dim _nFctName As String = New StackFrame().GetMethod().Name

        Dim _Px = 800, ind = 0
        ' The extra 100 px width moves the centre to (450, 400) and leaves room for labels and
        ' bubbles on the right.
        _bmpGraphe = New Bitmap(_Px + 100, _Px)
        _grGraphe = Graphics.FromImage(_bmpGraphe)
        _grGraphe.TextRenderingHint = TextRenderingHint.AntiAlias
        _grGraphe.SmoothingMode = SmoothingMode.AntiAlias
        ' Radius 800 / 3.33 rounds to 240 px; si is the angle between axes in degrees.
        Dim d As Integer = _Px / 3.33,
            ctr As Point = New Point(_bmpGraphe.Width \ 2, _bmpGraphe.Height \ 2),
            si As Double = 360 / liste_categories.Count

        With _grGraphe

            ' FOND
            .DrawEllipse(New Pen(Brushes.Black, 4), ctr.X - d - 8, ctr.Y - d - 8, (d << 1) + 16, (d << 1) + 16)
            .FillEllipse(_c1, ctr.X - d - 6, ctr.Y - d - 6, (d << 1) + 12, (d << 1) + 12)
            .FillEllipse(_c2, ctr.X - d, ctr.Y - d, d << 1, d << 1)


            ind = 0
            For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
                ' CONSTRUCTION DES DONNES
                Dim _nMoyA As Double = P.Value(0).Note
                Dim _nMoyG As Double = P.Value(1).Note
                Dim _Theme As String = P.Key

                ' AXE ET LIGNE SOUTTENDANT LE GRAPH
                Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + (d * Math.Cos(_r)),
                oy As Integer = ctr.Y + (d * Math.Sin(_r))
                ' This first pass draws the axes and, through Bresenham, records the Position of
                ' every item. The polygon passes below rely on it having run first.
                Bresenham(ctr.X, ctr.Y, ox, oy, P.Value)

                ' Labels and bubbles are anchored 20 px beyond the axis end.
                ox = ctr.X + ((d + 20) * Math.Cos(_r))
                oy = ctr.Y + ((d + 20) * Math.Sin(_r))
                ' ETIQUETTES
                Dim xx As Integer = 0, yy As Integer = 0
                Dim fo As Font = New Font("Arial Black", 12, FontStyle.Bold),
                   sz As SizeF = _grGraphe.MeasureString(P.Key.ToString, fo)
                If oy < ctr.Y Then yy = -sz.Height
                If ox < ctr.X Then xx = -sz.Width

                .DrawString(P.Key.ToString, fo, Brushes.Black, ox + xx, (oy + yy) - 16)


                ' NOTES DES VECTEURS
                Dim _d As Integer = 40
                ' Axes past 180 degrees, the upper half on screen, get their bubbles moved 30 px
                ' left and 20 px up.
                Dim ax As Integer = ox + xx + IIf(si * ind > 180, -30, 0)
                Dim ay As Integer = oy + yy + IIf(si * ind > 180, -20, 0)

                ' FOND CERCLE MOYENNE GROUPE
                .FillEllipse(Brushes.Black, New Rectangle(ax - 4, (ay - 4) + 16, _d + 8, _d + 8))

                ' CERCLE MOYENNE GROUPE
                Dim _c As Brush = Nothing, _note As Double = Math.Round(P.Value(3).Note, 2)
                ' The first bubble's colour compares item 3, rounded to two decimals, with the
                ' thresholds: red, orange or green.
                Select Case _note
                    Case Is < _nMoyA
                        _c = Brushes.Red
                    Case Is < _nMoyG
                        _c = Brushes.Orange
                    Case Else
                        _c = Brushes.Green
                End Select


                .FillEllipse(_c, New Rectangle(ax, ay + 16, _d, _d))
                .FillEllipse(_c2, New Rectangle(ax + 4, (ay + 4) + 16, _d - 8, _d - 8))

                Dim icone As Bitmap = My.Resources.duo
                .DrawImage(icone, New Rectangle(ax + 4, ay + 4 + 16, 32, 32))
                .DrawString(Math.Round(P.Value(3).Note, 2) & "%", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, ax + 50, (ay + 20))

                ' FOND PERFORMANCE PARTICIPANT
                .FillEllipse(Brushes.Black, New Rectangle(ax - 4 + 16, ay - 4 + 40, _d + 8, _d + 8))

                ' CERCLE PERFORMANCE
                Dim _n As Double = Math.Round(P.Value(4).Note, 2)
                ' The second bubble uses item 4 against the same thresholds.
                Select Case _n
                    Case Is < _nMoyA
                        _c = Brushes.Red
                    Case Is < _nMoyG
                        _c = Brushes.Orange
                    Case Else
                        _c = Brushes.Green
                End Select


                .FillEllipse(_c, New Rectangle(ax + 16, ay + 40, _d, _d))
                .FillEllipse(_c2, New Rectangle(ax + 4 + 16, ay + 4 + 40, _d - 8, _d - 8))

                Dim img As Bitmap = My.Resources.solo
                .DrawImage(img, New Rectangle(ax + 16 + 8, ay + 40 + 4, 32, 32))
                .DrawString(Math.Round(P.Value(4).Note, 2) & "%", New Font("Arial", 12, FontStyle.Regular), Brushes.Black, ax + 40 + 24, ay + 40)

                ind += 1
            Next
        End With

        ' Dessiner étoiles
        Dim Bru() As Brush = {New SolidBrush(Color.FromArgb(255, Color.Red)),
                              New SolidBrush(Color.FromArgb(255, Color.Orange)),
                              New SolidBrush(Color.FromArgb(255, Color.Green))}
        Dim gP As GraphicsPath = Nothing, dg As _CL_DONNEES_GRAPHIQUE = Nothing
        ' Same fill order as in _Dessiner_Etoile3d_2, but with opaque brushes.
        For ind = 2 To 0 Step -1
            gP = New GraphicsPath : dg = Nothing
            For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
                If P.Value.Count > ind Then
                    If dg Is Nothing Then
                        dg = P.Value(ind)
                    Else : gP.AddLine(dg.Position, P.Value(ind).Position)
                        dg = P.Value(ind)
                    End If

                End If
            Next

            If gP.PointCount > 1 Then _grGraphe.FillPath(Bru(ind), gP)
        Next

        ' Lignes directrices
        ind = 0
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            ' Guide lines run 8 px past the radius to reach the outer black ring.
            Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + ((d + 8) * Math.Cos(_r)),
                oy As Integer = ctr.Y + ((d + 8) * Math.Sin(_r))

            _grGraphe.DrawLine(New Pen(Brushes.Black, 4), ctr.X, ctr.Y, ox, oy)
            ind += 1
        Next

        ' Cercle
        ind = 0
        ' Bresenham runs again on the same data to redraw the axis pixels and the limit dots
        ' above the fills. The recorded positions come out the same as in the first pass.
        For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories

            Dim _r As Double = si * ind * Math.PI / 180,
                ox As Integer = ctr.X + (d * Math.Cos(_r)),
                oy As Integer = ctr.Y + (d * Math.Sin(_r))

            Bresenham(ctr.X, ctr.Y, ox, oy, P.Value)

            ind += 1
        Next

        _grGraphe.FillEllipse(Brushes.Black, ctr.X - 4, ctr.Y - 4, 8, 8)

        ' Vecteurs coté bas et haut
        Dim p1 As GraphicsPath = Nothing, p2 As GraphicsPath = Nothing
        dg = Nothing
        ' Indexes 3 and 4 are filled translucent and outlined 4 px wide in _c1; p2 is built
        ' alongside but only p1 is drawn.
        For ind = 3 To 4
            p1 = New GraphicsPath : p2 = New GraphicsPath : dg = Nothing
            For Each P As KeyValuePair(Of String, List(Of _CL_DONNEES_GRAPHIQUE)) In liste_categories
                If P.Value.Count > ind Then
                    If dg Is Nothing Then
                        dg = P.Value(ind)
                    Else
                        p1.AddLine(dg.Position, P.Value(ind).Position)
                        p2.AddLine(dg.Position, P.Value(ind).Position)
                        dg = P.Value(ind)
                    End If

                End If
            Next

            If p2.PointCount > 1 Then
                p2.CloseFigure()
                p1.CloseFigure()
                ' Index 3 is filled with _c4s (alpha 128), index 4 with _c3s (alpha 220).
                _grGraphe.FillPath(IIf(ind = 3, _c4s, _c3s), p1)
                _grGraphe.DrawPath(New Pen(If(ind = 3, _c1, _c1), IIf(ind = 3, 4, 4)), p1)
            End If
        Next

        Return _bmpGraphe
    End Function

    ''' <summary>
    ''' Walks the line from (xa, ya) to (xb, yb) one pixel per step on its longer axis, plotting 1x1
    ''' rectangles on _grGraphe; with _Data it also stores the pixel where each item's Note falls.
    ''' </summary>
    Private Sub Bresenham(xa As Integer, ya As Integer, xb As Integer, yb As Integer, ByRef _Data As List(Of _CL_DONNEES_GRAPHIQUE))
        Dim dx As Integer = xb - xa
        Dim dy As Integer = yb - ya
        Dim sx As Integer = 0
        Dim sy As Integer = 0
        Dim dx2 As Integer = 0
        Dim dy2 As Integer = 0
        Dim p As Integer = 0
        Dim X As Integer = 0
        Dim y As Integer = 0

        ' The part after Else on these single-line Ifs runs only when the delta is 0 or negative,
        ' making dx and dy absolute; a zero delta gets step -1, and a For from a value to itself
        ' still runs once.
        If dx > 0 Then sx = 1 Else sx = -1 : dx = dx * -1
        If dy > 0 Then sy = 1 Else sy = -1 : dy = dy * -1


        ' Si dx > dy alors sur X
        If dx >= dy Then
            ' Longer along X: the error term p starts at 2dy - dx; dx2 is added while p is 0 or
            ' less, dy2 when Y also steps.
            p = (dy << 1) - dx : dx2 = dy << 1 : dy2 = (dy - dx) << 1 : y = ya
            For X = xa To xb Step sx
                Dim _long As Integer = 0, _debut As Integer = 0
                ' _long is xb - xa in both branches and only its absolute value is used; _debut is
                ' the smaller X end of the axis.
                If xa < xb Then
                    _long = xb - xa : _debut = xa
                Else
                    _long = xb - xa : _debut = xb
                End If
                If _Data IsNot Nothing Then
                    For Each D As _CL_DONNEES_GRAPHIQUE In _Data
                        ' The item's place is _debut + |length| / Sur × Note, or × (Sur - Note)
                        ' when walking towards smaller X, so it is always measured from the start
                        ' point: from 400 to 640 with Note 50 of 100 gives 520; from 400 to 160
                        ' gives 160 + 2.4 × 50 = 280, also 120 px from the centre.
                        If X = _debut + Int(Math.Abs(_long) / D.Sur * CDbl(IIf(sx < 1, D.Sur - D.Note, D.Note))) Then
                            ' Only the step coordinate is compared, so each item is stored at most
                            ' once per walk; items whose target is never reached keep their
                            ' earlier Position, and only Etat items get a dot.
                            _Enregistrer_Point(X, y, D, D.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Etat)
                        Else
                            _grGraphe.DrawRectangle(Pens.Black, X, y, 1, 1)
                        End If
                    Next
                Else
                    _grGraphe.DrawRectangle(Pens.Black, X, y, 1, 1)
                End If
                ' Classic Bresenham step: Y moves by sy only once the error term turns positive.
                If Not p > 0 Then
                    p = p + dx2
                Else
                    p = p + dy2
                    y = y + sy
                End If
            Next

        End If

        ' Longer along Y: the same walk with the roles of X and Y swapped; since dx and dy are now
        ' absolute, only one of the two branches runs.
        If dx < dy Then
            p = (dx << 1) - dy : dx2 = dx << 1 : dy2 = (dx - dy) << 1 : X = xa
            For y = ya To yb Step sy
                Dim _long As Integer = 0, _debut As Integer = 0
                If ya < yb Then
                    _long = yb - ya : _debut = ya
                Else
                    _long = yb - ya : _debut = yb
                End If
                If _Data IsNot Nothing Then
                    For Each D As _CL_DONNEES_GRAPHIQUE In _Data
                        If y = _debut + Int(Math.Abs(_long) / D.Sur * CDbl(IIf(sy < 1, D.Sur - D.Note, D.Note))) Then
                            _Enregistrer_Point(X, y, D, D.Quoi = _CL_DONNEES_GRAPHIQUE._Type.Etat)
                        Else
                            _grGraphe.DrawRectangle(Pens.Black, X, y, 1, 1)
                        End If
                    Next
                Else
                    _grGraphe.DrawRectangle(Pens.Black, X, y, 1, 1)
                End If
                If Not p > 0 Then
                    p = p + dx2
                Else
                    p = p + dy2
                    X = X + sx
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stores the found pixel on the item and sets MiseAJour; the dot is drawn only when _aff is
    ''' True.
    ''' </summary>
    Private Sub _Enregistrer_Point(x As Integer, y As Integer, ByRef _d As _CL_DONNEES_GRAPHIQUE, _aff As Boolean)
        If _aff Then _grGraphe.FillEllipse(Brushes.Black, x - 3, y - 3, 6, 6)
        ' The polygon and label code reads this Position afterwards.
        _d.Position = New Point(x, y)
        _d.MiseAJour = True

    End Sub

    ''' <summary>
    ''' One value on a chart axis: Note out of Sur, plus the Position that Bresenham finds for it.
    ''' Etat items get a dot; Participant items are only located.
    ''' </summary>
    Public Class _CL_DONNEES_GRAPHIQUE
        ''' <summary>
        ''' A new item defaults to a full score of 20 out of 20.
        ''' </summary>
        Public Note As Double = 20
        Public Sur As Double = 20
        Public Position As Point = New Point(0, 0)
        ''' <summary>
        ''' Etat items are dotted on the axis; Participant items are only located.
        ''' </summary>
        Public Quoi As _Type = _Type.Etat
        Public Index As Integer = 0
        ''' <summary>
        ''' Set to True once Bresenham has located the item.
        ''' </summary>
        Public MiseAJour As Boolean = False

        Public Enum _Type
            Etat = 0
            Participant
        End Enum
    End Class

    ''' <summary>
    ''' Named rectangle for cloud capture: "T" for the question area, "A" to "D" for answers;
    ''' collected in LISTE_ZONES_EXPORTS.
    ''' </summary>
    Public Class _ZONE_EXPORT
        Public Property X As Integer = 0
        Public Property Y As Integer = 0

        Public Property Width As Integer = 0
        Public Property Height As Integer = 0
        Public Property Nom As String = ""
    End Class

    ''' <summary>
    ''' Preview mode, set by the constructor: no window controls or SOURIS, every question frame is
    ''' redrawn in full, no cache is made, and nothing is pushed to VUE.
    ''' </summary>
    Public Property _Apercu As Boolean = False


    ''' <summary>
    ''' Every page is drawn into this bitmap; Rendu hands the same object to VUE each frame.
    ''' </summary>
    Public Property BMP As Bitmap
    Public Property GR As Graphics

    ''' <summary>
    ''' Its X is added to the banner width to find the left edge of the content area and the time
    ''' bar.
    ''' </summary>
    Public Property Interface_Bandeau As Point = New Point(90, 0)
    Public VUE As PictureBox
    ''' <summary>
    ''' Added to var_zone whenever _ZonePrincipale is read.
    ''' </summary>
    Public Property _offSet As Point = New Point(0, 0)
    Private Property _TempsRendu As Double = 0.0
    ''' <summary>
    ''' Start time of the frame under way, read by Afficher_FPS for the frame time.
    ''' </summary>
    Private Property _TempsRenduTimer As Double = TIMER()
    ''' <summary>
    ''' When False, participant labels are never drawn.
    ''' </summary>
    Private Property _VAR_Barre_Latérale As Boolean = True

    ''' <summary>
    ''' Shared switch for the FPS overlay drawn in Afficher_FPS.
    ''' </summary>
    Public Shared Property FPS As Boolean = False
    Private Property _RenduTimer As Double = 0.0
    Private Property FPS_Timer As Double = TIMER()
    Private Property FPS_Cpt As Integer = 0
    Private Property FPS_Valeur As Integer = 0

    ''' <summary>
    ''' Backing store of _ZonePrincipale, without the offset.
    ''' </summary>
    Private var_zone As Rectangle


    ''' <summary>
    ''' Reading adds _offSet, so a value read back differs from the one set: with _offSet (10, 0),
    ''' setting X = 300 reads back 310.
    ''' </summary>
    Public Property _ZonePrincipale As Rectangle
        Get
            Return New Rectangle(_offSet.X + var_zone.X, _offSet.Y + var_zone.Y, var_zone.Width, var_zone.Height)
        End Get
        Set(value As Rectangle)
            var_zone = value
        End Set
    End Property

    ''' <summary>
    ''' Offset added to the title bar, time bar and audio icon positions.
    ''' </summary>
    Public Property OffSet_ZonePrincipale As Point = New Point(0, 0)
    Public Property OffSet_ZoneQuestions As Point = New Point(0, 0)
    ''' <summary>
    ''' Turns on the translucent layout overlays drawn throughout the class.
    ''' </summary>
    Public Property Calques As Boolean = False
    ''' <summary>
    ''' Copy of the static part of the current page, made by _CREER_BACKBUFFER and drawn back by
    ''' _RESTORER_BACKBUFFER.
    ''' </summary>
    Public Property _BACKBUFFER As Bitmap = Nothing
    Public Property _VIDEO_EN_COURS As String = Nothing

    ''' <summary>
    ''' Shared by all instances while _BACKBUFFER belongs to each one; within this class it is only
    ''' set, to True, by _CREER_BACKBUFFER, so a page draws in full again only after it is set back
    ''' to False.
    ''' </summary>
    Public Shared Property BACKBUFFER_OK As Boolean
        Get
            Return _var_BACKBUFFER_OK
        End Get
        Set(value As Boolean)
            _var_BACKBUFFER_OK = value
        End Set
    End Property


#Region " THEME -------------------------------------------------------------------------------------------------------------"
    '------------------------------------------------------------------------------------------------------------------------
    'THEME PAR DEFAUT
    Private Shared _var_BACKBUFFER_OK As Boolean = False

    ''' <summary>
    ''' Theme bitmaps are loaded once from resources and shared by every instance.
    ''' </summary>
    Private Shared _IMG_bandeau As Bitmap = My.Resources.bandeau
    Private Shared _IMG_noUsb As Bitmap = My.Resources.icone_noUsb
    Private Shared _IMG_image_temps_barre As Bitmap = My.Resources.image_temps_barre
    Private Shared _IMG_image_temps_cadre As Bitmap = My.Resources.image_temps_cadre
    Private Shared _IMG_pause As Bitmap = My.Resources.image_pause
    Public Shared _IMG_fond_brut As Bitmap = My.Resources.fond_brut
    Public Shared _IMG_fond_normal As Bitmap = My.Resources.fond_normal
    Public Shared _IMG_fond_slide As Bitmap = My.Resources.fond_slide2
    Private Shared _IMG_Slide As Bitmap = My.Resources.IMG_0946
    Private Shared _IMG_batterie48 As Bitmap = My.Resources.batterie48
    Private Shared _IMG_batterie40 As Bitmap = My.Resources.batterie40
    Private Shared _IMG_batterie35 As Bitmap = My.Resources.batterie35
    Private Shared _IMG_batterie_vide As Bitmap = My.Resources.batterie_vide
    Private Shared _IMG_image_barre_laterale As Bitmap = My.Resources.image_barre_laterale
    Private Shared _IMG_sep As Bitmap = My.Resources.image_speration2
    Private Shared _IMG_image_titre As Bitmap = My.Resources.image_titre
    Private Shared _IMG_etoile2 As Bitmap = My.Resources.etoile2
    Private Shared _IMG_modifier As Bitmap = My.Resources.action_modifier
    ''' <summary>
    ''' Sprite atlas: the VAR_IMG_* rectangles and the tile rectangles in _Dessiner_Reponse are
    ''' source areas in this image.
    ''' </summary>
    Public Shared _IMG_theme As Bitmap = My.Resources.theme
    Public Shared _IMG_JusteFaux As Bitmap = My.Resources.justefaux
    Private Shared _IMG_image_napasvote As Bitmap = My.Resources.image_napasvote
    Public Shared _IMG_hyperlien As Bitmap = My.Resources.hyperlien
    Public Shared _IMG_MORTSUBITE As Bitmap = My.Resources.skill
    Public Shared _IMG_AUDIO As Bitmap = My.Resources.icone_audio

    ''' <summary>
    ''' Answer letter styles, indexed by layout model 0 to 2.
    ''' </summary>
    Public Shared _VAR_THEME_REPONSES_LETTRE As CL_STYLE.CL_TEXTE() =
        {
                                   New CL_STYLE.CL_TEXTE With {._Objet = "LETTRE 0",
                                                               ._Font = New Font(_FONTC, 46, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 6, .Haut = 4}},
                                   New CL_STYLE.CL_TEXTE With {._Objet = "LETTRE 1",
                                                               ._Font = New Font(_FONTC, 46, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 6, .Haut = 4}},
                                   New CL_STYLE.CL_TEXTE With {._Objet = "LETTRE 2",
                                                               ._Font = New Font(_FONTC, 46, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 6, .Haut = 4}}
                               }

    ''' <summary>
    ''' Default question style, cloned for each draw; the -10 spacing pulls lines closer together.
    ''' </summary>
    Public Shared Property _VAR2_THEME_QUESTION As CL_STYLE.CL_TEXTE =
                                       New CL_STYLE.CL_TEXTE With {._Objet = "QUESTION",
                                                          ._EspacementY = -10,
                                                          ._Font = New Font(_FONTC, 36, FontStyle.Bold),
                                                          ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                                          ._CouleurContour = New CL_STYLE._COULEUR_COMPOSITION(255, 0, 0, 0, 6)
                                                          }

    ''' <summary>
    ''' Default answer title styles for models 0 to 3, cloned before use.
    ''' </summary>
    Public Shared _VAR2_THEME_REPONSES_TITRE As CL_STYLE.CL_TEXTE() =
        {New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE TITRE 0",
                                    ._Font = New Font(_FONTC, 24, FontStyle.Bold),
                                    ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                     ._Marges = New CL_STYLE._MARGE With {.Gauche = 8},
                                    ._Alignement = CL_STYLE._ALIGNEMENT.AGauche,
                                    ._EspacementY = -8},
            New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE TITRE 1",
                                    ._Font = New Font(_FONTC, 20, FontStyle.Bold),
                                    ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                    ._Marges = New CL_STYLE._MARGE With {.Gauche = 28, .Haut = 8},
                                    ._Alignement = CL_STYLE._ALIGNEMENT.AGauche,
                                    ._EspacementY = -8},
            New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE TITRE 2",
                                    ._Font = New Font(_FONTC, 32, FontStyle.Bold),
                                    ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                    ._Marges = New CL_STYLE._MARGE With {.Gauche = 28},
                                    ._Alignement = CL_STYLE._ALIGNEMENT.Aucun},
            New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE TITRE 3",
                                    ._Font = New Font(_FONTC, 20, FontStyle.Bold),
                                    ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(255, 255, 255),
                                    ._Marges = New CL_STYLE._MARGE With {.Gauche = 28, .Haut = 8},
                                    ._Alignement = CL_STYLE._ALIGNEMENT.AGauche,
                                    ._EspacementY = -8}
            }

    ''' <summary>
    ''' Default description styles for models 0 to 3, aligned bottom right so they sit under the
    ''' title in the shared zone.
    ''' </summary>
    Public Shared _VAR2_THEME_REPONSES_DESCRIPTION As CL_STYLE.CL_TEXTE() =
        {
                                   New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE DESC 0",
                                                               ._Font = New Font(_FONTC, 14, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(32, 32, 32),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 8},
                                                               ._Alignement = CL_STYLE._ALIGNEMENT.BasDroite},
                                   New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE DESC 1",
                                                               ._Font = New Font(_FONTC, 14, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(32, 32, 32),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 8},
                                                               ._Alignement = CL_STYLE._ALIGNEMENT.BasDroite},
                                   New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE DESC 2",
                                                               ._Font = New Font(_FONTC, 14, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(32, 32, 32),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 8},
                                                               ._Alignement = CL_STYLE._ALIGNEMENT.BasDroite},
                                   New CL_STYLE.CL_TEXTE With {._Objet = "REPONSE DESC 3",
                                                               ._Font = New Font(_FONTC, 14, FontStyle.Bold),
                                                               ._Couleur = New CL_STYLE._COULEUR_COMPOSITION(32, 32, 32),
                                                               ._Marges = New CL_STYLE._MARGE With {.Gauche = 8},
                                                               ._Alignement = CL_STYLE._ALIGNEMENT.BasDroite}
                               }

    ''' <summary>
    ''' Shadow brush drawn 1 px below and right of every text line and behind the answer letters.
    ''' </summary>
    Public Shared Property _VAR_THEME_OMBRE As SolidBrush = New SolidBrush(Color.FromArgb(120, 32, 32, 32))
    'FINDEFAUT
    '-----------------------------------------------------------------------------------------------------------------------

    Public Shared VAR_IMG_SOURCE As Size() = {
                                                       New Size(308, 171),   ' TAILLE MODELE 0
                                                       New Size(695, 75),    ' TAILLE MODELE 1
                                                       New Size(308, 75)     ' TAILLE MODELE 2
                                                   }

    ''' <summary>
    ''' Together with VAR_IMG_SOURCE above (tile sizes for models 0 to 2), the size of the picture
    ''' slot inside a tile; model 1 has no slot and is never drawn with a picture.
    ''' </summary>
    Public Shared VAR_IMG_DST As Size() = {
                                                           New Size(232, 149),
                                                           Nothing,
                                                           New Size(232, 54)
                                                       }

    ''' <summary>
    ''' Window in the frame into which Dessiner_Fond fits the slide picture.
    ''' </summary>
    Public Shared VAR_IMG_SLIDE As Rectangle = New Rectangle(226, 108, 746, 340)

    ''' <summary>
    ''' Source rectangles in _IMG_theme for the name vignette, time bar fill, filled star and the
    ''' two mini vignettes.
    ''' </summary>
    Public Shared VAR_IMG_VIGNETTE As Rectangle = New Rectangle(2, 351, 159, 50)
    Public Shared VAR_IMG_TEMPS As Rectangle = New Rectangle(1, 327, 424, 23)
    Public Shared VAR_IMG_ETOILE As Rectangle = New Rectangle(163, 350, 25, 27)
    Public Shared VAR_IMG_MINI_VIGNETTE_OK As Rectangle = New Rectangle(190, 351, 40, 36)
    Public Shared VAR_IMG_MINI_VIGNETTE_P_OK As Rectangle = New Rectangle(233, 351, 40, 36)
    ''' <summary>
    ''' Logo shown in VUE until the first frame is rendered.
    ''' </summary>
    Public Shared IMAGE_LOGO As Bitmap = My.Resources.logo
#End Region

#Region " Zone en cours de mise en place -------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Shared list, created by the constructor and cleared on each full question redraw while cloud
    ''' capture is on; cached frames keep the last zones.
    ''' </summary>
    Public Shared LISTE_ZONES_EXPORTS As List(Of _ZONE_EXPORT)


    ''' <summary>
    ''' Nothing in preview mode; every use in this class checks for that.
    ''' </summary>
    Public SOURIS As _CL_MOTEUR2D_SOURIS
#End Region
    ' INITIALISATION DES OBJETS METIERS DE LA CLASSE CL_MOTEUR2D
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private MOTEUR As CL_MOTEUR
    ' CONSTRUCTEUR DE LA CLASSE CL_MOTEUR2D
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub New(ByRef _m As CL_MOTEUR, Optional ByVal _a As Boolean = False)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        ' Outside preview, sizes the form and adds a docked PictureBox showing the logo plus the
        ' mouse handler; the frame bitmap and its Graphics are created in every case. Errors are
        ' shown in a message box and logged.
        Try
            MOTEUR = _m
            _Apercu = _a
            If Not _Apercu Then
                ' VUE is docked to fill the form and stretches its image, so the 1024x768 frame is
                ' scaled to the 800x600 client area.
                MOTEUR.FORM.Size = New Size(800, 600)
                MOTEUR.FORM.ClientSize = New Size(800, 600)

                VUE = New PictureBox

                VUE.Location = New Point(0, 0)
                VUE.Size = New Size(1024, 768)
                VUE.ClientSize = New Size(1024, 768)
                VUE.Dock = DockStyle.Fill
                VUE.BackColor = Color.Gray
                VUE.Image = IMAGE_LOGO
                VUE.SizeMode = PictureBoxSizeMode.StretchImage
                VUE.ContextMenuStrip = MOTEUR.FORM.Obj_Menu_Souris
                MOTEUR.FORM.Controls.Add(VUE)
                SOURIS = New _CL_MOTEUR2D_SOURIS(MOTEUR)
            End If

            ' Bicubic interpolation, high-quality smoothing and antialiased text apply to all
            ' drawing on GR.
            BMP = New Bitmap(1024, 768)
            GR = Graphics.FromImage(BMP)
            GR.InterpolationMode = InterpolationMode.HighQualityBicubic
            GR.SmoothingMode = SmoothingMode.HighQuality
            GR.TextRenderingHint = TextRenderingHint.AntiAlias
            GR.CompositingQuality = CompositingQuality.Default
            GR.CompositingMode = CompositingMode.SourceOver

            ' The capture list is created anew with each instance.
            LISTE_ZONES_EXPORTS = New List(Of _ZONE_EXPORT)

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' DESSINER : LA METHODE DE DESSIN DE L'ECRAN
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub Dessiner(ByVal idQuiz As CL_QUIZ)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Per-frame entry point: sets the main zone, draws the page for the current phase, the
            ' no-USB warning, and outside preview the FPS overlay and the screen update.
            _TempsRenduTimer = TIMER()

            ' Main zone: starts 30 px right of banner + offset and 100 px down, leaves 20 px on
            ' the right and 180 px of height; with banner + offset = 200 it is 774 px wide.
            _ZonePrincipale = New Rectangle(_IMG_bandeau.Width + Interface_Bandeau.X + 30, 100, BMP.Width - (_IMG_bandeau.Width + Interface_Bandeau.X + 50), BMP.Height - 180)

            ' DESSINER GESTION ETAPE DE LA PROJECTION.
            Select Case CL_SEANCE.Etape
                Case CL_SEANCE.Phase.Init : Dessiner_Page_Activation_Telecommande()
                Case CL_SEANCE.Phase.Fin
                    ' The statistics table needs both the questionnaire scoring option and the
                    ' score-table option; otherwise the conclusion page is shown.
                    If CL_SEANCE.PROFILS._PROFIL.OPTION_Note_Questionnaire And CL_SEANCE.PROFILS._PROFIL.OPTION_Resultats_AfficherTableauxScores Then
                        Dessiner_Page_Statistiques()
                    Else : Dessiner_Page_Conclusion()
                    End If
                Case Else : Dessiner_Page_Question(idQuiz)
            End Select
            ' The no-USB icon blinks: it is drawn only in the second half of each second, while
            ' the serial port is closed, outside preview and single-user mode.
            If Not _CL_PortSerie.IsOpen And Not _Apercu And Not Utilisateur_Unique Then
                If Date.Now.Millisecond > 500 Then GR.DrawImage(_IMG_noUsb, 0, 0, 128, 128)
            End If
            ' In preview the frame stays in BMP for the caller; VUE is not touched.
            If Not _Apercu Then
                Afficher_FPS()
                Rendu()
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' AFFICHER L'ECRAN DE DEBUT DE PROJECTION
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Dessiner_Page_Activation_Telecommande()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Background, survival rules and prompt are drawn once and cached; the labels and time
            ' bar below are redrawn over the cache every frame.
            If Not BACKBUFFER_OK Then
                Debug.Print("[BACKBUFFER] => Page Activation")
                GR.Clear(Color.Black)

                Dessiner_Fond(Nothing)

                ' AFFICHER TEXTE - CLICKER POUR PASSER ----------------------------------------------------------------------
                If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite Then
                    ' In survival mode, a title and the rules text with the number of lives from
                    ' the profile are added on the left.
                    FCT_STRING_S("MODE" & vbLf & "SURVIVAL",
                                  New Font(_FONTC, 24, FontStyle.Bold),
                                  10,
                                  320,
                                  New Pen(Brushes.Red, 3),
                                  Brushes.Black)
                    GR.DrawString("Vous" & vbLf & "disposez " & vbLf & "de " & CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite_Nb_Chances & " vie(s)." & vbLf & vbLf & "A chaque " & vbLf & "erreur, " & vbLf & "vous perdez" & vbLf & "une vie." & vbLf & vbLf & "Le compteur" & vbLf & "a zero, " & vbLf & "vous êtes" & vbLf & "éliminés.", New Font(_FONTC, 14, FontStyle.Bold), Brushes.White, 10, 400)
                End If

                ' Prompt from language message 3001, outlined in black.
                FCT_STRING_S(CL_LANGUAGE.MSG(3001),
                               New Font(_FONTC, 36, FontStyle.Bold),
                               200,
                               550,
                               New Pen(Brushes.Black, 4),
                               Brushes.White)

                _CREER_BACKBUFFER()

            Else : _RESTORER_BACKBUFFER()
            End If
            ' Passing Nothing counts everyone as having voted and adds the registered-participant
            ' counter at the bottom.
            _Dessiner_Etiquettes_Participants(Nothing)
            Dessiner_Barre_Temps()

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' AFFICHER L'ECRAN DE FIN DE PROJECTION
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Dessiner_Page_Conclusion()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Draws the background and the closing message, with "%%1" replaced by the
            ' questionnaire's author, once, then restores the cached copy.
            If Not BACKBUFFER_OK Then
                GR.Clear(Color.Black)
                Dessiner_Fond(Nothing)

                ' AFFICHER TEXTE - CONCLUSION -------------------------------------------------------------------------------
                FCT_STRING_S(Replace(CL_LANGUAGE.MSG(3000), "%%1", MOTEUR.SEANCE.QUESTIONNAIRE.Auteur),
                           New Font(_FONTC, 32, FontStyle.Bold),
                           200,
                           520,
                           New Pen(Brushes.Black, 4),
                           Brushes.White)

                _CREER_BACKBUFFER()
            Else : _RESTORER_BACKBUFFER()
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' COPIE DU BITMAP DANS UN BACKBUFFER
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub _CREER_BACKBUFFER()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' A new bitmap of the same size receives a pixel copy of the whole frame.
            _BACKBUFFER = New Bitmap(BMP.Width, BMP.Height)
            With Graphics.FromImage(_BACKBUFFER)
                .DrawImage(BMP, New Rectangle(0, 0, BMP.Width,
                                             BMP.Height), New Rectangle(0, 0, BMP.Width,
                                             BMP.Height), GraphicsUnit.Pixel)
            End With
            ' Once set, every page restores from this copy instead of redrawing its static part.
            BACKBUFFER_OK = True
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' COPIE DU BACKBUFFER DANS LE BITMAP
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub _RESTORER_BACKBUFFER()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Assumes _CREER_BACKBUFFER has run on this instance; otherwise the failure goes to
            ' the Catch below.
            GR.DrawImage(_BACKBUFFER, 0, 0, _BACKBUFFER.Width, _BACKBUFFER.Height)

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try

    End Sub

    ' DESSINER LE FOND DE FOND DES SLIDES
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Dessiner_Fond(ByVal _idQuiz As CL_QUIZ, Optional ByVal _Id As Integer = -1)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' GESTION DES CAS DE FOND

            ' CAS PAR DEFAUT = POUR LES ECRAN D'ATTENTE
            Dim img As Bitmap = _IMG_fond_brut

            ' CAS NORMAL POUR LES SLIDES
            Dim MODEL As Integer = 2, xxx As Boolean = _idQuiz Is Nothing, QUIZ As CL_Questionnaire = MOTEUR.SEANCE.QUESTIONNAIRE
            ' With no quiz MODEL stays 2, so waiting pages with the default _Id also get the slide
            ' window, filled with the built-in slide image.
            If Not xxx Then MODEL = _idQuiz.Modele
            ' Models 1, 3 and any other value keep the plain waiting background.
            Select Case MODEL
                Case 1 ' MODELES 1 & 2
                Case 2
                    ' An _Id other than -1 replaces the slide with the plain normal background, as
                    ' the statistics page does.
                    If _Id = -1 Then ' CAS NORMAL

                        ' CAS : NORMAL

                        ' CHARGER L'IMAGE SLIDE
                        Dim slide As Bitmap = Nothing
                        If Not xxx Then
                            slide = Charger_Image_Question(_idQuiz)
                        End If

                        ' A missing or unreadable slide falls back to the built-in slide image.
                        If slide Is Nothing Then slide = _IMG_Slide

                        ' RECADRER SUR LE SLIDE
                        Dim x As Integer = VAR_IMG_SLIDE.X, y As Integer = VAR_IMG_SLIDE.Y, _w As Integer = VAR_IMG_SLIDE.Width, _h As Integer = VAR_IMG_SLIDE.Height
                        Dim rect As Rectangle = New Rectangle(x, y, _w, _h), src As New Rectangle(0, 0, slide.Width, slide.Height)
                        If Not _idQuiz Is Nothing Then
                            ' A set ZoneSelectionnee is the part of the slide, in its pixels, fitted
                            ' into the slide window VAR_IMG_SLIDE; an empty one (Nothing for a
                            ' Rectangle) keeps the whole slide.
                            If _idQuiz.Slide_Fichier.ZoneSelectionnee <> Nothing Then
                                src = _idQuiz.Slide_Fichier.ZoneSelectionnee
                            End If
                        End If

                        ' The ratios below amount to scaling src to fit rect while keeping its
                        ' shape: first to the window width, then to the height if it is too tall.
                        Dim wWidth As Integer = slide.Width, wHeight As Integer = slide.Height,
                            Long_Hyp_Image As Double = Math.Sqrt(rect.Width ^ 2 + rect.Height ^ 2),
                            angle_Sinus As Double = rect.Height / Long_Hyp_Image,
                            long_hyp_Sinus As Double = Math.Sqrt((src.Width ^ 2) + (src.Height ^ 2)),
                            angle_Sinus_image As Double = src.Width / long_hyp_Sinus,
                            angle_Sinus_R As Double = 0


                        ' pied  = racine(Hyp ^ 2 - base ^ 2)
                        angle_Sinus_R = rect.Width / angle_Sinus_image
                        ' Width-fit: the height becomes rect.Width × src.Height / src.Width; a
                        ' 1600x900 slide in the 746x340 window gives about 420 px.
                        wWidth = rect.Width
                        wHeight = Math.Sqrt((angle_Sinus_R ^ 2) - (rect.Width ^ 2))

                        ' Too tall: fit the height instead, width = rect.Height × src.Width /
                        ' src.Height; the same slide becomes 604x340.
                        If wHeight > rect.Height Then
                            wHeight = rect.Height
                            Dim angle_Cosinus_image As Double = src.Height / long_hyp_Sinus
                            angle_Sinus_R = rect.Height / angle_Cosinus_image
                            wWidth = Math.Sqrt((angle_Sinus_R ^ 2) - (rect.Height ^ 2))
                        End If
                        ' Centres the scaled image: 604 px in a 746 px window starts 71 px in.
                        Dim _x As Integer = rect.X + ((rect.Width - wWidth) / 2), _y As Integer = rect.Y + ((rect.Height - wHeight) / 2)

                        ' Dark gray fills the window first, so the bars left by the fit are gray.
                        GR.FillRectangle(Brushes.DarkGray, rect.X, rect.Y, rect.Width, rect.Height)
                        GR.DrawImage(slide, New Rectangle(_x, _y, wWidth, wHeight), src, GraphicsUnit.Pixel)

                        img = _IMG_fond_slide
                    Else
                        img = _IMG_fond_normal
                    End If
                Case 3
                Case Else
            End Select
            ' The background is drawn after the slide, on top of it.
            GR.DrawImage(img, 0, 0, img.Width, img.Height)


            Dessiner_Barre_Titre(_idQuiz)

            ' The side bar image is drawn 57 px from the left, over the background and title bar.
            GR.DrawImage(_IMG_image_barre_laterale, 57, 0, _IMG_image_barre_laterale.Width, _IMG_image_barre_laterale.Height)
            QUIZ = Nothing

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' CHARGER L'IMAGE DU SLIDE DE LA QUESTION
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Function Charger_Image_Question(ByVal _idQuiz As CL_QUIZ) As Bitmap
        ' Returns Nothing when the file is missing; the log line is written only if a file name
        ' was set. The image is read from the file's bytes, so the file is not kept open.
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Charger_Image_Question = Nothing
        Try
            Dim imgPath As String =
            Questionnaire_Chemin & _idQuiz.Slide_Fichier.NomFichier

            If IO.File.Exists(imgPath) Then
                Charger_Image_Question = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(imgPath)))
            Else
                If Trim(_idQuiz.Slide_Fichier.NomFichier) <> "" Then LOGS_ADD("Fichier Slide introuvable : " & imgPath, "")
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Function

    ' AFFICHER L'ECRAN DE PROJECTION DU QUESTIONNAIRE
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Dessiner_Page_Question(ByVal _idQuiz As CL_QUIZ)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Nothing to draw without a quiz; the previous frame stays in BMP.
            If _idQuiz Is Nothing Then Exit Sub
            ' Preview always redraws in full and never caches; a normal view redraws only while no
            ' cache is marked ready.
            If Not BACKBUFFER_OK Or _Apercu Then
                ' Capture zones are cleared only here; the layouts then add them again during the
                ' full redraw.
                If CL_CLOUD.CLOUD_CAPTURE Then LISTE_ZONES_EXPORTS.Clear()
                ' DESSINER LE FOND DECORATIF
                Dessiner_Fond(_idQuiz)

                ' DESSINER : QUESTIONNAIRE
                Dessiner_Questionnaire(_idQuiz)

                ' AFFICHER TEXTE - MODE MORT SUBITE
                If CL_SEANCE.Etape = CL_SEANCE.Phase.Mort_Subite Then
                    Debug.Print("DESSINER QUESTION - Etape Mort Subite")
                    ' The survival overlay is drawn before caching, so it stays on the cached
                    ' frames.
                    _Dessiner_Mort_Subite()
                End If

                ' CREER LE BACKBUFFER CONTENANT LE FOND DECORATIF.
                If Not _Apercu Then _CREER_BACKBUFFER()
            Else
                ' SAUVEGARDER DANS L'IMAGE PRINCIPAL PUIS AFFICHER
                _RESTORER_BACKBUFFER()
            End If

            ' DESSINER : LES PHOTOS
            If _idQuiz.Est_Une_Question And Not Var_Modification Then _Dessiner_Etiquettes_Participants(_idQuiz)

            ' DESSINER : LA BARRE DE TEMPS
            Dessiner_Barre_Temps()

            ' JOUER : MEDIA 
            If _idQuiz.Media.Fichier <> "" Then
                ' The media timer holds a start time, or -1 once the media has been played; the
                ' medium starts once after the profile's delay.
                If MOTEUR.Vars_Temps_Timer_Media <> -1 Then
                    If TIMER() - MOTEUR.Vars_Temps_Timer_Media > CL_SEANCE.PROFILS._PROFIL.OPTION_Question_Delais_Media Then
                        MOTEUR.Vars_Temps_Timer_Media = -1
                        ' Non-audio media pause the session around Lecture_Media and resume it
                        ' afterwards; audio plays without pausing.
                        If Not CL_Questionnaire.QuestionCourante.Media.isAudio() Then MOTEUR.SEANCE.NAVIGATION.ACTION_Pause()
                        CL_Questionnaire.QuestionCourante.Lecture_Media()
                        MOTEUR.FORM.Focus()
                        If Not CL_Questionnaire.QuestionCourante.Media.isAudio() Then MOTEUR.SEANCE.NAVIGATION.ACTION_Reprendre()
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Private Sub _Dessiner_Mort_Subite()
        Try
            ' LISTES DES JOUEURS ENCORE EN VIE
            Dim _listA As List(Of _CL_PARTICIPANT) = New List(Of _CL_PARTICIPANT)
            ' Keeps active participants whose MortSubite flag is set and whose MortSubite_QuizTag
            ' matches the current question.
            For Each J As _CL_PARTICIPANT In CL_Groupe.Liste_Participants
                If J.Actif And J.MortSubite_QuizTag = CL_Questionnaire.QuestionCourante.Tag Then
                    If J.MortSubite Then
                        _listA.Add(J)
                    End If
                End If
            Next

            ' _tL + 1 names fit in each column: _tL is the count / 5 rounded, minus 1, at least 2;
            ' 20 names give 4 per column and a box of 46 × 3 + 70 = 208 px.
            Dim _x As Integer = 38, fo As Font = Nothing, _nb As Integer = _listA.Count,
                _tL As Integer = CInt(_nb / 5) - 1, _h As Integer = 0, _top As Integer = 0
            If _tL < 2 Then _tL = 2
            _h = 46 * _tL + 60 + 10
            _top = (BMP.Height - _h) >> 1

            ' Horizontal 3 px lines every 2 px overlap, darkening the whole frame behind the
            ' overlay.
            For i As Integer = 0 To BMP.Height Step 2
                GR.DrawLine(New Pen(Color.FromArgb(220, Color.Black), 3), 0, i, BMP.Width, i)
            Next

            fo = New Font(_FONTC, 40, FontStyle.Bold)
            ' "QUIZ" and the large question number are right-aligned 60 px from the right edge,
            ' measured from their path bounds.
            FCT_STRING_S(UCase("QUIZ"),
                      fo,
                      BMP.Width - 60 - _MESURE_STRING_S(UCase("QUIZ"), fo).Width,
                      32,
                      New Pen(Brushes.White, 3),
                      New SolidBrush(Color.FromArgb(255, 178, 131, 19)))

            ' The number is the question's rank among enabled questions, as in the title bar.
            Dim _Numero As Integer = _Numero_Question(CL_Questionnaire.QuestionCourante)
            Dim str As String = _Numero.ToString

            fo = New Font(_FONTC, 150, FontStyle.Bold)
            FCT_STRING_S(str,
                                fo,
                                BMP.Width - 60 - _MESURE_STRING_S(str, fo).Width,
                                32,
                                New Pen(Brushes.White, 3),
                                New SolidBrush(Color.FromArgb(200, 64, 64, 64)))


            ' Translucent black box with a thin white border holding the name columns, centred
            ' vertically by _top.
            GR.FillRectangle(New SolidBrush(Color.FromArgb(200, Color.Black)), 10, _top + 20, BMP.Width - 21, _h)
            GR.DrawRectangle(New Pen(Color.FromArgb(200, 255, 255, 255), 1), 10, _top + 20, BMP.Width - 21, _h)

            fo = New Font(_FONTC, 32, FontStyle.Bold)
            ' Prefixes the survivor count to language message 22759, upper-cased.
            FCT_STRING_S(UCase(_listA.Count & CL_LANGUAGE.MSG(22759)),
                  fo,
                  16,
                  _top - 10,
                  New Pen(Brushes.White, 3),
                  Brushes.Black)

            If _listA.Count > 0 Then
                With GR
                    Dim I As Image = _IMG_theme, F As Font = New Font(_FONTC, 14, FontStyle.Bold)
                    Dim _hV As Integer = VAR_IMG_VIGNETTE.Height

                    ' INSERER LES PARTICIPANTS
                    Dim indX As Integer = 0, indX2 As Integer = 0
                    For Each J As _CL_PARTICIPANT In _listA
                        ' Columns are 200 px apart; a gray band is drawn once, at the first name
                        ' of each column.
                        If indX2 = 0 Then .FillRectangle(New SolidBrush(Color.FromArgb(200, 64, 64, 64)), _x + 25 + (indX * 200), _top + 20, 115, _h)

                        ' Each name sits on a vignette from the atlas, 46 px below the previous
                        ' one.
                        .DrawImage(I, New Rectangle(_x + (indX * 200), (_top + (indX2 * 46)) + 30, VAR_IMG_VIGNETTE.Width, _hV), VAR_IMG_VIGNETTE, GraphicsUnit.Pixel)
                        .DrawString(J.Numero_Telecommande & ". " & J.Nom, F, Brushes.White, New Point(_x + 15 + (indX * 200), _top + 16 + (indX2 * 46 + 30)))
                        If indX2 < _tL Then
                            indX2 += 1
                        Else
                            indX2 = 0
                            indX += 1
                        End If
                    Next
                End With
            Else
                ' With no survivors, language message 22760 is centred in the box instead.
                fo = New Font(_FONTC, 60, FontStyle.Bold)
                Dim sz As RectangleF = _MESURE_STRING_S(UCase(CL_LANGUAGE.MSG(22760)), fo)
                FCT_STRING_S(UCase(CL_LANGUAGE.MSG(22760)),
                             fo,
                             16 + ((BMP.Width - sz.Width) >> 1),
                             _top + 20 + ((_h - sz.Height) >> 1),
                             New Pen(Brushes.White, 3),
                             Brushes.Black)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Wraps and draws a styled text in its zone and returns {total line height, top Y}; it also
    ''' changes the style passed in: _Zone is inset by the margins and, with _Ajuster, _Font may be
    ''' reduced.
    ''' </summary>
    Private Function FCT_Dessiner_Zone_Texte(ByRef _Proprietes As CL_STYLE.CL_TEXTE, ByVal _SimulationHauteur As Boolean) As Integer()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Dim _h As Integer = 0, _X As Integer = 0, _y As Integer = 0, _nbLignes As Integer = 0, Yc As Integer = -1
        Try
            With _Proprietes
                ' The inset is applied to the stored zone, so calling twice on the same style
                ' insets it twice.
                ._Zone = New Rectangle(._Zone.X + ._Marges.Gauche, ._Zone.Y + ._Marges.Haut, ._Zone.Width - ._Marges.Gauche - ._Marges.Droite, ._Zone.Height - ._Marges.Haut - ._Marges.Bas)
                If Calques Then
                    GR.FillRectangle(New SolidBrush(Color.FromArgb(64, 255, 60, 120)), ._Zone)
                End If

                ' Line step = block-character height + _EspacementY; a 40 px glyph with spacing
                ' -10 steps 30 px.
                _h = CInt(GR.MeasureString("█", ._Font).Height + ._EspacementY)

                Dim lst As List(Of String) = _FCT_Decoupe_Texte_En_Lignes(.Texte, ._Zone.Width, ._Font, False)
                ' The last line's spacing is removed: three lines at 30 px with spacing -10 give
                ' 90 + 10 = 100 px.
                Dim _th As Integer = lst.Count * _h - ._EspacementY

                ' Autofit runs until it succeeds once: the font drops 1 point at a time until the
                ' lines fit the height and the widest line fits the width; _Ajuster_Ok and the
                ' reduced _Font then stay on the style, so later frames skip the loop.
                If ._Ajuster And Not ._Ajuster_Ok Then
                    Do While True
                        Dim wmax As Integer = 0 : For Each TEXT As String In lst
                            Dim l As Integer = GR.MeasureString(TEXT, ._Font).Width : If l > wmax Then wmax = l
                        Next

                        If _th > ._Zone.Height Or wmax > ._Zone.Width Then
                            ._Font = New Font(._Font.Name, CInt(._Font.Size - 1), ._Font.Style)
                            _h = CInt(GR.MeasureString("█", ._Font).Height + ._EspacementY)
                            lst = _FCT_Decoupe_Texte_En_Lignes(.Texte, ._Zone.Width, ._Font, False)
                            _th = lst.Count * _h - ._EspacementY
                        Else : ._Ajuster_Ok = True : Exit Do
                        End If
                    Loop
                End If


                _X = ._Zone.X : _y = ._Zone.Y

                ' Vertical placement: ADroite, AGauche and Centré centre the block; the Bas
                ' alignments put it at the bottom; any other alignment starts at the top. With a
                ' 100 px zone and a 60 px block, centred starts 20 px down and bottom 40 px down.
                Select Case ._Alignement
                    Case CL_STYLE._ALIGNEMENT.ADroite : _y = ._Zone.Y + ((._Zone.Height - _th) >> 1)
                    Case CL_STYLE._ALIGNEMENT.AGauche : _y = ._Zone.Y + ((._Zone.Height - _th) >> 1)
                    Case CL_STYLE._ALIGNEMENT.Centré : _y = ._Zone.Y + ((._Zone.Height - _th) >> 1)
                    Case CL_STYLE._ALIGNEMENT.BasDroite : _y = ._Zone.Y + (._Zone.Height - _th)
                    Case CL_STYLE._ALIGNEMENT.BasGauche : _y = ._Zone.Y + (._Zone.Height - _th)
                    Case CL_STYLE._ALIGNEMENT.BasCentré : _y = ._Zone.Y + (._Zone.Height - _th)
                End Select

                Yc = _y

                For Each TEXT As String In lst
                    Select Case ._Alignement
                        ' Right alignments place each line against the zone's right edge.
                        Case CL_STYLE._ALIGNEMENT.ADroite : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width)
                        Case CL_STYLE._ALIGNEMENT.BasDroite : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width)
                        Case CL_STYLE._ALIGNEMENT.HautDroite : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width)
                        ' In VB, >> binds more loosely than -, so the remaining width is halved
                        ' and the line is centred.
                        Case CL_STYLE._ALIGNEMENT.Centré : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width >> 1)
                        Case CL_STYLE._ALIGNEMENT.HautCentré : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width >> 1)
                        Case CL_STYLE._ALIGNEMENT.BasCentré : _X = ._Zone.X + (._Zone.Width - GR.MeasureString(TEXT, ._Font).Width >> 1)
                    End Select
                    ' In simulation mode the lines are only counted, so the returned height
                    ' matches a real draw.
                    If Not _SimulationHauteur Then
                        ' OMBRE
                        GR.DrawString(TEXT, ._Font, CL_MOTEUR2D._VAR_THEME_OMBRE, _X + 1, _y + 1)
                        ' LETTRE
                        GR.DrawString(TEXT, ._Font, ._Couleur._Brush, _X, _y)
                    End If
                    _nbLignes += 1 : _y = _y + _h
                Next

                ' The returned height is lines × step and keeps the last line's spacing, unlike
                ' _th.
                FCT_Dessiner_Zone_Texte = {_nbLignes * _h, Yc}

            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            ' On error the caller gets {0, 0}.
            Return New Integer(1) {}
        End Try
    End Function

    Public Sub _Dessiner_Symbole_Pause()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' The pause image is centred in the main zone only while the session is paused.
            If CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Pause Then
                Dim _x As Integer = _ZonePrincipale.X + ((_ZonePrincipale.Width - _IMG_pause.Width) >> 1),
                _y As Integer = _ZonePrincipale.Y + ((_ZonePrincipale.Height - _IMG_pause.Height) >> 1)

                GR.DrawImage(_IMG_pause, _x, _y, _IMG_pause.Width, _IMG_pause.Height)
            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' DESSINER LA BARRE DE HAUT
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Dessiner_Barre_Titre(ByVal _q As CL_QUIZ)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            Dim _X As Integer = OffSet_ZonePrincipale.X : Dim _Y As Integer = OffSet_ZonePrincipale.Y
            ' The title image is right-aligned at the top, 12 px down.
            GR.DrawImage(_IMG_image_titre, _X + BMP.Width - _IMG_image_titre.Width, _Y + 12, _IMG_image_titre.Width, _IMG_image_titre.Height)

            Dim Wdx As Integer = 100
            ' Xp is 20 px right of the banner; the first 100 px (Wdx) hold the "QUIZ n / total"
            ' label, the title follows.
            Dim Xp As Integer = _X + _IMG_bandeau.Width + Interface_Bandeau.X + 20, Yp As Integer = _Y
            Dim _b As SolidBrush = New SolidBrush(Color.FromArgb(255, 235, 235, 235)), sTXT As String = "", _F As Font = New Font(_FONTC, 14, FontStyle.Regular), P As Point = New Point(Xp + ((Wdx - GR.MeasureString(sTXT, _F).Width) >> 1), _Y + 24)

            If Not _q Is Nothing Then
                If _q.Est_Une_Question Then
                    ' The label shows only for questions; both lines are centred in the 100 px
                    ' column.
                    sTXT = "QUIZ" : _F = New Font(_FONTC, 14, FontStyle.Regular) : P = New Point(Xp + ((Wdx - GR.MeasureString(sTXT, _F).Width) >> 1), _Y + 24)
                    GR.DrawString(sTXT, _F, _b, P)
                    With MOTEUR.SEANCE.QUESTIONNAIRE
                        ' Preview shows "x / x" in place of the real position.
                        If _Apercu Then
                            sTXT = "x / x"
                        Else
                            sTXT = _Numero_Question(_q) & " / " & CL_Questionnaire.NbQuestionsProjectées
                        End If

                        _F = New Font(_FONTC, 14, FontStyle.Regular) : P = New Point(Xp + ((Wdx - GR.MeasureString(sTXT, _F).Width) >> 1), _Y + 45)
                        GR.DrawString(sTXT, _F, _b, P)
                    End With
                End If
            End If

            ' The title zone is reassigned on every draw, since FCT_Dessiner_Zone_Texte insets it.
            MOTEUR.SEANCE.QUESTIONNAIRE.Titre._Zone = New Rectangle(Xp + Wdx, _Y + 12, 570, 63)
            If Calques Then
                GR.FillRectangle(New SolidBrush(Color.FromArgb(140, 124, 125, 10)), MOTEUR.SEANCE.QUESTIONNAIRE.Titre._Zone)
            End If

            With MOTEUR.SEANCE.QUESTIONNAIRE
                FCT_Dessiner_Zone_Texte(.Titre, False)
            End With

            ' A survival-mode notice is drawn near the top of the label column in every phase
            ' except Init.
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite And CL_SEANCE.Etape <> CL_SEANCE.Phase.Init Then
                FCT_STRING_S(CL_LANGUAGE.MSG(22761),
                                          New Font(_FONTC, 10, FontStyle.Bold),
                                          Xp + 10,
                                          10,
                                          New Pen(Brushes.Red, 2),
                                          Brushes.Black)
            End If

            ' AFFICHER LES ETOILES DU NIVEAU DE DIFFICULTE
            For I As Integer = 1 To 5
                ' Five stars 30 px apart from 40 px inside the last 150 px of the width; stars up
                ' to the questionnaire level use the atlas star, the rest _IMG_etoile2.
                If I <= MOTEUR.SEANCE.QUESTIONNAIRE.Niveau Then
                    GR.DrawImage(_IMG_theme, New Rectangle(_X + (BMP.Width - 150) + (I * 30) - 40, _Y + 20, VAR_IMG_ETOILE.Width, VAR_IMG_ETOILE.Height), VAR_IMG_ETOILE, GraphicsUnit.Pixel)
                Else : GR.DrawImage(_IMG_etoile2, _X + (BMP.Width - 150) + (I * 30) - 40, _Y + 20, _IMG_etoile2.Width, _IMG_etoile2.Height)
                End If
            Next

            _b = New SolidBrush(Color.FromArgb(230, 200, 200, 200)) : sTXT = CL_SEANCE.Animateur : _F = New Font(_FONTC, 12, FontStyle.Regular) : P = New Point(Xp + Wdx + 40, _Y + 18)
            ' The host's name is right-aligned 10 px from the edge, 50 px down.
            GR.DrawString(sTXT, _F, _b, New Point(CInt(_X + BMP.Width - GR.MeasureString(sTXT, _F).Width - 10), _Y + 50))
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Counts enabled questions in session order up to and including the one with the same Tag: the
    ''' fourth enabled question returns 4; a Tag found nowhere returns the total count.
    ''' </summary>
    Public Function _Numero_Question(ByRef _q As CL_QUIZ) As Integer
        Dim _o As Integer = 0
        For Each Q As CL_QUIZ In CL_Questionnaire.Liste_Questions_Seance
            If Q.Activée And Q.Est_Une_Question Then
                _o += 1
                ' Items that are disabled or not questions are never matched, so a non-question
                ' gets the total count.
                If _q.Tag = Q.Tag Then Exit For
            End If
        Next
        Return _o
    End Function

    Private Sub _Dessiner_Etiquettes_Participants(ByVal _idQuiz As CL_QUIZ)
        Dim _nFctName As String = New StackFrame().GetMethod().Name

        Try
            ' No labels when the side bar is off, during the survival overlay, or while answers
            ' are shown without the choices option.
            If Not _VAR_Barre_Latérale Then Exit Sub
            If CL_SEANCE.Etape = CL_SEANCE.Phase.Mort_Subite Then Exit Sub
            If CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple And Not CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Choix Then Exit Sub

            Dim _n As Integer = CL_Groupe.Liste_Participants.Count

            Dim _i As Image = _IMG_theme, _F As Font = New Font(_FONTC, 14, FontStyle.Bold)
            Dim _H As Integer = VAR_IMG_VIGNETTE.Height, _Voffset As Integer = ((_H + 8) - CInt(GR.MeasureString("█", _F).Height)) \ 2
            Dim _Top As Integer = 700, _margeH As Integer = 15

            Dim J1 As List(Of String) = New List(Of String), J2 As List(Of String) = New List(Of String)
            ' In survival mode only participants whose MortSubite flag is off, or whose
            ' MortSubite_QuizTag is the current question, are listed; outside it every active
            ' participant is.
            Dim _AF_MS As Boolean = CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite, ChoixMortSubite As String = ""
            If Not CL_Questionnaire.QuestionCourante Is Nothing Then ChoixMortSubite = CL_Questionnaire.QuestionCourante.Tag

            ' J1 PARTICIPANTS AYANT VOTES
            ' J2 PARTICIPANTS N'AYANT PAS VOTES 

            ' SI MODE SURVIVAL N'AFFICHER SEULEMENT LES PARTICIPANTS ENCORE EN VIE
            For i As Integer = 0 To _n - 1 : If CL_Groupe.Liste_Participants(i).Actif Then
                    Dim Part As _CL_PARTICIPANT = CL_Groupe.Liste_Participants(i)
                    ' CONDITION
                    Dim _Ms As Boolean = Part.MortSubite
                    ' The condition passes for everyone when the mode is off, whatever the
                    ' participant's flags.
                    If Not _Ms Or Part.MortSubite_QuizTag = ChoixMortSubite Or Not _AF_MS Then
                        ' CONSTRUCTION DES STRING : J1 & J2
                        Dim _aVote As Boolean = Part.DejaVoté Or _idQuiz Is Nothing
                        ' Record joined by the "█" character: number padded to two digits (so the
                        ' string sort follows it), name, battery, voted flag.
                        Dim S As String = IIf(Part.Numero_Telecommande < 10, "0", "") & Part.Numero_Telecommande & "█" & Part.Nom & "█" & Part.Batterie & "█" & IIf(_aVote, "1", "0")
                        J1.Add(S)
                        If Not _aVote Then J2.Add(S)
                    End If
                    Part = Nothing
                End If
            Next

            ' TRI DES JOUEURS
            J2.Sort()
            ' J1 holds everyone listed; J2 only those who have not voted yet.
            J1.Sort()

            ' Grid of 4 cells per row, 40 px wide and 36 px high: entry 6 goes to row 1, column 2,
            ' at (82, 52).
            For N As Integer = J1.Count - 1 To 0 Step -1
                Dim Tab() As String = Split(J1(N), "█")
                Dim _N1 As String = Tab(0)
                If Not IsNumeric(_N1) Then _N1 = "0"

                ' A number that is not numeric becomes 0 before this conversion.
                Dim i As Integer = N >> 2, ind As Integer = N - (i << 2),
                _nPart As String = CStr(CInt(_N1)),
                _xLabel As Integer = 2 + (ind * 40),
                _yLabel As Integer = 16 + (i * 36),
                _size As Integer = 36,
                P As Point

                ' AFFICHAGE ET  LOCALISATION DES VIGNETTES DES JOUEURS
                If CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Choix And CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple Then
                    ' if player vote good or false
                    ' DETERMINER REPONSE DU JOUEURS
                    Dim _PLY As _CL_PARTICIPANT = CL_Groupe.Trouver_Participant_ID(_N1)
                    ' While answers are shown, the participant's recorded result picks a right,
                    ' wrong or poll icon; a participant with no recorded answer gets no icon, only
                    ' the number. Otherwise the vignette shows voted or not voted from the
                    ' record's flag.
                    If Not _PLY Is Nothing And Not CL_Questionnaire.QuestionCourante Is Nothing Then
                        If _PLY.Liste_Reponses.ContainsKey(CL_Questionnaire.QuestionCourante.Tag) Then
                            Select Case _PLY.Liste_Reponses(CL_Questionnaire.QuestionCourante.Tag).Résultat
                                ' The two icons are fixed source areas inside _IMG_JusteFaux.
                                Case _RESULTAT_VOTE.Vrai : GR.DrawImage(_IMG_JusteFaux, New Rectangle(_xLabel, _yLabel, VAR_IMG_MINI_VIGNETTE_OK.Width, _size), 45, 2, 40, 36, GraphicsUnit.Pixel)
                                Case _RESULTAT_VOTE.Faux : GR.DrawImage(_IMG_JusteFaux, New Rectangle(_xLabel, _yLabel, VAR_IMG_MINI_VIGNETTE_OK.Width, _size), 2, 2, 40, 36, GraphicsUnit.Pixel)
                                Case _RESULTAT_VOTE.Sondage : GR.DrawImage(_i, New Rectangle(2 + (ind * 40), 16 + (i * 36), VAR_IMG_MINI_VIGNETTE_OK.Width, _size), VAR_IMG_MINI_VIGNETTE_OK, GraphicsUnit.Pixel)
                            End Select
                        End If
                    End If
                Else : GR.DrawImage(_i, New Rectangle(2 + (ind * 40), 16 + (i * 36), VAR_IMG_MINI_VIGNETTE_OK.Width, _size),
                   If(Tab(3) = "1", VAR_IMG_MINI_VIGNETTE_OK, VAR_IMG_MINI_VIGNETTE_P_OK), GraphicsUnit.Pixel)
                End If
                ' The number is centred in its 40 px cell, 8 px below the cell top.
                P = New Point(_xLabel + ((40 - CInt(GR.MeasureString(_nPart, _F).Width)) >> 1) + 2, +16 + (i * 36) + 8)
                GR.DrawString(_nPart, _F, Brushes.White, P)
            Next

            ' Outside the answer display, non-voters are stacked upward from y 700, each H - 15 px
            ' higher than the previous, up to Max_Participants_NonVotant names.
            If Not (CL_SEANCE.Etape = CL_SEANCE.Phase.Reponse_Simple) Then
                Dim ii As Integer = _CL_PARAMETRES.Max_Participants_NonVotant : If ii > J2.Count Then ii = J2.Count
                For N As Integer = 0 To ii - 1

                    ' _y is the vignette top; the name is centred on it with _Voffset.
                    Dim I2() As String = Split(J2(N), "█"), _y As Integer = _Top - (N * (_H - _margeH))
                    GR.DrawImage(_i, New Rectangle(24, _Top - (N * (_H - _margeH)), VAR_IMG_VIGNETTE.Width, _H), VAR_IMG_VIGNETTE, GraphicsUnit.Pixel)
                    Dim TXT As String = J2(N), _s As String = CInt(I2(0)) & ". " & Trim(I2(1)), P As Point = New Point(45, _y + _Voffset)
                    GR.DrawString(_s, _F, Brushes.White, P)

                    ' BATTERIE
                    Select Case CInt(I2(2))
                        ' Battery level picks the icon: below 35 none, below 40 the first icon,
                        ' below 48 the second, above that the third; it is drawn 20 px left of the
                        ' name.
                        Case Is < 25 ' -----BATTERIE0
                        Case Is < 35 ' ----BATTERIE1
                        Case Is < 40 ' ---BATTERIE2
                            GR.DrawImage(_IMG_batterie35, P.X - 20, P.Y, 24, 24)
                        Case Is < 48 ' --BATTERIE3
                            GR.DrawImage(_IMG_batterie40, P.X - 20, P.Y, 24, 24)
                        Case Else ' -BATTERIE4
                            GR.DrawImage(_IMG_batterie48, P.X - 20, P.Y, 24, 24)
                    End Select
                Next
            End If

            If _idQuiz Is Nothing Then

                ' With no quiz, the "listed / registered" counter is centred in the leftmost 150
                ' px, 40 px above the bottom.
                Dim sTexte As String = J1.Count & " / " & CL_Groupe.Nombre_Participants_Enregistrés : _F = New Font(_FONTC, 28, FontStyle.Bold)
                Dim x As Integer
                x = (150 - _MESURE_STRING_S(sTexte, _F).Width) >> 1
                FCT_STRING_S(sTexte,
                             _F,
                             x,
                             BMP.Height - 40,
                             New Pen(Brushes.White, 3),
                             Brushes.Black)

            End If

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Private Sub Dessiner_Barre_Temps()
        Dim _nFctName As String = New StackFrame().GetMethod().Name

        Try

            ' The time bar is drawn only when the profile times questions.
            If Not CL_SEANCE.PROFILS._PROFIL.OPTION_Questions_Temps Then Exit Sub
            ' The text shows the remaining time, maximum minus elapsed.
            Dim _TexteTemps As String = Format_CourtDateTime(CLng(MOTEUR._TEMPS_MAX - (TIMER() - MOTEUR.Vars_Temps_Timer)), False)
            ' _L is pixels per second: with a 30 s maximum the 424 px fill grows 14.1 px per
            ' second, half full after 15 s.
            Dim _L As Double = VAR_IMG_TEMPS.Width / (MOTEUR._TEMPS_MAX)
            Dim debX As Integer = _IMG_bandeau.Width + Interface_Bandeau.X
            ' During the survival overlay the bar is centred on the full width instead of the area
            ' right of the banner.
            If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite And CL_SEANCE.Etape = CL_SEANCE.Phase.Mort_Subite Then debX = 0
            Dim _Pts As Point = New Point(OffSet_ZonePrincipale.X + ((BMP.Width - debX - _IMG_image_temps_cadre.Width) >> 1) + debX, OffSet_ZonePrincipale.Y + BMP.Height - _IMG_image_temps_cadre.Height - 15)

            GR.DrawImage(_IMG_image_temps_barre, _Pts.X + Interface_Bandeau.X, _Pts.Y + Interface_Bandeau.Y, _IMG_image_temps_barre.Width, _IMG_image_temps_barre.Height)

            Dim _Tr As Double = (_L * (TIMER() - MOTEUR.Vars_Temps_Timer))
            ' The fill stops at full width once time runs out.
            If _Tr > VAR_IMG_TEMPS.Width Then _Tr = VAR_IMG_TEMPS.Width

            GR.DrawImage(_IMG_theme, New Rectangle(_Pts.X + Interface_Bandeau.X + 4, _Pts.Y + Interface_Bandeau.Y + 4, _Tr, VAR_IMG_TEMPS.Height), VAR_IMG_TEMPS, GraphicsUnit.Pixel)
            ' A red marker shows where the minimum time falls when it is shorter than the maximum.
            If CL_SEANCE.PROFILS._PROFIL.Temps_Minimum_Si_Tout_Le_Monde_A_Voté < MOTEUR._TEMPS_MAX Then
                Dim _xMinimum As Integer = CInt(_L * CL_SEANCE.PROFILS._PROFIL.Temps_Minimum_Si_Tout_Le_Monde_A_Voté)
                GR.FillRectangle(New SolidBrush(Color.FromArgb(60, Color.Red)), New Rectangle(_Pts.X + Interface_Bandeau.X + _xMinimum, _Pts.Y + Interface_Bandeau.Y + 3, 4, VAR_IMG_TEMPS.Height + 1))
            End If

            GR.DrawImage(_IMG_image_temps_cadre, _Pts.X, _Pts.Y - 5, _IMG_image_temps_cadre.Width, _IMG_image_temps_cadre.Height)
            Dim _F As Font = New Font(_FONTC, 14, FontStyle.Bold),
                _W As Integer = (VAR_IMG_TEMPS.Width - GR.MeasureString(_TexteTemps, _F).Width) >> 1
            ' The text turns from white to black once the fill passes the middle, staying readable
            ' against the fill.
            GR.DrawString(_TexteTemps, _F, IIf(_Tr > (VAR_IMG_TEMPS.Width >> 1), Brushes.Black, Brushes.White), _Pts.X + Interface_Bandeau.X + 4 + _W, _Pts.Y + 4)

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Private Sub Dessiner_Ligne_Horizontale(ByVal _y As Integer, ByVal _conteneur As Rectangle)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' _y = -1 puts the separator 20 px above the container's bottom; any other value puts
            ' it that many px below the container's bottom. A container at Y 100, 500 high with -1
            ' gives y 580.
            Dim y2 As Integer = _y + _conteneur.Height : If _y = -1 Then y2 = _conteneur.Height - 20
            Dim Rect As Rectangle = New Rectangle(_conteneur.X + ((_conteneur.Width - _IMG_sep.Width) >> 1), y2 + _conteneur.Y, _conteneur.Width, 20)
            If Calques Then GR.FillRectangle(Brushes.Green, New Rectangle(Rect.X, Rect.Y, _IMG_sep.Width, 20))
            ' The separator image is centred on the container and drawn 10 px above the computed
            ' Y, with a dark and a faint light hairline under it.
            GR.DrawImage(_IMG_sep, Rect.X, Rect.Y - 10, _IMG_sep.Width, _IMG_sep.Height)
            GR.DrawLine(New Pen(Color.FromArgb(100, Color.Black), 1), Rect.X, Rect.Y - 10 + _IMG_sep.Height, Rect.X + _IMG_sep.Width, Rect.Y - 10 + _IMG_sep.Height)
            GR.DrawLine(New Pen(Color.FromArgb(10, Color.White), 1), Rect.X, Rect.Y - 10 + _IMG_sep.Height + 1, Rect.X + _IMG_sep.Width, Rect.Y - 10 + _IMG_sep.Height + 1)

        Catch ex As Exception
            LOGS_ADD(_nFctName & "/!\ ERREUR /!\ " & ex.Message, "")
        End Try
    End Sub

    Private Sub _Dessiner_Ligne_Horizontale(ByVal _x As Integer, ByVal _y As Integer)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Same separator at an explicit position; errors are only logged.
            Dim Rect As Rectangle = New Rectangle(_x, _y, _IMG_sep.Width, 20)
            If Calques Then
                GR.FillRectangle(Brushes.Green, New Rectangle(Rect.X, Rect.Y, _IMG_sep.Width, 20))
            End If
            GR.DrawImage(_IMG_sep, Rect.X, Rect.Y - 10, _IMG_sep.Width, _IMG_sep.Height)
            GR.DrawLine(New Pen(Color.FromArgb(100, Color.Black), 1), Rect.X, Rect.Y - 10 + _IMG_sep.Height, Rect.X + _IMG_sep.Width, Rect.Y - 10 + _IMG_sep.Height)
            GR.DrawLine(New Pen(Color.FromArgb(10, Color.White), 1), Rect.X, Rect.Y - 10 + _IMG_sep.Height + 1, Rect.X + _IMG_sep.Width, Rect.Y - 10 + _IMG_sep.Height + 1)

        Catch ex As Exception
            LOGS_ADD(_nFctName & "/!\ ERREUR /!\ " & ex.Message, "")
        End Try
    End Sub


    ' AFFICHER LES FPS
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Afficher_FPS()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            If Not FPS Then Exit Sub
            ' Frames are counted over about one second, then the count is shown and restarted.
            If TIMER() - FPS_Timer > 1 Then
                FPS_Timer = TIMER()
                FPS_Valeur = FPS_Cpt
                FPS_Cpt = 0
            Else
                FPS_Cpt += 1
            End If
            With MOTEUR.MOTEUR2D
                ' The render time shown is the one measured by the previous Rendu, since this
                ' overlay is drawn before the current Rendu runs.
                .FCT_STRING_S("FPS : " & FPS_Valeur & vbLf & "TEMPS : " & Math.Round((TIMER() - _TempsRenduTimer) * 1000, 0) & "ms" & vbLf & "RENDU : " & Math.Round(_RenduTimer * 1000, 0) & "ms" & vbLf & "ETAPE : " & CL_SEANCE.Etape.ToString, New Font("Arial", 20, FontStyle.Bold), 8, 8, Pens.Black, Brushes.Red)
            End With

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ' RENDU SUR L'ECRAN.
    ' ///////////////////////////////////////////////////////////////////////////////////////////////
    Sub Rendu()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Times only the handing of BMP to VUE.
            _RenduTimer = TIMER()
            ' The same bitmap object is assigned every frame.
            VUE.Image = BMP
            _RenduTimer = TIMER() - _RenduTimer
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Public Sub _Raffraichir()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Try
            ' Forces VUE to repaint at once.
            VUE.Refresh()
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws text as a path so it can be outlined: the pen strokes the outline, then the fill
    ''' covers its inner half. Draws on GR, or on graph when one is passed, as the chart functions
    ''' do.
    ''' </summary>
    Private Sub FCT_STRING_S(ByVal _txt As String, ByVal _font As Font, ByVal _xt As Integer, ByVal _yt As Integer, ByVal couleur_contour As Pen, ByVal couleur_fond As Brush, Optional ByRef graph As Graphics = Nothing)
        '' GESTION DU STRING
        Dim G As GraphicsPath = New GraphicsPath
        ' AddString takes the font size as an em size in world units, so these texts do not match
        ' DrawString texts of the same point size.
        G.AddString(_txt, GetFont(_font.Name), _font.Style, _font.Size, New Point(_xt, _yt), StringFormat.GenericTypographic)
        If graph Is Nothing Then
            ' Stroke before fill leaves only the outer half of the pen width visible.
            GR.DrawPath(couleur_contour, G)
            GR.FillPath(couleur_fond, G)

        Else
            graph.DrawPath(couleur_contour, G)
            graph.FillPath(couleur_fond, G)
        End If
        G = Nothing
    End Sub

    Private Function _MESURE_STRING_S(ByVal _txt As String, ByVal _font As Font) As RectangleF
        ' GESTION DU STRING
        Dim g As GraphicsPath = New GraphicsPath
        ' Builds the same path at the origin and returns its ink bounds, so widths match what
        ' FCT_STRING_S draws.
        g.AddString(_txt, GetFont(_font.Name), _font.Style, _font.Size, New Point(0, 0), StringFormat.GenericTypographic)
        Dim rx As RectangleF = g.GetBounds()
        g = Nothing
        Return rx
    End Function

    Private Function GetFont(ByVal _txt As String) As FontFamily
        ' Family names are compared case-insensitively over the installed fonts.
        For Each ff As FontFamily In System.Drawing.FontFamily.Families
            If UCase(_txt) = UCase(ff.Name) Then Return ff
        Next
        ' A missing font logs a warning on every call and falls back to the generic serif family.
        LOGS_ADD("[ AVERTISSEMENT ] - Police introuvable : " & _txt, "")
        Return System.Drawing.FontFamily.GenericSerif
    End Function

    Public Function _Convertir_NoirEtBlanc(ByRef BitmapTmp_Src As Bitmap) As Bitmap
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        ' CONVERSION
        ' -----------------------------------------------------------------------------------------------------------------------
        Dim D() As Byte = MAKE_MEMBLOCK_FROM_IMAGE(BitmapTmp_Src)
        ' Format32bppArgb bytes are stored B, G, R, A; each pixel's first three bytes get one
        ' weighted sum and alpha is kept. Returns a new bitmap; the source is not modified.
        For I As Integer = 0 To D.Length - 1 Step 4
            ' The weights add up to 1.0, so the sum never exceeds 255 and fits in a Byte.
            Dim _C As Byte = CInt(D(I + 0) * 0.3 + D(I + 1) * 0.59 + D(I + 2) * 0.11)
            D(I + 0) = _C
            D(I + 1) = _C
            D(I + 2) = _C
            D(I + 3) = D(I + 3)
        Next

        ' RESTAURER LA BITMAP EN EXTERNE AU PROGRAMME
        ' -----------------------------------------------------------------------------------------------------------------------
        Return MAKE_IMAGE_FROM_MEMBLOCK(New Size(BitmapTmp_Src.Width, BitmapTmp_Src.Height), D)

    End Function

    ''' <summary>
    ''' Copies the pixels into a flat byte array, converting to 32 bpp ARGB through LockBits; four
    ''' bytes per pixel makes the stride exactly width × 4, so one block copy covers the image.
    ''' </summary>
    Function MAKE_MEMBLOCK_FROM_IMAGE(ByVal ImagesLib As Bitmap) As Byte()
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        '//////////////////////////////////////////////////////////////////////////:
        ' FONCTION QUI TRANSFORME L'IMAGE EN BLOCK MEMOIRE
        '//////////////////////////////////////////////////////////////////////////:

        With ImagesLib
            '// VERROUILLER LA BITMAP
            '// ///////////////////////////////////////////////////////////////////////////////////////
            Dim BitmapDat As System.Drawing.Imaging.BitmapData = .LockBits(New Drawing.Rectangle(0, 0, .Width, .Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

            Dim D(((.Width * .Height) * 4) - 1) As Byte

            '// COPIER DANS UNE ARRAY
            '// ///////////////////////////////////////////////////////////////////////////////////////
            System.Runtime.InteropServices.Marshal.Copy(BitmapDat.Scan0, D, 0, D.Length)

            '// DEVEROUILLER LA BITMAP
            '// ///////////////////////////////////////////////////////////////////////////////////////
            .UnlockBits(BitmapDat)

            BitmapDat = Nothing

            Return D
        End With
    End Function

    Function MAKE_IMAGE_FROM_MEMBLOCK(ByVal ImagesLib As Size,
                                  ByVal Stock() As Byte) As Bitmap
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        '//////////////////////////////////////////////////////////////////////////:
        ' FONCTION QUI RETRANSFORME LE BLOCK MEMOIRE EN UNE IMAGE
        '//////////////////////////////////////////////////////////////////////////:
        With ImagesLib
            ' Creates a new bitmap of the given size and copies the whole array into it; the array
            ' must hold width × height × 4 bytes in the same order.
            Dim sMAP As New Bitmap(.Width, .Height)

            With sMAP
                '// VERROUILLER LA BITMAP
                '// ///////////////////////////////////////////////////////////////////////////////////////
                Dim BitmapDat As System.Drawing.Imaging.BitmapData =
                        .LockBits(New Drawing.Rectangle(0, 0, sMAP.Width,
                        sMAP.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

                '// COPIER DANS UNE ARRAY
                '/# MEMO #\\\ LE PARAMETRE " 0 " EST CRUCIAL QUANT A LA BONNE SYNCHRONISATION DE L'IMAGE
                System.Runtime.InteropServices.Marshal.Copy(Stock, 0, BitmapDat.Scan0, Stock.Length)

                '// DEVEROUILLER LA BITMAP
                '// ///////////////////////////////////////////////////////////////////////////////////////
                .UnlockBits(BitmapDat)
                BitmapDat = Nothing
            End With

            Return sMAP
        End With
    End Function

    ''' <summary>
    ''' Wraps text into lines no wider than _limit, measured with path bounds when _S is True or
    ''' with MeasureString otherwise; always returns at least one line, an empty one for empty text.
    ''' </summary>
    Private Function _FCT_Decoupe_Texte_En_Lignes(ByVal _txt As String, ByVal _limit As Integer, ByVal _font As Font, Optional ByVal _S As Boolean = True) As List(Of String)
        Dim _nFctName As String = New StackFrame().GetMethod().Name
        Dim _list As List(Of String) = New List(Of String)
        Try
            Dim __Limiter As Integer = _limit
            ' Line breaks become a separate #SAUT# token that forces a new line; typing that token
            ' in the text has the same effect.
            _txt = Replace(_txt, vbCrLf, " #SAUT# ")
            Dim _suivant As String = "", _d() As String = Split(_txt, " ")

            For Each MOT In _d
                If Not Trim(MOT) = "" Then
                    Dim TraiterText As String = _suivant & IIf(_suivant <> "", " ", "") & MOT
                    ' The width is measured for the current line plus this word, before deciding
                    ' where the word goes.
                    Dim LV As Integer = IIf(_S, _MESURE_STRING_S(TraiterText, _font).Width, CInt(GR.MeasureString(TraiterText, _font).Width))
                    ' A break token ends the current line even when it is empty, so two breaks in
                    ' a row leave a blank line.
                    If UCase(Trim(MOT)) = "#SAUT#" Then
                        _list.Add(_suivant)
                        _suivant = ""
                    Else
                        ' An overflowing word starts the next line; a single word wider than the
                        ' limit still gets a line to itself, and if it is the first word an empty
                        ' line comes before it.
                        If LV > __Limiter Then
                            _list.Add(_suivant)
                            _suivant = MOT
                        Else
                            If _suivant <> "" Then _suivant = _suivant & " "
                            _suivant = _suivant & MOT
                        End If
                    End If
                Else
                    ' Empty tokens from repeated spaces add one space to the line under way.
                    If _suivant <> "" Then _suivant = _suivant & " "
                End If
            Next
            ' The last line is added even when empty.
            _list.Add(_suivant)

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
        End Try
        Return _list
    End Function


End Class
