''' <summary>
''' Gestion des utilisateurs (licences) du compte CLOUD. Le nombre de licences est contrôlé par le
''' serveur, qui refuse une création au-delà (réponse -2).
''' </summary>
Public Class FormCloud_Licences : Implements IMASQUER

    Private MOTEUR As CL_MOTEUR
    ''' <summary>
    ''' Created in the Shown handler, not the constructor. Réafficher and the FormClosed handler
    ''' both use it.
    ''' </summary>
    Private BARRE As CL_MASQUER_LICENCES
    ''' <summary>
    ''' Dernière liste reçue du serveur ; Réafficher ne filtre que celle-ci.
    ''' </summary>
    Private LISTE_UTILISATEURS As New List(Of CL_CLOUD.TABLE_PARTICIPANTS)

    Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
        ' Dans l'ordre de CL_CLOUD.Acces : l'index est le niveau envoyé.
        Obj_Liste_Acces.Items.AddRange([Enum].GetNames(GetType(CL_CLOUD.Acces)))
        ' Preselects Participant for a new user. This works because the names were added in enum
        ' order, so the enum value equals the list index.
        Obj_Liste_Acces.SelectedIndex = CL_CLOUD.Acces.Participant
    End Sub

    Private Sub FormCloud_Licences_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(22026)
        ' Must exist before Afficher_Liste below, which runs Réafficher and therefore the filter
        ' bar.
        BARRE = New CL_MASQUER_LICENCES(Me, "LICENCES", Obj_Liste, True, True, True, True)
        Afficher_Liste()
    End Sub

    Private Sub FormCloud_Licences_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BARRE.Enregistrer_Parametres()
    End Sub

    Private Sub Afficher_Liste()
        ' Replaces the whole cache on each call. Every successful action comes back through here
        ' to show the server state.
        LISTE_UTILISATEURS = CL_CLOUD_SQL.SELECT_Liste_Utilisateurs_Du_Compte(0)
        Réafficher()
    End Sub

    Public Sub Réafficher() Implements IMASQUER.Réafficher
        Try
            ' Le serveur garde CSTRMD5(code & MD5_CODE) : on repère ainsi le code par défaut 1234.
            Dim code1234 As String = CL_Outils.CSTRMD5("1234" & CL_CLOUD.MD5_CODE)
            Obj_Liste.Items.Clear()
            For Each u As CL_CLOUD.TABLE_PARTICIPANTS In LISTE_UTILISATEURS
                ' A user whose group-name list is empty counts as having no group.
                Dim sansGroupe As Boolean = (u.Liste_Groupes_Nom = "")
                Dim is1234 As Boolean = (u.SECURITE.Mot_de_Passe = code1234)
                ' Les index sont ceux des colonnes remplies ci-dessous.
                BARRE.Initialiser_Recherche()
                BARRE.Ajouter_Recherche(u.SECURITE.Identifiant, 1)
                BARRE.Ajouter_Recherche(u.IDENTITE.Nom, 2)
                BARRE.Ajouter_Recherche(u.IDENTITE.Pseudo, 3)
                BARRE.Ajouter_Recherche(u.IDENTITE.Email, 4)
                BARRE.Ajouter_Recherche(u.Liste_Groupes_Nom, 6)
                ' The four flags go to the filter bar in this order: new, without group, default
                ' code, active.
                If BARRE.CriteresRemplis(u.Nouveau, sansGroupe, is1234, u.IDENTITE.Actif) Then
                    Dim item As ListViewItem = Obj_Liste.Items.Add(u.IDENTITE.Id.ToString)
                    ' Couleurs des cases de la barre de filtre, posées avant les sous-éléments qui les reprennent.
                    item.BackColor = If(Not u.IDENTITE.Actif, CL_CLOUD.COLOR_NOTACTIF, If(is1234, CL_CLOUD.COLOR_CODE1234,
                                     If(sansGroupe, CL_CLOUD.COLOR_SANSGROUPE, If(u.Nouveau, CL_CLOUD.COLOR_NOUVEAU, Obj_Liste.BackColor))))
                    ' The row keeps its user, so the selection handler can fill the edit fields
                    ' without another query.
                    item.Tag = u
                    item.SubItems.Add(u.SECURITE.Identifiant)
                    item.SubItems.Add(u.IDENTITE.Nom)
                    item.SubItems.Add(u.IDENTITE.Pseudo)
                    item.SubItems.Add(u.IDENTITE.Email)
                    ' The stored access level is shown as its Acces enum name.
                    item.SubItems.Add(CType(u.SECURITE.Niveau_Acess, CL_CLOUD.Acces).ToString)
                    item.SubItems.Add(u.Liste_Groupes_Nom)
                    item.SubItems.Add(u.Date_Dernier_Acces)
                    item.SubItems.Add(u.Date_Expiration)
                    BARRE.Appliquer_Resultats_Recherche()
                End If
            Next
            BARRE.Mise_A_Jour_Des_Compteurs()
            ' The count uses the unfiltered list, so it shows every user of the account against
            ' COMPTE_NB_LICENCES, whatever the filter hides.
            Obj_Eti_Licences.Text = "Licences : " & LISTE_UTILISATEURS.Count & " / " & CL_CLOUD.COMPTE_NB_LICENCES
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Liste_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Obj_Liste.SelectedIndexChanged
        ' Modify, delete and reset accept any number of rows, but the edit fields are refilled
        ' only when exactly one row is selected. With several rows selected, the fields keep the
        ' values last shown.
        Dim n As Integer = Obj_Liste.SelectedItems.Count
        Obj_Bt_Modifier.Enabled = n > 0
        Obj_Bt_Supprimer.Enabled = n > 0
        Obj_Bt_Reinitialiser.Enabled = n > 0
        If n <> 1 Then Exit Sub
        Dim u As CL_CLOUD.TABLE_PARTICIPANTS = Obj_Liste.SelectedItems(0).Tag
        Obj_Zt_Identifiant.Text = u.SECURITE.Identifiant
        Obj_Zt_Nom.Text = u.IDENTITE.Nom
        Obj_Zt_Pseudo.Text = u.IDENTITE.Pseudo
        Obj_Zt_Email.Text = u.IDENTITE.Email
        ' The code field is always blanked because only the stored hash is known. Leaving it blank
        ' keeps the password when modifying.
        Obj_Zt_Code.Text = ""
        Obj_Zt_Tag.Text = u.Tag
        ' Relies on the access level matching the list index, as arranged in the constructor.
        Obj_Liste_Acces.SelectedIndex = u.SECURITE.Niveau_Acess
        Obj_Coche_Actif.Checked = u.IDENTITE.Actif
    End Sub

    Private Function Ids_Selection() As String
        ' Joins the first-column ids of all selected rows, e.g. "3,8,21", the form the update and
        ' delete calls receive.
        Return Join(Obj_Liste.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray, ",")
    End Function

    ' Réponse "n /* = */ message" : un message vide est un succès.
    Private Sub Afficher_Reponse(ByVal r As CL_CLOUD_SQL.CL_REPONSE_SQL, ByVal ok As String)
        ' Success needs init set and an empty error text, and only then is the list reloaded.
        If r.init And r.erreur = "" Then
            MsgBox(ok, MsgBoxStyle.Information, CL_Variables.Evvanex)
            Afficher_Liste()
        ElseIf r.resultat = -2 Then
            MsgBox("Vous avez atteint la limite autorisée.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
        ElseIf r.erreur.Contains("Duplicate") Then
            MsgBox("L'adresse email ou l'identifiant existe déjà, il ne peut être utilisé.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
        Else
            MsgBox(r.erreur & vbLf & CL_LANGUAGE.MSG(22010), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
        End If
    End Sub

    Private Sub Obj_Bt_Nouveau_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Nouveau.Click
        Try
            ' Mêmes contrôles que l'import CSV des utilisateurs avant INSERT_Utilisateur.
            If Not Obj_Zt_Email.Text.Contains("@") Or Trim(Obj_Zt_Identifiant.Text) = "" Then
                ' Reached when the email has no "@" (e.g. "abc") or the login is blank. Both tests
                ' are evaluated and nothing is sent.
                MsgBox("Renseignez un identifiant et une adresse email.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                Exit Sub
            End If
            ' Sans mot de passe saisi : le code par défaut 1234 (voir le filtre "Mot de passe 1234").
            Afficher_Reponse(CL_CLOUD_SQL.INSERT_Utilisateur(CL_CLOUD.COMPTE_ID, Trim(Obj_Zt_Pseudo.Text), Trim(Obj_Zt_Nom.Text), Trim(Obj_Zt_Email.Text),
                             Trim(Obj_Zt_Identifiant.Text), IIf(Trim(Obj_Zt_Code.Text) = "", "1234", Obj_Zt_Code.Text), "",
                             Obj_Liste_Acces.SelectedIndex, LCase(Trim(Obj_Zt_Tag.Text))), "L'utilisateur a été créé.")
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Bt_Modifier_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Modifier.Click
        Try
            ' Plusieurs lignes : seul l'état actif est envoyé, le reste à "-1" (inchangé), de même
            ' qu'un mot de passe laissé vide.
            Dim un As Boolean = (Obj_Liste.SelectedItems.Count = 1)
            ' The access level is sent as its list index in text, and the tag is lowercased. The
            ' active flag is always sent: ticking Actif with ids "3,8" selected sends "1" for both
            ' users and "-1" for everything else.
            Afficher_Reponse(CL_CLOUD_SQL.UPDATE_Utilisateurs(Ids_Selection(), IIf(un, Trim(Obj_Zt_Pseudo.Text), "-1"), IIf(un, Trim(Obj_Zt_Nom.Text), "-1"),
                             IIf(un, Trim(Obj_Zt_Email.Text), "-1"), IIf(un, Trim(Obj_Zt_Identifiant.Text), "-1"),
                             IIf(un And Trim(Obj_Zt_Code.Text) <> "", Obj_Zt_Code.Text, "-1"), "-1", IIf(un, CStr(Obj_Liste_Acces.SelectedIndex), "-1"),
                             IIf(un, LCase(Trim(Obj_Zt_Tag.Text)), "-1"), IIf(Obj_Coche_Actif.Checked, "1", "0"), "-1", "-1"), "Les modifications ont été enregistrées.")
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Bt_Supprimer_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Supprimer.Click
        Try
            ' The question shows how many rows are selected, and all their ids go in a single
            ' delete call.
            If MsgBox("Supprimer les " & Obj_Liste.SelectedItems.Count & " utilisateur(s) sélectionné(s) ?", MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) = MsgBoxResult.Yes Then
                Afficher_Reponse(CL_CLOUD_SQL.DELETE_Utilisateurs(Ids_Selection()), "Suppression effectuée.")
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Bt_Reinitialiser_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Reinitialiser.Click
        Try
            If MsgBox("Réinitialiser le mot de passe des utilisateurs sélectionnés ?", MsgBoxStyle.YesNoCancel, CL_Variables.Evvanex) <> MsgBoxResult.Yes Then Exit Sub
            Dim nb As Integer = 0
            For Each item As ListViewItem In Obj_Liste.SelectedItems
                ' One call per selected user, and the return values are summed, e.g. two calls
                ' returning 1 each give nb = 2.
                nb += CL_CLOUD_SQL.UPDATE_Réinitialisation_Motdepasse_Utilisateur(CInt(item.Text))
            Next
            ' Any positive total is reported as success and reloads the list.
            If nb > 0 Then
                MsgBox("Mot de passe réinitialisé (" & nb & ").", MsgBoxStyle.Information, CL_Variables.Evvanex)
                Afficher_Liste()
            Else
                MsgBox("Le mot de passe n'a pas été réinitialisé." & vbLf & CL_LANGUAGE.MSG(22010), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
