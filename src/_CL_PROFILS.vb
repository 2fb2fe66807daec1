' Loads, saves and edits the points profile that is stored as an XML file. The dialog methods fill
' the shared Profil_Chemin and Profil_NomFichier, then hand off to _Charger_Fichier or
' _Enregistrer_Fichier, which use XmlSerializer to read into or write from _PROFIL. Both paths
' also update the recent-profile list, the engine's recent menu and the INI file.
' _Mise_A_Jour_Formulaire copies CL_SEANCE.PROFILS._PROFIL into the FormProfil controls, and
' _Mise_A_Jour_Variables copies the controls back into that same object. So the form pair acts on
' this instance's data only when this instance is the session's PROFILS.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization


''' <summary>
''' _PROFIL is replaced by a new object on each successful load, so any reference taken before a
''' load keeps pointing at the old profile.
''' </summary>
Public Class _CL_PROFILS
    Private _MOTEUR As CL_MOTEUR
    Public _PROFIL As _CL_PROFIL

    Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
        ' Starts with a default profile, so _PROFIL has a value before any file is loaded.
        _PROFIL = New _CL_PROFIL(_MOTEUR)
    End Sub

    ''' <summary>
    ''' Charger le profil spécifié par parcours
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub _Charger_Parcourir()
        Dim _DialogProfil As New OpenFileDialog

        _DialogProfil.Title = MSG(6400) '==>     "Sélectionner un profil"
        ' The filter is built as description, "|*", then the extension text, which gives the usual
        ' "label|*.ext" pair.
        _DialogProfil.Filter = MSG(6401) + "|*" + MSG(6402) '==>            "Profils de points|*.profil.xml"
        ' Needed so a double extension such as ".profil.xml" is matched as a whole, and not only
        ' its last part.
        _DialogProfil.SupportMultiDottedExtensions = True
        _DialogProfil.InitialDirectory = Profil_Chemin
        ' On cancel the shared path and name keep their previous values.
        If _DialogProfil.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' File name and folder, the folder with its trailing separator. For example,
        ' "C:\P\a.profil.xml" gives "a.profil.xml" and "C:\P\".
        Profil_NomFichier = Path.GetFileName(_DialogProfil.FileName)
        Profil_Chemin = Path.GetDirectoryName(_DialogProfil.FileName) & Path.DirectorySeparatorChar
        ' Called with no argument, so the file is read from the globals just set, and the recent
        ' list and INI last-profile entry are updated.
        _Charger_Fichier()
    End Sub

    ''' <summary>
    ''' Charger le profil spécifié par le paramètre fichier
    ''' </summary>
    ''' <param name="_fichier"></param>
    ''' <remarks></remarks>
    Public Sub _Charger_Fichier(Optional ByVal _fichier As String = "")
        ' Ajout is True only when the caller passes an explicit path. In that case a missing file
        ' returns silently, and the recent list, log and last-profile INI entry are left alone.
        Dim Ajout As Boolean = True


        If _fichier = "" Then
            _fichier = Profil_Chemin + Profil_NomFichier
            Ajout = False
        End If
        '
        If File.Exists(_fichier) = False And Ajout = False Then
            ' The globals are cleared so that a later empty-argument call does not retry the same
            ' missing path.
            MsgBox(Replace(MSG(6403), "%%1", _fichier), MsgBoxStyle.Exclamation, MSG(6404)) '==>              "Le profil '%%1' spécifié n'existe pas"   '==>                "Erreur de chargement"
            Profil_Chemin = ""
            Profil_NomFichier = ""
            Exit Sub
        ElseIf File.Exists(_fichier) = False Then
            Exit Sub
        End If

        If Ajout = False Then
            If Trim(Profil_Chemin + Profil_NomFichier) <> "" Then
                ' The path is added to the recent list before the XML is read, so it is listed
                ' even if deserialisation then throws.
                Liste_Profil_Recents.Add(_fichier)
                _MOTEUR.Liste_Recents_Update()
            End If
        End If

        '
        'on charge le fichier XML
        '
        Using monstream As Stream = File.OpenRead(_fichier)
        Dim ser_obj As New XmlSerializer(GetType(_CL_PROFIL))
        Dim _Parametres As New XmlReaderSettings
        ' The reader refuses any DTD and resolves no external resources while the profile XML is
        ' parsed.
        _Parametres.DtdProcessing = DtdProcessing.Prohibit
        _Parametres.XmlResolver = Nothing

        ' If the XML does not match _CL_PROFIL, Deserialize throws before the assignment. _PROFIL
        ' keeps its old value and the exception leaves this method uncaught, after Using has
        ' closed the stream.
        _PROFIL = DirectCast(ser_obj.Deserialize(XmlReader.Create(monstream, _Parametres)), _CL_PROFIL)

        End Using

        '
        If Ajout = False Then
            LOGS_ADD("Chargement Profil : " + Profil_Chemin + Profil_NomFichier, "")
            ' The INI entry is written only in the dialog/global case, but the INI file is saved
            ' in both cases.
            CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil", Profil_Chemin + Profil_NomFichier)
        End If
        '
        CL_INI.ENREGISTRER()
    End Sub

    ''' <summary>
    ''' Enregistrer le profil courant dans le fichier qui est choisi via la boite de dialogue
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub _Enregistrer_Parcourir()
        Dim _DialogProfil As New SaveFileDialog

        '
        _DialogProfil.Title = MSG(6405) '==>     "Enregistrer un profil"
        _DialogProfil.Filter = MSG(6401) + "|*" + MSG(6402) '==>            "Profils de points|*.profil.xml"
        ' Cancel leaves the globals and the existing file untouched.
        If _DialogProfil.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Profil_NomFichier = Path.GetFileName(_DialogProfil.FileName)
        Profil_Chemin = Path.GetDirectoryName(_DialogProfil.FileName) & Path.DirectorySeparatorChar
        '
        CL_INI.ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Profil", Profil_Chemin + Profil_NomFichier)
        ' The recent list is updated before anything is written, so the name is listed even if the
        ' save below fails.
        If Trim(Profil_Chemin + Profil_NomFichier) <> "" Then
            Liste_Profil_Recents.Add(Profil_Chemin + Profil_NomFichier)
            _MOTEUR.Liste_Recents_Update()
        End If
        '
        '
        Dim _Fichier_Old As String
        '
        _Fichier_Old = Replace(Profil_Chemin + Profil_NomFichier, MSG(6402), MSG(6402) + ".old", Compare:=CompareMethod.Text)
        ' The previous backup is removed first, because Rename raises an error when the target
        ' name already exists.
        If File.Exists(_Fichier_Old) = True Then
            File.Delete(_Fichier_Old)
        End If
        '
        If File.Exists(Profil_Chemin + Profil_NomFichier) = True Then
            ' The current file is kept as the .old backup before File.Create below truncates the
            ' path. For example, with extension ".profil.xml", "a.profil.xml" becomes
            ' "a.profil.xml.old". The match is case-insensitive.
            Rename(Profil_Chemin + Profil_NomFichier, _Fichier_Old)
        End If
        '
        _Enregistrer_Fichier(Profil_Chemin + Profil_NomFichier, True)
    End Sub

    ''' <summary>
    ''' Enregistrer le profil courant dans le fichier spécifié par le paramètre fichier
    ''' </summary>
    ''' <param name="_Fichier"></param>
    ''' <param name="_msgbox"></param>
    ''' <remarks></remarks>
    Public Sub _Enregistrer_Fichier(ByVal _Fichier As String, ByVal _msgbox As Boolean)
        ' A failure is shown and logged, as for a group, and the INI file is not saved.
        Try
            ' File.Create truncates an existing file, and Using closes it before the message and
            ' the INI save.
            Using fs As FileStream = File.Create(_Fichier)

            Dim serialiser As New XmlSerializer(GetType(_CL_PROFIL))

            ' Writes this instance's _PROFIL, whatever the form methods were last applied to.
            serialiser.Serialize(fs, _PROFIL)
            End Using

            Debug.Print("[ XML ] Enregistrement PROFIL")

            '
            If _msgbox = True Then
                ' The message shows the shared Profil_Chemin, not the folder of the _Fichier
                ' argument.
                MsgBox(MSG(6406) + Profil_Chemin, MsgBoxStyle.Information, MSG(6407))
            End If
            '
            CL_INI.ENREGISTRER()
            '
        Catch ex As Exception
            MsgBox(MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("Erreur : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Mettre à jour tous les contrôles de l'interface graphique avec le contenu du profil
    ''' </summary>
    ''' <param name="_FORM"></param>
    ''' <remarks></remarks>
    Public Sub _Mise_A_Jour_Formulaire(ByRef _FORM As FormProfil)
        '
        Dim f_profil As _CL_PROFIL = CL_SEANCE.PROFILS._PROFIL
        '
        'Onglet Questions
        _FORM.Obj_Profil_Questions_CompteARebours.Checked = f_profil.OPTION_Questions_Temps
        ' A non-numeric stored value is replaced in the profile itself, so opening the form can
        ' change the profile even if it is never saved.
        If IsNumeric(f_profil.OPTION_Questions_Temps_Forcer) = False Then
            f_profil.OPTION_Questions_Temps_Forcer = 0
        End If
        _FORM.Obj_Profil_Questions_CompteARebours_Temps.Text = f_profil.OPTION_Questions_Temps_Forcer
        _FORM.Obj_Profil_Questions_Notees.Checked = f_profil.OPTION_Note_Questionnaire
        _FORM.Obj_Profil_Questions_Melanger.Checked = f_profil.OPTION_Melanger_Questionnaire
        _FORM.Obj_Profil_Questions_ObligerVotes.Checked = f_profil.OPTION_Obligation_Votes
        _FORM.Obj_Profil_Questions_AnnulationVotes.Checked = f_profil.OPTION_Annulation_Votes
        ' Two attempts is the default used here and in _Mise_A_Jour_Variables.
        If IsNumeric(f_profil.OPTION_Annulation_Votes_NbTentatives) = False Then
            f_profil.OPTION_Annulation_Votes_NbTentatives = 2
        End If
        _FORM.Obj_Profil_Questions_AnnulationVotes_Tentatives.Text = f_profil.OPTION_Annulation_Votes_NbTentatives
        '
        'Onglet Réponses
        _FORM.Obj_Profil_Reponses_Correction.Checked = Not (f_profil.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Desactiver)
        If _FORM.Obj_Profil_Reponses_Correction.Checked = True Then
            Select Case f_profil.OPTION_Reponses_Correction
                Case _CL_PROFIL.Moment_Reponse.Apres_Question : _FORM.Obj_Profil_Reponses_Correction_Apres_Question.Checked = True
                Case _CL_PROFIL.Moment_Reponse.Fin_Seance : _FORM.Obj_Profil_Reponses_Correction_A_La_Fin.Checked = True
            End Select
        End If
        _FORM.Obj_Profil_Reponses_Melanger.Checked = CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger
        _FORM.Obj_Profil_Reponses_ChoixParticipants.Checked = CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Choix
        _FORM.Obj_Profil_Reponses_CompteARebours.Checked = f_profil.OPTION_Reponses_Temps
        If IsNumeric(f_profil.OPTION_Reponses_Temps_Forcer) = False Then
            f_profil.OPTION_Reponses_Temps_Forcer = 0
        End If
        _FORM.Obj_Profil_Reponses_CompteARebours_Temps.Text = f_profil.OPTION_Reponses_Temps_Forcer
        _FORM.Obj_Profil_Reponses_VitesseQuiz.Checked = f_profil.OPTION_Reponses_Afficher_Vitesses
        _FORM.Obj_Profil_Reponses_Afficher_VotesQuiz.Checked = f_profil.OPTION_Reponses_Afficher_NbVotes
        _FORM.Obj_Profil_Reponses_ModeSondage.Checked = f_profil.OPTION_ModeForceSondage
        '
        'Onglet Résultats
        _FORM.Obj_Profil_Resultats_ExporterAutomatiquement.Checked = f_profil.OPTION_Resultats_ExportAuto
        _FORM.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Checked = f_profil.OPTION_Multiples_Resultats_ExportAuto
        _FORM.Obj_Profil_Resultats_AfficherTableauScores.Checked = f_profil.OPTION_Resultats_AfficherTableauxScores
        _FORM.Obj_Profil_Resultats_MasquerNom.Checked = f_profil.OPTION_Resultats_Masquer_Nom_TableauxScores
        '
        'OPTION_Resultats_Triés_Par_Numéro
        _FORM.Obj_Statistiques_Coche_Numero.Checked = f_profil.OPTION_Resultats_Triés_Par_Numéro
        ' The two sort boxes are always set as opposites, and only the Numero box is read back
        ' when saving.
        _FORM.Obj_Statistiques_Coche_Score.Checked = Not f_profil.OPTION_Resultats_Triés_Par_Numéro


        'OPTION_Mode_MortSubite
        _FORM.Obj_Mode_MortSubite.Checked = f_profil.OPTION_Mode_MortSubite
        ' Unlike the timers above, these values get no numeric check on display; the check happens
        ' only when they are read back.
        _FORM.Obj_Mode_MortSubite_Chances.Text = f_profil.OPTION_Mode_MortSubite_Nb_Chances.ToString
        _FORM.Obj_Mode_MortSubite_Delais.Text = f_profil.OPTION_Mode_MortSubite_Temps_Affichage.ToString
        '
        'OPTION_Mode_Pénalités
        _FORM.Obj_Mode_Penalités_Coche_Activer.Checked = f_profil.OPTION_Mode_Pénalités
        _FORM.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Checked = f_profil.OPTION_Mode_Pénalités_ValeursNegatives
        '
        'onglet modèle
        _FORM.Obj_Modele_Liste.Items.Clear()
        ' Any error while listing templates is swallowed, which can leave the list empty or
        ' partial.
        Try
            If Directory.Exists(Chemin_Application + "Modeles\") Then
                ' The pattern can also match folders whose names end that way, since
                ' GetFileSystemEntries returns both files and folders.
                For Each _Profil_ As String In Directory.GetFileSystemEntries(Chemin_Application + "Modeles\", "*.profil.xml")
                    Dim _Titre As String = Path.GetFileName(_Profil_)
                    ' Replace is case-sensitive here, so "Base.profil.xml" shows as "Base", while
                    ' "Base.PROFIL.XML" keeps its suffix.
                    _Titre = Replace(_Titre, ".profil.xml", "")
                    '
                    _FORM.Obj_Modele_Liste.Items.Add(_Titre)
                Next
            End If
        Catch ex As Exception
        End Try
        '
        f_profil = Nothing
        '
    End Sub

    ''' <summary>
    ''' mettre à jour le contenu du profil avec les valeurs affichées dans les commandes du formulaire
    ''' </summary>
    ''' <param name="_FORM"></param>
    ''' <remarks></remarks>
    Public Sub _Mise_A_Jour_Variables(ByRef _FORM As FormProfil)
        '
        Dim f_profil As _CL_PROFIL = CL_SEANCE.PROFILS._PROFIL
        '
        'Onglet Questions
        f_profil.OPTION_Questions_Temps = _FORM.Obj_Profil_Questions_CompteARebours.Checked
        ' Invalid text is rewritten in the control as well, so the form shows the value actually
        ' stored.
        If IsNumeric(_FORM.Obj_Profil_Questions_CompteARebours_Temps.Text) = False Then
            _FORM.Obj_Profil_Questions_CompteARebours_Temps.Text = "0"
        End If
        f_profil.OPTION_Questions_Temps_Forcer = _FORM.Obj_Profil_Questions_CompteARebours_Temps.Text
        f_profil.OPTION_Note_Questionnaire = _FORM.Obj_Profil_Questions_Notees.Checked
        f_profil.OPTION_Melanger_Questionnaire = _FORM.Obj_Profil_Questions_Melanger.Checked
        f_profil.OPTION_Obligation_Votes = _FORM.Obj_Profil_Questions_ObligerVotes.Checked
        f_profil.OPTION_Annulation_Votes = _FORM.Obj_Profil_Questions_AnnulationVotes.Checked
        ' The fallback of 2 matches the default used when the form is filled.
        If IsNumeric(_FORM.Obj_Profil_Questions_AnnulationVotes_Tentatives.Text) = False Then
            _FORM.Obj_Profil_Questions_AnnulationVotes_Tentatives.Text = "2"
        End If
        f_profil.OPTION_Annulation_Votes_NbTentatives = _FORM.Obj_Profil_Questions_AnnulationVotes_Tentatives.Text
        '
        'Onglet Réponses
        If _FORM.Obj_Profil_Reponses_Correction.Checked = True Then
            ' Apres_Question is the fallback when no radio is checked. Because Fin_Seance is
            ' tested last, it wins if both radios are checked.
            f_profil.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Apres_Question
            If _FORM.Obj_Profil_Reponses_Correction_Apres_Question.Checked = True Then
                f_profil.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Apres_Question
            End If
            If _FORM.Obj_Profil_Reponses_Correction_A_La_Fin.Checked = True Then
                f_profil.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Fin_Seance
            End If
        Else
            f_profil.OPTION_Reponses_Correction = _CL_PROFIL.Moment_Reponse.Desactiver
        End If
        CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Melanger = _FORM.Obj_Profil_Reponses_Melanger.Checked
        CL_SEANCE.PROFILS._PROFIL.OPTION_Reponses_Afficher_Choix = _FORM.Obj_Profil_Reponses_ChoixParticipants.Checked
        f_profil.OPTION_Reponses_Temps = _FORM.Obj_Profil_Reponses_CompteARebours.Checked
        If IsNumeric(_FORM.Obj_Profil_Reponses_CompteARebours_Temps.Text) = False Then
            _FORM.Obj_Profil_Reponses_CompteARebours_Temps.Text = "0"
        End If
        f_profil.OPTION_Reponses_Temps_Forcer = _FORM.Obj_Profil_Reponses_CompteARebours_Temps.Text
        f_profil.OPTION_Reponses_Afficher_Vitesses = _FORM.Obj_Profil_Reponses_VitesseQuiz.Checked
        f_profil.OPTION_Reponses_Afficher_NbVotes = _FORM.Obj_Profil_Reponses_Afficher_VotesQuiz.Checked
        f_profil.OPTION_ModeForceSondage = _FORM.Obj_Profil_Reponses_ModeSondage.Checked
        '
        Debug.Print("SONDAGE : " & _FORM.Obj_Profil_Reponses_ModeSondage.Checked)
        '
        'Onglet Résultats
        f_profil.OPTION_Resultats_ExportAuto = _FORM.Obj_Profil_Resultats_ExporterAutomatiquement.Checked
        f_profil.OPTION_Multiples_Resultats_ExportAuto = _FORM.Obj_Profil_Resultats_ExporterAutomatiquement_SousRapport.Checked
        f_profil.OPTION_Resultats_AfficherTableauxScores = _FORM.Obj_Profil_Resultats_AfficherTableauScores.Checked
        f_profil.OPTION_Resultats_Masquer_Nom_TableauxScores = _FORM.Obj_Profil_Resultats_MasquerNom.Checked
        '
        'OPTION_Resultats_Triés_Par_Numéro
        f_profil.OPTION_Resultats_Triés_Par_Numéro = _FORM.Obj_Statistiques_Coche_Numero.Checked
        '
        'OPTION_Mode_MortSubite
        f_profil.OPTION_Mode_MortSubite = _FORM.Obj_Mode_MortSubite.Checked
        ' Zero chances is the fallback for invalid text.
        If IsNumeric(_FORM.Obj_Mode_MortSubite_Chances.Text) = False Then
            _FORM.Obj_Mode_MortSubite_Chances.Text = "0"
        End If
        f_profil.OPTION_Mode_MortSubite_Nb_Chances = _FORM.Obj_Mode_MortSubite_Chances.Text
        If IsNumeric(_FORM.Obj_Mode_MortSubite_Delais.Text) = False Then
            ' A display delay of 5 is the fallback for invalid text.
            _FORM.Obj_Mode_MortSubite_Delais.Text = "5"
        End If
        f_profil.OPTION_Mode_MortSubite_Temps_Affichage = _FORM.Obj_Mode_MortSubite_Delais.Text
        '
        'OPTION_Mode_Pénalités
        f_profil.OPTION_Mode_Pénalités = _FORM.Obj_Mode_Penalités_Coche_Activer.Checked
        ' These settings are copied as booleans only; no numeric values are involved here.
        f_profil.OPTION_Mode_Pénalités_ValeursNegatives = _FORM.Obj_Mode_Penalités_Coche_Autoriser_ValeursNegatives.Checked
        '
        f_profil = Nothing
    End Sub

End Class
