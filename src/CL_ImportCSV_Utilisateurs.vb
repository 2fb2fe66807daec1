''' <summary>
''' Turns the rows of a CSV import into user account records and creates them one at a time through
''' INSERT_Utilisateur, giving FormImportCSV its user-import behaviour through _IIMPORTCSV.
''' Initialisation_Configuration_Colonnes fills the list of fields the user can map.
''' Traitement_Donnees reads each attributed row through the mapping combo boxes into a
''' TABLE_PARTICIPANTS and a matching display row. Generer copies the display check marks back and
''' runs Generer_Creation_Participants, reporting each step on FormCloud_Progression. The records
''' and the display rows stay aligned because each display item's Tag holds its record's index in
''' Liste_Utilisateurs, so Traitement_Donnees must run before Generer.
''' </summary>
Public Class CL_ImportCSV_Utilisateurs
    Implements _IIMPORTCSV

    ''' <summary>
    ''' Parsed records, one per attributed source row and in the same order as the rows of
    ''' Obj_Liste_Donnees_Triees; Traitement_Donnees rebuilds it and Generer reads it.
    ''' </summary>
    Property Liste_Utilisateurs As List(Of CL_CLOUD.TABLE_PARTICIPANTS)

    Dim FORM As FormImportCSV
    Private MOTEUR As CL_MOTEUR

    Sub New(ByRef f As FormImportCSV, ByRef m As CL_MOTEUR)
        FORM = f
        MOTEUR = m
        Liste_Utilisateurs = New List(Of CL_CLOUD.TABLE_PARTICIPANTS)
    End Sub

    Public Sub Vider_Liste_Elements() Implements _IIMPORTCSV.Vider_Liste_Elements
        Liste_Utilisateurs.Clear()
    End Sub

    ''' <summary>
    ''' Comma-separated field codes given to the shared loader and the checkbox helper as the
    ''' default selection; each code matches an item key added in
    ''' Initialisation_Configuration_Colonnes and a combo box name tested in Traitement_Donnees.
    ''' </summary>
    Property champsSelect As String = "PN, P, I, AC" Implements _IIMPORTCSV.champsSelect

    ''' <summary>
    ''' This method and the next three forward to shared helpers and pass the Participants import
    ''' kind as the key.
    ''' </summary>
    Public Sub Enregistrer_Parametres() Implements _IIMPORTCSV.Enregistrer_Parametres
        FCT_Enregistrer_Parametres(FORM, FormImportCSV.ENUM_IMPORTCSV.Participants)
    End Sub

    Public Sub Charger_Parametres() Implements _IIMPORTCSV.Charger_Parametres
        FCT_Charger_Parametres(FORM, FormImportCSV.ENUM_IMPORTCSV.Participants, champsSelect)
    End Sub

    Public Sub Enregistrer_Attributions() Implements _IIMPORTCSV.Enregistrer_Attributions
        FCT_Enregistrer_Attributions(FORM, FormImportCSV.ENUM_IMPORTCSV.Participants)
    End Sub

    Public Sub Charger_Attributions() Implements _IIMPORTCSV.Charger_Attributions
        FCT_Charger_Attributions(FORM, FormImportCSV.ENUM_IMPORTCSV.Participants)
    End Sub

    Property MESS_Etape1 As String = "[ ETAPE 1 / 4 ]    Chargez un fichier CSV et faites des retouches de dernière minute par double-clic sur une cellule." Implements _IIMPORTCSV.MESS_Etape1
    Property MESS_Etape2 As String = "[ ETAPE 2 / 4 ]    Sélectionnez les champs qui seront utilisés dans votre fichier." Implements _IIMPORTCSV.MESS_Etape2
    Property MESS_Etape3 As String = "[ ETAPE 3 / 4 ]    Faites correspondre chaque champs à chaque colonne." Implements _IIMPORTCSV.MESS_Etape3
    Property MESS_Etape4 As String = "[ ETAPE 4 / 4 ]    Vérifiez et générez les utilisateurs." Implements _IIMPORTCSV.MESS_Etape4
    Property MESS_Aucun_Resultat As String = "Aucune utilisateur n'a été trouvé." Implements _IIMPORTCSV.MESS_Aucun_Resultat
    Property MESS_Titre_ImportCSV As String = "Importer Utilisateurs" Implements _IIMPORTCSV.MESS_Titre_ImportCSV

    ReadOnly Property MESS_Selection As String Implements _IIMPORTCSV.MESS_Selection
        Get
            With FORM.Obj_Liste_Donnees_Triees
                If .Items.Count > 0 Then
                    ' For example, 3 checked rows out of 10 give "3 selectionnés sur 10
                    ' utilisateurs traités."
                    Return (.CheckedIndices.Count) & " selectionnés sur " & (.Items.Count) & " utilisateurs traités."
                Else
                    Return "aucun utilisateur"
                End If
            End With
        End Get
    End Property

    Property MESS_Bouton_Generer As String = "&Générer les utilisateurs" Implements _IIMPORTCSV.MESS_Bouton_Generer

    ReadOnly Property MESS_Element_Selection As String Implements _IIMPORTCSV.MESS_Element_Selection
        Get
            With FORM.Obj_Liste_Donnees_Triees
                If .SelectedItems.Count = 0 Then
                    Return "..."
                Else
                    ' After Traitement_Donnees the Tag holds the record index, so the first row
                    ' reads "Utilisateur 1 : 0".
                    Return "Utilisateur " & .SelectedItems(0).Text & " : " & .SelectedItems(0).Tag.ToString
                End If
            End With
        End Get
    End Property

    Public Sub Initialisation_Configuration_Colonnes() Implements _IIMPORTCSV.Initialisation_Configuration_Colonnes
        'on regroupe par groupe
        Dim Groupe_Identifiant As ListViewGroup = Nothing
        ' Groups and items are cleared before they are added, so calling this again does not
        ' duplicate fields.
        With FORM.Obj_Liste_Champs_Possible
            With .Groups
                .Clear()
                .Add("Identité", "Identité")
            End With

            With .Items
                .Clear()
                'groupe Identité
                Groupe_Identifiant = GROUPE(FORM.Obj_Liste_Champs_Possible, "Identité")
                .Add(NouvelleColonne("PN", "Prénom Nom", 100, "Prénom Nom", "Prénom et Nom (32 caractères)",, Groupe_Identifiant, Color.Beige))
                .Add(NouvelleColonne("P", "Pseudo", 70, "Pseudo", "Pseudo (16 caractères)",, Groupe_Identifiant))
                .Add(NouvelleColonne("C", "Courriel", 100, "Courriel", "Adresse electronique (64 caractères). Ajoute @domaine.example, si absence de domaine.",, Groupe_Identifiant, Color.Beige))
                .Add(NouvelleColonne("G", "Groupe", 50, "Groupe", "Index du groupe, ou 'Nom du groupe' à créer.",, Groupe_Identifiant))
                .Add(NouvelleColonne("T", "Tag", 50, "Tag", "Mots clé pour la recherche (32 caractères)",, Groupe_Identifiant))
                .Add(NouvelleColonne("A", "Accès", 30, "Accès", "Gestionnaire, Auteur, Participant",, Groupe_Identifiant))
                .Add(NouvelleColonne("PH", "Photo", 70, "Photo", "Code Avatar",, Groupe_Identifiant))
                .Add(NouvelleColonne("I", "Identifiant", 100, "Identifiant", "Identifiant de connexion (64 caractères (a-z,0-9,-_.)). (ex: prenom.nom).",, Groupe_Identifiant, Color.Beige))
                .Add(NouvelleColonne("CC", "Code", 40, "Mot de passe", "Par défaut : 1234",, Groupe_Identifiant))
                .Add(NouvelleColonne("AC", "Activer", 40, "Activer", "Auto-active, consomme une licence ou abonnement.",, Groupe_Identifiant))
            End With
        End With

        ' Saved parameters are loaded only after the items exist, and the checkbox pass runs last
        ' so it can check the fresh items.
        Charger_Parametres()
        Coche_Colonnes_Selectionnees(FORM, champsSelect)
    End Sub

    Public Function Generer(ByRef liste As ListView) As Boolean Implements _IIMPORTCSV.Generer
        With FormCloud_Progression
            .Show()
            .Text = CL_Variables.Evvanex & " - Importation d'utilisateurs"
            .Obj_Bt_Terminer.Enabled = True
            .Refresh()

            ' The key "CREATION PARTICIPANTS" identifies this summary step, and
            ' Generer_Creation_Participants and the final update below refer to it by that key.
            .Ajouter_Etape("CREATION PARTICIPANTS", FormCloud_Progression.ETAT_ICONE.Rien, "Création des comptes utilisateurs", FORM.Obj_Liste_Donnees_Triees.CheckedIndices.Count & " utilisateurs.", "En Cours")
            .Mettre_A_Jour_Barre(10)

            'fetch des selections
            For Each p In Liste_Utilisateurs
                ' Every record is unchecked first, so only the rows checked in the list are
                ' created, even if earlier check states remain.
                p.Checked = False
            Next
            For Each u As ListViewItem In liste.Items
                If u.Checked Then
                    ' The Tag was set to the record's index by Traitement_Donnees, which links the
                    ' display row to its entry in Liste_Utilisateurs.
                    Dim index As Integer = u.Tag
                    Liste_Utilisateurs(index).Checked = True
                End If
            Next

            ' This count is the number of rows that failed, not the number created. The number
            ' created is the checked row count minus this value.
            Dim Cpt_Creer As Integer = Generer_Creation_Participants()
            Dim etat As FormCloud_Progression.ETAT_ICONE = FormCloud_Progression.ETAT_ICONE.Ok
            Dim Raison_Etat As String = ""
            ' With 5 rows checked: 5 failures give Probleme with "Echec Total", 2 give Attention
            ' and "3 utilisateur(s) créé(s)", and 0 keep Ok. With no rows checked, 0 equals 0, so
            ' Probleme is chosen.
            If Cpt_Creer = FORM.Obj_Liste_Donnees_Triees.CheckedIndices.Count Then
                etat = FormCloud_Progression.ETAT_ICONE.Probleme
                Raison_Etat = "Echec Total"
            ElseIf Cpt_Creer > 0 Then
                etat = FormCloud_Progression.ETAT_ICONE.Attention
                Raison_Etat = ""
            End If
            .Mettre_A_Jour_Etape("CREATION PARTICIPANTS", etat, (FORM.Obj_Liste_Donnees_Triees.CheckedIndices.Count - Cpt_Creer) & " utilisateur(s) créé(s).", Raison_Etat)
        End With

        ' The result is False whatever the outcome.
        Return False
    End Function

    Function Generer_Creation_Participants() As Integer
        Dim Cpt_Erreur As Integer = 0
        Dim Cpt_Traite As Integer = 0
        ' The step is 50 divided by every record, checked or not, and rounded by CInt: 3 records
        ' give 17, and 4 records give 12.5, which rounds to 12.
        Dim pas As Double = CInt(50 / (Liste_Utilisateurs.Count))
        For Each element In Liste_Utilisateurs
            If Not element.Checked Then Continue For
            FormCloud_Progression.Ajouter_Etape(element.IDENTITE.Nom, FormCloud_Progression.ETAT_ICONE.Rien, "Inscription de l'utilisateur : " & element.IDENTITE.Nom, "En attente d'enregistrement ...", "En Cours")

            Dim REPONSE As New CL_CLOUD_SQL.CL_REPONSE_SQL With {.resultat = 0}
            ' The two checks run in order, so a row with no "@" and a blank identifier ends with
            ' -4 and "Identifiant vide".
            If Not element.IDENTITE.Email.Contains("@") Then REPONSE.resultat = -3 : REPONSE.erreur = "Adresse invalide" 'email
            If Trim(element.SECURITE.Identifiant) = "" Then REPONSE.resultat = -4 : REPONSE.erreur = "Identifiant vide" ' identifiant vide
            ' The insert is attempted only when both checks pass; otherwise REPONSE keeps the
            ' local error code.
            If element.IDENTITE.Email.Contains("@") And Not Trim(element.SECURITE.Identifiant) = "" Then
                REPONSE = INSERT_Utilisateur(COMPTE_ID, element.IDENTITE.Pseudo, element.IDENTITE.Nom, element.IDENTITE.Email, element.SECURITE.Identifiant,
                                         element.SECURITE.Mot_de_Passe, element.IDENTITE.Photo, element.SECURITE.Niveau_Acess, element.Tag)
            End If
            ' The icon depends only on whether erreur is empty, not on which case below matches.
            Dim Etat As FormCloud_Progression.ETAT_ICONE = IIf(REPONSE.erreur = "", FormCloud_Progression.ETAT_ICONE.Ok, FormCloud_Progression.ETAT_ICONE.Probleme)
            ' This default text stays for a success, where resultat holds the new identifier.
            Dim raison As String = "Enregistré avec l'identifiant #" & REPONSE.resultat
            If REPONSE.resultat = -3 Then
                raison = "L'adresse '" & element.IDENTITE.Email & "' n'a pas été renseignée. "
                Cpt_Erreur += 1
            ElseIf REPONSE.resultat = -4 Then
                raison = "L'identifiant '" & element.SECURITE.Identifiant & "' n'a pas été renseigné."
                Cpt_Erreur += 1
            ElseIf REPONSE.erreur.Contains("Duplicate") And REPONSE.erreur.Contains("email") Then
                raison = "L'adresse '" & element.IDENTITE.Email & "' existe déjà, elle ne peut être utilisée."
                Cpt_Erreur += 1
            ElseIf REPONSE.resultat = -2 Then
                raison = "Vous avez atteint la limite autorisée."
                Cpt_Erreur += 1
            End If
            Cpt_Traite += 1

            FormCloud_Progression.Mettre_A_Jour_Etape(element.IDENTITE.Nom, Etat, raison, IIf(REPONSE.erreur = "", "Succès", "Echec"))
            ' The summary step shows progress as processed over checked, for example "2 / 5".
            FormCloud_Progression.Mettre_A_Jour_Etape("CREATION PARTICIPANTS", FormCloud_Progression.ETAT_ICONE.Rien, Cpt_Traite & " / " & FORM.Obj_Liste_Donnees_Triees.CheckedIndices.Count, "En Cours")
            FormCloud_Progression.Mettre_A_Jour_Barre(pas)
        Next
        Return Cpt_Erreur
    End Function

    Sub Traitement_Donnees() Implements _IIMPORTCSV.Traitement_Donnees
        Try

            With FORM.Obj_Liste_Donnees_Triees
                ' Rows and columns are rebuilt from scratch: a "#" column, then one column for
                ' each checked field, in check order.
                .Items.Clear()
                'colonnnes
                Dim COL As ListView.ColumnHeaderCollection = .Columns : COL.Clear() : COL.Add("#", 40)
                For Each M As ListViewItem In FORM.Obj_Liste_Champs_Possible.CheckedItems
                    ' The width is the second "|*|"-separated part of the field item's Tag.
                    COL.Add(M.Text, Split(M.Tag.ToString, "|*|")(1))
                Next
                ' items
                Liste_Utilisateurs.Clear()
                Dim index As Integer = 0
                Dim TagStructure As Boolean = False
                For Each R As ListViewItem In FORM.Obj_Liste_Donnees_Attribution.Items
                    'agent utilisateur : avec infos par defaut
                    Dim U As New CL_CLOUD.TABLE_PARTICIPANTS
                    ' Each record starts checked, with participant access and "1234" as its
                    ' password, and mapped fields override these defaults.
                    U.Checked = True
                    U.SECURITE.Niveau_Acess = CL_CLOUD.Acces.Participant 'USER
                    U.SECURITE.Mot_de_Passe = "1234"

                    Dim LI As New ListViewItem
                    With LI
                        .Tag = "Ok."
                        .Checked = True
                        ' The row number starts at 1, while the index stored in the Tag later
                        ' starts at 0.
                        .Text = FORM.Obj_Liste_Donnees_Triees.Items.Count + 1
                        '   attributions
                        For Each z As ComboBox In FORM.OBJ_Zt_Champs
                            ' A combo text of "#3" becomes "3", which selects sub-item 3 of the
                            ' source row. Text that is not numeric makes CInt throw, and the Catch
                            ' below reports the error.
                            Dim ch As String = Trim(Replace(z.Text, "#", ""))
                            If ch <> "" Then
                                ' A source row that is too short for the mapped column gets an
                                ' empty cell for it.
                                If CInt(ch) < R.SubItems.Count() Then
                                    'champ
                                    Dim value As String = Trim(R.SubItems(CInt(ch)).Text) ' fetch valeur
                                    Select Case z.Name
                                        ' Mid truncates to the stated limit; a shorter value is
                                        ' kept whole.
                                        Case "PN" : U.IDENTITE.Nom = Mid(value, 1, 32)
                                        Case "P" : U.IDENTITE.Pseudo = Mid(value, 1, 16)
                                        Case "PH" : U.IDENTITE.Photo = value
                                        Case "C"
                                            value = Replace(value.ToLower, " ", ".") 'pas d'espace et en miniscule
                                            value = Mid(value, 1, 64)
                                            If Not value.Contains("@") Then value &= "@domaine.example"
                                            U.IDENTITE.Email = value
                                        Case "G" : U.Liste_Groupes_Nom = value
                                        Case "T" : U.Tag = Mid(value, 1, 32)
                                        Case "A"  'Acess
                                            ' A non-numeric value leaves the participant default.
                                            ' 0 and 2 give 2, 1 gives 1, and any other number,
                                            ' such as 5, gives 3.
                                            If IsNumeric(value) Then
                                                Select Case CInt(value)
                                                    Case 0 : U.SECURITE.Niveau_Acess = 2 'gestionnaire
                                                    Case 1 : U.SECURITE.Niveau_Acess = 1 'auteur
                                                    Case 2 : U.SECURITE.Niveau_Acess = 2 'gestionnaire
                                                    Case Else : U.SECURITE.Niveau_Acess = 3 'user
                                                End Select
                                            End If
                                        ' The identifier is lowercased before SYNTAXE_IDENTIFIANT
                                        ' and cut to 64 characters after it.
                                        Case "I" : value = SYNTAXE_IDENTIFIANT(value.ToLower) : value = Mid(value, 1, 64) : U.SECURITE.Identifiant = value
                                        Case "CC" : U.SECURITE.Mot_de_Passe = value
                                        Case "AC"
                                            ' Text other than "oui" becomes "0". Only a value of 1
                                            ' activates the account, so "oui" and "1" activate it,
                                            ' while "2" or "non" do not.
                                            If Not IsNumeric(value) Then value = IIf(value.ToLower = "oui", "1", "0")
                                            U.IDENTITE.Actif = CInt(value) = 1
                                    End Select
                                    ' The cell shows the transformed value, such as the completed
                                    ' email address, except for access, whose raw text is shown.
                                    .SubItems.Add(value)
                                Else
                                    .SubItems.Add("")
                                End If
                            Else
                                'format invalid
                                TagStructure = True
                            End If
                        Next
                        'color
                        If TagStructure Then
                            ' A red row marks a mapping combo box with no column chosen.
                            LI.BackColor = Color.Red : LI.ForeColor = Color.White
                        Else
                            LI.BackColor = Color.White : LI.ForeColor = Color.Black
                        End If
                    End With
                    ' This replaces the "Ok." set above, so Generer and MESS_Element_Selection
                    ' read the record index from the Tag.
                    LI.Tag = index
                    FORM.Obj_Liste_Donnees_Triees.Items.Add(LI)
                    Liste_Utilisateurs.Add(U)
                    index += 1
                Next
            End With
            ' The next step and the selection box become available only after the loop has
            ' processed every row without an exception.
            FORM.Obj_Bt_Etape4_Suivant.Enabled = True
            FORM.Obj_Coche_Selection.Enabled = True
        Catch ex As Exception
            ' Any exception during parsing stops the loop and is shown here. The rows and records
            ' added so far stay in place, and the two controls above keep their previous state.
            MsgBox("L'application a rencontré une erreur lors du traitement des questions CSV." &
                   vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try

    End Sub

End Class
