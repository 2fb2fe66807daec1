' Binds the form's tab, list and button events to per-tab controller objects kept in fields, so
' most handlers only forward a click or a selection change to EQUIPES, GROUPES, RESSOURCES or
' EXAMENS. Selection handlers first pass the sending ListView to MARQUE_SELECTION, and the team
' and exam lists then also call their controller's Selection. Switching tabs calls
' Raffraichir_Listes. The statistics buttons read ids from column 1 of the selected rows, join
' them with FCT_URL, append the result to a base URL and open it with Process.Start. Exam creation
' and editing open a modal FormCloud_ModifierExamen and dispose it once it closes.
Imports System.Management

Partial Public Class FormCloud
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In this file MOTEUR is used only to pass its RAPPORT to the group participant export.
    ''' </summary>
    Private MOTEUR As CL_MOTEUR

    ''' <summary>
    ''' Per-tab controllers that the handlers below call without any Nothing check, so each must be
    ''' assigned before its tab's events can fire or the handler throws NullReferenceException.
    ''' </summary>
    Private EQUIPES As FormCloud_EQUIPES
    Private GROUPES As FormCloud_GROUPES
    Private RESSOURCES As FormCloud_RESSOURCES
    Private EXAMENS As FormCloud_EXAMENS
    Private QUESTIONNAIRES As FormCloud_QUESTIONNAIRES
    Private MESSAGES As FormCloud_MESSAGES
    Private STATS As FormCloud_STATISTIQUES

    ''' <summary>
    ''' One ListViewColumnSorter per sortable list, all declared in a single statement and therefore
    ''' all of the same type.
    ''' </summary>
    Private lvwColumnSorter_Questionnaires, lvwColumnSorter_Groupes_du_Questionnaire, lvwColumnSorter_Participants_du_Questionnaire,
        lvwColumnSorter_Ressources_du_Questionnaire, lvwColumnSorter_Groupes, lvwColumnSorter_Participants_du_Groupe,
        lvwColumnSorter_Questionnaires_du_Groupe, lvwColumnSorter_Ressources_du_Groupe, lvwColumnSorter_Ressources,
        lvwColumnSorter_Questionnaires_de_la_Ressource, lvwColumnSorter_Groupes_de_la_Ressource, lvwColumnSorter_Messages As ListViewColumnSorter

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on Obj_Examens_Liste_SelectedIndexChanged can
    ''' bind to this list.
    ''' </summary>
    Friend WithEvents Obj_Examens_Liste As System.Windows.Forms.ListView

#Region "--> EQUIPES"

    ''' <summary>
    ''' Removing a resource from a team is done entirely by the EQUIPES controller, which works from
    ''' its own view of the current selection.
    ''' </summary>
    Private Sub _Retirer_Ressource_Equipe(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Ressources_Bt_Retirer.Click

        EQUIPES.Bouton_Retirer_Ressource()

    End Sub

    ''' <summary>
    ''' MARQUE_SELECTION runs before EQUIPES.Selection, so the list is marked before the controller
    ''' reacts. The CType cast works because this handler is bound only to a ListView.
    ''' </summary>
    Private Sub Obj_Equipes_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

        EQUIPES.Selection()

    End Sub

    ''' <summary>
    ''' The team buttons below each forward to the matching EQUIPES method and pass no arguments, so
    ''' every method has to read the selected team and rows itself.
    ''' </summary>
    Private Sub Obj_Equipes_Auteurs_Bt_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Auteurs_Bt_Ajouter.Click

        EQUIPES.Bouton_Ajouter_Membre()

    End Sub

    Private Sub Obj_Equipes_Auteurs_Bt_Retirer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Auteurs_Bt_Retirer.Click

        EQUIPES.Bouton_Retirer_Membre()

    End Sub

    Private Sub Obj_Equipes_Groupes_Bt_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Groupes_Bt_Ajouter.Click

        EQUIPES.Bouton_Ajouter_Groupes()

    End Sub

    Private Sub Obj_Equipes_Bt_Creer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Bt_Creer.Click

        EQUIPES.Bouton_Créer_Equipe()

    End Sub

    Private Sub Obj_Equipes_Bt_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Bt_Modifier.Click

        EQUIPES.Bouton_Modifier_Equipe()

    End Sub

    Private Sub Obj_Equipes_Bt_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Bt_Supprimer.Click

        EQUIPES.Bouton_Supprime_Equipe()

    End Sub

    Private Sub Obj_Equipes_Groupes_Bt_Retirer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Groupes_Bt_Retirer.Click

        EQUIPES.Bouton_Retirer_Groupe()

    End Sub

    Private Sub Obj_Equipes_Questionnaires_Bt_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Questionnaires_Bt_Ajouter.Click

        EQUIPES.Bouton_Ajouter_Questionnaires()

    End Sub

    Private Sub Obj_Equipes_Questionnaires_Bt_Retirer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Questionnaires_Bt_Retirer.Click

        EQUIPES.Bouton_Retirer_Questionnaire()

    End Sub

#End Region

#Region "--> GROUPE"

    Private Sub Obj_Groupes_Bt_Ajouter_Ressources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Bt_Ajouter_Ressources.Click

        GROUPES.Bouton_Ajouter_Ressources()

    End Sub

    Private Sub Obj_Groupes_Bt_Retirer_Ressources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Bt_Retirer_Ressources.Click

        GROUPES.Bouton_Retirer_Ressource()

    End Sub

#End Region

#Region "--> RESSOURCES"

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler. The search box and both
    ''' "masquer" checkboxes all lead to the same full RESSOURCES.Réafficher.
    ''' </summary>
    Private Sub Obj_Ressources_Zt_Recherche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RESSOURCES.Réafficher()

    End Sub

    Private Sub Obj_Ressources_Coche_MasquerInactifs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RESSOURCES.Réafficher()

    End Sub

    Private Sub Obj_Ressources_Coche_MasquerEquipes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RESSOURCES.Réafficher()

    End Sub

#End Region

#Region "--> ONGLETS"

    ''' <summary>
    ''' TabIndexChanged follows the TabIndex property, not the selected page. The Focused test
    ''' limits the refresh to when the tab control has focus, and tab switches are handled by the
    ''' Selected event below.
    ''' </summary>
    Private Sub Obj_Onglets_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Onglets.TabIndexChanged

        If (Obj_Onglets.Focused) Then

            Raffraichir_Listes()

        End If

    End Sub

    ''' <summary>
    ''' Selected fires after a page becomes current, so the lists are refreshed on every tab switch.
    ''' </summary>
    Private Sub Obj_Onglets_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Obj_Onglets.Selected

        Raffraichir_Listes()

    End Sub

#End Region

#Region "--> STATISTIQUES"

    ''' <summary>
    ''' Acts only when exactly one row is selected. CStr of a Nothing Tag gives "", so a row without
    ''' a Tag shows no message box.
    ''' </summary>
    Private Sub Obj_Statistiques_Liste_Connectés_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Statistiques_Liste_Connectés.SelectedIndexChanged

        If Obj_Statistiques_Liste_Connectés.SelectedIndices.Count = 1 Then

            If CStr(Obj_Statistiques_Liste_Connectés.SelectedItems(0).Tag) <> "" Then

                MsgBox("Information Complémentaire : " & ControlChars.Lf & CStr(Obj_Statistiques_Liste_Connectés.SelectedItems(0).Tag), vbInformation, "Données Utilisateur")

            End If

        End If

    End Sub

#End Region

#Region "--> EXAMENS"

    ''' <summary>
    ''' Every keystroke in the exam tag filter makes EXAMENS redisplay its list.
    ''' </summary>
    Private Sub Filtrage_Examens_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Liste_Examens_FiltreTag.TextChanged

        EXAMENS.Réafficher()

    End Sub

#End Region

#Region "--> GROUPES"

    ''' <summary>
    ''' Every keystroke in the group tag filter makes GROUPES redisplay its list.
    ''' </summary>
    Private Sub Filtrage_Groupes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Obj_Liste_Groupe_FiltreTag.TextChanged

        GROUPES.Réafficher()

    End Sub

    Private Sub Bouton_Groupes_Retirer_Questionnaire(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Retirer_Questionnaire.Click

        GROUPES.Bouton_Retirer_Questionnaire()

    End Sub

    Private Sub Bouton_Groupes_Participants_Extraire_Noms(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Bt_Extraire_Noms.Click

        GROUPES.Extraire_Noms_Groupe()

    End Sub

#End Region

#Region "--> SELECTIONS DANS LES LISTES"

    ''' <summary>
    ''' The handlers below only mark the selection in their ListView and start no controller work.
    ''' </summary>
    Private Sub Obj_Questionnaires_Liste_Inscrits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaires_Liste_Inscrits.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Questionnaires_Liste_Groupes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaires_Liste_Groupes.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Questionnaires_Liste_Ressources_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaires_Liste_Ressources.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Groupes_Liste_Participants_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Liste_Participants.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Groupes_Liste_Questionnaires_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Liste_Questionnaires.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Groupes_Liste_Ressources_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Liste_Ressources.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Ressources_Liste_Questionnaires_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Ressources_Liste_Questionnaires.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Ressources_Liste_Groupes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Ressources_Liste_Groupes.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Equipes_Auteurs_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Auteurs_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Equipes_Groupes_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Groupes_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Equipes_Questionnaires_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Questionnaires_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Equipes_Ressources_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Equipes_Ressources_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

    End Sub

    Private Sub Obj_Groupes_Bt_Exporter_Liste_Participants_HTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Groupes_Bt_Exporter_Liste_Participants_HTML.Click

        ' Passes the engine's RAPPORT object to the export, so MOTEUR must be set before this
        ' button is used.
        GROUPES.Exporter_Liste_Participants_Associés(MOTEUR.RAPPORT)

    End Sub

#End Region

#Region "--> BOUTONS LANCEMENT PAGE STATISTIQUES"

    Private Sub BOUTON_QUESTIONNAIRE_Afficher_Statistiques(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaires_Bt_VoirStats.Click

        ' Any exception here, including a failure from Process.Start, is shown as a critical
        ' message box instead of propagating.
        Try

            ' With no questionnaire selected the user gets a message and nothing is opened.
            If Obj_Questionnaire_Liste.SelectedIndices.Count < 1 Then

                MsgBox("Vous devez sélectionner un questionnaire.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex)

                Exit Sub

            End If

            ' The questionnaire id is taken from column 1 (SubItems(1)) of the first selected row.
            ' If several rows are selected, only the first one is used.
            Dim QUESTIONNAIRE As String = Obj_Questionnaire_Liste.SelectedItems(0).SubItems(1).Text

            ' For example, with questionnaire id "42" FCT_URL receives {"a=" & AUTEUR_ID, "q=42",
            ' "g=-1"}. The group parameter is always the fixed value -1 here.
            Dim ARGS As String = FCT_URL({"a=" & AUTEUR_ID, "q=" & QUESTIONNAIRE, "g=-1"})

            ' Process.Start with a URL string opens it through the shell. If no handler is
            ' available it throws, and the Catch above shows the error.
            Process.Start(Url_Statistiques_Questionnaires & ARGS)

        Catch EX As Exception

            MsgBox("Impossible d'acceder à la plateforme mobile. " & ControlChars.Lf & "Erreur : " & EX.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, CL_Variables.Evvanex)

        End Try

    End Sub

    Private Sub BOUTON_QUESTIONNAIRE_GROUPE_Afficher_Statistiques(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaire_Groupes_Bt_VoirStats.Click

        Try

            ' In a single-line If, both MsgBox and Exit Sub belong to the Then branch, so the
            ' method stops only when the selection is missing.
            If Obj_Questionnaire_Liste.SelectedIndices.Count < 1 Then MsgBox("Vous devez sélectionner un questionnaire.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex) : Exit Sub
            ' A group in the questionnaire's group list has to be selected as well, because its
            ' column 1 supplies the g parameter.
            If Obj_Questionnaires_Liste_Groupes.SelectedIndices.Count < 1 Then MsgBox("Vous devez sélectionner un groupe.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex) : Exit Sub

            Dim QUESTIONNAIRE As String = Obj_Questionnaire_Liste.SelectedItems(0).SubItems(1).Text
            Dim GROUPE As String = Obj_Questionnaires_Liste_Groupes.SelectedItems(0).SubItems(1).Text

            ' Same parameters as the whole-questionnaire button, except that g is the selected
            ' group's id instead of -1.
            Dim ARGS As String = FCT_URL({"a=" & AUTEUR_ID, "q=" & QUESTIONNAIRE, "g=" & GROUPE})

            Process.Start(Url_Statistiques_Groupes_pour_le_Questionnaire & ARGS)

        Catch EX As Exception

            MsgBox("Impossible d'acceder à la plategorme mobile. " & ControlChars.Lf & "Erreur : " & EX.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, CL_Variables.Evvanex)

        End Try


    End Sub

    Private Sub BOUTON_QUESTIONNAIRE_PARTICIPANT_Afficher_Statistiques(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Questionnaire_Participants_Bt_VoirStats.Click

        Try

            If Obj_Questionnaire_Liste.SelectedIndices.Count < 1 Then MsgBox("Vous devez sélectionner un questionnaire.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex) : Exit Sub
            ' A participant row must be selected. Its column 1 supplies the u parameter.
            If Obj_Questionnaires_Liste_Inscrits.SelectedIndices.Count < 1 Then MsgBox("Vous devez sélectionner un participant.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex) : Exit Sub

            Dim QUESTIONNAIRE As String = Obj_Questionnaire_Liste.SelectedItems(0).SubItems(1).Text
            Dim PARTICIPANT As String = Obj_Questionnaires_Liste_Inscrits.SelectedItems(0).SubItems(1).Text

            ' Unlike the other two statistics buttons, this one sends no author parameter, only
            ' the questionnaire and the participant.
            Dim ARGS As String = FCT_URL({"q=" & QUESTIONNAIRE, "u=" & PARTICIPANT})

            Process.Start(Url_Statistiques_Participant_pour_le_Questionnaire & ARGS)

        Catch EX As Exception

            MsgBox("Impossible d'acceder à la plateforme mobile. " & ControlChars.Lf & "Erreur : " & EX.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, CL_Variables.Evvanex)

        End Try

    End Sub

#End Region

#Region "--> EXAMENS"

    ''' <summary>
    ''' Same order as the team list: the selection is marked first, then EXAMENS.Selection runs.
    ''' </summary>
    Private Sub Obj_Examens_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Examens_Liste.SelectedIndexChanged

        MARQUE_SELECTION(CType(sender, ListView))

        EXAMENS.Selection()

    End Sub

    Private Sub Obj_Examens_Liste_ColumnReordered(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnReorderedEventArgs)

    End Sub

    Private Sub Obj_Examens_Bt_Creer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Examens_Bt_Creer.Click

        ' The arguments False and -1 open the editor in creation mode with no existing exam id.
        Dim FMODELE As FormCloud_ModifierExamen = New FormCloud_ModifierExamen(False, -1)

        ' ShowDialog blocks until the editor closes. A form shown modally is not disposed on
        ' close, so Dispose is called right after.
        FMODELE.ShowDialog()
        FMODELE.Dispose()

    End Sub

    Private Sub Obj_Examens_Bt_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Examens_Bt_Modifier.Click

        If Obj_Examens_Liste.SelectedIndices.Count < 1 Then MsgBox("Vous devez sélectionner un examen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, CL_Variables.Evvanex) : Exit Sub

        ' The exam id comes from column 1 of the first selected row. Text that is not numeric
        ' makes CInt throw InvalidCastException, which nothing in this method catches.
        Dim ID As Integer = CInt(Obj_Examens_Liste.SelectedItems(0).SubItems(1).Text)
        ' The arguments True and the parsed ID open the same editor in modification mode for that
        ' exam.
        Dim FMODELE As FormCloud_ModifierExamen = New FormCloud_ModifierExamen(True, ID)

        FMODELE.ShowDialog()
        FMODELE.Dispose()

    End Sub

    Private Sub Obj_Examen_Resultats_Liste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Obj_Examens_Bt_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Examens_Bt_Supprimer.Click

        ' Deleting an exam, including any check on the selection, is done by the EXAMENS
        ' controller.
        EXAMENS.Bouton_Supprime_Examen()

    End Sub

#End Region

End Class
