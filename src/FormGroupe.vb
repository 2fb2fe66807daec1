Public Class FormGroupe

    Private MOTEUR As CL_MOTEUR


    ''' <summary>
    ''' Constucteur de la classe.
    ''' </summary>
    ''' <param name="_m">Moteur de la ressource.</param>
    ''' <remarks>0.9.601</remarks>
    Public Sub New(ByRef _m As CL_MOTEUR)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MOTEUR = _m

    End Sub


    ''' <summary>
    ''' Affichage de la fenêtre.
    ''' </summary>
    ''' <param name="sender">Objet source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.11.2.3</remarks>
    Private Sub FormGroupe_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Application de la langue.
        Text = CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(20200)
        Obj_Bt_Nouveau.ToolTipText = CL_LANGUAGE.MSG(20201)
        Obj_Bt_Ouvrir.ToolTipText = CL_LANGUAGE.MSG(20202)
        Obj_Bt_Enregistrer.ToolTipText = CL_LANGUAGE.MSG(20203)
        Obj_Bt_ExporterHTML.ToolTipText = CL_LANGUAGE.MSG(20204)
        Obj_Bt_Quitter.ToolTipText = CL_LANGUAGE.MSG(20206)
        Obj_Eti_Description.Text = CL_LANGUAGE.MSG(20207)
        Obj_Eti_Telecommande.Text = CL_LANGUAGE.MSG(20208)
        Obj_EtiNomAffiche.Text = CL_LANGUAGE.MSG(20209)
        Obj_Eti_NomComplet.Text = CL_LANGUAGE.MSG(20210)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(20217)
        Obj_Bt_Ajouter_Participants.Text = CL_LANGUAGE.MSG(20211)
        Obj_Bt_Supprimer_Participant.Text = CL_LANGUAGE.MSG(20215)

        ' The designer columns are replaced by translated ones. The three cloud columns are added
        ' only when the cloud is on, but each row still holds six subitems.
        Obj_Liste_Participants.Columns.Clear()
        Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20212), 60)
        Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20213), 80)
        Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20214), 200)

        If CL_CLOUD.CLOUD Then

            Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20218), 180)
            Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20223), 50)
            Obj_Liste_Participants.Columns.Add(CL_LANGUAGE.MSG(20224), 50)

            Obj_Eti_AdresseElectronique.Text = CL_LANGUAGE.MSG(20218) & " :"
            Obj_Eti_NumeroUtilisateur.Text = CL_LANGUAGE.MSG(20219) & " :"
            Obj_Bt_Verifier.Text = CL_LANGUAGE.MSG(20221)
            Obj_Cadre_Internet.Text = CL_LANGUAGE.MSG(20220)
            Obj_Opt_EnvoieCourriel.Text = CL_LANGUAGE.MSG(20222)

        End If

        ' Rafraichissement du groupe.
        _Raffraichir_Groupe()
        ' The timer starts only after the first refresh, so its first tick already sees the filled
        ' list.
        Obj_Timer_Interface.Enabled = True

    End Sub


    ''' <summary>
    ''' Rafraichssement du groupe.
    ''' </summary>
    ''' <remarks>1.11.2.3</remarks>
    Private Sub _Raffraichir_Groupe()

        _Initialiser_Liste_Participants()
        _Initialisation_Liste_Telecommandes()
        ' Shows the file path relative to the application with a space after each backslash. With
        ' application path "C:\App\", the file "C:\App\Groupes\g.grp" shows as "..\ Groupes\
        ' g.grp".
        Obj_Info.Text = Replace(Replace(CL_Variables.Groupe_Chemin & CL_Variables.Groupe_NomFichier, CL_Variables.Chemin_Application, "..\"), "\", "\ ")
        Obj_Zt_NomGroupe.Text = MOTEUR.SEANCE.GROUPE.Nom

    End Sub


    ''' <summary>
    ''' Nouveau.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.9.601</remarks>
    Private Sub Obj_Bt_Nouveau_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Bt_Nouveau.Click

        _Nouveau_Groupe()

    End Sub


    ''' <summary>
    ''' Ouvrir
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Ouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Ouvrir.Click
        MOTEUR.SEANCE.GROUPE._Charger_Parcourir()
        ' Rafraichissement de la fenêtre.
        _Raffraichir_Groupe()
    End Sub


    ''' <summary>
    ''' Enregistrer.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Enregistrer.Click

        ' This is the group's own list, not a copy, so the Clear below empties
        ' CL_Groupe.Liste_Participants itself and the list view rows become the only source for
        ' rebuilding it.
        Dim Liste_Participants_TEMP As List(Of _CL_PARTICIPANT) = CL_Groupe.Liste_Participants
        Dim unItem As ListViewItem

        ' Remise à null de la liste.
        Liste_Participants_TEMP.Clear()

        For Each unItem In Obj_Liste_Participants.Items

            ' A non-numeric user id cell is written back as "0" so the CInt below cannot throw;
            ' this also changes the visible row.
            If Not IsNumeric(unItem.SubItems(5).Text) Then unItem.SubItems(5).Text = "0"

            ' Ajout des participant(s).
            Liste_Participants_TEMP.Add(New _CL_PARTICIPANT(CInt(unItem.Text), Trim(unItem.SubItems(1).Text), Trim(unItem.SubItems(2).Text), CInt(unItem.SubItems(5).Text), Trim(unItem.SubItems(3).Text), unItem.SubItems(4).Text = "Oui"))

        Next unItem

        ' Only drops the local reference; the group list keeps the participants just added.
        Liste_Participants_TEMP = Nothing

        MOTEUR.SEANCE.GROUPE._Completer_Telecommandes_Manquantes()
        ' Llancement de la sauvegarde du groupe.
        MOTEUR.SEANCE.GROUPE._Enregistrer_Parcourir()

    End Sub


    ''' <summary>
    ''' Destruction du groupe.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Detruire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        _Supprimer_Fichier_Groupe()

    End Sub


    ''' <summary>
    ''' Quitter.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Quitter.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Ajout d'un nouveau participant dans le groupe.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Ajouter_Participants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Ajouter_Participants.Click
        _Ajouter_Nouveau_Participant()
        _MiseAjour_Interface()
    End Sub


    ''' <summary>
    ''' Vider les objets.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Vider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        _Nouveau_Groupe()
        _MiseAjour_Interface()

    End Sub


    ''' <summary>
    ''' Suppression du participant.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.601</remarks>
    Private Sub Obj_Bt_Supprimer_Participant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Supprimer_Participant.Click

        _Supprimer_Participants()
        _MiseAjour_Interface()

    End Sub


    ''' <summary>
    ''' Vérification de la case à cocher.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.701</remarks>
    Private Sub Obj_Zt_Nom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_Nom.TextChanged

        _MiseAjour_Interface()

    End Sub


    ''' <summary>
    ''' Clic sur la liste des participants.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>0.9.701</remarks>
    Private Sub Obj_Liste_Participants_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Liste_Participants.SelectedIndexChanged

        ' Initialisation des objets du participant.
        _Initialisation_Objets_Participant()

        ' Zero or several selected rows leave the fields empty; with several they were also
        ' disabled just above.
        If Obj_Liste_Participants.SelectedIndices.Count <> 1 Then Exit Sub

        ' Sélection de l'identifiant de la telecommande.
        For i = 0 To Obj_Liste_Telecommande.Items.Count - 1
            ' Recherche de la télecommande.
            If CInt(Split(Obj_Liste_Telecommande.Items.Item(i), " ").Last) = CInt(Obj_Liste_Participants.SelectedItems(0).Text) Then

                ' Sélection de l'index.
                Obj_Liste_Telecommande.SelectedIndex = i

            End If
        Next i

        ' Appropriation de la ligne.
        With Obj_Liste_Participants.SelectedItems(0)

            'Nom
            Obj_Zt_Nom.Text = .SubItems(1).Text

            Obj_Zt_NomComplet.Text = .SubItems(2).Text

            Obj_Zt_AdresseElectronique.Text = .SubItems(3).Text
            ' "Oui" must match the text written when the rows are built.
            Obj_Opt_EnvoieCourriel.Checked = .SubItems(4).Text = "Oui"
            Obj_Zt_NumeroUtilisateur.Text = .SubItems(5).Text

        End With

        _MiseAjour_Interface()

    End Sub


    ''' <summary>
    ''' Mis à jour de l'interface graphique.
    ''' </summary>
    ''' <remarks>0.9.701</remarks>
    Private Sub _MiseAjour_Interface()

        ' Nom modifié dans la zone de texte ?
        Obj_Bt_Ajouter_Participants.Enabled = Not Trim(Obj_Zt_Nom.Text) = ""

        ' Affichage du texte en fonction de la condition.
        Obj_Bt_Ajouter_Participants.Text = CL_LANGUAGE.MSG(6100)

        ' Mise a jour en fonction du numéro de la telecommande.
        If Not Obj_Liste_Telecommande.SelectedIndex = -1 Then
            ' A "*" marks a remote already in use, so the button shows the MSG(6101) text.
            If Obj_Liste_Telecommande.SelectedItem.ToString.Contains("*") Then Obj_Bt_Ajouter_Participants.Text = CL_LANGUAGE.MSG(6101)
        End If

        ' Alimentation du bouton "Supprimer Participant(s)".
        Obj_Bt_Supprimer_Participant.Enabled = Obj_Liste_Participants.SelectedIndices.Count > 0

    End Sub


    ''' <summary>
    ''' Ajout d'un nouveau participant.
    ''' </summary>
    ''' <remarks>0.9.601</remarks>
    Private Sub _Ajouter_Nouveau_Participant()

        ' Remote 1 is used when the selected text has no numeric last word, for example when
        ' nothing is selected and the text is empty.
        Dim valeur = 1


        ' Recherche de la valeur
        Dim numero As String = Split(Obj_Liste_Telecommande.Text, " ").Last
        If IsNumeric(numero) Then valeur = CInt(numero)

        Dim ok = True

        ' The same short name, compared trimmed and case-insensitive, is refused on another
        ' remote. On the same remote it is accepted, because the add then replaces that entry.
        For Each participant In CL_Groupe.Liste_Participants
            If LCase(Trim(participant.Nom)) = LCase(Trim(Obj_Zt_Nom.Text)) Then
                If participant.Numero_Telecommande <> valeur Then
                    ok = False
                    Exit For
                End If
            End If

        Next

        ' Forces "0" so the CInt calls in the checks and at creation cannot throw.
        If Not IsNumeric(Obj_Zt_NumeroUtilisateur.Text) Then Obj_Zt_NumeroUtilisateur.Text = "0"

        For Each participant In CL_Groupe.Liste_Participants
            ' The e-mail and user id checks only apply when an e-mail is given and the user id is
            ' above 0, so participants without an online account never conflict.
            If (Trim(Obj_Zt_AdresseElectronique.Text) <> "") And (CInt(Obj_Zt_NumeroUtilisateur.Text) > 0) Then


                If LCase(Trim(participant.AdresseElectronique)) = LCase(Trim(Obj_Zt_AdresseElectronique.Text)) Then
                    If participant.Numero_Telecommande <> valeur Then
                        ok = False
                        Exit For
                    End If
                End If

                If participant.Numero_Utilisateur = CInt(Obj_Zt_NumeroUtilisateur.Text) Then
                    If (participant.Numero_Telecommande <> valeur) Then
                        ok = False
                        Exit For
                    End If
                End If

            End If
        Next

        ' An empty name and a conflict both end in the same message.
        If (Trim(Obj_Zt_Nom.Text) <> "") And ok Then

            Dim Nom As String = Trim(Obj_Zt_Nom.Text)
            Dim NomComplet As String = Trim(Obj_Zt_NomComplet.Text)
            Dim NumeroUtilisateur As Integer = CInt(Obj_Zt_NumeroUtilisateur.Text)
            Dim AdresseElectronique As String = Trim(Obj_Zt_AdresseElectronique.Text)
            Dim Autorisation As Boolean = Obj_Opt_EnvoieCourriel.Checked
            Dim index As Integer = -1

            ' At most one entry per remote: an existing entry with that number is replaced in
            ' place, otherwise the participant is appended.
            For x = 0 To CL_Groupe.Liste_Participants.Count - 1
                Dim t = CL_Groupe.Liste_Participants.Item(x)
                If t.Numero_Telecommande = valeur Then
                    index = x
                    Exit For
                End If

            Next

            ' Argument order is number, short name, full name, user id, e-mail, authorisation; the
            ' user id comes before the e-mail.
            Dim newparticipant = New _CL_PARTICIPANT(valeur, Nom, NomComplet, NumeroUtilisateur, AdresseElectronique, Autorisation)


            If index = -1 Then
                CL_Groupe.Liste_Participants.Add(newparticipant)
            Else
                CL_Groupe.Liste_Participants.Item(index) = newparticipant
            End If



            ' Initialisation de la liste.
            _Initialiser_Liste_Participants()
            ' Rebuilding clears the combo selection, so the loop below reselects the remote just
            ' saved before moving to the next one.
            _Initialisation_Liste_Telecommandes()

            Obj_Zt_Nom.Focus()

            ' Positionnement sur le bon index de la liste déroulante.
            For i = 0 To Obj_Liste_Telecommande.Items.Count - 1
                If valeur = CInt(Split(Obj_Liste_Telecommande.Items(i).ToString, " ").Last) Then
                    Obj_Liste_Telecommande.SelectedIndex = i
                    Exit For
                End If
            Next i

            ' Remise à zéro des objet.
            _Prepare_Ajout_Participant()

        Else
            MsgBox(CL_LANGUAGE.MSG(6102), MsgBoxStyle.Exclamation)
        End If

    End Sub


    ''' <summary>
    ''' Supression d'un participant.
    ''' </summary>
    ''' <remarks>0.9.701</remarks>
    Private Sub _Supprimer_Participants()
        Dim message As String
        ' Y'a-t'il quelque chose de séléctionné ?
        If Obj_Liste_Participants.SelectedIndices.Count > 0 Then

            ' Appropriation du Nom.
            message = vbLf
            For Each item As ListViewItem In Obj_Liste_Participants.SelectedItems
                message = message & item.SubItems(2).Text & " (" & item.SubItems(1).Text & ")" & vbLf
            Next item

            If (MsgBox(CL_LANGUAGE.MSG(6103) & vbLf & message, MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(6104))) = MsgBoxResult.Yes Then

                ' Goes from the highest selected index down, so removing a row never shifts the
                ' rows still to be removed. Only the list view rows change; the group list is
                ' rebuilt from them at save.
                Dim nbre As Integer = Obj_Liste_Participants.SelectedIndices.Count
                Dim index As Integer

                ' Suppression des participants selectionnés.
                For x = nbre - 1 To 0 Step -1
                    index = Obj_Liste_Participants.SelectedIndices.Item(x)
                    ' Suppression de la ligne.
                    Obj_Liste_Participants.Items(index).Remove()
                Next x

            End If

        End If

    End Sub


    ''' <summary>
    ''' Nouveau groupe.
    ''' </summary>
    ''' <remarks>0.8.401</remarks>
    Private Sub _Nouveau_Groupe()

        Dim db_msg As MsgBoxResult = MsgBox(CL_LANGUAGE.MSG(6105), MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(6106))
        ' No and Cancel both leave the group untouched.
        If Not db_msg = MsgBoxResult.Yes Then Exit Sub

        Obj_Zt_NomGroupe.Text = ""
        MOTEUR.SEANCE.GROUPE.Nom = ""
        MOTEUR.SEANCE.GROUPE.DateCreation = Date.Now

        ' A new list is assigned rather than cleared, so any holder of the old list reference
        ' keeps its contents.
        CL_Groupe.Liste_Participants = New List(Of _CL_PARTICIPANT)
        CL_Variables.Groupe_NomFichier = ""

        Obj_Zt_Nom.Text = ""
        Obj_Zt_NomComplet.Text = ""

        _Raffraichir_Groupe()


    End Sub


    ''' <summary>
    ''' Permet de supprimer le fichier groupe courant.
    ''' </summary>
    ''' <remarks>1.6.0.0</remarks>
    Private Sub _Supprimer_Fichier_Groupe()

        ' Without a file name there is no saved group to delete.
        If Trim(CL_Variables.Groupe_NomFichier) = "" Then Exit Sub

        If MsgBox(Replace(CL_LANGUAGE.MSG(6107), "%%1", CL_Variables.Groupe_NomFichier), MsgBoxStyle.YesNoCancel, CL_LANGUAGE.MSG(6108)) = MsgBoxResult.Yes Then

            Dim Chemin_Groupe As String = CL_Variables.Groupe_Chemin & CL_Variables.Groupe_NomFichier

            If IO.File.Exists(Chemin_Groupe) Then

                Debug.Print("[ SUPPRESSION ] : " & Chemin_Groupe)

                Try

                    Debug.Print(" => COPIE D'UNE SAUVEGARDE  : " & CL_Variables.Chemin_Temporaire & Split(Chemin_Groupe, "\").Last)
                    ' The group file is first copied to the temporary folder. File.Copy does not
                    ' overwrite, so if a backup of that name already exists it throws, the Catch
                    ' runs and the group file is not deleted.
                    IO.File.Copy(Chemin_Groupe, CL_Variables.Chemin_Temporaire & Split(Chemin_Groupe, "\").Last)

                    Debug.Print(" => DESTRUCTION ORIGINALE  : " & Chemin_Groupe)
                    IO.File.Delete(Chemin_Groupe)
                    ' The file name is cleared before _Nouveau_Groupe asks its own question, so
                    ' refusing there still leaves no name pointing at the deleted file.
                    CL_Variables.Groupe_NomFichier = ""
                    _Nouveau_Groupe()
                    MsgBox(CL_LANGUAGE.MSG(6109), MsgBoxStyle.Information, CL_LANGUAGE.MSG(6108))

                Catch oErr As Exception
                    MsgBox(CL_LANGUAGE.MSG(6110) & oErr.Message, MsgBoxStyle.Critical, CL_LANGUAGE.MSG(6108))
                End Try

            End If

        End If

    End Sub


    ''' <summary>
    ''' Préparation de l'interface pour un ajout de participant.
    ''' </summary>
    ''' <remarks>0.9.616</remarks>
    Private Sub _Prepare_Ajout_Participant()
        Obj_Zt_NomComplet.Text = ""
        Obj_Zt_Nom.Text = ""
        ' Moves to the next remote and wraps to the first after the last. A selection of -1
        ' becomes 0.
        If Obj_Liste_Telecommande.SelectedIndex < Obj_Liste_Telecommande.Items.Count - 1 Then
            Obj_Liste_Telecommande.SelectedIndex += 1
        Else
            Obj_Liste_Telecommande.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Réinitialise les objets pour un participant.
    ''' </summary>
    ''' <remarks>0.9.601</remarks>
    Private Sub _Initialisation_Objets_Participant()

        ' Remise à 0 de la saisie.
        Obj_Zt_NomComplet.Text = ""
        Obj_Zt_Nom.Text = ""

        ' With two or more rows selected, the single-participant fields are disabled.
        Obj_Liste_Telecommande.Enabled = Obj_Liste_Participants.SelectedIndices.Count < 2
        Obj_Zt_NomComplet.Enabled = Obj_Liste_Participants.SelectedIndices.Count < 2
        Obj_Zt_Nom.Enabled = Obj_Liste_Participants.SelectedIndices.Count < 2


    End Sub


    ''' <summary>
    ''' Initialisation de la liste des télécommandes disponibles.
    ''' </summary>
    ''' <remarks>0.9.616</remarks>
    Private Sub _Initialisation_Liste_Telecommandes()

        Dim prochaine As Integer = -1

        ' On traite la liste comme une boîte.
        With Obj_Liste_Telecommande

            ' Vidage de la liste.
            .Items.Clear()

            Dim Etat_Telecommande As String

            ' Ajout des telecommandes.
            For i = 1 To _CL_PARAMETRES.NombreMaxTelecommandes

                ' Each entry reads state, space, number: "  5" for a free remote, "* 5" for a used
                ' one. Every reader takes the number with Split(" ").Last, which gives "5" in both
                ' cases.
                Etat_Telecommande = " "

                'Recherche de la télécommande.
                If _FCT_TelecommandeUtilisee(i) Then Etat_Telecommande = "*"

                ' Définition de la prochaine.
                If Etat_Telecommande = "*" And prochaine = -1 Then
                    ' Zero-based index of the first remote in use, for example 2 when remotes 1
                    ' and 2 are free and 3 is used. It stays -1 when none is used, which leaves
                    ' nothing selected.
                    prochaine = i - 1
                End If

                ' Ajout de la telecommande.
                .Items.Add(Etat_Telecommande & " " & i)

            Next


            ' Sélection automatique.
            If .SelectedIndex = -1 Then
                .SelectedIndex = prochaine
            End If


        End With

    End Sub


    ''' <summary>
    ''' Initialisation de la liste des participants.
    ''' </summary>
    ''' <remarks>0.9.616</remarks>
    Private Sub _Initialiser_Liste_Participants()

        With Obj_Liste_Participants

            ' Suppression des entées.
            .Items.Clear()

            For Each participant In CL_Groupe._Retourner_Liste_Participants_Triee

                ' Participants whose name contains the unknown-name marker, in any case, get no
                ' row. The same filter is used when marking remotes as used.
                If Not LCase(participant.Nom).Contains(LCase(CL_Variables._INCONNU_NOM)) Then

                    ' Subitem order is the contract for every reader: 0 remote, 1 short name, 2
                    ' full name, 3 e-mail, 4 "Oui"/"Non", 5 user id. Rows always carry all six,
                    ' even when the cloud columns are not shown.
                    With .Items.Add(participant.Numero_Telecommande)
                        .SubItems.Add(participant.Nom)
                        .SubItems.Add(participant.NomComplet)
                        .SubItems.Add(participant.AdresseElectronique)
                        .SubItems.Add(IIf(participant.Autorise, "Oui", "Non"))
                        .SubItems.Add(participant.Numero_Utilisateur.ToString)
                    End With

                End If

            Next

        End With

    End Sub


    ''' <summary>
    ''' Sélection d'une télécommande dans la liste déroulante.
    ''' </summary>
    ''' <param name="sender">La ressource source de la ressource.</param>
    ''' <param name="e">Les paramètres de la ressource.</param>
    ''' <remarks>0.9.616</remarks>
    Private Sub Obj_Liste_Telecommande_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Liste_Telecommande.SelectedIndexChanged

        ' The number is the last word of the combo text, as with every entry.
        Dim Participant_Trouve As ListViewItem = _FCT_Trouver_Participant(CInt(Split(Obj_Liste_Telecommande.Text, " ").Last))

        ' Ajout des informations.
        If Participant_Trouve IsNot Nothing Then

            Obj_Zt_Nom.Text = Participant_Trouve.SubItems(1).Text
            Obj_Zt_NomComplet.Text = Participant_Trouve.SubItems(2).Text

        Else

            ' Réinitialisation des objets.
            _Initialisation_Objets_Participant()

        End If

        _MiseAjour_Interface()

    End Sub


    ''' <summary>
    ''' Retourne un item de la liste à partir de son index.
    ''' </summary>
    ''' <param name="_id">Numéro de la télécommande à rechercher.</param>
    ''' <returns>Le participant trouvé (sous la forme ListViewItem).</returns>
    ''' <remarks>Retourne 'Nothing' si rien n'est trouvé.</remarks>
    ''' <remarks>0.9.616</remarks>
    Private Function _FCT_Trouver_Participant(ByVal _id As Integer) As ListViewItem

        ' Recherche du participant.
        For Each Item As ListViewItem In Obj_Liste_Participants.Items

            ' Si la telecommande est trouvée, on la retourne.
            If CInt(Item.SubItems(0).Text) = _id Then
                Return Item
            End If

        Next

        ' Rien trouvé ?

        Return Nothing

    End Function


    ''' <summary>
    ''' Indique si la télécommande est utilisée par un participant.
    ''' </summary>
    ''' <param name="_id">Numéro de la télécommande à rechercher.</param>
    ''' <returns>Vraie si la télécommande est utilisé, sinon Faux.</returns>
    ''' <remarks>0.9.616</remarks>
    Private Function _FCT_TelecommandeUtilisee(ByVal _id As Integer) As Boolean

        ' Recherche du participant.
        With Obj_Liste_Participants

            ' Reads the group list, not the rows, so a remote counts as used according to the last
            ' add, load or save.
            For Each participant In CL_Groupe.Liste_Participants
                If Not LCase(participant.Nom).Contains(LCase(CL_Variables._INCONNU_NOM)) Then
                    If participant.Numero_Telecommande = _id Then Return True
                End If
            Next

        End With

        Return False

    End Function


    ''' <summary>
    ''' Modification du nom du groupe.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>1.5.8</remarks>
    Private Sub Obj_Zt_NomGroupe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Zt_NomGroupe.TextChanged
        ' Only typing by the user updates the group name; setting the text from code (refresh, new
        ' group) does not write back.
        If CType(sender, TextBox).Focused Then
            MOTEUR.SEANCE.GROUPE.Nom = Obj_Zt_NomGroupe.Text
        End If
    End Sub


    ''' <summary>
    ''' Exporter en HTML.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.5.9</remarks>
    Private Sub Obj_Bt_ExporterHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_ExporterHTML.Click

        MOTEUR.RAPPORT.Intégrer_Export_Groupe()

    End Sub


    ''' <summary>
    ''' Piloteur d'interface.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de la ressource.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.5.9</remarks>
    Private Sub Obj_Timer_Interface_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Timer_Interface.Tick

        ' Exportation activée si le groupe contient au moins un participant.
        Obj_Bt_ExporterHTML.Enabled = Obj_Liste_Participants.Items.Count > 0

        ' Rafraichissage activé si le groupe contient au moins un participant.
        Obj_Bt_Nouveau.Enabled = Obj_Liste_Participants.Items.Count > 0

        ' Enregistrer activé si le groupe contient au moins un participant.
        Obj_Bt_Enregistrer.Enabled = Obj_Liste_Participants.Items.Count > 0

        ' The e-mail test is only non-empty, containing "@" and containing ".". It runs on every
        ' tick, so the option and the Verify button follow the text without a TextChanged handler.
        Obj_Opt_EnvoieCourriel.Enabled = Obj_Zt_AdresseElectronique.Text <> "" And Obj_Zt_AdresseElectronique.Text.Contains("@") And Obj_Zt_AdresseElectronique.Text.Contains(".")
        Obj_Bt_Verifier.Enabled = Obj_Opt_EnvoieCourriel.Enabled

    End Sub


    ''' <summary>
    ''' Chargement de la ressource.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de l'action.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.11.2.3</remarks>
    Private Sub FormGroupe_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The frame is usable only when connected; when the cloud feature is off it is hidden and
        ' the form shrinks below.
        Obj_Cadre_Internet.Enabled = CL_CLOUD.CONNECTE

        If Not CL_CLOUD.CLOUD Then

            Obj_Cadre_Internet.Visible = False

            ' Width 373 from x=6 ends at 379, the right edge of the full-name box (222+157) and of
            ' the moved delete button (195+184).
            Obj_Liste_Participants.Size = New Size(373, 265)
            Obj_Bt_Supprimer_Participant.Location = New Point(195, 389)
            Obj_Info.Size = New Size(382, 18)

            Size = New Size(421, 543)

        End If


    End Sub


    ''' <summary>
    ''' Application du design.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>1.11.2.3</remarks>
    Private Sub Obj_Cadre_Paint(sender As Object, e As PaintEventArgs) Handles Obj_Cadre.Paint

    End Sub


    ''' <summary>
    ''' Vérification d'un identifiant utilisateur.
    ''' </summary>
    ''' <param name="sender">Fenêtre source de l'action.</param>
    ''' <param name="e"></param>
    ''' <remarks>1.11.2.3</remarks>
    Private Sub Obj_Bt_Verifier_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Verifier.Click

        Dim Participant_CLOUD As CL_CLOUD.TABLE_PARTICIPANTS = CL_CLOUD_SQL._SELECT_Participant(Trim(LCase(Obj_Zt_AdresseElectronique.Text)))

        ' The query returns an empty participant for an unknown e-mail: no account id, no message.
        If Not Participant_CLOUD Is Nothing AndAlso Participant_CLOUD.Id_Compte <> "" Then

            ' An e-mail found under another account leaves the participant without a user id.
            If Not Participant_CLOUD.Id_Compte = CL_CLOUD.COMPTE_ID Then

                MsgBox(Replace(CL_LANGUAGE.MSG(22764), "%%1", Participant_CLOUD.Nom_Compte), MsgBoxStyle.Information, CL_Variables.Evvanex)
                Obj_Zt_NumeroUtilisateur.Text = ""

            Else

                If MsgBox(CL_LANGUAGE.MSG(22765) & vbLf _
                         & vbLf & "Identifiant : " & Participant_CLOUD.IDENTITE.Id.ToString _
                         & vbLf & "Pseudo : " & Participant_CLOUD.IDENTITE.Pseudo _
                         & vbLf & "Nom Complet : " & Participant_CLOUD.IDENTITE.Nom _
                         & vbLf & "Email : " & Participant_CLOUD.IDENTITE.Email _
                         & vbLf & "Date de création : " & Participant_CLOUD.Date_Creation _
                         & vbLf & "Etat du compte : " & IIf(Participant_CLOUD.IDENTITE.Actif, "actif", "bloqué"), MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                    ' Setting the short name raises TextChanged, which refreshes the add button.
                    Obj_Zt_Nom.Text = Participant_CLOUD.IDENTITE.Pseudo
                    Obj_Zt_NomComplet.Text = Participant_CLOUD.IDENTITE.Nom
                End If

                ' The user id is filled even when the user declines; only the names depend on Yes.
                Obj_Zt_NumeroUtilisateur.Text = Participant_CLOUD.IDENTITE.Id.ToString

            End If


        End If

    End Sub

End Class
