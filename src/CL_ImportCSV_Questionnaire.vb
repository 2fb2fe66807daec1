''' <summary>
''' Turns the rows of an imported CSV grid into quiz questions for a four-step import wizard and
''' appends the chosen ones to the shared questionnaire. Initialisation_Configuration_Colonnes lists
''' the field codes a user can map to columns. Traitement_Donnees then reads every row of the
''' attribution list, builds one CL_QUIZ per row in Liste_Questions and one preview row whose Tag is
''' that question's index. Generer copies the preview check marks back through those Tags and calls
''' Creation_Questions_Selectionnees, which applies theme styling, resolves categories and adds the
''' questions to CL_Questionnaire.Liste_Questions. Traitement_Donnees must run before Generer so
''' that the Tags and the list stay aligned.
''' </summary>
Public Class CL_ImportCSV_Questionnaire
    Implements _IIMPORTCSV
    ''' <summary>
    ''' Holds one question per attribution row, in preview order, including rows shown in red, so a
    ''' preview row's Tag is always a valid index here after a full pass.
    ''' </summary>
    Public Property Liste_Questions As List(Of CL_QUIZ)
    Dim FORM As FormImportCSV
    Dim MOTEUR As CL_MOTEUR
    ''' <summary>
    ''' The wizard form and engine are kept for later calls, and the working list starts empty so
    ''' Vider_Liste_Elements and Traitement_Donnees can clear it safely.
    ''' </summary>
    Public Sub New(ByRef f As FormImportCSV, ByRef m As CL_MOTEUR)
        FORM = f
        MOTEUR = m
        Liste_Questions = New List(Of CL_QUIZ)
    End Sub
    ''' <summary>
    ''' A comma-separated list of field codes, passed to Charger_Parametres and to
    ''' Coche_Colonnes_Selectionnees when the field list is built.
    ''' </summary>
    Public Property champsSelect As String = "CA,Q,RAT,RBT,RCT,RDT,BR,MCU" Implements _IIMPORTCSV.champsSelect


    ''' <summary>
    ''' Each of the four settings methods delegates to CL_ImportCSV_Fct with the Questionnaires
    ''' import kind, so the form and kind are the only inputs it gets from this class.
    ''' </summary>
    Public Sub Enregistrer_Parametres() Implements _IIMPORTCSV.Enregistrer_Parametres
        CL_ImportCSV_Fct.FCT_Enregistrer_Parametres(FORM, FormImportCSV.ENUM_IMPORTCSV.Questionnaires)
    End Sub
    Public Sub Charger_Parametres() Implements _IIMPORTCSV.Charger_Parametres
        CL_ImportCSV_Fct.FCT_Charger_Parametres(FORM, FormImportCSV.ENUM_IMPORTCSV.Questionnaires, champsSelect)
    End Sub
    Public Sub Enregistrer_Attributions() Implements _IIMPORTCSV.Enregistrer_Attributions
        CL_ImportCSV_Fct.FCT_Enregistrer_Attributions(FORM, FormImportCSV.ENUM_IMPORTCSV.Questionnaires)
    End Sub
    Public Sub Charger_Attributions() Implements _IIMPORTCSV.Charger_Attributions
        CL_ImportCSV_Fct.FCT_Charger_Attributions(FORM, FormImportCSV.ENUM_IMPORTCSV.Questionnaires)
    End Sub

    Public Property MESS_Etape1 As String = "[ ETAPE 1 / 4 ]    Chargez un fichier CSV et faites des retouches de dernières minutes avec double-clic sur une cellule." Implements _IIMPORTCSV.MESS_Etape1
    Public Property MESS_Etape2 As String = "[ ETAPE 2 / 4 ]    Sélectionnez les champs qui seront utilisés dans votre fichier." Implements _IIMPORTCSV.MESS_Etape2
    Public Property MESS_Etape3 As String = "[ ETAPE 3 / 4 ]    Faites correspondre chaque champs à chaque colonne de votre fichier." Implements _IIMPORTCSV.MESS_Etape3
    Public Property MESS_Etape4 As String = "[ ETAPE 4 / 4 ]    Vérifiez et générez le questionnaire." Implements _IIMPORTCSV.MESS_Etape4
    Public Property MESS_Aucun_Resultat As String = "Aucune question n'a été trouvée." Implements _IIMPORTCSV.MESS_Aucun_Resultat
    Public Property MESS_Titre_ImportCSV As String = "Importer Questionnaire" Implements _IIMPORTCSV.MESS_Titre_ImportCSV
    Public Property MESS_Bouton_Generer As String = "&Générer le Questionnaire" Implements _IIMPORTCSV.MESS_Bouton_Generer
    ''' <summary>
    ''' Reads the preview list live, so 12 rows with 10 ticked gives "10 selectionnées sur 12
    ''' questions traitées."
    ''' </summary>
    Public ReadOnly Property MESS_Selection As String Implements _IIMPORTCSV.MESS_Selection
        Get
            With FORM.Obj_Liste_Donnees_Triees
                If .Items.Count > 0 Then
                    Return .CheckedIndices.Count & " selectionnées sur " & .Items.Count & " questions traitées."
                Else
                    Return "aucune question"
                End If
            End With
        End Get

    End Property
    ''' <summary>
    ''' Text is the 1-based row number and Tag the 0-based index into Liste_Questions, so the third
    ''' row reads "Question 3 : 2".
    ''' </summary>
    Public ReadOnly Property MESS_Element_Selection As String Implements _IIMPORTCSV.MESS_Element_Selection
        Get
            With FORM.Obj_Liste_Donnees_Triees
                If .SelectedItems.Count = 0 Then Return "..."
                Return "Question " & .SelectedItems(0).Text & " : " & .SelectedItems(0).Tag.ToString
            End With
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the grouped list of mappable fields from scratch. The first argument of each
    ''' NouvelleColonne is the code that the Select Case in Traitement_Donnees matches against a
    ''' combobox Name.
    ''' </summary>
    Public Sub Initialisation_Configuration_Colonnes() Implements _IIMPORTCSV.Initialisation_Configuration_Colonnes
        Dim g As ListViewGroup = Nothing
        With FORM.Obj_Liste_Champs_Possible
            With .Groups
                .Clear()
                .Add("Question", "Question")
                .Add("Correction", "Correction")
                ' Three groups are created, but items below are only placed in the "Question" and
                ' "Réponses" groups.
                .Add("Réponses", "Réponses")
            End With

            With .Items
                .Clear()
                ' g is reassigned before each block, so every item added after it lands in that
                ' group until the next reassignment.
                g = CL_ImportCSV_Fct.GROUPE(FORM.Obj_Liste_Champs_Possible, "Question")
                .Add(CL_ImportCSV_Fct.NouvelleColonne("CA", "Catégorie", 30, "Catégorie", "Categorie qui permet d'affiner l'annotation ( Syntaxe : Index - Description ).", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("Q", "Question", 200, "Question", "Texte de la question (255 caractères)", , g, Drawing.Color.Beige))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("M", "Modèle", 30, "Modele de la question", "Différente présentation 0,1,2,3,4", , g))

                .Add(CL_ImportCSV_Fct.NouvelleColonne("IAP", "Image AP", 70, "Image d'arrière plan", "Image en arrière plan sous la question.", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("TQ", "Durée Q.", 30, "Temps Question", "Temps en seconde pour répondre *(uniq. boitier vote)", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("PTS", "Pts+", 30, "Points", "Point attribué en cas de succès à la question", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("PEN", "Pts-", 30, "Pénalités", "Pénalité attribué en cas d'echec à la question", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("MU", "Média", 70, "Média Url/Fichier", "Nom du fichier, ou url du média.", , g))

                .Add(CL_ImportCSV_Fct.NouvelleColonne("MPD", "Média Dep.", 30, "Média Position Départ", "Position de départ de lecture en seconde (12) ou (00:12).", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("MPF", "Média Fin", 30, "Média Position Fin", "Position de fin de lecture en seconde (20) ou (00:20).", , g))

                ' From here on every item goes into "Réponses", including the correction media and
                ' source fields.
                g = CL_ImportCSV_Fct.GROUPE(FORM.Obj_Liste_Champs_Possible, "Réponses")
                .Add(CL_ImportCSV_Fct.NouvelleColonne("TR", "Durée R.", 30, "Temps Réponse", "Temps en seconde de correction *(uniq. boitier vote)", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RAT", "Titre A", 100, "Réponse A - Titre", "Texte de la réponse A", , g, Drawing.Color.Beige))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RAD", "Desc. A", 50, "Réponse A - Description", "Sous texte de la réponse A", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RAI", "Image. A", 30, "Réponse A - Image", "Vignette sur la réponse A", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RBT", "Titre B", 100, "Réponse B - Titre", "Texte de la réponse B", , g, Drawing.Color.Beige))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RBD", "Desc. B", 50, "Réponse B - Description", "Sous texte de la réponse B", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RBI", "Image. B", 30, "Réponse B - Image", "Vignette sur la réponse B", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RCT", "Titre C", 100, "Réponse C - Titre", "Texte de la réponse C", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RCD", "Desc. C", 50, "Réponse C - Description", "Sous texte de la réponse C", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RCI", "Image. C", 30, "Réponse C - Image", "Vignette sur la réponse C", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RDT", "Titre D", 100, "Réponse D - Titre", "Texte de la réponse D", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RDD", "Desc. D", 50, "Réponse D - Description", "Sous texte de la réponse D", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("RDI", "Image. D", 30, "Réponse D - Image", "Vignette sur la réponse D", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("BR", "Bonne R.", 30, "Bonne Réponse", "Bonne réponse : A, B, C, D", , g, Drawing.Color.Beige))

                .Add(CL_ImportCSV_Fct.NouvelleColonne("MCU", "Média Corr", 50, "Média Correction Url", "Nom du fichier, ou url du média de correction.", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("MCD", "Média C. Dep", 30, "Média Correction Position Départ", "Position de départ de lecture en seconde (12) ou (00:12).", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("MCF", "Média C. Fin", 30, "Média Correction Position Fin", "Position de fin de lecture en seconde (20) ou (00:20).", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("ST", "Source Titre", 50, "Intitulé de l'information", "Titre sur l'objet d'information", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("SC", "Source Contenu", 70, "Contenu de l'information", "Information (512 caractères)", , g))
                .Add(CL_ImportCSV_Fct.NouvelleColonne("SU", "Source URL", 50, "URL de l'information", "Url de la pièce jointe à l'information", , g))

            End With
        End With

        ' Saved parameters are loaded only after the items exist, then the fields named in
        ' champsSelect are ticked.
        Charger_Parametres()
        CL_ImportCSV_Fct.Coche_Colonnes_Selectionnees(FORM, champsSelect)

    End Sub

    Public Sub Vider_Liste_Elements() Implements _IIMPORTCSV.Vider_Liste_Elements
        Liste_Questions.Clear()
    End Sub

    'Fonction de Traitement principal des donnees
    'Qui parcours chaques lignes du fichier importé,
    'décompose chaque information
    Public Sub Traitement_Donnees() Implements _IIMPORTCSV.Traitement_Donnees
        ' Any exception, such as a non-numeric column mapping or an oversized number, ends the
        ' pass with a message. The list and preview may then be partly filled, and the step 4
        ' buttons keep their previous state.
        Try

            ' Clearing first makes Items.Count + 1 count from 1 for each new row.
            FORM.Obj_Liste_Donnees_Triees.Items.Clear()
            'Titres des colonnes

            With FORM.Obj_Liste_Donnees_Triees.Columns
                .Clear()
                ' The "#" column holds the row number. Each mapped combobox then adds one column,
                ' in the same order the value loop below adds subitems, so values line up with
                ' headers.
                .Add("#", 40)
                For Each sel As ComboBox In FORM.OBJ_Zt_Champs
                    If sel.Text <> "" Then
                        ' The Tag is expected as "title|*|width", e.g. "Question|*|200" gives a
                        ' column titled Question, 200 wide.
                        Dim tag() As String = Split(sel.Tag.ToString, "|*|")
                        .Add(tag(0), CInt(tag(1)))
                    End If
                Next
            End With


            'Obtient la liste des attributions valideés
            Liste_Questions.Clear()

            Dim validation As Boolean = False
            Dim noLigne, nbCelAttribution As Integer
            noLigne = 0
            ' The number of mapped fields, used later to tell whether a row supplied every mapped
            ' cell.
            nbCelAttribution = 0
            'Compte les attributions
            For Each sel As ComboBox In FORM.OBJ_Zt_Champs
                If Trim(sel.Text) <> "" Then
                    nbCelAttribution = nbCelAttribution + 1
                End If
            Next


            ' Every attribution row gives exactly one question and one preview row, even when
            ' incomplete, which keeps preview Tags and Liste_Questions indices identical.
            For Each item As ListViewItem In FORM.Obj_Liste_Donnees_Attribution.Items

                Dim nouvelElement As New CL_QUIZ
                ' The theme question is cloned so each imported question gets its own instance to
                ' edit.
                nouvelElement.Question = CL_MOTEUR2D._VAR2_THEME_QUESTION.Clone
                nouvelElement.Checked = True
                Dim nouvelleLigne As ListViewItem = New ListViewItem
                With nouvelleLigne
                    .Text = FORM.Obj_Liste_Donnees_Triees.Items.Count + 1

                    For Each nomemplacement As ComboBox In FORM.OBJ_Zt_Champs
                        ' A mapping such as "#3" becomes "3" and reads subitem 3 of the source
                        ' row. Text that is not an integer after removing "#" throws in CInt and
                        ' aborts the pass.
                        Dim emplacement As String = Trim(Replace(nomemplacement.Text, "#", ""))
                        If emplacement <> "" Then
                            ' A mapped column beyond the end of a short row is skipped. No subitem
                            ' is added, so the row fails the count check below.
                            If CInt(emplacement) < item.SubItems.Count Then
                                'Récupère la valeur
                                Dim valeur As String = Trim(item.SubItems(CInt(emplacement)).Text)

                                ' The combobox Name is the field code. A name with no matching
                                ' Case still has its value added to the preview.
                                Select Case nomemplacement.Name
                                    Case "CA" : nouvelElement.Categorie = valeur
                                    Case "Q" : nouvelElement.Question.Texte = valeur
                                    ' IsNumeric also accepts decimals, which CInt rounds to even,
                                    ' so "2.5" gives 2. A value too large for Integer throws and
                                    ' aborts the pass.
                                    ' A value outside the range of the theme arrays leaves the default.
                                    Case "M" : If IsNumeric(valeur) AndAlso CInt(valeur) >= 0 AndAlso CInt(valeur) < CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE.Count() AndAlso CInt(valeur) < CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION.Count() Then nouvelElement.Modele = CInt(valeur)
                                    Case "IAP" : nouvelElement.Slide_Fichier.NomFichier = valeur
                                    Case "TQ" : If IsNumeric(valeur) Then nouvelElement.Temps_Limite = CInt(valeur)
                                    Case "PTS" : If IsNumeric(valeur) Then nouvelElement.Point = CInt(valeur)
                                    Case "PEN" : If IsNumeric(valeur) Then nouvelElement.Point_Penalité = CInt(valeur)
                                    Case "MU" : nouvelElement.Media.Fichier = valeur

                                    ' A value with a colon, such as "00:12", goes to setDebut. A
                                    ' plain number such as "12" sets Debut to 12. Anything else
                                    ' leaves the default.
                                    Case "MPD" : If valeur.Contains(":") Then nouvelElement.Media.setDebut(valeur) Else If IsNumeric(valeur) Then nouvelElement.Media.Debut = CInt(valeur)
                                    Case "MPF" : If valeur.Contains(":") Then nouvelElement.Media.setFin(valeur) Else If IsNumeric(valeur) Then nouvelElement.Media.Fin = CInt(valeur)
                                    ' As with TQ, PTS and PEN, non-numeric text is ignored rather
                                    ' than reported.
                                    Case "TR" : If IsNumeric(valeur) Then nouvelElement.Temps_Correction = CInt(valeur)

                                    ' Codes A to D map to Reponses indices 0 to 3. Titles and
                                    ' descriptions are only text here; their styling is replaced
                                    ' in Creation_Questions_Selectionnees.
                                    Case "RAT" : nouvelElement.Reponses(0).Titre.Texte = valeur
                                    Case "RAD" : nouvelElement.Reponses(0).Description.Texte = valeur
                                    Case "RAI" : nouvelElement.Reponses(0).Image.NomFichier = valeur

                                    Case "RBT" : nouvelElement.Reponses(1).Titre.Texte = valeur
                                    Case "RBD" : nouvelElement.Reponses(1).Description.Texte = valeur
                                    Case "RBI" : nouvelElement.Reponses(1).Image.NomFichier = valeur

                                    Case "RCT" : nouvelElement.Reponses(2).Titre.Texte = valeur
                                    Case "RCD" : nouvelElement.Reponses(2).Description.Texte = valeur
                                    Case "RCI" : nouvelElement.Reponses(2).Image.NomFichier = valeur

                                    Case "RDT" : nouvelElement.Reponses(3).Titre.Texte = valeur
                                    Case "RDD" : nouvelElement.Reponses(3).Description.Texte = valeur
                                    Case "RDI" : nouvelElement.Reponses(3).Image.NomFichier = valeur

                                    ' Only the first character is kept, so "b) Paris" stores "b".
                                    ' It is upper-cased at generation time.
                                    Case "BR" : If valeur.Length > 0 Then nouvelElement.BonneReponse = Mid(valeur, 1, 1)

                                    Case "MCU" : nouvelElement.Media_Correction.Fichier = valeur
                                    ' Correction media timings follow the same colon-or-number
                                    ' rule as the question media.
                                    Case "MCD" : If valeur.Contains(":") Then nouvelElement.Media_Correction.setDebut(valeur) Else If IsNumeric(valeur) Then nouvelElement.Media_Correction.Debut = CInt(valeur)
                                    Case "MCF" : If valeur.Contains(":") Then nouvelElement.Media_Correction.setFin(valeur) Else If IsNumeric(valeur) Then nouvelElement.Media_Correction.Fin = CInt(valeur)

                                    ' The three source fields fill CorrectionSource with no length
                                    ' or format check here.
                                    Case "ST" : nouvelElement.CorrectionSource.Titre = valeur
                                    Case "SC" : nouvelElement.CorrectionSource.Contenu = valeur
                                    Case "SU" : nouvelElement.CorrectionSource.Url = valeur
                                End Select

                                .SubItems.Add(valeur)
                            End If
                        End If
                    Next

                    'Ligne possedant autant de colonnes toutes valides
                    If (nbCelAttribution + 1) <> .SubItems.Count Then
                        ' SubItems includes the row's own text, so a full row has nbCelAttribution
                        ' + 1 entries. With 5 mapped fields, a row that yields only 4 values has 5
                        ' entries and is shown red and unticked.
                        .BackColor = Drawing.Color.Red
                        .ForeColor = Drawing.Color.White
                        .Checked = False
                    Else
                        .BackColor = Drawing.Color.White
                        .ForeColor = Drawing.Color.Black
                        .Checked = True
                    End If

                    ' Generer uses this index to find the matching question in Liste_Questions.
                    .Tag = noLigne
                    FORM.Obj_Liste_Donnees_Triees.Items.Add(nouvelleLigne)
                    Liste_Questions.Add(nouvelElement)
                    noLigne += 1
                End With
            Next
            ' Step 4 and the selection box are enabled only when the whole pass finishes without
            ' an exception.
            FORM.Obj_Bt_Etape4_Suivant.Enabled = True
            FORM.Obj_Coche_Selection.Enabled = True

        Catch ex As Exception
            MsgBox("L'application a rencontré une erreur lors du traitement des questions CSV." & vbLf &
                    "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try
    End Sub

    'Fonction Global pour la génération de questionnaire à partir d'une liste
    Public Function Generer(ByRef liste As ListView) As Boolean Implements _IIMPORTCSV.Generer
        ' The prompt appears only when the questionnaire already has questions. Yes resets it
        ' through Nouveau_Questionnaire; No or Cancel returns False with nothing changed. When it
        ' is empty, questions are appended without asking.
        If CL_Questionnaire.Liste_Questions.Count > 0 Then
            If (MsgBox("Attention, vous êtes sur le point de créer un nouveau questionnaire. " & vbLf &
                      "Si un questionnaire est en cours, il sera détruit. " & vbLf &
                      "Etes vous sùr de vouloir continuer ?", MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes) Then
                MOTEUR.SEANCE.Nouveau_Questionnaire()
            Else
                Return False
            End If
        End If

        ' Every flag is cleared first so that only rows ticked in liste count, whatever was set
        ' during Traitement_Donnees.
        For Each question As CL_QUIZ In Liste_Questions
            question.Checked = False
        Next
        For Each item As ListViewItem In liste.Items
            If item.Checked Then
                ' The Tag must be an index from the same Traitement_Donnees pass; a list from
                ' another pass could point past the end of Liste_Questions.
                Dim numQuestion As Integer = CInt(item.Tag)
                Liste_Questions(numQuestion).Checked = True
            End If
        Next
        Creation_Questions_Selectionnees()
        MsgBox("Votre questionnaire contient à présent " & CL_Questionnaire.Liste_Questions.Count & " questions.", MsgBoxStyle.Information, "Import CSV")
        ' Returns True whenever the shared questionnaire ends non-empty, even if no new question
        ' was selected.
        If CL_Questionnaire.Liste_Questions.Count > 0 Then Return True Else Return False
    End Function

    'Iniste les slides qui sont checkés
    Private Sub Creation_Questions_Selectionnees()
        'Creation de chaques questions
        For Each ques As CL_QUIZ In Liste_Questions
            ' If any trimmed answer title is longer than 15 characters, Modele is forced to 1,
            ' overriding the M column. For example, a 19-character title switches the question to
            ' model 1.
            If ques.Checked Then
                'Initialisation du modele
                If Trim(ques.Reponses(0).Titre.Texte).Length > 15 Or Trim(ques.Reponses(1).Titre.Texte).Length > 15 Or Trim(ques.Reponses(2).Titre.Texte).Length > 15 Or Trim(ques.Reponses(3).Titre.Texte).Length > 15 Then ques.Modele = 1
                'chargement des contenus prepredefinis
                For r As Integer = 0 To 3
                    ' Texts are saved before the theme clones replace Titre and Description, then
                    ' written back, so only the styling comes from the theme.
                    Dim _Titre As String = ques.Reponses(r).Titre.Texte
                    Dim _Description As String = ques.Reponses(r).Description.Texte
                    ' ques.Modele indexes the theme arrays. Traitement_Donnees keeps only M column
                    ' values within their range. Generer has no handler around this call.
                    ques.Reponses(r).Titre = CL_MOTEUR2D._VAR2_THEME_REPONSES_TITRE(ques.Modele).Clone 'Graphique
                    ques.Reponses(r).Titre.Texte = _Titre 'Texte
                    ques.Reponses(r).Description = CL_MOTEUR2D._VAR2_THEME_REPONSES_DESCRIPTION(ques.Modele).Clone 'Graphique
                    ques.Reponses(r).Description.Texte = _Description 'Texte
                Next
                'Verifie si la categorie est deja presente, sinon la cree
                Dim _categorie_id As String
                Dim _categorie_titre As String
                ' A question with no category is filed under "A".
                If ques.Categorie = "" Then
                    ques.Categorie = "A"
                End If
                _categorie_id = ques.Categorie
                _categorie_titre = ""
                ' "2 - Histoire" gives id "2" and title "Histoire". With more dashes, "1 - A - B"
                ' gives id "1" and title "B", since only the first and last parts are kept.
                If ques.Categorie.Contains("-") Then
                    _categorie_id = Trim(Split(ques.Categorie, "-").First)
                    _categorie_titre = Trim(Split(ques.Categorie, "-").Last)
                    ques.Categorie = _categorie_id
                End If
                ' A category is created only the first time its id appears, so a later question
                ' with the same id but a different title does not change the title.
                If Not CL_Questionnaire.Liste_Categories.ContainsKey(_categorie_id) Then
                    'Si categorie pas connu alors je cree
                    CL_Questionnaire.Liste_Categories.Add(_categorie_id, New CL_Categorie(MOTEUR, _categorie_id, _categorie_titre))
                    'Je créer directement sa liste de points
                    With CL_Questionnaire.Liste_Categories(_categorie_id)
                        ' Each new category gets three states whose prefixes 000, 050 and 075 come
                        ' before language messages 7201 to 7203, joined by the same "|*|"
                        ' separator used elsewhere in the import.
                        .Liste_Etats.Add("000|*|" & CL_LANGUAGE.MSG(7201))
                        .Liste_Etats.Add("050|*|" & CL_LANGUAGE.MSG(7202))
                        .Liste_Etats.Add("075|*|" & CL_LANGUAGE.MSG(7203))
                    End With
                End If

                ' Normalises the stored answer, so " b" becomes "B".
                ques.BonneReponse = Trim(UCase(ques.BonneReponse))

                'J'importe dans le questionnaire vrai
                CL_Questionnaire.Liste_Questions.Add(ques)

            End If

        Next
    End Sub
End Class
