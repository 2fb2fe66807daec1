' Keeps the shared list of participants, each tied to a remote number, and loads it from and saves
' it to a line-based tagged text file. Loading feeds each trimmed, non-empty line that does not
' start with "#" to a parser whose fields carry state from one line to the next. It then pads the
' list with placeholder participants for every remote number that is missing, up to the configured
' maximum. Saving writes only participants whose name does not contain the placeholder name, so
' placeholders never reach the file. Vote totals, vote resets and the all-voted check walk the
' same list, and a CSV import turns semicolon-separated lines into list view items.
Imports System.IO
Public Class CL_Groupe
    Private _MOTEUR As CL_MOTEUR

    '-----------------------------
    '[ liste de la classe CL_PARTICIPANT ]
    '-----------------------------
    Public Shared Liste_Participants As List(Of _CL_PARTICIPANT)
    ''' <summary>
    ''' Shared flag that starts True and is set back to True after each successful load.
    ''' </summary>
    Public Shared Property Mouvement_Participants As Boolean = True


    ''' <summary>
    ''' The participant list is Shared, so building any CL_Groupe replaces it with an empty list and
    ''' drops whatever participants were there.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR)
        _MOTEUR = _m
        Nom = CL_LANGUAGE.MSG(6000)
        _INCONNU_NOM = CL_LANGUAGE.MSG(1000)
        _INCONNU_DESCRIPTION = CL_LANGUAGE.MSG(1001)
        Liste_Participants = New List(Of _CL_PARTICIPANT)

    End Sub
    '----------------------------------------------
    '   # PROPRIETES DU GROUPE (classe moteur)
    '----------------------------------------------
    'retourne le nombre de participants (CONTROLEPAR = particpant)
    Public ReadOnly Property Nombre_Participants() As Integer
        Get
            ' Counts only participants that are both active and controlled as Participant.
            ' Inactive remotes and those with any other control mode are left out.
            Dim _c As Integer = 0
            For Each P As _CL_PARTICIPANT In Liste_Participants
                If P.ControléPar = ENUM_CONTROLEPAR.Participant And P.Actif = True Then
                    _c += 1
                End If
            Next
            Return _c
        End Get
    End Property

    'retourne le nombre de participants enregistrés
    Public Shared ReadOnly Property Nombre_Participants_Enregistrés() As Integer
        Get
            ' A participant counts as registered when its name does not contain the placeholder
            ' name, compared case-insensitively. This is the same test the save uses, so the count
            ' matches the number of remotes written to the file.
            Dim _c As Integer = 0
            For Each P As _CL_PARTICIPANT In Liste_Participants
                If Not LCase(P.Nom).Contains(LCase(_INCONNU_NOM)) Then
                    _c += 1
                End If
            Next
            Return _c
        End Get
    End Property

    '----------------------------------------------
    '   # METHODES DU GROUPE (classe MOTEUR)
    '----------------------------------------------
    Public Shared ReadOnly Property Trouver_Participant_ID(ByVal _id As Integer) As _CL_PARTICIPANT
        Get
            ' Linear search that returns the first participant with this remote number. If no
            ' participant has it, the result is Nothing.
            For Each Me_P In Liste_Participants
                If Me_P.Numero_Telecommande = _id Then
                    Return Me_P
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Default property, so the group can be indexed by remote number. For example, if remote 5
    ''' sits at list position 2, indexing with 5 returns 2. An unknown number returns -1.
    ''' </summary>
    Default Public ReadOnly Property Trouver_IDListe_Participant_ID(ByVal _id As Integer) As Integer
        Get
            Dim _i As Integer = 0
            For _i = 0 To Liste_Participants.Count - 1
                If Liste_Participants(_i).Numero_Telecommande = _id Then Return _i
            Next
            Return -1
        End Get
    End Property

    '----------------------------
    '[ NOM ] (string)
    Private var_Nom As String = ""
    '----------------------------
    Public Property Nom As String
        Get
            Return var_Nom
        End Get
        Set(value As String)
            ' Every ";" in the group name is stored as ":". This also applies to a name read from
            ' a file.
            value = Replace(value, ";", ":")
            var_Nom = value
        End Set
    End Property

    '------------------------------
    '[ Date de création (string) ]
    '------------------------------
    Public Property DateCreation As String = Date.Now

    ''' <summary>
    ''' Retourne les résultats des votes du groupe 
    ''' </summary>
    ''' <param name="_catActif">Indique s'il faut trier par catégorie</param>
    ''' <param name="_catId">Précise l'id de la catégorie</param>
    Public Function _Resultat_Votes(Optional ByVal _catActif As Boolean = False, Optional ByVal _catId As String = "") As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes
        ' Adds up the answers of active participants only. When _catActif is False, the Or lets
        ' every answer through. Otherwise, only answers whose category matches _catId after
        ' trimming and upper-casing are counted.
        Dim _resultat As _CL_PARTICIPANT._CL_Sommes_Resultats_Votes = New _CL_PARTICIPANT._CL_Sommes_Resultats_Votes
        With _resultat
            For Each _p As _CL_PARTICIPANT In Liste_Participants
                If _p.Actif Then
                    For Each _qv In _p.Liste_Reponses
                        If Not _catActif Or Trim(UCase(_catId)) = Trim(UCase(_qv.Value.Categorie)) Then
                            ' Answers marked Sondage add nothing to scores, maxima or the answer
                            ' count. Their attempts and time are still added below.
                            If _qv.Value.Résultat <> _RESULTAT_VOTE.Sondage Then
                                If _qv.Value.Résultat = _RESULTAT_VOTE.Vrai Then
                                    ' Reponse_La_Plus_Rapide uses 0 to mean "not set yet". For
                                    ' example, correct answers taking 4 and then 2 give 4, then 2.
                                    ' A correct answer with time 0 stores 0, so the next correct
                                    ' time replaces it.
                                    .NbReponsesJuste += 1
                                    'si temps de réponse la plus rapide ayant répondu juste
                                    If _resultat.Reponse_La_Plus_Rapide = 0 Or _resultat.Reponse_La_Plus_Rapide > _qv.Value.Temps Then _resultat.Reponse_La_Plus_Rapide = _qv.Value.Temps
                                    .Points_Score += _qv.Value.Point
                                ElseIf _qv.Value.Résultat = _RESULTAT_VOTE.Faux Then
                                    .Points_Pénalités += _qv.Value.PointPénalité
                                End If
                                ' Maxima grow for every scored answer, whether right, wrong or
                                ' with any other result. For example, one right answer worth 3
                                ' with penalty 1 and one wrong answer worth 2 with penalty 1 give
                                ' Points_Score 3, Points_Pénalités 1, Points_Max 5 and
                                ' Pénalités_Max 2.
                                .Points_Max += _qv.Value.Point
                                .Pénalités_Max += _qv.Value.PointPénalité
                                .NbReponses += 1
                            End If
                            ' Attempts and time are added for every answer in the chosen category,
                            ' Sondage included.
                            .NbTentatives += _qv.Value.Nb_Tentatives
                            .TempsReponseTotal += _qv.Value.Temps
                        End If
                    Next
                End If
            Next
        End With
        Return _resultat
    End Function

    Public Sub _Enregistrer_Votes()
        For Each p In Liste_Participants
            If p.Actif Then
                p._Enregistrer_Vote()
            End If
        Next
    End Sub

    Public Shared Sub _Reinitialisation_Votes()
        ' Creates the list if it is Nothing, so this shared reset can run before any group has
        ' been constructed.
        If Liste_Participants Is Nothing Then Liste_Participants = New List(Of _CL_PARTICIPANT)
        For Each p In Liste_Participants
            p.Liste_Reponses.Clear()
        Next
    End Sub

    Public ReadOnly Property _Est_Ce_Que_Tout_Le_Monde_A_Voté As Boolean
        Get
            Dim _rep As Boolean = True
            Dim _compteur As Integer = 0
            For Each _p In Liste_Participants
                If _p.Actif Then
                    _compteur += 1
                    If Not _p.DejaVoté Then _rep = False
                End If
            Next
            ' With no active participant the loop never clears _rep, so this forces False.
            ' "Everyone voted" needs at least one active voter.
            If _compteur = 0 Then _rep = False
            Return _rep
        End Get
    End Property
    '------------------------------------------------------------
    '           CHARGE LE GROUPE (with FileDialogBox)
    '------------------------------------------------------------
    Private Property _Fichier_Correct As Boolean = False    'contrôle que le fichier GROUPE est correct
    Public Sub _Charger_Parcourir()
        Dim ouverture As New OpenFileDialog
        With ouverture
            .Title = CL_LANGUAGE.MSG(6006)
            .Filter = CL_LANGUAGE.MSG(6002) & "|*" & CL_LANGUAGE.MSG(6003)
            .SupportMultiDottedExtensions = True
            .InitialDirectory = Groupe_Chemin
            ' Cancelling the dialog leaves the current group path and participants unchanged.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Groupe_NomFichier = Path.GetFileName(.FileName)
            ' The path keeps its trailing separator because path and name are always concatenated.
            Groupe_Chemin = Path.GetDirectoryName(.FileName) & Path.DirectorySeparatorChar
            LOGS_ADD("Chargement Groupe : " & Groupe_Chemin & Groupe_NomFichier)
            Charger_Fichier()
        End With
    End Sub

    Public Sub Charger_Fichier()
        ' A missing file clears the stored path and name, so that a later save or load does not
        ' reuse them.
        If Not File.Exists(Groupe_Chemin & Groupe_NomFichier) Then
            MsgBox(Replace(CL_LANGUAGE.MSG(6007), "%%1", Groupe_Chemin & Groupe_NomFichier), MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(6008))
            Groupe_Chemin = ""
            Groupe_NomFichier = ""
            Exit Sub
        End If

        ' The path is added to the recent list before parsing. A file that turns out to be invalid
        ' still appears among the recent groups.
        If Trim(Groupe_Chemin & Groupe_NomFichier) <> "" Then
            Liste_Groupes_Recents.Add(Groupe_Chemin & Groupe_NomFichier)
            _MOTEUR.Liste_Recents_Update()
        End If

        _Fichier_Correct = False

        ' A separate list holding the current participants, kept so the previous group can be put
        ' back if the file is invalid or reading throws.
        Dim _ancienne_liste As New List(Of _CL_PARTICIPANT)(Liste_Participants)
        Liste_Participants.Clear()
        Try
            Dim _f As StreamReader = New StreamReader(Groupe_Chemin & Groupe_NomFichier)
            Dim _txt As String               'lecture de la ligne dans le fichier

            '** traitement
            Do
                _txt = _f.ReadLine
                If _txt Is Nothing = False Then
                    If Len(Trim(_txt)) > 0 Then
                        ' Lines starting with "#" are comments. Each line reaches the parser
                        ' already trimmed, which the exact match on the closing list tag relies
                        ' on.
                        If Mid(Trim(_txt), 1, 1) <> "#" Then
                            _Traitement_XML_Groupe(Trim(_txt))
                        End If
                    End If
                End If
            Loop Until _txt Is Nothing

            _f.Close()
            ' This runs before the validity check. An invalid file restores the previous list
            ' below, and the early exit then skips the vote reset below.
            _Completer_Telecommandes_Manquantes()

            ' _Fichier_Correct only becomes True once a line containing "<groupe>" has been read.
            ' A file without that tag is rejected even if it lists remotes.
            If _Fichier_Correct = False Then
                MsgBox(CL_LANGUAGE.MSG(6009), MsgBoxStyle.Critical, CL_LANGUAGE.MSG(6008))
                Liste_Participants.Clear()
                Liste_Participants.AddRange(_ancienne_liste)
                Groupe_Chemin = ""
                Groupe_NomFichier = ""
                Exit Sub
            Else
                ENREGISTRER()
            End If
        Catch ex As Exception
            LOGS_ADD("Erreur lors de la lecture. " & ex.Message)
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            Liste_Participants.Clear()
            Liste_Participants.AddRange(_ancienne_liste)
            Groupe_Chemin = ""
            Groupe_NomFichier = ""
            Exit Sub
        End Try

        ' Reached only after a valid load: clears every participant's answers.
        Mouvement_Participants = True
        _Reinitialisation_Votes()
    End Sub

    Private tm_balise_liste As Boolean = False
    ''' <summary>
    ''' Values of the remote being read. They are filled line by line and reset after each closing
    ''' Telecommande tag, so a field missing from one entry takes its default ("", 0, False) instead
    ''' of the previous entry's value.
    ''' </summary>
    Private tmp_telecommande_id As Integer = 0
    Private tmp_nom As String = ""
    Private tmp_nomComplet As String = ""
    Private tmp_numUtilisateur As Integer = 0
    Private tmp_adresseElectronique As String = ""
    Private tmp_autorise As Boolean = False

    Private Sub _Traitement_XML_Groupe(ByVal _txt As String)
        Try
            ' The line that first contains "<groupe>" only switches the parser on. Nothing else on
            ' that line is read, and every line before it is ignored.
            If _Fichier_Correct = False Then
                If LCase(_txt).Contains("<groupe>") Then _Fichier_Correct = True
            Else
                If LCase(_txt).Contains("<listeparticipants>") Then
                    tm_balise_liste = True
                Else
                    ' Only a line that is exactly the closing tag, in any case, ends the list
                    ' section. Outside the list, "<Nom>" sets the group name instead of a
                    ' participant's.
                    If LCase(_txt) = "</listeparticipants>" Then tm_balise_liste = False
                End If

                '-----------------------
                '   LISTE PARTICIPANTS
                '-----------------------
                If tm_balise_liste = True Then
                    'Numero de la télécommande
                    If LCase(_txt).Contains("<telecommande id") Then
                        ' "<Telecommande id=7>" lowercased, with the prefix and ">" removed,
                        ' leaves "7". A non-numeric id leaves the previous value in
                        ' tmp_telecommande_id.
                        Dim _chiffres As String = Replace(Replace(LCase(_txt), "<telecommande id=", ""), ">", "")
                        If IsNumeric(_chiffres) Then
                            tmp_telecommande_id = CInt(_chiffres)
                        End If
                        'Nom du participant
                    ElseIf LCase(_txt).Contains("<nom>") Then
                        ' The value is the text between the first ">" and the next "<". "<Nom>Ana
                        ' </Nom>" gives "Ana", dropping the space the save writes before each
                        ' closing tag.
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        ' "<NomComplet>" is not caught by this Contains test, because "<nom>"
                        ' needs ">" right after "nom".
                        tmp_nom = Trim(_tx)
                        'Nom complet
                    ElseIf LCase(_txt).Contains("<nomcomplet>") Then
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        tmp_nomComplet = Trim(_tx)
                        'Numero utilisateur
                    ElseIf LCase(_txt).Contains("<numeroutilisateur>") Then
                        Dim _chiffres As String = Split(Split(_txt, ">")(1), "<").First
                        If IsNumeric(_chiffres) Then
                            tmp_numUtilisateur = CInt(_chiffres)
                        End If
                        'Adresse electronique
                    ElseIf LCase(_txt).Contains("<adresseelectronique>") Then
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        tmp_adresseElectronique = LCase(Trim(_tx))
                        'Autorise
                    ElseIf LCase(_txt).Contains("<autorise>") Then
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        ' Only "oui", in any case, authorises the remote. Save writes "Oui " or
                        ' "Non " (a space before the closing tag), hence the Trim.
                        tmp_autorise = (LCase(Trim(_tx)) = "oui")
                        'Fin Telecommande Data Complete
                    ElseIf LCase(_txt).Contains("</telecommande>") Then
                        ' The participant is built when its closing tag is read. Duplicate ids in
                        ' the file are all added, and lookups by remote number return the first.
                        Liste_Participants.Add(New _CL_PARTICIPANT(tmp_telecommande_id, tmp_nom, tmp_nomComplet, tmp_numUtilisateur, tmp_adresseElectronique, tmp_autorise))
                        LOGS_ADD("   + PARTICIPANT CHARGE : " & tmp_telecommande_id & " => " & tmp_nom & " => " & tmp_nomComplet)
                        tmp_telecommande_id = 0
                        tmp_nom = ""
                        tmp_nomComplet = ""
                        tmp_numUtilisateur = 0
                        tmp_adresseElectronique = ""
                        tmp_autorise = False

                    End If

                    '---------------------
                    '   GROUPE
                    '---------------------
                Else
                    'nom du groupe
                    If LCase(_txt).Contains("<nom>") Then
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        ' The group name is not trimmed here. It still goes through the Nom
                        ' setter, which turns ";" into ":". Any exception on a line is only
                        ' printed to the debug output, and parsing goes on with the next line.
                        Nom = _tx
                        'date de création du groupe
                    ElseIf LCase(_txt).Contains("<datecreation>") Then
                        Dim _tx As String = Split(Split(_txt, ">")(1), "<").First
                        DateCreation = _tx
                    End If
                End If
            End If
        Catch ex As Exception
            Debug.Print("XML => " & ex.Message)
        End Try
    End Sub

    Public Sub _Completer_Telecommandes_Manquantes()
        Try
            ' Fills the remote numbers from 1 to the configured maximum that have no participant.
            ' Each gets the placeholder name, a description ending with its number and
            ' authorisation False. Participants with higher numbers are kept.
            Dim _i As Integer = _CL_PARAMETRES.NombreMaxTelecommandes
            For _nbTelecommande As Integer = 1 To _i
                If Trouver_Participant_ID(_nbTelecommande) Is Nothing Then
                    ' Because the placeholder name is excluded on save, these entries exist only
                    ' in memory and are rebuilt on every load.
                    Liste_Participants.Add(New _CL_PARTICIPANT(_nbTelecommande, _INCONNU_NOM, _INCONNU_DESCRIPTION & " " & _nbTelecommande, 0, "", False))
                End If
            Next
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    '------------------------------------------------------------
    '           ENREGISTRE LE GROUPE (with FileDialogBox)
    '------------------------------------------------------------
    Public Sub _Enregistrer_Parcourir()
        Dim sauvegarde As New SaveFileDialog
        With sauvegarde
            .Title = CL_LANGUAGE.MSG(6001)
            .Filter = CL_LANGUAGE.MSG(6002) & "|*" & CL_LANGUAGE.MSG(6003)
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Groupe_NomFichier = Path.GetFileName(.FileName)
            Groupe_Chemin = Path.GetDirectoryName(.FileName) & Path.DirectorySeparatorChar
            ' Stores the chosen file as the last group path before the backup and the write.
            ECRIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe", Groupe_Chemin & Groupe_NomFichier)

            If Trim(Groupe_Chemin & Groupe_NomFichier) <> "" Then
                Liste_Groupes_Recents.Add(Groupe_Chemin & Groupe_NomFichier)
                _MOTEUR.Liste_Recents_Update()
            End If

            ' Every occurrence of the extension text, in any case, gets ".old" appended; the rest of the
            ' path keeps its case (a lowercased folder is another folder on Linux).
            ' The old backup is deleted and the current file is renamed to it, so only one backup
            ' level exists.
            Dim fichierRenomme As String = Replace(Groupe_Chemin & Groupe_NomFichier, CL_LANGUAGE.MSG(6003), CL_LANGUAGE.MSG(6003) & ".old", Compare:=CompareMethod.Text)
            If File.Exists(fichierRenomme) = True Then File.Delete(fichierRenomme)
            If File.Exists(Groupe_Chemin & Groupe_NomFichier) = True Then
                Rename(Groupe_Chemin & Groupe_NomFichier, fichierRenomme)
            End If
            '-------------------------------
            _Enregistrer_Fichier(Groupe_Chemin & Groupe_NomFichier, True)
            '-------------------------------
        End With
    End Sub

    ''' <summary>
    ''' Enregistre le groupe
    ''' </summary>
    ''' <param name="_fichier">Nom du fichier</param>
    ''' <param name="_msgbox">Indique si msgbox ok</param>
    Public Sub _Enregistrer_Fichier(ByVal _fichier As String, ByVal _msgbox As Boolean)
        'traitement
        Dim _f As StreamWriter = Nothing
        Try
            ' The name and creation date come from the session's group object. The participants
            ' come from the shared list, whichever instance runs the save.
            Dim _G As CL_Groupe = _MOTEUR.SEANCE.GROUPE
            _f = New StreamWriter(_fichier)

            _f.WriteLine("<Groupe>")
            _f.WriteLine("    <Nom>" & _G.Nom & "</Nom>")
            ' The date written is the group's DateCreation, loaded or set when the group was created.
            _f.WriteLine("    <DateCreation>" & _G.DateCreation & "</DateCreation>")
            _f.WriteLine("")
            _f.WriteLine("    <ListeParticipants>")

            Dim _boucle_sauvegarde As Integer = 1

            For _i = 0 To Liste_Participants.Count - 1
                Dim _Me_p = Liste_Participants(_i)
                With _Me_p
                    ' Placeholder participants, whose name contains the placeholder name, are
                    ' skipped. Only real participants are written, each as a block of one tag per
                    ' line that the loader reads back.
                    If Not LCase(.Nom).Contains(LCase(_INCONNU_NOM)) Then
                        _f.WriteLine("        <Telecommande id=" & Trim(_Me_p.Numero_Telecommande.ToString) & ">")
                        ' The space before each closing tag is removed by the loader's Trim.
                        _f.WriteLine("            <Nom>" & Trim(.Nom) & " </Nom>")
                        _f.WriteLine("            <NomComplet>" & Trim(.NomComplet) & " </NomComplet>")
                        _f.WriteLine("            <NumeroUtilisateur>" & .Numero_Utilisateur & " </NumeroUtilisateur>")
                        _f.WriteLine("            <AdresseElectronique>" & Trim(.AdresseElectronique) & " </AdresseElectronique>")
                        ' "Oui" or "Non" is written, matching the loader, which authorises only
                        ' "oui" in any case.
                        _f.WriteLine("            <Autorise>" & IIf(.Autorise = True, "Oui", "Non") & " </Autorise>")
                        _f.WriteLine("        </Telecommande>")
                    End If
                End With
                _boucle_sauvegarde += 1
            Next
            _f.WriteLine("    </ListeParticipants>")
            _f.WriteLine("</Groupe>")
            _f.Close()

            ' The confirmation shows the folder only. A caller passing False saves silently.
            If _msgbox Then MsgBox(CL_LANGUAGE.MSG(6004) & Groupe_Chemin, MsgBoxStyle.Information, CL_LANGUAGE.MSG(6005))
            ENREGISTRER()

        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        Finally
            If _f IsNot Nothing Then _f.Close()
        End Try
    End Sub

    '------------------------------------
    '| TRI LE TABLEAU _G.LISTEPARTICIPANT 
    '------------------------------------
    Public Shared Function _Retourner_Liste_Participants_Triee() As List(Of _CL_PARTICIPANT)
        ' Walks remote numbers from 0 to the configured maximum inclusive and, for each, takes the
        ' first participant with that number.
        Dim _liste As New List(Of _CL_PARTICIPANT)
        Dim _i As Integer = 0

        Do
            For Each _p In Liste_Participants
                ' The result is ordered by remote number. Participants with numbers outside 0 to
                ' the maximum, and later duplicates of a number, are not included.
                If _i = _p.Numero_Telecommande Then
                    _liste.Add(_p)
                    Exit For
                End If
            Next
            ' The exit test comes after the search, so the maximum number itself is still looked
            ' up.
            If _i = _CL_PARAMETRES.NombreMaxTelecommandes Then Exit Do
            _i += 1
        Loop

        Return _liste
    End Function

    '------------------------------------------------------------------------------------------
    '                       DESACTIVE LES TELECOMMANDES FORCEMENT INACTIVES
    '------------------------------------------------------------------------------------------
    Public Shared Sub _Telecommandes_Inactives()
        ' Every participant is made inactive, its vote is reset and both MortSubite fields are
        ' cleared.
        For Each p In Liste_Participants
            p.Actif = False
            p._Reinitialiser_Vote()
            p.MortSubite_QuizTag = ""
            p.MortSubite_Chance = 0
        Next
    End Sub


    Public Function Import_CSV(ByVal _fichier As String, ByVal codage As String) As List(Of ListViewItem)
        Dim _rep As List(Of ListViewItem) = New List(Of ListViewItem)

        Try
            If File.Exists(_fichier) = True Then
                Dim sepa As String = ";"
                ' With no encoding name given, the file is read as UTF-8. An unknown name makes
                ' GetEncoding throw, which the Catch reports.
                If Trim(codage) = "" Then codage = "UTF-8"
                Dim _f As StreamReader = New StreamReader(_fichier, System.Text.Encoding.GetEncoding(codage))
                Dim _txt As String
                Dim _lignecount As Integer = 0
                Dim _erreurcount As Integer = 0
                Do
                    _lignecount += 1
                    _txt = _f.ReadLine
                    If _txt Is Nothing = False Then
                        If Trim(_txt) <> "" And Mid(Trim(_txt), 1, 1) <> "#" Then
                            ' Doubled quotes become literal quotes and single quotes are dropped.
                            ' For example, a;"b ""x""";c becomes a;b "x";c and splits into "a", b
                            ' "x" and "c". A "||" already in the text also turns into a quote.
                            _txt = Replace(_txt, """""", "||")
                            _txt = Replace(_txt, """", "")
                            _txt = Replace(_txt, "||", Chr(34))
                            Dim _tableau() As String = Split(_txt, sepa)
                            ' A line needs at least one ";" to form an item. The first field
                            ' becomes the item text and each further field becomes a subitem.
                            If _tableau.Length > 1 Then
                                Dim m_element As New ListViewItem
                                With m_element
                                    .Text = _tableau(0)
                                    For _i = 1 To _tableau.Count - 1
                                        .SubItems.Add(_tableau(_i))
                                    Next
                                End With
                                _rep.Add(m_element)
                            Else
                                _erreurcount += 1
                                ' Every line without a separator is counted, but only the first
                                ' three are shown, which limits message boxes for a badly
                                ' formatted file.
                                If _erreurcount < 4 Then
                                    MsgBox("Ligne incorrecte : " & _txt, MsgBoxStyle.Information, CL_Variables.Evvanex)
                                End If
                            End If
                        End If
                    End If
                Loop Until _txt Is Nothing
                _f.Close()
            End If
        Catch ex As Exception
            MsgBox("Le programme a rencontré une erreur." & vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
        ' A missing file, or an error before any line is read, returns an empty list. After an
        ' error, the items read so far are returned.
        Return _rep
    End Function


End Class
