' Builds HTML reports of a session's results from three statistics objects computed on the engine
' given to the constructor. Each page is assembled the same way: Reinitialiser empties the
' buffers, Chargement_Corps loads the template lines (optionally without scripts), the _Ajouter_
' methods append markup to Insertion_HTML, and _Generer_Fichier_HTML writes the template with that
' content in place of the %CONTENU% line. _Generer drives a full run: it shows a wait form,
' computes the group, individual and per-question statistics, then writes a tabbed combined report
' and/or a folder of single-tab pages, as the profile selects. Methods that report progress need
' the wait form to be active, and the table methods read the STATISTIQUE_ fields, so those must be
' computed first.
Imports EvvaNex.CL_Variables
Imports EvvaNex.CL_SEANCE
Imports EvvaNex.CL_LANGUAGE
Imports EvvaNex.CL_Questionnaire

Public Class _CL_RAPPORT

#Region "DECLARATION"

    ''' <summary>
    ''' Engine given to the constructor; it feeds the statistics, provides the main form that is
    ''' disabled during generation, and supplies the group name for the participant list.
    ''' </summary>
    Private _MOTEUR As CL_MOTEUR
    ''' <summary>
    ''' Shared across instances. _Generer sets it to the chosen report path before writing, and the
    ''' files tab reads it back to list the report's own folder and name.
    ''' </summary>
    Public Shared Property Dernier_Fichier_Rapport As String = ""
    ''' <summary>
    ''' Declared without New, so it is Nothing until _Generer fills it; the group tables, the
    ''' progression table and the raw data block read its DONNEES.
    ''' </summary>
    Public STATISTIQUE_GROUPE As _CL_STAT_GROUPE
    ''' <summary>
    ''' Per-participant statistics filled by _Generer; they drive the individual blocks, one
    ''' separate page per entry, and the [+]/[++]/[+++] raw lines.
    ''' </summary>
    Public STATISTIQUE_INDIVIDUEL As _CL_STAT_INDIVIDUEL
    ''' <summary>
    ''' Per-question statistics filled by _Generer; read by the questionnaire table and the raw data
    ''' block.
    ''' </summary>
    Public STATISTIQUE_QUESTIONNAIRE As _CL_STAT_QUESTIONNAIRE

    Private _Attente As FormAttente 'Form vers lequel écrire les données
    ''' <summary>
    ''' Template lines for the page being built, loaded by Chargement_Corps and replaced as a whole
    ''' by Reinitialiser.
    ''' </summary>
    Private Property Corps_HTML As New List(Of String)
    ''' <summary>
    ''' Content buffer: every _Ajouter_ method appends here, and _Generer_Fichier_HTML writes these
    ''' lines where the template's marker line stands. Each page starts from an empty list through
    ''' Reinitialiser.
    ''' </summary>
    Private Property Insertion_HTML As New List(Of String)
    Private Property Donnees_HTML As New List(Of String)
    ''' <summary>
    ''' Shared template path. When the file is absent Chargement_Corps loads nothing, and because
    ''' only template lines are copied out, the written page is then empty.
    ''' </summary>
    Public Shared Property Chemin_HTML_Template_Rapport As String = Chemin_Application & "Rapport.Html"
    ''' <summary>
    ''' Matched against each template line after Trim and UCase, so it has to stay upper case to be
    ''' found; the whole matching line is replaced, including any other text on it.
    ''' </summary>
    Private Property Balise_Contenu As String = "%CONTENU%"

#End Region

    ''' <summary>
    ''' Computes all statistics, then writes the combined report and/or the separate pages depending
    ''' on the profile options. An empty _fichier makes it ask for a path first.
    ''' </summary>
    Public Sub _Generer(Optional ByVal _fichier As String = "",
                        Optional _ouvrir As Boolean = False) 'Génération rapport autmatique

        ' With no file name the user is asked for one first, so that the combined report, its file
        ' list and the separate pages all use it. Cancelling leaves before anything is computed.
        If _fichier = "" Then
            ' The dialog opens in the configured report folder and offers only *.html; its title
            ' and filter label come from the message table.
            Using _File As New SaveFileDialog With {.Title = MSG(4005), .Filter = MSG(4006) & "|*.html", .InitialDirectory = CL_Variables.Rapport_Chemin}
                If _File.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' Folder and name joined by "\", the form that the separate pages and the file list split.
                _fichier = IO.Path.GetDirectoryName(Trim(_File.FileName)) & "\" & IO.Path.GetFileName(Trim(_File.FileName))
            End Using
        End If

        ' Disables the main form and shows the wait form; the progress messages below and those
        ' written for each participant need it to exist.
        _Activer_Form_Patienter()

        _Afficher_Message_Form_Patienter("Initialisation du rapport")


        _Afficher_Message_Form_Patienter("Calcul des statistiques du groupe")
        ' The three statistics are computed before any page is built, since every table method
        ' reads them from these fields.
        STATISTIQUE_GROUPE = New _CL_STAT_GROUPE(_MOTEUR)
        STATISTIQUE_GROUPE._Generer()

        _Afficher_Message_Form_Patienter("Calcul des statistiques individuel")
        STATISTIQUE_INDIVIDUEL = New _CL_STAT_INDIVIDUEL(_MOTEUR)
        STATISTIQUE_INDIVIDUEL._Generer()

        _Afficher_Message_Form_Patienter("Calcul des statistiques par questions")
        STATISTIQUE_QUESTIONNAIRE = New _CL_STAT_QUESTIONNAIRE(_MOTEUR)
        STATISTIQUE_QUESTIONNAIRE._Generer()

        ' Set before the combined report is written, so its files tab lists this very report.
        Dernier_Fichier_Rapport = _fichier
        ' The two outputs depend on separate profile options; with both off the statistics are
        ' still computed but no file is written.
        If PROFILS._PROFIL.OPTION_Resultats_ExportAuto Then
            _Generer_Rapport_GLOBAL(_fichier, _ouvrir)
        End If

        If PROFILS._PROFIL.OPTION_Multiples_Resultats_ExportAuto Then
            _Generer_Rapport_MULTIPLE(_fichier, _ouvrir)
        End If


        _Afficher_Message_Form_Patienter("Rapport terminé")
        ' Closing re-enables and refocuses the main form.
        _Fermer_Form_Patienter()
    End Sub

    ''' <summary>
    ''' Lists the .html entries in the folder of the given path, sorted by the default string
    ''' comparer. The folder is everything up to and including the last "\": "C:\R\s.html" gives
    ''' "C:\R\". A path with no "\" gives an empty folder string, which GetFileSystemEntries
    ''' rejects; any such failure is shown in a message box and the list gathered so far is still
    ''' sorted and returned.
    ''' </summary>
    Public Function _Retourner_Liste_de_Rapports_Précédents(ByVal _FichierBrut As String) As List(Of String)
        Dim Liste_Fichier_Precedent As List(Of String) = New List(Of String)
        Try

            Dim _CheminSimplifie As String = Left(_FichierBrut, InStrRev(_FichierBrut, "\"))
            Dim Fichiers() As String = IO.Directory.GetFileSystemEntries(_CheminSimplifie, "*.html")

            For Each Fichier As String In Fichiers
                Dim Nom_Fichier As String = Split(Fichier, "\").Last
                If Fichier.Contains(Nom_Fichier) Then Liste_Fichier_Precedent.Add(Fichier)
            Next

        Catch ex As Exception
            MsgBox(MSG(7004) & ex.Message,
                   MsgBoxStyle.Exclamation,
                   MSG(7003))
        End Try

        Liste_Fichier_Precedent.Sort()
        Return Liste_Fichier_Precedent
    End Function

    ''' <summary>
    ''' Builds the combined tabbed report: the tab bar, one content div per tab, then the raw data
    ''' as a hidden HTML comment, all in Insertion_HTML. Chargement_Corps is called without argument
    ''' here, so the template's scripts are kept, unlike the single-tab pages.
    ''' </summary>
    Private Sub _Generer_Rapport_GLOBAL(Optional ByVal _fichier As String = "",
                                        Optional ByVal _ouvrir As Boolean = False)

        ' Read once here; _Ajouter_Onglets and each table method read the same option again, and
        ' the div numbers below must agree with the tab list they produce.
        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire


        _Afficher_Message_Form_Patienter("Chargement du modèle HTML")
        ' Clears any page left from an earlier call before the template is loaded.
        Reinitialiser()
        Chargement_Corps()

        ' The tab bar is appended first so it sits above the divs at the marker.
        _Ajouter_Onglets()

        _Afficher_Message_Form_Patienter("Incrustration des statistiques")
        ' Each number becomes the div id content_N that the tab links from _Ajouter_Onglets point
        ' to. When notes are hidden, no group div is written and the next two take 5 and 6, as the six tabs do.
        _Ajouter_Tableau_LISTE_FICHIERS(1)
        _Ajouter_Tableau_LISTE_PARAMETRES(2)
        _Ajouter_Tableau_LISTE_QUESTIONS(3)
        Ajouter_Tableau_LISTE_PARTICIPANTS(4)

        If Affich_Note_Questionnaire Then
            _Ajouter_Tableau_RESULTAT_GROUPE(5)
        End If

        _Ajouter_Tableau_RESULTAT_INDIVIDUEL(IIf(Affich_Note_Questionnaire, 6, 5), _fichier)

        _Ajouter_Tableau_RESULTAT_QUESTIONNAIRE(IIf(Affich_Note_Questionnaire, 7, 6))

        ' Count - 1 > 0 means at least two imported entries; _Ajouter_Onglets uses the same test
        ' to decide whether to keep its PROGRESSION tab, whose link is content_8.
        Dim stat As Integer = _CL_STAT_Import_Progression.DONNEES.Count - 1
        If stat > 0 Then
            _Ajouter_Tableau_RESULTAT_PROGRESSION(8)
        End If

        ' Appended after every div, so the raw data closes the inserted content.
        _Intégrer_HTML_Stats_Brut()

        _Afficher_Message_Form_Patienter("Ecriture du rapport")
        ' No subtitle is passed, so the writer uses its default message.
        _Generer_Fichier_HTML(_fichier, _ouvrir)
    End Sub

    ''' <summary>
    ''' Writes single-tab pages into a folder named after the report: a group page when notes are
    ''' shown, one page per participant, and a questionnaire page. Each page is rebuilt from scratch
    ''' with the template's scripts stripped and its only tab pointing at content_0. Any exception
    ''' stops the remaining pages and is shown in a message box.
    ''' </summary>
    Private Sub _Generer_Rapport_MULTIPLE(Optional ByVal _fichier As String = "",
                                          Optional ByVal _ouvrir As Boolean = False)
        Try
            Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire
            ' The report name without ".html" becomes a folder next to it. For example,
            ' "C:\R\s.html" gives the folder "C:\R\s" and the session name "s".
            Dim _CheminDossierRapport As String = Replace(_fichier, ".html", "")
            Dim _NomFichierSeance As String = Split(Split(_fichier, "\").Last, ".html").First
            ' An existing folder is reused, so files already in it stay and are replaced only when
            ' a page of the same name is written.
            If Not IO.Directory.Exists(_CheminDossierRapport) Then
                IO.Directory.CreateDirectory(_CheminDossierRapport)
            End If


            ' As in the combined report, the group page exists only when notes are displayed.
            If Affich_Note_Questionnaire Then
                Reinitialiser()
                Chargement_Corps(True)
                Insertion_HTML.Add("<ul class=""tabs"">")
                Insertion_HTML.Add("<li><a href=""#"" title=""content_0"" class=""tab active"">" & MSG(4001) & "</a></li>")
                Insertion_HTML.Add("</ul>")
                ' Id 0 matches the content_0 link of the single tab; the group table also adds its
                ' category table inside the same div.
                _Ajouter_Tableau_RESULTAT_GROUPE(0)
                ' False keeps the page closed; the subtitle is built from Animateur instead of the
                ' default message.
                _Generer_Fichier_HTML(_CheminDossierRapport & "\" & _NomFichierSeance & "_GROUPE.html", False, "<small>" & CL_Outils.get__SP(Animateur) & "</small>")
            End If


            For Each INDIVIDU As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR In STATISTIQUE_INDIVIDUEL.DONNEES
                ' Base path without extension, made of the session name, the participant's number
                ' and displayed name: folder "C:\R\s" with Numero 3 and name "ab" gives
                ' "C:\R\s\s_INDIVIDUEL_3_ab". The same base names the page (".html") and its graph
                ' (".png").
                Dim Rapport_INDIVIDU As String = _CheminDossierRapport & "\" & _NomFichierSeance & "_INDIVIDUEL_" & INDIVIDU.Numero & "_" & INDIVIDU.NomAffiché

                Reinitialiser()
                Chargement_Corps(True)
                Insertion_HTML.Add("<ul class=""tabs"">")
                Insertion_HTML.Add("<li><a href=""#"" title=""content_0"" class=""tab active"">" & MSG(4000) & "</a></li>")
                Insertion_HTML.Add("</ul>")
                ' Unlike the group and questionnaire pages, the div is opened and closed here,
                ' since _Ajouter_RESULTAT_INDIVIDUEL writes only the table.
                Insertion_HTML.Add("<div id=""content_0"" class=""content"">")
                Insertion_HTML.Add("</br>")
                ' A non-empty file base sends the graph to a PNG file beside the page instead of
                ' an inline image.
                _Ajouter_RESULTAT_INDIVIDUEL(INDIVIDU, Rapport_INDIVIDU)
                Insertion_HTML.Add("	</br>")
                Insertion_HTML.Add("</div>")
                _Generer_Fichier_HTML(Rapport_INDIVIDU & ".html", False, "<small>" & CL_Outils.get__SP(Animateur) & "</small>")
            Next

            Reinitialiser()
            Chargement_Corps(True)
            Insertion_HTML.Add("<ul class=""tabs"">")
            Insertion_HTML.Add("<li><a href=""#"" title=""content_0"" class=""tab active"">" & MSG(4001) & "</a></li>")
            Insertion_HTML.Add("</ul>")
            ' The questionnaire page is written whatever the notes option; its table drops the
            ' score columns by itself.
            _Ajouter_Tableau_RESULTAT_QUESTIONNAIRE(0)
            _Generer_Fichier_HTML(_CheminDossierRapport & "\" & _NomFichierSeance & "_QUESTIONNAIRE.html", False, "<small>" & CL_Outils.get__SP(Animateur) & "</small>")

        Catch ex As Exception
            MsgBox("Les rapports multiples n'ont pas pu être générés, le programme retourne l'erreur : " & ex.Message,
                   MsgBoxStyle.Critical,
                   "EvvaNex - Rapports Multiples")
        End Try
    End Sub

    ''' <summary>
    ''' Appends the statistics as semicolon-separated text inside an HTML comment, so they are
    ''' stored in the combined report without being shown. Each section opens with legend entries
    ''' where [?] marks the main record and [??], [???] its sub-records; data entries use [+], [++],
    ''' [+++] the same way. Reads the three statistics directly, so _Generer must have computed
    ''' them.
    ''' </summary>
    Public Sub _Intégrer_HTML_Stats_Brut()

        ' Blank entries set the hidden block apart from the last div in the output.
        Insertion_HTML.Add("")
        Insertion_HTML.Add("")
        Insertion_HTML.Add("")
        Insertion_HTML.Add("")
        Insertion_HTML.Add("")

        ' The comment opens here and is closed by the final entry; everything in between is data.
        Insertion_HTML.Add("<!-- DONNEES BRUT")
        Insertion_HTML.Add("   [DONNEES GROUPE]")
        Insertion_HTML.Add("      [?] Resultat ; Numero ; Nom Affiché ; Nom Complet ; Juste ; JusteM ; Point ; PointM ; Note ; NoteM ; Temps ; Tentative ; Point Penalite")
        Insertion_HTML.Add("      [??] Categorie ; Etat ; Taux")
        Insertion_HTML.Add("")
        For Each PARTICIPANT As _CL_STAT_GROUPE._CL_STAT_GROUPES_STR In STATISTIQUE_GROUPE.DONNEES

            ' Values are joined with no quoting or escaping, in the order of the legend; most
            ' record entries end with a trailing ';'.
            Insertion_HTML.Add("      [+]" &
                               PARTICIPANT.Résultat & ";" &
                               PARTICIPANT.Numero & ";" &
                               PARTICIPANT.NomAffiché & ";" &
                               PARTICIPANT.NomComplet & ";" &
                               PARTICIPANT.Justes(0) & ";" &
                               PARTICIPANT.Justes(1) & ";" &
                               PARTICIPANT.Points(0) & ";" &
                               PARTICIPANT.Points(1) & ";" &
                               PARTICIPANT.Note(0) & ";" &
                               PARTICIPANT.Note(1) & ";" &
                               PARTICIPANT.SommeTemps & ";" &
                               PARTICIPANT.Tentatives & ";" &
                               PARTICIPANT.Points_Pénalité(0) & ";" &
                               PARTICIPANT.Points_Pénalité(1) & ";")

            ' One [++] entry per category of this participant, right after its [+] entry.
            For Each CATEGORIE As KeyValuePair(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR._CL_STAT_GROUPES_CATEGORIE) In PARTICIPANT.ListeCategories
                Insertion_HTML.Add("      [++]" &
                                   CATEGORIE.Key & ";" &
                                   CATEGORIE.Value.Etat & ";" &
                                   CATEGORIE.Value.Taux & ";")
            Next

            Insertion_HTML.Add("")
        Next


        Insertion_HTML.Add("   [DONNEES INDIVIDUELLES]")
        Insertion_HTML.Add("      [?] Resultat ; Numero ; Nom Affiché ; Nom Complet ; Note ; NoteM ")
        Insertion_HTML.Add("      [??] Categorie ; Description ; Etat ; Taux")
        Insertion_HTML.Add("      [???] Resultat ; Numero ; Tag ; Catégorie ; Titre ; Point ; Temps ; Reponse ; Tentative ; Point Penalite")
        Insertion_HTML.Add("")
        For Each PARTICIPANT As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR In STATISTIQUE_INDIVIDUEL.DONNEES

            ' This [+] entry ends with NoteM and has no trailing ';', unlike the other record
            ' entries.
            Insertion_HTML.Add("      [+]" &
                               PARTICIPANT.Résultat & ";" &
                               PARTICIPANT.Numero & ";" &
                               PARTICIPANT.NomAffiché & ";" &
                               PARTICIPANT.NomComplet & ";" &
                               PARTICIPANT.Note(0) & ";" & PARTICIPANT.Note(1))

            For Each CATEGORIE As KeyValuePair(Of String, _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE) In PARTICIPANT.ListeCategories
                Insertion_HTML.Add("      [++]" &
                                   CATEGORIE.Key & ";" &
                                   CATEGORIE.Value.Description & ";" &
                                   CATEGORIE.Value.Etat & ";" &
                                   CATEGORIE.Value.Taux & ";")
            Next

            ' Question entries follow the category entries of the same participant, so a reader
            ' can group [++] and [+++] under the preceding [+].
            For Each QUESTION As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ In PARTICIPANT.ListeQuestions

                Insertion_HTML.Add("      [+++]" &
                                   QUESTION.Résultat & ";" &
                                   QUESTION.Numero & ";" &
                                   QUESTION.Tag & ";" &
                                   QUESTION.Catégorie & ";" &
                                   QUESTION.Titre & ";" &
                                   QUESTION.Point & ";" &
                                   QUESTION.Temps & ";" &
                                   QUESTION.Reponse & ";" &
                                   QUESTION.Tentative & ";" &
                                   QUESTION.PointPénalité & ";")
            Next

            Insertion_HTML.Add("")
        Next


        Insertion_HTML.Add("   [DONNEES QUESTIONNAIRE]")
        Insertion_HTML.Add("      [?] Resultat ; Numéro ; Tag ; Catégorie ; Titre ; % Reussite ; Juste ; Faux ; Nul ; Rapide ; Moyenne ; Tentative ; A ; B ; C ; D ; Point Penalite")
        Insertion_HTML.Add("")
        For Each Question As _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR In STATISTIQUE_QUESTIONNAIRE.DONNEES
            ' Reponses(0) to Reponses(3) fill the A, B, C, D fields of the legend.
            Insertion_HTML.Add("      [+]" &
                               Question.Résultat & ";" &
                               Question.Numero & ";" &
                               Question.Tag & ";" &
                               Question.Categorie & ";" &
                               Question.Titre & ";" &
                               Question.Pourcentage_Réussite & ";" &
                               Question.Juste & ";" &
                               Question.Faux & ";" &
                               Question.Nul & ";" &
                               Question.Rapide & ";" &
                               Question.Moyenne & ";" &
                               Question.Tentative & ";" &
                               Question.Reponses(0) & ";" &
                               Question.Reponses(1) & ";" &
                               Question.Reponses(2) & ";" &
                               Question.Reponses(3) & ";" &
                               Question.PointPénalité & ";")

        Next

        Insertion_HTML.Add("")
        ' Closes the comment opened with "<!-- DONNEES BRUT"; it must remain the last entry.
        Insertion_HTML.Add("   DONNEES BRUT -->")
    End Sub


#Region "HTML :: AJOUTS"

    ''' <summary>
    ''' Writes a one-tab page with the participant list into the application folder, named from
    ''' MSG(4002), and opens it. It reads no statistics and shows no wait form, so it can run
    ''' outside _Generer.
    ''' </summary>
    Public Sub Intégrer_Export_Groupe() 'EXPORT GROUPE CSV

        'Création du HTML
        Reinitialiser()
        Chargement_Corps(True)

        Insertion_HTML.Add("<ul class=""tabs"">")
        Insertion_HTML.Add("<li><a href=""#"" title=""content_0"" class=""tab active"">" & MSG(4000) & "</a></li>")
        Insertion_HTML.Add("</ul>")

        ' Id 0 matches the content_0 link of the single tab above.
        Ajouter_Tableau_LISTE_PARTICIPANTS(0)

        'Ecriture et Ouverture
        Dim _Fichier As String = CL_Outils.get__SP(Chemin_Application) & MSG(4002) & ".html"
        _Generer_Fichier_HTML(_Fichier, True, "<small>" & CL_Outils.get__SP(Animateur) & "</small>")

    End Sub

    ''' <summary>
    ''' Writes and opens the question list as a one-tab page in the application folder. _simpleListe
    ''' switches the source from the session's questions to Liste_Questions. Like the group export,
    ''' it needs neither statistics nor the wait form.
    ''' </summary>
    Public Sub _Intégrer_Export_Questionnaire(Optional ByVal _simpleListe As Boolean = False) 'EXPORT QUESTIONNAIRE SUR LE HTML

        'Création du HTML
        Reinitialiser()
        Chargement_Corps(True)

        Insertion_HTML.Add("<ul class=""tabs"">")
        Insertion_HTML.Add("<li><a href=""#"" title=""content_0"" class=""tab active"">" & MSG(4001) & "</a></li>")
        Insertion_HTML.Add("</ul>")

        _Ajouter_Tableau_LISTE_QUESTIONS(0, _simpleListe)
        _Generer_Fichier_HTML(CL_Outils.get__SP(Chemin_Application) & MSG(4003) & ".html", True, "<small>" & CL_Outils.get__SP(Animateur) & "</small>")

    End Sub

#End Region

#Region "HTML"

    ''' <summary>
    ''' Keeps the engine for the statistics and the wait form handling; _m is only read here.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
    End Sub

    ''' <summary>
    ''' Creates a new wait form on each call and shows it modeless, with the main form disabled so
    ''' the user cannot act on it meanwhile. Must run before any _Afficher_Message_Form_Patienter or
    ''' _Fermer_Form_Patienter call, which use _Attente.
    ''' </summary>
    Public Sub _Activer_Form_Patienter()
        _Attente = New FormAttente
        _MOTEUR.FORM.Enabled = False
        _Attente.Show()
    End Sub

    Public Sub _Fermer_Form_Patienter()
        _Attente.Close()
        _MOTEUR.FORM.Enabled = True
        _MOTEUR.FORM.Focus()
    End Sub

    ''' <summary>
    ''' Refresh repaints the status text at once, so the message appears while generation keeps the
    ''' thread busy.
    ''' </summary>
    Public Sub _Afficher_Message_Form_Patienter(ByVal _txt As String)
        _Attente.Obj_Eti_Statut.Text = _txt
        _Attente.Refresh()
    End Sub

    ''' <summary>
    ''' New lists rather than cleared ones, so each page starts with no template and no content from
    ''' the page before.
    ''' </summary>
    Private Sub Reinitialiser()
        Corps_HTML = New List(Of String)
        Insertion_HTML = New List(Of String)
        Donnees_HTML = New List(Of String)
    End Sub

    ''' <summary>
    ''' Loads the template into Corps_HTML. With _java_disabled, every line from one containing
    ''' "&lt;script" through the next containing "&lt;/script&gt;" is dropped, compared
    ''' case-insensitively; a script opened and closed on one line drops just that line. A missing
    ''' template loads nothing, and a read error is shown in a message box.
    ''' </summary>
    Private Sub Chargement_Corps(Optional ByVal _java_disabled As Boolean = False)

        If IO.File.Exists(_CL_RAPPORT.Chemin_HTML_Template_Rapport) Then
            Try

                Dim _StreamReader As New IO.StreamReader(_CL_RAPPORT.Chemin_HTML_Template_Rapport)
                Dim _Ligne_Java As String
                ' _action is 1 while inside a script block; ajouter says whether the current line
                ' is kept.
                Dim _action As Integer = 0
                Dim ajouter As Boolean = True

                Do
                    _Ligne_Java = _StreamReader.ReadLine()

                    If _Ligne_Java IsNot Nothing Then

                        If _java_disabled Then
                            'On étudie le contenu du script
                            If _action = 0 And (LCase(_Ligne_Java).Contains("<script")) Then
                                _action = 1
                                ajouter = False
                            End If

                            ' Tested right after the opening check, so a one-line script resets
                            ' _action at once while ajouter stays False for that line.
                            If _action = 1 And (LCase(_Ligne_Java).Contains("</script>")) Then
                                _action = 0
                                ajouter = False
                            Else
                                ' Outside a script ajouter turns True again, so the line after a
                                ' closing tag is kept.
                                If _action = 0 Then ajouter = True
                            End If

                        End If

                        If ajouter Then Corps_HTML.Add(_Ligne_Java)

                    End If

                Loop While _Ligne_Java IsNot Nothing

                _StreamReader.Close()

            Catch ex As Exception
                MsgBox(MSG(10000) & ex.Message,
                       MsgBoxStyle.Exclamation,
                       MSG(10001))
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Writes Corps_HTML to _fichierHTML, putting all of Insertion_HTML in place of a line
    ''' containing %CONTENU% and _sous_titre in place of a line containing %SOUS-TITRE%; other lines
    ''' are copied unchanged and an existing file is overwritten. With _ouvrir set, the path is then
    ''' handed to Process.Start even if writing failed, with its own message and log entry on error.
    ''' </summary>
    Private Sub _Generer_Fichier_HTML(Optional ByVal _fichierHTML As String = "",
                                      Optional ByVal _ouvrir As Boolean = True,
                                      Optional ByVal _sous_titre As String = "")

        Dim _fichier_html_final As String = ""

        Try

            ' An empty subtitle falls back to MSG(4004).
            If _sous_titre = "" Then _sous_titre = "<small>" & MSG(4004) & "</small>"

            ' Every caller names the file; _Generer asks the user for one before this.
            _fichier_html_final = Trim(_fichierHTML)


            ' False means overwrite; the text is written as UTF-8.
            Dim _export As New IO.StreamWriter(_fichier_html_final, False, System.Text.Encoding.UTF8)

            For Each ligne As String In Corps_HTML
                ' The content marker is checked first, so a line holding both markers gets the
                ' content, not the subtitle.
                If UCase(Trim(ligne)).Contains(Balise_Contenu) Then
                    For Each lIgne2Html As String In Insertion_HTML
                        _export.WriteLine(lIgne2Html)
                    Next
                ElseIf UCase(Trim(ligne)).Contains("%SOUS-TITRE%") Then
                    _export.WriteLine(_sous_titre)
                Else
                    _export.WriteLine(ligne)
                End If
            Next

            _export.Close()

        Catch ex As Exception
            MsgBox(MSG(10002) & ex.Message,
                   MsgBoxStyle.Exclamation,
                   MSG(10001))
        End Try

        If _ouvrir Then
            Try
                Process.Start(_fichier_html_final)
            Catch ex As Exception
                MsgBox(MSG(22074) & ex.Message,
                       MsgBoxStyle.Critical,
                       CL_Variables.Evvanex)
                ' The log names this method through the current stack frame.
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Appends the tab bar: label i links to content_(i+1) and only the first is marked active.
    ''' With notes shown there are eight labels, cut to seven when no progression table will be
    ''' written; with notes hidden there are six, and the div ids in _Generer_Rapport_GLOBAL shift
    ''' to match.
    ''' </summary>
    Private Sub _Ajouter_Onglets()
        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire

        Dim Liste_Tableaux As String() = {
            MSG(4007), 'LISTE FICHIERS
            MSG(4008), 'LISTE PARAMETRES"
            MSG(4012), 'LISTE DES PARTICIPANTS
            MSG(4013), 'LISTE DES QUESTIONS
            MSG(4009), 'Note&Prénom
            MSG(4010), 'REPONSE PAR QUESTION
            MSG(4011), 'REPONSE PAR PARTICIPANT
            "PROGRESSION"
        }


        If Not Affich_Note_Questionnaire Then
            Liste_Tableaux = {
                MSG(4007), 'LISTE FICHIERS
                MSG(4008), 'LISTE PARAMETRES"
                MSG(4012), 'LISTE DES PARTICIPANTS
                MSG(4013), 'LISTE DES QUESTIONS
                MSG(4010), 'REPONSE PAR QUESTION
                MSG(4011) 'REPONSE PAR PARTICIPANT
            }
        End If

        ' The PROGRESSION div is written only when _Generer_Rapport_GLOBAL finds earlier sessions.
        If Affich_Note_Questionnaire And _CL_STAT_Import_Progression.DONNEES.Count - 1 <= 0 Then Array.Resize(Liste_Tableaux, 7)


        Insertion_HTML.Add("<ul class=""tabs"">")
        For index_tableaux As Integer = 0 To Liste_Tableaux.Length - 1
            ' Trim turns index+1 into text: index 0 gives title "content_1" with class "tab
            ' active", index 4 gives "content_5" with class "tab".
            Insertion_HTML.Add("<li><a href=""#"" title=""content_" & Trim(index_tableaux + 1) & """ class=""tab" & IIf(index_tableaux = 0, " active", "") & """>" & Liste_Tableaux(index_tableaux) & "</a></li>")
        Next
        Insertion_HTML.Add("</ul>")

    End Sub

    ''' <summary>
    ''' Adds each participant's state and rate per category as a table inside the group div; it
    ''' opens no div of its own. The header spans two columns per entry of
    ''' CL_Questionnaire.Liste_Categories, so each participant's ListeCategories has to hold the
    ''' same categories in the same order for the cells to line up.
    ''' </summary>
    Private Sub _Ajouter_Tableau_RESULTAT_GROUPE_CATEGORIES(ByVal _id As Integer)
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=middle bgcolor=#cccccc>")
        Insertion_HTML.Add("                 <td colspan=4 rowspan=2>" & MSG(4015) & "</td>") 'PARTICIPANT
        ' Two columns per category: three categories give a header spanning 6 columns.
        Insertion_HTML.Add("                 <td colspan=" & (CL_Questionnaire.Liste_Categories.Count * 2) & ">" & MSG(4014) & "</td>") 'CATEGORIES
        Insertion_HTML.Add("                 <td colspan=2 rowspan=2>" & MSG(4016) & "</td>") 'JUSTE
        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=middle bgcolor=#dddddd>")

        For Each CATEGORIE As KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories
            Insertion_HTML.Add("                 <td colspan=2>" & CL_Outils.get__SP(CATEGORIE.Key) & "</td>") 'CATEGORIES
        Next

        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=middle bgcolor=#eeeeee>")
        Insertion_HTML.Add("                 <td colspan=2><B>" & MSG(4017) & "</B></td>") 'PARTICIPANT
        Insertion_HTML.Add("                 <td><B>" & MSG(4018) & "</B></td>") 'Juste
        Insertion_HTML.Add("                 <td><B>" & MSG(4019) & "</B></td>") 'Points

        For Each Categorie As KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories
            Insertion_HTML.Add("                 <td><B>" & MSG(4020) & "</B></td>") 'Etat
            Insertion_HTML.Add("                 <td><B>" & MSG(4021) & "</B></td>") 'Taux
        Next

        Insertion_HTML.Add("                 <td><B>" & MSG(4022) & "</B></td>") 'Juste
        Insertion_HTML.Add("                 <td><B>" & MSG(4023) & " /" & PROFILS._PROFIL.NotationSur & "</B></td>") 'Note
        Insertion_HTML.Add("             </tr>")

        For Each ELEMENT As _CL_STAT_GROUPE._CL_STAT_GROUPES_STR In STATISTIQUE_GROUPE.DONNEES
            Dim Etat_Numero As String = ""
            If ELEMENT.Résultat Then
                Etat_Numero = "<div class=juste />"
            Else Etat_Numero = "<div class=faux />"
            End If


            Insertion_HTML.Add("             <tr>")
            Insertion_HTML.Add("                 <td>" & Etat_Numero & "</td>")                                                   'ETAT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(ELEMENT.Numero) & "</td>")                'NUMERO
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(ELEMENT.NomAffiché) & "</td>")                         'LOGIN
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(ELEMENT.NomComplet) & "</td>")                         'NOM PRENOM

            For Each Categorie As KeyValuePair(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR._CL_STAT_GROUPES_CATEGORIE) In ELEMENT.ListeCategories
                ' CouleurHTML is placed as raw attribute text inside the td tag.
                Insertion_HTML.Add("                 <td " & Categorie.Value.CouleurHTML & ">" & Categorie.Value.Etat & "</td>")
                Insertion_HTML.Add("                 <td " & Categorie.Value.CouleurHTML & ">" & Categorie.Value.Taux & "%</td>")
            Next

            ' In penalty mode, 7 of 10 points with a penalty of 2 shows "7 / 10 (-2)"; a penalty
            ' of 0 adds no suffix.
            Dim Points As String = (ELEMENT.Points(0) & " / " & ELEMENT.Points(1))
            If PROFILS._PROFIL.OPTION_Mode_Pénalités Then
                If ELEMENT.Points_Pénalité(0) > 0 Then
                    Points = Points & " (" & "-" & ELEMENT.Points_Pénalité(0) & ")"
                End If
            End If
            Insertion_HTML.Add("                 <td>" & Points & "</td>") 'Point
            Insertion_HTML.Add("                 <td>" & ELEMENT.Note(0) & " / " & ELEMENT.Note(1) & "</td>") 'Note
            Insertion_HTML.Add("             </tr>")
        Next

        Insertion_HTML.Add("         </table>")
    End Sub

    ''' <summary>
    ''' Compares each current participant with earlier imported results: one 4-column group per
    ''' imported entry, then one for today. Header labels are rebuilt from each entry's _fichier,
    ''' and earlier values are looked up by the participant's Numero as a string key. Groups
    ''' alternate shading by index, today's group taking index nb so it continues the pattern.
    ''' </summary>
    Private Sub _Ajouter_Tableau_RESULTAT_PROGRESSION(ByVal _id As Integer)
        Dim nb As Integer = _CL_STAT_Import_Progression.DONNEES.Count

        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#cccccc>")
        Insertion_HTML.Add("                 <td colspan=3>" & MSG(4015) & "</td>") 'PARTICIPANT

        For i As Integer = 0 To nb - 1
            ' Only the first 19 characters of _fichier are used, and of them the part after the
            ' last "\". That text is then read by position: year 1–4, month 6–7, day 9–10, time
            ' 12–19 with "_" turned into ":", giving day/month/year hh:mm:ss.
            Dim Fichier As String = Split(Mid(_CL_STAT_Import_Progression.DONNEES(i)._fichier, 1, 19), "\").Last

            Fichier = Mid(Fichier, 9, 2) & "/" & Mid(Fichier, 6, 2) & "/" & Mid(Fichier, 1, 4) & " " & Replace(Mid(Fichier, 12, 8), "_", ":")

            Insertion_HTML.Add("                 <td colspan=4>" & Fichier & "</td>") 'PARTICIPANT
        Next

        Insertion_HTML.Add("                 <td colspan=4><b>Aujourd'hui</b></td>") 'PARTICIPANT
        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td colspan=2><B>" & MSG(4017) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4018) & "</B></td>") 'Participant

        ' Runs to nb inclusive: one header group per imported entry plus today's, matching the
        ' body cells.
        For i As Integer = 0 To nb
            Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & "><B>" & MSG(4041) & "</B></td>") 'PROGRESSION
            Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & "><B>" & MSG(20700) & "</B></td>") 'PROGRESSION
            Insertion_HTML.Add("                 <td colspan=2 " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & "><B>" & MSG(4023) & " /" & PROFILS._PROFIL.NotationSur & "</B></td>") 'Note

        Next


        Insertion_HTML.Add("             </tr>")

        For Each ELEMENT_Actuel As _CL_STAT_GROUPE._CL_STAT_GROUPES_STR In STATISTIQUE_GROUPE.DONNEES
            Dim Etat_Numero As String = ""
            If ELEMENT_Actuel.Résultat Then
                Etat_Numero = "<div class=juste />"
            Else Etat_Numero = "<div class=faux />"
            End If

            Insertion_HTML.Add("             <tr id=result_groupe>")
            Insertion_HTML.Add("                 <td>" & Etat_Numero & "</td>")                                                   'ETAT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(ELEMENT_Actuel.Numero) & "</td>")                'NUMERO
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(ELEMENT_Actuel.NomAffiché) & "</td>")                         'LOGIN

            For i As Integer = 0 To nb - 1
                ' A participant missing from an entry gets dashes, which keeps the columns
                ' aligned.
                If _CL_STAT_Import_Progression.DONNEES(i)._liste_resultats_groupe.ContainsKey(ELEMENT_Actuel.Numero.ToString) Then
                    Dim ELEMENT_Precedent As _CL_STAT_GROUPE._CL_STAT_GROUPES_STR = _CL_STAT_Import_Progression.DONNEES(i)._liste_resultats_groupe(ELEMENT_Actuel.Numero.ToString)


                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & ELEMENT_Precedent.SommeTemps & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & "0" & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & ELEMENT_Precedent.Note(0) & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & "><div class=up /></td>")
                Else

                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & "-" & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & "-" & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & ">" & "-" & "</td>")
                    Insertion_HTML.Add("                 <td " & IIf(i Mod 2 = 0, " bgcolor=#eee", "") & "></td>")

                End If

            Next

            ' Today's values come from the current group statistics; shading uses nb, the same
            ' index as today's header group.
            Insertion_HTML.Add("                 <td " & IIf(nb Mod 2 = 0, " bgcolor=#eee", "") & ">" & Math.Round(ELEMENT_Actuel.SommeTemps, 2) & "s" & "</td>")
            Insertion_HTML.Add("                 <td " & IIf(nb Mod 2 = 0, " bgcolor=#eee", "") & ">" & "0" & "</td>")
            Insertion_HTML.Add("                 <td " & IIf(nb Mod 2 = 0, " bgcolor=#eee", "") & ">" & ELEMENT_Actuel.Note(0) & "</td>")
            Insertion_HTML.Add("                 <td " & IIf(nb Mod 2 = 0, " bgcolor=#eee", "") & "><div class=up /></td>")
            Insertion_HTML.Add("             </tr>")
        Next

        Insertion_HTML.Add("         </table>")
        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Writes the group results div: one row per entry of STATISTIQUE_GROUPE.DONNEES with correct
    ''' answers, points, note, total time and attempts, followed by the per-category table inside
    ''' the same div.
    ''' </summary>
    Private Sub _Ajouter_Tableau_RESULTAT_GROUPE(ByVal _id As Integer)
        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#cccccc>")
        Insertion_HTML.Add("                 <td colspan=4>" & MSG(4015) & "</td>") 'PARTICIPANT
        Insertion_HTML.Add("                 <td colspan=3>" & MSG(4024) & "</td>") 'Autour de la correction
        Insertion_HTML.Add("                 <td rowspan=2><B>" & MSG(4025) & "</B></td>") 'PROGRESSION
        Insertion_HTML.Add("                 <td rowspan=2><B>" & MSG(4026) & "</B></td>") 'Tentative
        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td colspan=2><B>" & MSG(4017) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4018) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4019) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4027) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4028) & "</B></td>") 'Participant
        Insertion_HTML.Add("                 <td><B>" & MSG(4023) & " /" & PROFILS._PROFIL.NotationSur & "</B></td>") 'Note
        Insertion_HTML.Add("             </tr>")

        For Each ELEMENT As _CL_STAT_GROUPE._CL_STAT_GROUPES_STR In STATISTIQUE_GROUPE.DONNEES
            Dim Etat_Numero As String = ""
            If ELEMENT.Résultat Then
                Etat_Numero = "<div class=juste />"
            Else Etat_Numero = "<div class=faux />"
            End If


            Insertion_HTML.Add("             <tr id=result_groupe>")
            Insertion_HTML.Add("                 <td>" & Etat_Numero & "</td>")                                                   'ETAT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(ELEMENT.Numero) & "</td>")                'NUMERO
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(ELEMENT.NomAffiché) & "</td>")                         'LOGIN
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(ELEMENT.NomComplet) & "</td>")                         'NOM PRENOM

            ' _Progress is called without an icon here, so it returns the text unchanged.
            Insertion_HTML.Add("                 <td>" & _Progress(ELEMENT.Justes(0) & " / " & ELEMENT.Justes(1)) & "</td>") 'Juste

            Dim _Progression As String = _Progress(ELEMENT.Points(0) & " / " & ELEMENT.Points(1))
            If PROFILS._PROFIL.OPTION_Mode_Pénalités Then
                If ELEMENT.Points_Pénalité(0) > 0 Then
                    _Progression = _Progression & " (" & "-" & ELEMENT.Points_Pénalité(0) & ")"
                End If
            End If
            Insertion_HTML.Add("                 <td>" & _Progression & "</td>") 'Point

            Insertion_HTML.Add("                 <td>" & _Progress(ELEMENT.Note(0) & " / " & ELEMENT.Note(1)) & "</td>") 'Note
            Dim Temps_Reponse As String = Math.Round(ELEMENT.SommeTemps, 2) & "s"
            ' A time that rounds to zero, such as 0.004 giving "0s", is shown as "-".
            If Trim(Temps_Reponse) = "0s" Then Temps_Reponse = "-"
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Temps_Reponse) & "</td>") 'Temps
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(ELEMENT.Tentatives) & "</td>") 'Tentative
            Insertion_HTML.Add("             </tr>")
        Next

        Insertion_HTML.Add("         </table>")
        Insertion_HTML.Add("	</br>")
        ' The category table is added before the div closes, so it shows under the same tab.
        _Ajouter_Tableau_RESULTAT_GROUPE_CATEGORIES(0)

        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Returns txt as is when no icon class is given; otherwise wraps it in a one-row table with a
    ''' div of class ico aligned right.
    ''' </summary>
    Public Function _Progress(ByVal txt As String,
                              Optional ByVal ico As String = "") As String

        If ico = "" Then Return txt
        Return " <table width=100%><tr>" &
               "<td>" & txt & "</td>" &
               "<td align=right><div class=" & ico & " /></td>" &
               "</tr></table>"

    End Function

    ''' <summary>
    ''' Per-question table. With notes hidden the four score columns and their headers are both left
    ''' out, so header and rows stay the same width; the state icon is then "faux" for every
    ''' question, since "juste" needs both Résultat and the notes option.
    ''' </summary>
    Private Sub _Ajouter_Tableau_RESULTAT_QUESTIONNAIRE(ByVal _id As Integer)
        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire

        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#cccccc>")
        Insertion_HTML.Add("                 <td colspan=4>" & MSG(4029) & "</td>") 'QUESTION
        If Affich_Note_Questionnaire Then Insertion_HTML.Add("                 <td colspan=4>" & MSG(4030) & "</td>") 'Juste
        Insertion_HTML.Add("                 <td colspan=2>" & MSG(4031) & "</td>") 'TEMPS MOYENS
        Insertion_HTML.Add("                 <td rowspan=2><B>" & MSG(4026) & "</B></td>") 'Tentative
        Insertion_HTML.Add("                 <td colspan=4>" & MSG(4032) & "</td>") 'SONDAGE
        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td colspan=2><B>" & MSG(4017) & "</B></td>") 'PARTICIPANT
        Insertion_HTML.Add("                 <td><B>" & MSG(4033) & "</B></td>") 'Point
        Insertion_HTML.Add("                 <td><B>" & MSG(4034) & "</B></td>") 'Etat
        If Affich_Note_Questionnaire Then
            Insertion_HTML.Add("                 <td><B>" & MSG(4035) & "</B></td>") 'Juste
            Insertion_HTML.Add("                 <td><B>" & MSG(4036) & "</B></td>") 'Faux
            Insertion_HTML.Add("                 <td><B>" & MSG(4037) & "</B></td>") 'Nul
            Insertion_HTML.Add("                 <td><B>" & MSG(4038) & "</B></td>") 'A RETRAVAILLER
        End If
        Insertion_HTML.Add("                 <td><B>" & MSG(4039) & "</B></td>") 'Rapide
        Insertion_HTML.Add("                 <td><B>" & MSG(4040) & "</B></td>") 'Moyenne
        Insertion_HTML.Add("                 <td><B>A</B></td>")
        Insertion_HTML.Add("                 <td><B>B</B></td>")
        Insertion_HTML.Add("                 <td><B>C</B></td>")
        Insertion_HTML.Add("                 <td><B>D</B></td>")
        Insertion_HTML.Add("             </tr>")

        For Each Element As _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR In STATISTIQUE_QUESTIONNAIRE.DONNEES
            ' The cle attribute carries the question Tag on each row.
            Insertion_HTML.Add("             <tr id=result_questionnaire cle=" & Element.Tag & ">")

            Dim Etat_Numero As String = ""
            If Element.Résultat And Affich_Note_Questionnaire Then
                Etat_Numero = "<div class=juste />"
            Else Etat_Numero = "<div class=faux />"
            End If

            Insertion_HTML.Add("                 <td>" & Etat_Numero & "</td>")                                                           'ETAT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Numero) & "</td>")                        'NUMERO
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Trim(UCase(Element.Categorie))) & "</td>")        'Categorie
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Element.Titre) & "</td>")                                      'TITRE
            If Affich_Note_Questionnaire Then
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Pourcentage_Réussite & "%") & "</td>") 'Pourcentage_Réussite
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Juste) & "</td>")                     'JUSTE
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Faux) & "</td>")                      'FAUX
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Nul) & "</td>")                       'NUL RAPIDE MOYENNE TENTATIVE
            End If
            Dim Temps_Reponse As String = Math.Round(Element.Rapide, 2) & "s"
            If Trim(Temps_Reponse) = "0s" Then Temps_Reponse = "-"
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Temps_Reponse) & "</td>") 'Temps
            Temps_Reponse = "-"
            ' The mean is shown only when Nb_Réponses is above zero; otherwise, or when it rounds
            ' to 0, the cell shows "-".
            If Element.Nb_Réponses > 0 Then Temps_Reponse = Math.Round(Element.Moyenne, 2) & "s"
            If Trim(Temps_Reponse) = "0s" Then Temps_Reponse = "-"
            Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Temps_Reponse) & "</td>") 'Temps
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Tentative) & "</td>")                     'PARTICIPANT
            Insertion_HTML.Add("                 <td align=middle >" & CL_Outils.get__SP(Element.Reponses(0)) & "</td>")                     'PARTICIPANT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Reponses(1)) & "</td>")                     'PARTICIPANT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Reponses(2)) & "</td>")                     'PARTICIPANT
            Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Element.Reponses(3)) & "</td>")                     'PARTICIPANT
            Insertion_HTML.Add("             </tr>")
        Next
        Insertion_HTML.Add("         </table>")
        Insertion_HTML.Add("	</br>")
        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Wraps every participant's individual block in one div; the empty file name makes each graph
    ''' be embedded inline.
    ''' </summary>
    Private Sub _Ajouter_Tableau_RESULTAT_INDIVIDUEL(ByVal _id As Integer, _fichier As String)
        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire

        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")

        For Each Participant As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR In STATISTIQUE_INDIVIDUEL.DONNEES
            _Ajouter_RESULTAT_INDIVIDUEL(Participant, "")
        Next

        Insertion_HTML.Add("	</br>")
        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Appends one participant's table: a header row with name, category states and note, a column
    ''' header row, then one row per question, the graph cell spanning the column header row and all
    ''' question rows. A participant with no questions adds nothing. It reports progress on the wait
    ''' form, so that form must be active.
    ''' </summary>
    Private Sub _Ajouter_RESULTAT_INDIVIDUEL(ByRef _p As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR, ByVal _fichierIndividu As String)
        Dim _NomFonction As String = New StackFrame().GetMethod().Name

        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire

        _Afficher_Message_Form_Patienter("Redaction du rapport ind. de " & _p.NomAffiché & " (" & _p.Numero & ")")

        If _p.ListeQuestions.Count > 0 Then
            Insertion_HTML.Add("         <table id=result_individuel width=100% BORDER=2 CELLPADDING=5>")

            Insertion_HTML.Add("             <tr BORDER ALIGN=left bgcolor=#cccccc>")
            Dim NB_COLONNE_ENTETE As Integer = 4
            Insertion_HTML.Add("                 <td colspan=" & NB_COLONNE_ENTETE & "><B>" & _p.Numero & ". " & UCase(_p.NomAffiché) & "(" & _p.NomComplet & ")</B></td>")
            ' Width 5 with notes and 3 without, matching the two score columns dropped from the
            ' rows below.
            Insertion_HTML.Add("                 <td colspan=" & IIf(Affich_Note_Questionnaire, 5, 3) & ">")
            Insertion_HTML.Add("                    <ul>")
            Dim Liste_metrics As New Dictionary(Of String, List(Of CL_MOTEUR2D._CL_DONNEES_GRAPHIQUE))
            For Each Categorie As KeyValuePair(Of String, _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE) In _p.ListeCategories
                ' An empty category key drops the "key - " prefix; the rate is shown only with
                ' notes.
                Insertion_HTML.Add("                        <li><B>" & IIf(Categorie.Key = "", "", Categorie.Key & " - ") & Categorie.Value.Description & " :</B> " & Categorie.Value.Etat & IIf(Affich_Note_Questionnaire, " ( " & Categorie.Value.Taux & "%)", "") & "</li>") 'PROGRESSION
            Next

            Insertion_HTML.Add("                    </ul>")
            Insertion_HTML.Add("                 </td>")

            Insertion_HTML.Add("                 <td  ALIGN=middle><B>" & MSG(4061) & "</B></td>") 'PROGRESSION

            ' A negative note is shown as 0 unless the profile allows negative values; the
            ' assignment is made on _p.Note(0) itself.
            If Not PROFILS._PROFIL.OPTION_Mode_Pénalités_ValeursNegatives And _p.Note(0) < 0 Then
                _p.Note(0) = 0
            End If

            ' The red border marks participants whose Résultat is True.
            Insertion_HTML.Add("                 <td ALIGN=middle " & IIf(_p.Résultat, " style=""border:4px solid red""", "") & "><B><h1>" & _p.Note(0) & " / " & _p.Note(1) & "</h1></B></td>") 'Note
            Insertion_HTML.Add("             </tr>")
            Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
            Insertion_HTML.Add("                 <td colspan=2><B>" & MSG(4017) & "</B></td>") 'QUESTION
            Insertion_HTML.Add("                 <td><B>" & MSG(4033) & "</B></td>") 'Point
            Insertion_HTML.Add("                 <td><B>" & MSG(4034) & "</B></td>") 'Etat
            If Affich_Note_Questionnaire Then
                Insertion_HTML.Add("                 <td><B>" & MSG(4028) & "</B></td>") 'Temps
                Insertion_HTML.Add("                 <td><B>" & MSG(4060) & "</B></td>") 'Correstion
            End If
            Insertion_HTML.Add("                 <td><B>" & MSG(4041) & "</B></td>") 'Temps
            Insertion_HTML.Add("                 <td><B>" & MSG(4042) & "</B></td>") 'Temps
            Insertion_HTML.Add("                 <td><B>" & MSG(4026) & "</B></td>") 'Tentative

            ' No file name: the graph goes through a temporary PNG and is embedded as base64, so
            ' the combined report needs no side files. The temp file is deleted first so that a
            ' participant without a graph cannot show the previous participant's image.
            If _fichierIndividu = "" Then
                Dim cheminGraphique_Html64 As String = Chemin_Temporaire & "html64.png"
                If IO.File.Exists(cheminGraphique_Html64) Then IO.File.Delete(cheminGraphique_Html64)

                If _p.Graphique IsNot Nothing Then
                    ' Written through a FileStream so that the path goes through the framework's file access.
                    Using _png As IO.Stream = IO.File.Create(cheminGraphique_Html64) : _p.Graphique.Save(_png, System.Drawing.Imaging.ImageFormat.Png) : End Using
                End If

                If IO.File.Exists(cheminGraphique_Html64) Then
                    ' A participant with 3 questions gets rowspan=4: the column header row plus
                    ' each question row.
                    Insertion_HTML.Add("                 <td colspan=2 rowspan=" & _p.ListeQuestions.Count + 1 & " align=middle bgcolor=#eeeeee><img width=100% src=""data:Image/png;base64," & CL_Outils.ConvertFileToBase64(cheminGraphique_Html64) & """/></td>") 'Tentative
                Else
                    Insertion_HTML.Add("                 <td colspan=2 rowspan=" & _p.ListeQuestions.Count + 1 & " align=middle>AUCUN</td>") 'Tentative
                End If
            Else
                ' Separate pages: the PNG is written beside the page only if no file of that name
                ' exists, so an earlier image is reused. A save failure, including a participant
                ' whose Graphique is Nothing, is logged and leads to the "AUCUN" cell.
                If Not IO.File.Exists(_fichierIndividu & ".png") Then
                    Try
                        Using _png As IO.Stream = IO.File.Create(_fichierIndividu & ".png") : _p.Graphique.Save(_png, System.Drawing.Imaging.ImageFormat.Png) : End Using
                    Catch ex As Exception
                        CL_Outils.LOGS_ADD(_NomFonction & "/!\ ERREUR /!\ " & ex.Message & " => " & _fichierIndividu, "")
                    End Try
                End If

                If IO.File.Exists(_fichierIndividu & ".png") Then
                    ' src is the same full path string used to write the file, not a name relative
                    ' to the page.
                    Insertion_HTML.Add("                 <td colspan=2 rowspan=" & _p.ListeQuestions.Count + 1 & " align=middle bgcolor=#eeeeee><img width=100% src=""" & _fichierIndividu & ".png""/></td>") 'Tentative
                Else
                    Insertion_HTML.Add("                 <td colspan=2 rowspan=" & _p.ListeQuestions.Count + 1 & " align=middle>AUCUN</td>") 'Tentative
                End If

            End If

            Insertion_HTML.Add("             </tr>")

            For Each Question As _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ In _p.ListeQuestions

                Dim ResultatTexte As String = "-"
                Dim Etat_Numero As String = ""
                ' Any other result value leaves "-" and no icon; with notes hidden both are
                ' emptied below.
                Select Case Question.Résultat
                    Case _RESULTAT_VOTE.Vrai
                        ResultatTexte = "Juste"
                        Etat_Numero = "<div class=juste />"
                    Case _RESULTAT_VOTE.Faux
                        ResultatTexte = "Faux"
                        Etat_Numero = "<div class=faux />"
                    Case _RESULTAT_VOTE.Sondage
                        ResultatTexte = "Sondage"
                        Etat_Numero = "<div class=sondage />"
                End Select
                If Not Affich_Note_Questionnaire Then
                    Etat_Numero = ""
                    ResultatTexte = ""
                End If

                Dim Temps_Reponse As String = Math.Round(Question.Temps, 2) & "s"
                If Trim(Temps_Reponse) = "0s" Then Temps_Reponse = "-"


                Insertion_HTML.Add("             <tr id=result_individuel cle=" & Question.Tag & ">")
                Insertion_HTML.Add("                 <td>" & Etat_Numero & "</td>")                                           'ETAT
                Insertion_HTML.Add("                 <td align=middle>" & Question.Numero & "</td>")                                         'NUMERO
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Trim(UCase(Question.Catégorie))) & "</td>")      'Categorie
                Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Question.Titre) & "</td>")                                    'Titre
                If Affich_Note_Questionnaire Then
                    ' A right answer scores Point; a wrong one shows minus its penalty in penalty
                    ' mode when that is above 0, so a penalty of 1 gives "-1"; otherwise "0".
                    Dim Score As String = "0"
                    If Question.Résultat = _RESULTAT_VOTE.Vrai Then
                        Score = Question.Point.ToString
                    Else
                        If PROFILS._PROFIL.OPTION_Mode_Pénalités And Question.PointPénalité > 0 Then
                            Score = "-" & Question.PointPénalité
                        End If
                    End If
                    Insertion_HTML.Add("                 <td align=middle>" & Score & "</td>")                                            'Point
                    Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(ResultatTexte) & "</td>")                'Etat
                End If
                Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(Temps_Reponse) & "</td>")                                     'Temps
                Insertion_HTML.Add("                 <td align=middle>" & CL_Outils.get__SP(Question.Reponse) & "</td>")                     'Reponse
                Insertion_HTML.Add("                 <td align=middle>" & Question.Tentative & "</td>")                                             'Tentative
                Insertion_HTML.Add("             </tr>")

            Next
            Insertion_HTML.Add("         </table>")
            Insertion_HTML.Add("         </BR></BR></BR>")

        End If
    End Sub

    ''' <summary>
    ''' Writes the question list div. With notes shown it begins with a summary of each category
    ''' that has linked questions: description, state thresholds, question count and points. Then
    ''' each item of the list gets its own table: plain text items one row, questions two rows with
    ''' the four answers, the correct one outlined in green only when notes are shown.
    ''' </summary>
    Private Sub _Ajouter_Tableau_LISTE_QUESTIONS(ByVal _id As Integer, Optional ByVal _SimpleListe As Boolean = False)
        Dim Affich_Note_Questionnaire As Boolean = PROFILS._PROFIL.OPTION_Note_Questionnaire

        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        If Affich_Note_Questionnaire Then
            Insertion_HTML.Add("    <center>")
            Insertion_HTML.Add("	  <table width=70% BORDER=2 CELLPADDING=5>")
            Insertion_HTML.Add("		<tr bgcolor=#cccccc>")
            Insertion_HTML.Add("			<td align=middle rowspan=2><B>" & MSG(4043) & "</B></td>") 'CATEGORIES
            Insertion_HTML.Add("			<td align=middle rowspan=2><B>" & MSG(4044) & "</B></td>") 'OBJECTIF FINAL
            Insertion_HTML.Add("			<td align=middle colspan=2><B>" & MSG(4045) & "</B></td>") 'RESULTAT FINAL
            Insertion_HTML.Add("		</tr>")
            Insertion_HTML.Add("		<tr bgcolor=#dddddd>")
            Insertion_HTML.Add("			<td align=middle>" & MSG(4046) & "</td>") 'NB QUESTIONS
            Insertion_HTML.Add("			<td align=middle>" & MSG(4047) & "</td>") 'NB POINTS
            Insertion_HTML.Add("		</tr>")
            For Each _categorie As KeyValuePair(Of String, CL_Categorie) In CL_Questionnaire.Liste_Categories
                ' Categories with no linked question are left out of the summary.
                If _CL_CATEGORIES._Nb_Questions_Liees(_categorie.Key) > 0 Then
                    Insertion_HTML.Add("		<tr>")
                    Insertion_HTML.Add("			<td align=middle><B><h1>" & CL_Outils.get__SP(_categorie.Key) & "</h1></B></td>") 'CATGEORIE
                    Insertion_HTML.Add("			<td align=left>")
                    Insertion_HTML.Add("				<B>" & CL_Outils.get__SP(_categorie.Value.Description) & "</B>")
                    Insertion_HTML.Add("				<UL>")
                    For Each _etat As String In CL_Questionnaire.Liste_Categories(_categorie.Key).Liste_Etats
                        ' Each state is split on "|*|" into a percentage and a label: "50|*|X"
                        ' gives "50%  -  X"; a value without the separator shows the same text on
                        ' both sides.
                        Insertion_HTML.Add("					<LI>" & Split(_etat, "|*|").First & "%  -  " & Split(_etat, "|*|").Last & "</LI>") 'CATGEORIE
                    Next
                    Insertion_HTML.Add("				</UL>")
                    Insertion_HTML.Add("			</td>") 'CATGEORIE
                    Insertion_HTML.Add("			<td align=middle><B><h2>" & CL_Outils.get__SP(_CL_CATEGORIES._Nb_Questions_Liees(_categorie.Key)) & "</h2><B></td>") 'NB QUESTIONS
                    Insertion_HTML.Add("			<td align=middle><B><h2>" & CL_Outils.get__SP(_CL_CATEGORIES._Nb_Points_Questions_Liees(_categorie.Key)) & "</h2></B></td>") 'NB POINTS
                    Insertion_HTML.Add("		</tr>")
                End If
            Next
            Insertion_HTML.Add("	    </table>")
            Insertion_HTML.Add("	</center>")
            Insertion_HTML.Add("	</br>")
            Insertion_HTML.Add("	</br>")
            Insertion_HTML.Add("	</br>")
            Insertion_HTML.Add("	</br>")
        End If


        ' QUESTIONS
        Dim LISTE_QUESTIONS As List(Of CL_QUIZ) = CL_Questionnaire.Liste_Questions_Seance
        If _SimpleListe Then LISTE_QUESTIONS = CL_Questionnaire.Liste_Questions
        ' Counts every item, text entries included, so the alternating shade follows position in
        ' the list.
        Dim index_wash As Integer = 0
        For Each Element As CL_QUIZ In LISTE_QUESTIONS
            index_wash = index_wash + 1
            ' Entries that are not questions show their text and any non-empty answer titles in
            ' one row, with no number and a thicker border.
            If Not Element.Est_Une_Question Then
                Insertion_HTML.Add("        <table width=100% BORDER=4 CELLPADDING=5>")
                Insertion_HTML.Add("             <tr BORDER ALIGN=left " & IIf(index_wash Mod 2 = 1, "bgcolor=#eeeeee", "bgcolor=#ffffff") & ">")
                Insertion_HTML.Add("                 <td align=middle><h1><b>" & "&nbsp;" & "</b></h1></td>")

                ' " #SAUT# " with its surrounding spaces becomes a line break in texts and
                ' answers.
                Insertion_HTML.Add("                 <td><B>" & CL_Outils.get__SP(Replace(Element.Question.Texte, " #SAUT# ", "</BR>")) & "</B></td>") 'Question
                Insertion_HTML.Add("				 <td align=middle><B>" & Replace(IIf(Trim(Element.Select_Reponse(0).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(0).Titre.Texte), " #SAUT# ", "</BR>") & Replace(IIf(Trim(Element.Select_Reponse(1).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(1).Titre.Texte), " #SAUT# ", "</BR>") & Replace(IIf(Trim(Element.Select_Reponse(2).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(2).Titre.Texte), " #SAUT# ", "</BR>") & Replace(IIf(Trim(Element.Select_Reponse(3).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(3).Titre.Texte), " #SAUT# ", "</BR>") & "</B></td>") 'QUESTION
                Insertion_HTML.Add("			 </tr>")

                Insertion_HTML.Add("	   </table>")
                Insertion_HTML.Add("	</br>")
            Else

                Insertion_HTML.Add("        <table width=100% BORDER=2 CELLPADDING=5>")
                Insertion_HTML.Add("             <tr BORDER ALIGN=left " & IIf(index_wash Mod 2 = 1, "bgcolor=#eeeeee", "bgcolor=#ffffff") & ">")
                Insertion_HTML.Add("                 <td rowspan=2 align=middle><h1><b>" & CL_Outils.get__SP(Element.Id) & "</b></h1></td>")

                Insertion_HTML.Add("                 <td rowspan=2 ><B>" & CL_Outils.get__SP(Replace(Element.Question.Texte, " #SAUT# ", "</BR>")) & "</B></td>") 'Question
                ' Points, and the penalty in penalty mode, appear only when notes are shown;
                ' otherwise a non-breaking space fills the cell.
                Insertion_HTML.Add("				 <td align=middle width=1%>" & IIf(Affich_Note_Questionnaire, "Point : " & Element.Point & IIf(PROFILS._PROFIL.OPTION_Mode_Pénalités, "</br>Pénalité : " & Element.Point_Penalité, ""), "&nbsp;") & "</td>") 'QUESTION
                Insertion_HTML.Add("				 <td align=middle" & IIf(Element.Select_BonneReponse = "A" And Affich_Note_Questionnaire, " style=""border:4px solid green""", "") & "><B>A. " & Replace(IIf(Trim(Element.Select_Reponse(0).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(0).Titre.Texte), " #SAUT# ", "</BR>") & "</B>" & Replace(IIf(Trim(Element.Select_Reponse(0).Description.Texte) = "", "", "</BR>" & Element.Select_Reponse(0).Description.Texte), " #SAUT# ", "</BR>") & "</td>") 'QUESTION
                Insertion_HTML.Add("				 <td align=middle" & IIf(Element.Select_BonneReponse = "B" And Affich_Note_Questionnaire, " style=""border:4px solid green""", "") & "><B>B. " & Replace(IIf(Trim(Element.Select_Reponse(1).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(1).Titre.Texte), " #SAUT# ", "</BR>") & "</B>" & Replace(IIf(Trim(Element.Select_Reponse(1).Description.Texte) = "", "", "</BR>" & Element.Select_Reponse(1).Description.Texte), " #SAUT# ", "</BR>") & "</td>") 'QUESTION
                Insertion_HTML.Add("			 </tr>")
                ' The second row's shade follows Element.Id parity, while the first row's follows
                ' index_wash.
                Insertion_HTML.Add("             <tr BORDER ALIGN=left " & IIf(Element.Id Mod 2 = 1, "bgcolor=#eeeeee", "bgcolor=#ffffff") & ">")
                Insertion_HTML.Add("				 <td align=middle>Catégorie : <B>" & Element.Categorie & "</B></td>") 'QUESTION
                Insertion_HTML.Add("				 <td align=middle" & IIf(Element.Select_BonneReponse = "C" And Affich_Note_Questionnaire, " style=""border:4px solid green""", "") & "><B>C. " & Replace(IIf(Trim(Element.Select_Reponse(2).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(2).Titre.Texte), " #SAUT# ", "</BR>") & "</B>" & Replace(IIf(Trim(Element.Select_Reponse(2).Description.Texte) = "", "", "</BR>" & Element.Select_Reponse(2).Description.Texte), " #SAUT# ", "</BR>") & "</td>") 'QUESTION
                Insertion_HTML.Add("				 <td align=middle" & IIf(Element.Select_BonneReponse = "D" And Affich_Note_Questionnaire, " style=""border:4px solid green""", "") & "><B>D. " & Replace(IIf(Trim(Element.Select_Reponse(3).Titre.Texte) = "", "", "</BR>" & Element.Select_Reponse(3).Titre.Texte), " #SAUT# ", "</BR>") & "</B>" & Replace(IIf(Trim(Element.Select_Reponse(3).Description.Texte) = "", "", "</BR>" & Element.Select_Reponse(3).Description.Texte), " #SAUT# ", "</BR>") & "</td>") 'QUESTION
                Insertion_HTML.Add("            </tr>   ")
                Insertion_HTML.Add("	   </table>")
                Insertion_HTML.Add("	</br>")
            End If


        Next


        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Puts _txt in a one-cell heading table followed by two breaks; used above the participant
    ''' list.
    ''' </summary>
    Private Sub _Ajouter_Cadre_Titre(ByVal _txt As String)
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td ><h3>" & CL_Outils.get__SP(_txt) & "</h3></td>") 'PARTICIPANT
        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("	   </table>")
        Insertion_HTML.Add("	</br>")
        Insertion_HTML.Add("	</br>")
    End Sub

    ''' <summary>
    ''' Lists the group's participants in the order returned by _Retourner_Liste_Participants_Triee,
    ''' with the group name as heading. The credits column is left empty.
    ''' </summary>
    Private Sub Ajouter_Tableau_LISTE_PARTICIPANTS(ByVal _id As Integer)
        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("    </br>")
        _Ajouter_Cadre_Titre(_MOTEUR.SEANCE.GROUPE.Nom)
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td width=10% align=middle>" & MSG(4048) & "</td>") 'Telecommande
        Insertion_HTML.Add("                 <td width=20%><B>" & UCase(MSG(4018)) & "</B></td>") 'login
        Insertion_HTML.Add("                 <td width=20%><B>" & UCase(MSG(4019)) & "</B></td>") 'nom prenom
        Insertion_HTML.Add("                 <td width=50%><B>" & UCase(MSG(4049)) & "</B></td>") 'vos credits
        Insertion_HTML.Add("             </tr>")

        For Each PARTICIPANT As _CL_PARTICIPANT In CL_Groupe._Retourner_Liste_Participants_Triee
            ' A name containing _INCONNU_NOM, compared case-insensitively, is listed only when the
            ' participant is active, and then with a grey background; an inactive participant with
            ' any other name is still listed.
            If PARTICIPANT.Actif Or Not LCase(PARTICIPANT.Nom).Contains(LCase(_INCONNU_NOM)) Then
                Insertion_HTML.Add("             <tr " & IIf(LCase(PARTICIPANT.Nom).Contains(LCase(_INCONNU_NOM)), " bgcolor=#eeeeee", "") & ">")

                Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(PARTICIPANT.Numero_Telecommande) & "</td>")   'Telecommande
                Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(PARTICIPANT.Nom) & "</td>") 'login
                Insertion_HTML.Add("                 <td>" & CL_Outils.get__SP(PARTICIPANT.NomComplet) & "</td>") 'nom prenom
                Insertion_HTML.Add("                 <td></td>") 'vos credits
                Insertion_HTML.Add("             </tr>")
            End If
        Next

        Insertion_HTML.Add("	   </table>")
        Insertion_HTML.Add("	</br>")
        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Summarises the profile in four columns: question options, answer and correction options, a
    ''' column of two empty items, and the special modes. Texts with %%1 get the option's number, so
    ''' a forced time of 30 puts 30 into MSG(4202).
    ''' </summary>
    Private Sub _Ajouter_Tableau_LISTE_PARAMETRES(ByVal _id As Integer)
        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("         <table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("                 <td bgcolor=#dddddd width=25%>" & MSG(4050) & "</td>")
        Insertion_HTML.Add("                 <td bgcolor=#cccccc width=25%>" & MSG(4051) & "</td>")
        Insertion_HTML.Add("                 <td bgcolor=#dddddd width=25%>" & MSG(4052) & "</td>")
        Insertion_HTML.Add("                 <td bgcolor=#cccccc width=25%>" & MSG(4053) & "</td>")
        Insertion_HTML.Add("             </tr>")

        Insertion_HTML.Add("             <tr BORDER ALIGN=""middle"">")

        With PROFILS._PROFIL
            Insertion_HTML.Add("                 <td>")
            Insertion_HTML.Add("                     <ul>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Questions_Temps, MSG(4200), MSG(4201))) & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Questions_Temps_Forcer > 0, Replace(MSG(4202), "%%1", .OPTION_Questions_Temps_Forcer), MSG(4203))) & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Note_Questionnaire, MSG(4204), MSG(4205))) & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Obligation_Votes, MSG(4206), MSG(4207))) & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Melanger_Questionnaire, MSG(4208), MSG(4209))) & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Annulation_Votes, Replace(MSG(4210), "%%1", .OPTION_Annulation_Votes_NbTentatives), MSG(4211))) & "</li>")
            Insertion_HTML.Add("                     </ul>")
            Insertion_HTML.Add("                 </td>")

            Insertion_HTML.Add("                 <td>")

            Insertion_HTML.Add("                     <ul>")
            ' The answer timing entries appear only when correction is enabled; otherwise a single
            ' MSG(4222) entry stands in their place.
            If .OPTION_Reponses_Correction <> _CL_PROFIL.Moment_Reponse.Desactiver Then
                Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Reponses_Temps, MSG(4212), MSG(4213))) & "</li>")
                Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Reponses_Temps_Forcer > 0, Replace(MSG(4214), "%%1", .OPTION_Reponses_Temps_Forcer), MSG(4215))) & "</li>")
                ' Only the two listed moments add an entry; any other value adds none.
                Select Case .OPTION_Reponses_Correction
                    Case _CL_PROFIL.Moment_Reponse.Apres_Question
                        Insertion_HTML.Add("                         <li>" & MSG(4216) & "</li>")
                    Case _CL_PROFIL.Moment_Reponse.Fin_Seance
                        Insertion_HTML.Add("                         <li>" & MSG(4217) & "</li>")
                End Select

                Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Reponses_Afficher_Vitesses, MSG(4218), MSG(4219))) & "</li>")
                Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP(IIf(.OPTION_Reponses_Afficher_NbVotes, MSG(4220), MSG(4221))) & "</li>")
            Else
                Insertion_HTML.Add("                         <li>" & MSG(4222) & "</li>")
            End If

            ' Outside the correction If, so it is shown whatever the correction setting.
            If PROFILS._PROFIL.OPTION_Reponses_Melanger Then Insertion_HTML.Add("                         <li>" & MSG(4231) & "</li>")
            Insertion_HTML.Add("                     </ul>")

            Insertion_HTML.Add("                 </td>")

            Insertion_HTML.Add("                 <td>")

            Insertion_HTML.Add("                     <ul>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP("") & "</li>")
            Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP("") & "</li>")
            Insertion_HTML.Add("                     </ul>")
            Insertion_HTML.Add("                 </td>")
            Insertion_HTML.Add("                 <td>")

            Insertion_HTML.Add("                     <ul>")
            If PROFILS._PROFIL.OPTION_Mode_MortSubite Then Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP("Mode SURVIVAL activé.") & "</li>")
            If PROFILS._PROFIL.OPTION_Mode_Pénalités Then Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP("Les pénalités sont activées.") & "</li>")
            If PROFILS._PROFIL.OPTION_Mode_Pénalités_ValeursNegatives Then Insertion_HTML.Add("                         <li>" & CL_Outils.get__SP("Les notes négatives sont autorisées.") & "</li>")
            Insertion_HTML.Add("                     </ul>")
            Insertion_HTML.Add("                 </td>")

        End With


        Insertion_HTML.Add("             </tr>")
        Insertion_HTML.Add("	   </table>")
        Insertion_HTML.Add("	</br>")

        Insertion_HTML.Add("</div>")

    End Sub

    ''' <summary>
    ''' Lists the session, group, questionnaire and profile files with folder and name, then the
    ''' report itself from Dernier_Fichier_Rapport.
    ''' </summary>
    Private Sub _Ajouter_Tableau_LISTE_FICHIERS(ByVal _id As Integer)
        Insertion_HTML.Add("<div id=""content_" & Trim(_id.ToString) & """ class=""content"">")
        Insertion_HTML.Add("</br>")
        Insertion_HTML.Add("<table width=100% BORDER=2 CELLPADDING=5>")
        Insertion_HTML.Add("				<tr BORDER ALIGN=""middle"" bgcolor=#dddddd>")
        Insertion_HTML.Add("					<td width=20%><b>" & MSG(4223) & "</b></td>") 'Type de fichier
        Insertion_HTML.Add("					<td width=80%><b>" & MSG(4224) & "</b></td>") 'Chemin
        Insertion_HTML.Add("					<td width=80%><b>" & MSG(4225) & "</b></td>") 'fichier
        Insertion_HTML.Add("				</tr>")
        Insertion_HTML.Add("				<tr><td>" & MSG(4226) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Seance_Chemin) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Seance_NomFichier) & "</td></tr>") 'Type de fichier
        Insertion_HTML.Add("				<tr><td>" & MSG(4227) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Groupe_Chemin) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Groupe_NomFichier) & "</td></tr>") 'Type de fichier
        Insertion_HTML.Add("				<tr><td>" & MSG(4228) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Questionnaire_Chemin) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Questionnaire_NomFichier) & "</td></tr>") 'Type de fichier
        Insertion_HTML.Add("				<tr><td>" & MSG(4229) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Profil_Chemin) & "</td><td>" & CL_Outils.get__SP(CL_Variables.Profil_NomFichier) & "</td></tr>") 'Type de fichier
        ' The report path is cut at its last "\": "C:\R\s.html" gives folder "C:\R\" and name
        ' "s.html".
        Insertion_HTML.Add("				<tr><td>" & MSG(4230) & "</td><td>" & CL_Outils.get__SP(Left(Dernier_Fichier_Rapport, InStrRev(Dernier_Fichier_Rapport, "\"))) & "</td><td>" & CL_Outils.get__SP(Split(Dernier_Fichier_Rapport, "\").Last) & "</td></tr>") 'Type de fichier
        Insertion_HTML.Add("			</table>")
        Insertion_HTML.Add("</div>")

    End Sub

#End Region

End Class
