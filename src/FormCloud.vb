' Main cloud window: the constructor keeps the engine in MOTEUR, builds seven tab helpers
' (EQUIPES, GROUPES, QUESTIONNAIRES, MESSAGES, RESSOURCES, EXAMENS, STATS), each handed this form,
' and attaches a column sorter to twelve ListViews. Most event handlers are thin relays that pass
' a click, selection or filter change to the helper owning that tab. The lifecycle runs in order:
' Load translates labels and calls Initialiser on five helpers, Shown fills the selected tab's
' list, a timer calls Raffraichir_Interface on six helpers, and FormClosed calls Quitter on the
' five initialised helpers. Chargement_En_Cours is public, so code holding the form can show a
' wait panel with a progress bar.
Option Strict Off
Option Explicit On

Imports System.Xml.XPath
Imports System.Security.Permissions

Partial Public Class FormCloud
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers in this class can bind to their events through Handles
    ''' clauses, like the designer-created controls.
    ''' </summary>
    Friend WithEvents Obj_Colonne_Examen_Duree As ColumnHeader
    Friend WithEvents Obj_Picto_Examens_Filtre As PictureBox
    Friend WithEvents Obj_Liste_Examens_FiltreTag As ComboBox
    Friend WithEvents Obj_Examen_Courant As Label

    ''' <summary>
    ''' Charge l'élément 
    ''' </summary>
    Sub New(ByRef _m As CL_MOTEUR)
        ' The base Form constructor runs first, then the engine reference is kept before any
        ' helper is built, so MOTEUR is already set when each helper receives this form.
        MyBase.New()
        MOTEUR = _m
        ' The helpers are built before InitializeComponent, so while they are being constructed
        ' the form's designer controls do not exist yet; anything that touches controls belongs in
        ' the helpers' Initialiser, which Load calls later.
        EQUIPES = New FormCloud_EQUIPES(Me)
        GROUPES = New FormCloud_GROUPES(Me)
        QUESTIONNAIRES = New FormCloud_QUESTIONNAIRES(Me)
        MESSAGES = New FormCloud_MESSAGES(Me)
        RESSOURCES = New FormCloud_RESSOURCES(Me)
        EXAMENS = New FormCloud_EXAMENS(Me)
        STATS = New FormCloud_STATISTIQUES(Me)
        InitializeComponent()
        ' Sorters can only be attached once InitializeComponent has created the ListViews. Each
        ' list is paired with its own sorter field, and the matching ColumnClick handler further
        ' down must pass that same pair, or clicks would sort with another list's state.
        ListViewColumnSorter.Initialiser(Obj_Questionnaire_Liste, lvwColumnSorter_Questionnaires)
        ListViewColumnSorter.Initialiser(Obj_Questionnaires_Liste_Groupes, lvwColumnSorter_Groupes_du_Questionnaire)
        ListViewColumnSorter.Initialiser(Obj_Questionnaires_Liste_Inscrits, lvwColumnSorter_Participants_du_Questionnaire)
        ListViewColumnSorter.Initialiser(Obj_Questionnaires_Liste_Ressources, lvwColumnSorter_Ressources_du_Questionnaire)
        ListViewColumnSorter.Initialiser(Obj_Groupes_Liste, lvwColumnSorter_Groupes)
        ListViewColumnSorter.Initialiser(Obj_Groupes_Liste_Participants, lvwColumnSorter_Participants_du_Groupe)
        ListViewColumnSorter.Initialiser(Obj_Groupes_Liste_Questionnaires, lvwColumnSorter_Questionnaires_du_Groupe)
        ListViewColumnSorter.Initialiser(Obj_Groupes_Liste_Ressources, lvwColumnSorter_Ressources_du_Groupe)
        ListViewColumnSorter.Initialiser(Obj_Ressources_Liste, lvwColumnSorter_Ressources)
        ListViewColumnSorter.Initialiser(Obj_Ressources_Liste_Questionnaires, lvwColumnSorter_Questionnaires_de_la_Ressource)
        ListViewColumnSorter.Initialiser(Obj_Ressources_Liste_Groupes, lvwColumnSorter_Groupes_de_la_Ressource)
        ListViewColumnSorter.Initialiser(Obj_Messages_Liste, lvwColumnSorter_Messages)
    End Sub


    ''' <summary>
    ''' Permet d'afficher ou de masquer la fenetre d'attente
    ''' </summary>
    ''' <param name="etat">True=Affichage de la fenetre, false=Retrait de la fenetre</param>
    ''' <param name="txt">Texte d'avancement</param>
    ''' <param name="valeur">Valeur du progressbar</param>
    ''' <param name="max">Valeur Max du progressbar</param>
    Public Sub Chargement_En_Cours(etat As Boolean, Optional txt As String = "Chargement en cours ...", Optional valeur As Integer = 0, Optional max As Integer = 0)
        ' Any error while updating the panel is only printed to the debug output, so a bad
        ' progress value never interrupts the caller's loading work.
        Try
            ' Visibility is only written when it actually changes. On hiding, the whole form is
            ' repainted at once, so the area the panel covered is redrawn before the caller goes
            ' on with other work.
            If (Obj_Patience.Visible <> etat) Then
                Obj_Patience.Visible = etat
                If (etat = False) Then
                    Refresh()
                End If
            End If
            ' Value is dropped to 0 before Maximum is lowered so the bar never holds a value above
            ' its new range. The call with defaults, Chargement_En_Cours(False), sets max 0 and
            ' valeur 0, which is valid.
            If (Obj_Patience_Progress.Value > max) Then
                Obj_Patience_Progress.Value = 0
            End If
            Obj_Patience_Progress.Maximum = max
            ' A valeur outside 0..max makes the ProgressBar throw here. For example, valeur 5 with
            ' max 3 jumps to the Catch, so the label text and the panel refresh below are skipped
            ' for that call.
            Obj_Patience_Progress.Value = valeur
            Obj_Patience_Eti.Text = txt
            ' Only the panel is repainted, which makes the new text and bar value visible even
            ' while the UI thread is busy with the caller's loading loop.
            Obj_Patience.Refresh()
        Catch ex As Exception
            Debug.Print("Chargement_En_Cours : txt: " & txt & ", valeur: " & CStr(valeur) & ", max: " & CStr(max) & vbLf & "Erreur : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Réalise la mise en page de l'interface
    ''' </summary>
    Private Sub Interface_Language()
        ' Every caption comes from CL_LANGUAGE.MSG by numeric message id, so changing a label
        ' means changing its id or the language table, not the designer text. The ids run mostly
        ' in sequence per tab, with a few exceptions such as 22134 and 23100.
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(23002)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(23002)
        Obj_Eti_Raffraichir.Text = CL_LANGUAGE.MSG(23003)

        'Onglet Questionnaire 
        Obj_Tables_Questionnaires.Text = CL_LANGUAGE.MSG(23004)
        Obj_Questionnaires_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23005)
        Obj_Questionnaires_Bt_Modifier.Text = CL_LANGUAGE.MSG(23006) 'Modifier
        Obj_Questionnaire_Table_Groupes.Text = CL_LANGUAGE.MSG(23007) 'Liste des groupes
        Obj_Questionnaire_Groupes_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23008) 'Stats
        Obj_Questionnaires_Bt_Retirer_Groupe.Text = CL_LANGUAGE.MSG(23009) 'Retirer
        Obj_Questionnaires_Bt_Ajouter_Groupe.Text = CL_LANGUAGE.MSG(23010) 'Ajouter
        Colonne_Questionnaire_Groupes_Index.Text = CL_LANGUAGE.MSG(23011) 'Index
        Colonne_Questionnaire_Groupes_Nom.Text = CL_LANGUAGE.MSG(23012) 'Intitulé
        Colonne_Questionnaire_Groupes_participants.Text = CL_LANGUAGE.MSG(23013) 'Participants
        Colonne_Questionnaire_Groupes_Description.Text = CL_LANGUAGE.MSG(23014) 'Description
        Colonne_Questionnaire_Groupes_Auteur.Text = CL_LANGUAGE.MSG(23015) 'Auteur
        Obj_Questionnaire_Table_Inscrits.Text = CL_LANGUAGE.MSG(23016) 'Liste des Utilisateurs
        Obj_Questionnaire_Participants_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23017) 'Stats
        Colonne_Questionnaire_Participants_Index.Text = CL_LANGUAGE.MSG(23018) 'Index
        Colonne_Questionnaire_Participants_Nom.Text = CL_LANGUAGE.MSG(23019) 'Nom
        Colonne_Questionnaire_Participants_Adresse.Text = CL_LANGUAGE.MSG(23020) 'Adresse
        Colonne_Questionnaire_Participants_NbReset.Text = CL_LANGUAGE.MSG(23021) 'Reinit - voir historique
        Colonne_Questionnaire_Participants_DernierAcces.Text = CL_LANGUAGE.MSG(23022) 'Dernier accès
        Obj_Questionnaires_Bt_Supprimer.Text = CL_LANGUAGE.MSG(23023) 'Supprimer
        Colonne_Questionnaire_Index.Text = CL_LANGUAGE.MSG(23025)
        Colonne_Questionnaire_Rubrique.Text = CL_LANGUAGE.MSG(23026)
        Colonne_Questionnaire_Titre.Text = CL_LANGUAGE.MSG(23027)
        Colonne_Questionnaire_Difficulte.Text = CL_LANGUAGE.MSG(23028)
        Colonne_Questionnaire_NbQuizs.Text = CL_LANGUAGE.MSG(23029)
        Colonne_Questionnaire_Inscrits.Text = CL_LANGUAGE.MSG(23030) 'Inscrit
        'Onglet Groupe
        Obj_Tables_Groupes.Text = CL_LANGUAGE.MSG(23031)
        Obj_Groupes_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23032)
        Obj_Groupes_Bt_Modifier.Text = CL_LANGUAGE.MSG(23033)
        Obj_Groupes_Table_Participants.Text = CL_LANGUAGE.MSG(23034)
        Obj_Groupes_Participants_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23035)
        Obj_Groupes_Information_Participant.Text = CL_LANGUAGE.MSG(23036)
        Obj_Groupes_Retirer_Participant.Text = CL_LANGUAGE.MSG(23037)
        Obj_Groupes_Ajouter_Participant.Text = CL_LANGUAGE.MSG(23038)
        Colonne_Groupes_Participants_Index.Text = CL_LANGUAGE.MSG(23040)
        Colonne_Groupes_Participants_Nom.Text = CL_LANGUAGE.MSG(23041)
        Colonne_Groupes_Participants_Adresse.Text = CL_LANGUAGE.MSG(23042)
        Colonne_Groupes_Participants_DernierAcces.Text = CL_LANGUAGE.MSG(23043)
        Obj_Groupes_Table_Questionnaires.Text = CL_LANGUAGE.MSG(23044)
        Obj_Groupes_Questionnaires_Bt_VoirStats.Text = CL_LANGUAGE.MSG(23045)
        Obj_Groupes_Retirer_Questionnaire.Text = CL_LANGUAGE.MSG(23046)
        Obj_Groupes_Ajouter_Questionnaire.Text = CL_LANGUAGE.MSG(23047)
        Colonne_Groupes_Questionnaires_Index.Text = CL_LANGUAGE.MSG(23048)
        Colonne_Groupes_Questionnaires_Titre.Text = CL_LANGUAGE.MSG(23049)
        Colonne_Groupes_Questionnaires_NbQuizs.Text = CL_LANGUAGE.MSG(23050)
        Colonne_Groupes_Questionnaires_Date.Text = CL_LANGUAGE.MSG(23051)
        Colonne_Groupes_Questionnaires_NomAuteur.Text = CL_LANGUAGE.MSG(22134)
        Obj_Groupes_Bt_Supprimer.Text = CL_LANGUAGE.MSG(23052)
        Obj_Groupes_Bt_Creer.Text = CL_LANGUAGE.MSG(23053)
        Colonne_Groupes_Index.Text = CL_LANGUAGE.MSG(23056)
        Colonne_Groupes_Nom.Text = CL_LANGUAGE.MSG(23057)
        Colonne_Groupes_NbParticipants.Text = CL_LANGUAGE.MSG(23058)
        Colonne_Groupes_NbQuizzs.Text = CL_LANGUAGE.MSG(23100)
        Colonne_Groupes_Description.Text = CL_LANGUAGE.MSG(23059)

        'Onglet Ressource
        Obj_Tables_Ressources.Text = CL_LANGUAGE.MSG(23060)
        Obj_Ressources_Bt_Nouvelle.Text = CL_LANGUAGE.MSG(23061)
        Obj_Ressources_Bt_Supprimer.Text = CL_LANGUAGE.MSG(23062)
        Obj_Ressources_Cadre.Text = CL_LANGUAGE.MSG(23063)
        Obj_Ressources_Eti_Index.Text = CL_LANGUAGE.MSG(23064)
        Obj_Ressources_Coche_Actif.Text = CL_LANGUAGE.MSG(23065)
        Obj_Ressources_Coche_Toujours.Text = CL_LANGUAGE.MSG(23066)
        Obj_Ressources_Eti_Description.Text = CL_LANGUAGE.MSG(23067)
        Obj_Ressources_Bt_Parcourir.Text = CL_LANGUAGE.MSG(23068)
        Obj_Ressources_Eti_Url.Text = CL_LANGUAGE.MSG(23069)
        Obj_Ressources_Eti_Titre.Text = CL_LANGUAGE.MSG(23070)
        Obj_Ressources_Eti_Categories.Text = CL_LANGUAGE.MSG(23071)

        Obj_Ressources_Bt_Envoyer.Text = CL_LANGUAGE.MSG(23073)
        Colonne_Ressources_Index.Text = CL_LANGUAGE.MSG(23075)
        Colonne_Ressources_Titre.Text = CL_LANGUAGE.MSG(23077)
        Colonne_Ressources_Description.Text = CL_LANGUAGE.MSG(23078)
        Colonne_Ressources_Categorie.Text = CL_LANGUAGE.MSG(23079)
        Colonne_Ressources_Media.Text = CL_LANGUAGE.MSG(23080)
        Colonne_Ressources_DateCreation.Text = CL_LANGUAGE.MSG(23081)
        Colonne_Ressources_DateExpiration.Text = CL_LANGUAGE.MSG(23082)

        'Onglet Messagerie
        Obj_Tables_Messages.Text = CL_LANGUAGE.MSG(23083)
        Obj_Messages_Nouveau.Text = CL_LANGUAGE.MSG(23084)
        Obj_Cadre_Message.Text = CL_LANGUAGE.MSG(23085)
        Obj_Messages_Coche_Actif.Text = CL_LANGUAGE.MSG(23086)
        Obj_Message_Eti_Message.Text = CL_LANGUAGE.MSG(23087)
        Obj_Messages_Bt_Envoyer.Text = CL_LANGUAGE.MSG(23088)
        Obj_Bt_Participant.Text = CL_LANGUAGE.MSG(23089)
        Obj_Messages_Eti_Groupe.Text = CL_LANGUAGE.MSG(23090)
        Colonne_Messages_Id.Text = CL_LANGUAGE.MSG(23092)
        Colonne_Messages_Date_Heure.Text = CL_LANGUAGE.MSG(23093)
        Colonne_Messages_Groupe.Text = CL_LANGUAGE.MSG(23094)
        Colonne_Messages_Participant.Text = CL_LANGUAGE.MSG(23095)
        Colonne_Messages_Message.Text = CL_LANGUAGE.MSG(23096)
        Column_Messages_Lus.Text = CL_LANGUAGE.MSG(23097)
        Obj_Messages_Bt_Détruire.Text = CL_LANGUAGE.MSG(23098)

        'Titre
        Me.Text = CL_LANGUAGE.MSG(23099)

        'EQUIPES
        Obj_Equipes_Table_Membres_Associes.Text = CL_LANGUAGE.MSG(22136)
        Obj_Equipes_Table_Groupes_Associes.Text = CL_LANGUAGE.MSG(22137)
        Obj_Equipes_Table_Questionnaires_Associes.Text = CL_LANGUAGE.MSG(22138)
        Obj_Equipes_Table_Ressources_Associees.Text = CL_LANGUAGE.MSG(22139)

    End Sub

    ''' <summary>
    ''' Ouverture de la fenetre
    ''' </summary>
    Private Sub FormCloud_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Chargement des langauges
        Interface_Language()
        'Initialisation des listes
        'Questionnaires
        QUESTIONNAIRES.Initialiser()
        ' Five helpers are initialised here, in the order questionnaires, exams, groups,
        ' resources, messages; these are the same five whose Quitter is called when the window
        ' closes.
        EXAMENS.Initialiser()
        'Groupes
        GROUPES.Initialiser()
        'ressources
        RESSOURCES.Initialiser()
        'messages
        MESSAGES.Initialiser()

        ' The final title combines the application name from CL_Variables.Evvanex with the current
        ' author name from CL_CLOUD, overriding the language caption set earlier.
        Me.Text = CL_Variables.Evvanex & " - Cloud ( " & CL_CLOUD.AUTEUR_NOM & " )"
        Me.Size = New Drawing.Size(730, 560)
        ' The wait panel is centred using the size just assigned, so this line must stay after the
        ' resize. With a form width of 730 and a panel width of 300, X = (730 - 300) / 2 = 215;
        ' CInt rounds any .5 result to the nearest even integer.
        Obj_Patience.Location = New Drawing.Point(CInt((Me.Width - Obj_Patience.Width) / 2), CInt((Me.Height - Obj_Patience.Height) / 2))

        ' Pending paint messages are processed before Load returns, so the resized and translated
        ' form is drawn before Shown starts the first list load.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' affichage de la fenetre
    ''' </summary>
    Private Sub FormCloud_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' The first list load waits until the window is on screen, rather than running during
        ' Load, so the user sees the form and its wait panel while data is fetched.
        Raffraichir_Listes()
    End Sub

    ''' <summary>
    ''' Fermeture de la fenetre
    ''' </summary>
    Private Sub FormCloud_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing by any route passes through here, so this is the one place where the helpers
        ' save their state.
        Quitter_Et_Enregistrer()
    End Sub

    ''' <summary>
    ''' Bouton Quitter du coin en HAUT A GAUCHE
    ''' </summary>
    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click
        ' Closing raises FormClosed, which calls Quitter_Et_Enregistrer once, so every helper's
        ' Quitter runs a single time, as with the window's own close box.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Avant de quitter, sauvegarde la fenetre
    ''' </summary>
    Private Sub Quitter_Et_Enregistrer()
        'Save
        QUESTIONNAIRES.Quitter()
        ' Quitter is called in a fixed order, and an exception in one of these calls stops the
        ' ones after it.
        EXAMENS.Quitter()
        GROUPES.Quitter()
        RESSOURCES.Quitter()
        MESSAGES.Quitter()
        'QUIT
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raffraichissement automatique de l'interface
    ''' </summary>
    Private Sub Obj_MiseAjour_Interface_Tick(sender As System.Object, e As System.EventArgs) Handles Obj_MiseAjour_Interface.Tick
        ' The six helpers are refreshed in sequence on every tick. The first one that throws skips
        ' the rest for that tick.
        Try
            QUESTIONNAIRES.Raffraichir_Interface()
            GROUPES.Raffraichir_Interface()
            RESSOURCES.Raffraichir_Interface()
            MESSAGES.Raffraichir_Interface()
            EQUIPES.Raffraichir_Interface()
            EXAMENS.Raffraichir_Interface()
        Catch ex As Exception
            ' The timer is stopped before the modal message box so further ticks cannot stack up
            ' and open more boxes while the first is still shown.
            Obj_MiseAjour_Interface.Enabled = False
            MsgBox(CL_LANGUAGE.MSG(22758) & ex.Message)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New System.Diagnostics.StackFrame()).GetMethod().Name & " ] - " & ex.Message, "")
            ' The failure count is kept in the timer's Tag. CInt turns the initial empty Tag into
            ' 0, so the count goes 1, 2, 3. No success path resets it, so failures add up over the
            ' window's life rather than needing to be consecutive.
            Obj_MiseAjour_Interface.Tag = CInt(Obj_MiseAjour_Interface.Tag) + 1
            ' On the third failure the window closes, and the timer stays disabled. After the
            ' first or second failure, the timer is turned back on below.
            If (CInt(Obj_MiseAjour_Interface.Tag) > 2) Then
                MsgBox("Il y a un probleme dans l'application")
                Me.Close()
                Application.DoEvents()
                Return
            End If
            Obj_MiseAjour_Interface.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Raffraichissement forcé par le bouton
    ''' </summary>
    Private Sub Bouton_Raffraichir(sender As Object, e As EventArgs) Handles Obj_Bt_Raffraichir.Click
        Raffraichir_Listes()
    End Sub

    ''' <summary>
    ''' Raffraichissement de toutes les listes
    ''' </summary>
    Private Sub Raffraichir_Listes()

        ' Only the tab currently shown is reloaded; the other tabs keep their old contents until
        ' they are refreshed in turn. The indexes must match the tab order in the designer, and
        ' any index outside 0 to 6, including -1 when no tab is selected, reloads nothing.
        Select Case Obj_Onglets.SelectedIndex
            Case 0 'Questionnaires 
                QUESTIONNAIRES.Afficher_Liste()
            Case 1
                GROUPES.Afficher_Liste()
            Case 2
                RESSOURCES.Afficher_Liste()
            Case 3
                MESSAGES.Afficher_Liste()
            Case 4
                EXAMENS.Afficher_Liste()
            Case 5
                EQUIPES.Afficher_Liste(0)
            Case 6
                STATS._Afficher_Liste()
        End Select

    End Sub


    ''' <summary>
    ''' Clic sur la colonne de la liste des Questionnaires
    ''' </summary>
    Private Sub Obj_Questionnaire_Liste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Questionnaire_Liste.ColumnClick
        ' Each ColumnClick handler passes its list together with the sorter paired to it in the
        ' constructor, so every list keeps its own sort column and direction.
        ListViewColumnSorter.ClicColonne(Obj_Questionnaire_Liste, lvwColumnSorter_Questionnaires, e)
    End Sub

    ''' <summary>
    ''' Clic sur la colonne de la liste des Groupes dans l'onglet Questionnaires
    ''' </summary>
    Private Sub Obj_Questionnaires_Liste_Groupes_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Questionnaires_Liste_Groupes.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Questionnaires_Liste_Groupes, lvwColumnSorter_Groupes_du_Questionnaire, e)
    End Sub

    ''' <summary>
    ''' Clic sur la colonne de la liste des participants dans l'onglet Questionnaires
    ''' </summary>
    Private Sub Obj_Questionnaires_Liste_Inscrits_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Questionnaires_Liste_Inscrits.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Questionnaires_Liste_Inscrits, lvwColumnSorter_Participants_du_Questionnaire, e)
    End Sub

    ''' <summary>
    ''' Clic sur la colonne de la liste des ressources dans l'onglet Questionnaires
    ''' </summary>
    Private Sub Obj_Questionnaires_Liste_Ressources_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Questionnaires_Liste_Ressources.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Questionnaires_Liste_Ressources, lvwColumnSorter_Ressources_du_Questionnaire, e)
    End Sub

    ''' <summary>
    ''' Marquage pour la sélection d'un questionnaire parmis la liste : Utilisé pour la mise en page
    ''' </summary>
    Private Sub Obj_Questionnaire_Liste_Questionnaires_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Questionnaire_Liste.SelectedIndexChanged
        ' The selection is handed to CL_CLOUD.MARQUE_SELECTION before the helper reacts, and the
        ' message and resource lists below follow the same order.
        CL_CLOUD.MARQUE_SELECTION(CType(sender, ListView))
        QUESTIONNAIRES.Selection()
    End Sub

    ''' <summary>
    ''' Modification des caratéristiques du questionnaire
    ''' </summary>
    Private Sub Obj_Questionnaire_Bt_Rubrique_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Modifier.Click
        QUESTIONNAIRES.Bouton_Modifier_Questionnaire()
    End Sub

    ''' <summary>
    ''' Associer un groupe à un questionnaire qui manquerait de participants
    ''' </summary>
    Private Sub Obj_Questionnaires_Bt_Ajouter_Groupe_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Ajouter_Groupe.Click
        QUESTIONNAIRES.Bouton_Ajouter_Groupes()
    End Sub

    ''' <summary>
    ''' Supprimer un questionnaire
    ''' </summary>
    Private Sub Obj_Questionnaires_Bt_Supprimer_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Supprimer.Click
        QUESTIONNAIRES.Bouton_Supprimer_Questionnaire()
    End Sub

    ''' <summary>
    ''' Supprimer un groupe associer à un questionnaire
    ''' </summary>
    Private Sub Obj_Questionnaires_Bt_Retirer_Groupe_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Retirer_Groupe.Click
        QUESTIONNAIRES.Bouton_Retirer_Groupe()
    End Sub

    ''' <summary>
    ''' Mettre à jour le fitrage en live
    ''' </summary>
    Private Sub Filtrage_Questionnaires_TextChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Questionnaire_FiltreTag.TextChanged
        ' The filter is reapplied on every keystroke in the tag box, not only when editing ends.
        QUESTIONNAIRES.Réafficher()
    End Sub

    'Groupe
#Region "Groupe"
    Private Sub Obj_Groupes_Liste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Groupes_Liste.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Groupes_Liste, lvwColumnSorter_Groupes, e)
    End Sub

    Private Sub Obj_Groupes_Liste_Participants_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Groupes_Liste_Participants.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Groupes_Liste_Participants, lvwColumnSorter_Participants_du_Groupe, e)
    End Sub

    Private Sub Obj_Groupes_Liste_Questionnaires_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Groupes_Liste_Questionnaires.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Groupes_Liste_Questionnaires, lvwColumnSorter_Questionnaires_du_Groupe, e)
    End Sub

    Private Sub Obj_Groupes_Liste_Ressources_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Groupes_Liste_Ressources.ColumnClick
        ListViewColumnSorter.ClicColonne(Obj_Groupes_Liste_Ressources, lvwColumnSorter_Ressources_du_Groupe, e)
    End Sub

    ''' <summary>
    ''' si clic sur le groupe => selectionner le premier de la liste
    ''' </summary>
    Private Sub Obj_Groupes_Liste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Groupes_Liste.SelectedIndexChanged
        ' Same two steps as the questionnaire list: the ListView is marked, then the groups helper
        ' handles the new selection.
        CL_CLOUD.MARQUE_SELECTION(CType(sender, ListView))
        GROUPES.Selection()
    End Sub

	Private Sub Obj_Groupes_Ajouter_Participant_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Ajouter_Participant.Click
		GROUPES.Bouton_Ajouter_Participants()
	End Sub

	Private Sub Obj_Bt_Groupes_Creer_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Bt_Creer.Click
		GROUPES.Bouton_Créer_Groupe()
	End Sub

	Private Sub Obj_Groupes_Bt_Modifier_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Bt_Modifier.Click
		GROUPES.Bouton_Modifier()
	End Sub

	Private Sub Obj_Groupes_Bt_Supprimer_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Bt_Supprimer.Click
		GROUPES.Bouton_Supprime_Groupe()
	End Sub

	Private Sub Obj_Groupes_Retirer_Participant_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Retirer_Participant.Click
		GROUPES.Bouton_Retirer_Participants()
	End Sub

	Private Sub Obj_Groupes_Ajouter_Questionnaire_Click(sender As Object, e As EventArgs) Handles Obj_Groupes_Ajouter_Questionnaire.Click
		GROUPES.Bouton_Ajouter_Questionnaires()
	End Sub

	Private Sub Obj_Groupes_Coche_MasquerEquipes_CheckedChanged(sender As Object, e As EventArgs)
		GROUPES.Réafficher()
	End Sub

	Private Sub Obj_Groupes_Coche_MasquerPubliques_CheckedChanged(sender As Object, e As EventArgs)
		GROUPES.Réafficher()
	End Sub

	Private Sub Obj_Groupes_Coche_MasquerInactifs_CheckedChanged(sender As Object, e As EventArgs)
		GROUPES.Réafficher()
	End Sub

	Private Sub Obj_Groupes_Zt_Rechercher_TextChanged(sender As Object, e As EventArgs)
		GROUPES.Réafficher()
	End Sub

	''' <summary>
	''' Changing the group tag filter redraws the group list from the helper with the new filter.
	''' </summary>
	Private Sub Obj_Liste_Groupe_FiltreTag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Groupe_FiltreTag.SelectedIndexChanged
		GROUPES.Réafficher()
	End Sub


#End Region

	' Message 
	Private Sub Obj_Messages_Liste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Messages_Liste.ColumnClick
		ListViewColumnSorter.ClicColonne(Obj_Messages_Liste, lvwColumnSorter_Messages, e)
	End Sub

	Private Sub Obj_Messages_Liste_Groupes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Messages_Liste_Groupes.SelectedIndexChanged
		' Selecting groups in the message tab is handled by the messages helper, which owns the
		' recipient choice for a new message.
		MESSAGES._Selection_Groupes()
	End Sub

	Private Sub Obj_Messages_Bt_Envoyer_Click(sender As Object, e As EventArgs) Handles Obj_Messages_Bt_Envoyer.Click
        MESSAGES._Bouton_Envoyer()
	End Sub

	Private Sub Obj_Messages_Nouveau_Click(sender As Object, e As EventArgs) Handles Obj_Messages_Nouveau.Click
		MESSAGES._Bouton_Nouveau_Message()
	End Sub

	Private Sub Obj_Messages_Liste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Messages_Liste.SelectedIndexChanged
		' The message list follows the same order: mark the list, then let the helper load the
		' selected message.
		CL_CLOUD.MARQUE_SELECTION(CType(sender, ListView))
		MESSAGES._Bouton_Selection()
	End Sub

	Private Sub Obj_Messages_Bt_Détruire_Click(sender As Object, e As EventArgs) Handles Obj_Messages_Bt_Détruire.Click
		MESSAGES._Bouton_Supprimer_Message()
	End Sub

	'Ressources
#Region "Ressources"
	''' <summary>
	''' Clic sur la colonne de la liste des ressources
	''' </summary>
	Private Sub Obj_Ressources_Liste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Ressources_Liste.ColumnClick
		' The resource tab has three sortable lists, each with its own sorter paired in the
		' constructor.
		ListViewColumnSorter.ClicColonne(Obj_Ressources_Liste, lvwColumnSorter_Ressources, e)
	End Sub

	Private Sub Obj_Ressources_Liste_Questionnaires_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Ressources_Liste_Questionnaires.ColumnClick
		ListViewColumnSorter.ClicColonne(Obj_Ressources_Liste_Questionnaires, lvwColumnSorter_Questionnaires_de_la_Ressource, e)
	End Sub

	Private Sub Obj_Ressources_Liste_Groupes_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Ressources_Liste_Groupes.ColumnClick
		ListViewColumnSorter.ClicColonne(Obj_Ressources_Liste_Groupes, lvwColumnSorter_Groupes_de_la_Ressource, e)
	End Sub

	Private Sub Obj_Ressources_Bt_Nouvelle_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Nouvelle.Click
        RESSOURCES._Bouton_Nouvelle_Ressource()
	End Sub

  	Private Sub Obj_Ressources_Liste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Ressources_Liste.SelectedIndexChanged
		CL_CLOUD.MARQUE_SELECTION(CType(sender, ListView))
		' The resource list uses the same mark-then-select order as the other main lists.
		RESSOURCES.Selection()
	End Sub

	Private Sub Obj_Ressources_Bt_Supprimer_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Supprimer.Click
        RESSOURCES._Bouton_Supprimer_Ressource()
	End Sub

	Private Sub Obj_Ressources_Bt_Parcourir_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Parcourir.Click
        RESSOURCES.Bouton_Parcourir()
	End Sub

	Private Sub Obj_Ressources_Bt_Envoyer_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Envoyer.Click
        RESSOURCES.Bouton_Envoyer()
	End Sub

	Private Sub Obj_Ressources_Coche_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Ressources_Coche_Toujours.CheckedChanged
		' When "always" is checked, the expiry date picker is disabled. On every toggle the date
		' is reset to now, so unchecking always starts the user from the current date rather than
		' an older value.
		Obj_Ressources_Zt_Date.Enabled = Not Obj_Ressources_Coche_Toujours.Checked
		Obj_Ressources_Zt_Date.Value = Date.Now()
	End Sub

	Private Sub Obj_Ressources_Bt_Ajouter_Questionnaire_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Ajouter_Questionnaire.Click
        RESSOURCES._Bouton_Ajouter_Questionnaires()
	End Sub

	Private Sub Obj_Ressources_Bt_Retirer_Questionnaire_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Retirer_Questionnaire.Click
        RESSOURCES._Bouton_Retirer_Questionnaire_Associé()
	End Sub

	Private Sub Obj_Ressources_Bt_Ajouter_Groupe_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Ajouter_Groupe.Click
		RESSOURCES._Bouton_Ajouter_Groupes()
	End Sub

	Private Sub Obj_Ressources_Bt_Retirer_Groupe_Click(sender As Object, e As EventArgs) Handles Obj_Ressources_Bt_Retirer_Groupe.Click
		RESSOURCES._Bouton_Retirer_Groupe()
	End Sub

	''' <summary>
	''' These two buttons sit on the questionnaire tab but live in this region; they go through
	''' QUESTIONNAIRES, not RESSOURCES.
	''' </summary>
	Private Sub Obj_Questionnaires_Obj_Ajouter_Ressource_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Ajouter_Ressource.Click
        QUESTIONNAIRES.Bouton_Ajouter_Ressources()
	End Sub

	Private Sub Obj_Questionnaires_Bt_Retirer_Ressource_Click(sender As Object, e As EventArgs) Handles Obj_Questionnaires_Bt_Retirer_Ressource.Click
        QUESTIONNAIRES.Bouton_Retirer_Ressource()
	End Sub

	''' <summary>
	''' The add-resource button of the team tab goes to EQUIPES, the helper that also drives the
	''' team list for tab index 5.
	''' </summary>
	Private Sub _Ajouter_Ressources_Equipe(sender As Object, e As EventArgs) Handles Obj_Equipes_Ressources_Bt_Ajouter.Click
        EQUIPES.Bouton_Ajouter_Ressources()
    End Sub

#End Region


End Class
