''' <summary>
''' Builds a filter bar just above a ListView, on the list's parent: a hide/show toggle button, up
''' to four checkboxes each preceded by a colored swatch, and a search box on the right. Their state
''' is restored from the "FILTRES" section through CL_INI and written back by
''' Enregistrer_Parametres. Any change to these controls calls the owner's Réafficher through
''' IMASQUER, and the owner then asks about each row. For each row the code needs this order:
''' Initialiser_Recherche, Ajouter_Recherche per searchable column, CriteresRemplis, adding the row,
''' then Appliquer_Resultats_Recherche. Mise_A_Jour_Des_Compteurs runs after the last row.
''' </summary>
Public Class CL_MASQUER
    Public Property Opt_Auteur As Boolean = False
    Public Property Opt_Equipe As Boolean = False
    Public Property Opt_Public As Boolean = False
    Public Property Opt_Inactif As Boolean = False
    Property Barre_Rechercher As Boolean = False
    Property Nom_Parametres As String = ""
    Public LISTE As ListView
    Public INTERFACE_FORM As IMASQUER
    ''' <summary>
    ''' Search box width: 150 by default, replaced by 200 when a right edge (maxBord) is given.
    ''' </summary>
    Private Property tailleRechercher As Integer = 150

    ''' <summary>
    ''' Controls are created here, so the list must already have a parent. A disabled option leaves
    ''' its checkbox Nothing, which optAuteur and the other option readers treat as unchecked.
    ''' </summary>
    Public Sub New(ByVal i As IMASQUER, ByVal n As String, ByRef lV As ListView, ByVal cocheAuteur As Boolean, ByVal cocheEquipe As Boolean, ByVal cochePublic As Boolean, ByVal cocheInactif As Boolean, Optional ByVal maxBord As Integer = 0)
        LISTE = lV
        INTERFACE_FORM = i
        Nom_Parametres = n
        Opt_Auteur = cocheAuteur
        Opt_Equipe = cocheEquipe
        Opt_Public = cochePublic
        Opt_Inactif = cocheInactif
        liste_resultats_recherches = New List(Of Int32)
        ' The bar starts at the list's left edge, 16 pixels above its top, and _x moves rightwards
        ' as each control is placed. For a list at (12, 40), placement begins at x 12, y 24.
        _x = LISTE.Location.X
        _y = LISTE.Location.Y - 16
        Initialiser(maxBord)
    End Sub
    ''' <summary>
    ''' True in hide mode, where a checked box removes its category. False in show mode, where a
    ''' checked box keeps only its category. Changed together with the button text.
    ''' </summary>
    Private Masquer As Boolean = True
    Private Property _ecart As Integer = 10
    Private Property _x As Integer = 9
    Private Property _y As Integer = 9
    ''' <summary>
    ''' Set by the first Initialiser_Recherche of a pass so that the counters are zeroed once per
    ''' pass. Cleared by Mise_A_Jour_Des_Compteurs so that the next pass starts again.
    ''' </summary>
    Private Commence_A_Compter As Boolean = False
    ''' <summary>
    ''' Rows seen in each category during the current pass, whether shown or not. CriteresRemplis
    ''' increments them.
    ''' </summary>
    Private Compteur_Auteurs As Integer = 0
    Private Compteur_Equipes As Integer = 0
    Private Compteur_Publics As Integer = 0
    Private Compteur_Inactifs As Integer = 0
    Private TXT_Coche_Auteur As String = "Auteur"
    Private TXT_Coche_Equipe As String = "Equipe"
    Private TXT_Coche_Public As String = "Public"
    Private TXT_Coche_Inactif As String = "Inactif"
    Private TXT_Eti_Masquer As String = "&Masquer"
    Private TXT_Eti_Afficher As String = "&Afficher"

    '/////////////////////
    ' Style du bouton pour masquer les éléments inactifs de la liste.
    Public OBJ_Bt_Masquer As Button
    ' Coche des auteurs et object de couleur.
    Private OBJ_Color_Auteur As PictureBox
    Public OBJ_Coche_Auteur As CheckBox
    ' Coche des équipes et object de couleur.
    Private OBJ_Color_Equipe As PictureBox
    Public OBJ_Coche_Equipe As CheckBox
    Private OBJ_Color_Public As PictureBox
    Public OBJ_Coche_Public As CheckBox
    ' Coche des inactifs et object de couleur.
    Private OBJ_Color_Inactif As PictureBox
    Public OBJ_Coche_Inactif As CheckBox
    ' Barre de recherche.
    Private OBJ_Image_Rechercher As PictureBox
    Public OBJ_Zt_Rechercher As TextBox

    ''' <summary>
    ''' Order matters because each step reads and advances _x: the button comes first at the left,
    ''' then each enabled option. The search box is placed from the right edge and does not use _x.
    ''' </summary>
    Public Sub Initialiser(ByVal maxBord As Integer)
        Initialiser_Etiquette_Masquer()
        Initialiser_Option_Auteur()
        Initialiser_Option_Equipe()
        Initialiser_Option_Public()
        Initialiser_Option_Inactif()
        Initialiser_Zone_Recherche(maxBord)
    End Sub

    Private Sub Initialiser_Etiquette_Masquer()
        ' Initialiser.
        Masquer = (Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_OPTION_MASQUER")) = "OUI")
        OBJ_Bt_Masquer = New Button
        With OBJ_Bt_Masquer
            .Location = New Point(_x - 1, _y - 7)
            .Text = IIf(Masquer, TXT_Eti_Masquer, TXT_Eti_Afficher)
            .TextAlign = ContentAlignment.MiddleRight
            .FlatStyle = FlatStyle.Standard
            .Image = IIf(Masquer, My.Resources.ico_masquer, My.Resources.ico_afficher)
            .ImageAlign = ContentAlignment.MiddleLeft
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left
            .Size = New System.Drawing.Size(80, 23)
        End With
        ' Reserves 100 pixels: the 80-pixel button plus a gap before the first checkbox.
        _x += 100
        ' Montrer
        LISTE.Parent.Controls.Add(OBJ_Bt_Masquer)
        AddHandler OBJ_Bt_Masquer.Click, AddressOf Bascule_Afficher_Masquer
    End Sub
    Private Sub Initialiser_Option_Auteur()
        ' Each enabled option takes the 6-pixel swatch plus 1, then the checkbox width plus
        ' _ecart, then _ecart again. With a 66-pixel checkbox starting from x 112, the swatch sits
        ' at 112, the box at 119 and the next option at 205.
        If Opt_Auteur = False Then Exit Sub
        ' Initialiser.
        OBJ_Color_Auteur = New PictureBox
        OBJ_Coche_Auteur = New CheckBox
        With OBJ_Color_Auteur
            .BackColor = CL_CLOUD.COLOR_AUTEUR
            .BorderStyle = BorderStyle.FixedSingle
            .Location = New Point(_x, _y)
            .Size = New System.Drawing.Size(6, 13)
            _x += .Size.Width + 1
        End With
        With OBJ_Coche_Auteur
            .AutoSize = True
            .Location = New Point(_x, _y - 1)
            .Size = New System.Drawing.Size(66, 17)
            .Text = TXT_Coche_Auteur
            .Checked = (Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_CACHER_AUTEURS")) = "OUI")
            .UseVisualStyleBackColor = True
            _x += .Size.Width + _ecart
        End With
        ' Montrer
        LISTE.Parent.Controls.Add(OBJ_Color_Auteur)
        LISTE.Parent.Controls.Add(OBJ_Coche_Auteur)
        _x += _ecart
        ' Attached only after Checked was restored from the settings, so loading the saved state
        ' does not fire a redisplay.
        AddHandler OBJ_Coche_Auteur.CheckedChanged, AddressOf Réafficher
    End Sub
    Private Sub Initialiser_Option_Equipe()
        ' Same layout and restore-before-handler order as the author option, continuing from the
        ' _x that option left.
        If Opt_Equipe = False Then Exit Sub
        ' Initialiser.
        OBJ_Color_Equipe = New PictureBox
        OBJ_Coche_Equipe = New CheckBox
        With OBJ_Color_Equipe
            .BackColor = CL_CLOUD.COLOR_EQUIPES
            .BorderStyle = BorderStyle.FixedSingle
            .Location = New Point(_x, _y)
            .Size = New System.Drawing.Size(6, 13)
            _x += .Size.Width + 1
        End With
        With OBJ_Coche_Equipe
            .AutoSize = True
            .Location = New Point(_x, _y - 1)
            .Size = New System.Drawing.Size(66, 17)
            .Text = TXT_Coche_Equipe
            .UseVisualStyleBackColor = True
            .Checked = (Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_CACHER_EQUIPES")) = "OUI")
            _x += .Size.Width + _ecart
        End With
        ' Montrer
        LISTE.Parent.Controls.Add(OBJ_Color_Equipe)
        LISTE.Parent.Controls.Add(OBJ_Coche_Equipe)
        _x += _ecart
        AddHandler OBJ_Coche_Equipe.CheckedChanged, AddressOf Réafficher
    End Sub
    Private Sub Initialiser_Option_Public()
        If Opt_Public = False Then Exit Sub
        ' Initialiser.
        OBJ_Color_Public = New PictureBox
        OBJ_Coche_Public = New CheckBox
        With OBJ_Color_Public
            .BackColor = CL_CLOUD.COLOR_PUBLIC
            .BorderStyle = BorderStyle.FixedSingle
            .Location = New Point(_x, _y)
            .Size = New System.Drawing.Size(6, 13)
            _x += .Size.Width + 1
        End With
        With OBJ_Coche_Public
            .AutoSize = True
            .Location = New Point(_x, _y - 1)
            .Size = New System.Drawing.Size(66, 17)
            .Text = TXT_Coche_Public
            .Checked = (Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_CACHER_PUBLICS")) = "OUI")
            .UseVisualStyleBackColor = True
            _x += .Size.Width + _ecart
        End With
        ' Montrer
        LISTE.Parent.Controls.Add(OBJ_Color_Public)
        LISTE.Parent.Controls.Add(OBJ_Coche_Public)
        _x += _ecart
        AddHandler OBJ_Coche_Public.CheckedChanged, AddressOf Réafficher
    End Sub
    Private Sub Initialiser_Option_Inactif()
        If Opt_Inactif = False Then Exit Sub
        ' Initialiser.
        OBJ_Color_Inactif = New PictureBox
        OBJ_Coche_Inactif = New CheckBox
        With OBJ_Color_Inactif
            .BackColor = CL_CLOUD.COLOR_NOTACTIF
            .BorderStyle = BorderStyle.FixedSingle
            .Location = New Point(_x, _y)
            .Size = New System.Drawing.Size(6, 13)
            _x += .Size.Width + 1
        End With
        With OBJ_Coche_Inactif
            .AutoSize = True
            .Location = New Point(_x, _y - 1)
            .Size = New System.Drawing.Size(66, 17)
            .Text = TXT_Coche_Inactif
            .Checked = (Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_CACHER_INACTIFS")) = "OUI")
            .UseVisualStyleBackColor = True
            _x += .Size.Width + _ecart
        End With
        ' Montrer
        LISTE.Parent.Controls.Add(OBJ_Color_Inactif)
        LISTE.Parent.Controls.Add(OBJ_Coche_Inactif)
        _x += _ecart
        AddHandler OBJ_Coche_Inactif.CheckedChanged, AddressOf Réafficher
    End Sub
    Private Sub Initialiser_Zone_Recherche(ByVal maxBord As Integer)
        ' By default the box ends at the list's right edge. For a list at x 12 that is 600 wide,
        ' the box starts at 462 and the magnifier icon at 442. This uses the 150 width, before any
        ' override.
        Dim posDebut As Integer = LISTE.Location.X + LISTE.Width - tailleRechercher
        ' With a right edge given, the box widens to 200 and ends at that edge, so maxBord 800
        ' gives a start of 600. Zero means no edge was given.
        If maxBord <> 0 Then
            tailleRechercher = 200
            posDebut = maxBord - tailleRechercher
        End If
        ' Image Rechercher.
        OBJ_Image_Rechercher = New PictureBox
        With OBJ_Image_Rechercher
            .Image = My.Resources.chercher
            .Location = New Point(posDebut - 20, _y - 6)
            .SizeMode = PictureBoxSizeMode.StretchImage
            .Size = New System.Drawing.Size(16, 16)
        End With
        LISTE.Parent.Controls.Add(OBJ_Image_Rechercher)
        ' Textbox Rechercher.
        OBJ_Zt_Rechercher = New TextBox
        With OBJ_Zt_Rechercher
            .Location = New Point(posDebut, _y - 6)
            .Size = New System.Drawing.Size(tailleRechercher, 20)
            .MaxLength = 32
            ' The saved term is restored lowercased, and the handler is attached afterwards, so
            ' loading does not redisplay.
            .Text = Trim(CL_INI.LIRE("FILTRES", Nom_Parametres & "_RECHERCHER")).ToLower
        End With
        LISTE.Parent.Controls.Add(OBJ_Zt_Rechercher)
        ' Traitement pour réafficher la liste si texte modifié
        AddHandler OBJ_Zt_Rechercher.TextChanged, AddressOf Réafficher
    End Sub
    Private Sub Bascule_Afficher_Masquer(sender As Object, e As EventArgs)
        With OBJ_Bt_Masquer
            ' The current mode is read back from the button text, so the text, the image and
            ' Masquer must keep changing together here.
            If .Text = TXT_Eti_Masquer Then
                .Text = TXT_Eti_Afficher
                .Image = My.Resources.ico_afficher
                Masquer = False
            Else
                .Text = TXT_Eti_Masquer
                .Image = My.Resources.ico_masquer
                Masquer = True
            End If
        End With
        ' Réafficher.
        INTERFACE_FORM.Réafficher()
    End Sub
    Private Sub Réafficher(ByVal sender As Object, ByVal e As EventArgs)
        INTERFACE_FORM.Réafficher()
    End Sub

    ''' <summary>
    ''' Saves the trimmed, lowercased search text, the mode as OUI/NON taken from the button text,
    ''' and each enabled checkbox as OUI/NON. Each handler is detached after its value is written,
    ''' so later changes to these controls no longer call the owner's Réafficher. Options that were
    ''' never created are skipped because their checkboxes are Nothing.
    ''' </summary>
    Public Sub Enregistrer_Parametres()
        ' ON CACHE L'EVENT DE TEXT CHANGED
        ' Sauvegarder le recherche
        CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_RECHERCHER", Trim(OBJ_Zt_Rechercher.Text).ToLower)
        RemoveHandler OBJ_Zt_Rechercher.TextChanged, AddressOf Réafficher
        ' Sauvegarder les options Masquer et Sauvegarder
        CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_OPTION_MASQUER", IIf(OBJ_Bt_Masquer.Text = TXT_Eti_Masquer, "OUI", "NON"))
        RemoveHandler OBJ_Bt_Masquer.Click, AddressOf Bascule_Afficher_Masquer
        ' Sauvegarde les coches auteurs, publics, équipes, ...
        If Opt_Auteur = True Then
            CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_CACHER_AUTEURS", IIf(OBJ_Coche_Auteur.Checked, "OUI", "NON"))
            RemoveHandler OBJ_Coche_Auteur.CheckedChanged, AddressOf Réafficher
        End If
        If Opt_Equipe = True Then
            CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_CACHER_EQUIPES", IIf(OBJ_Coche_Equipe.Checked, "OUI", "NON"))
            RemoveHandler OBJ_Coche_Equipe.CheckedChanged, AddressOf Réafficher
        End If
        If Opt_Public = True Then
            CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_CACHER_PUBLICS", IIf(OBJ_Coche_Public.Checked, "OUI", "NON"))
            RemoveHandler OBJ_Coche_Public.CheckedChanged, AddressOf Réafficher
        End If
        If Opt_Inactif = True Then
            CL_INI.ECRIRE("FILTRES", Nom_Parametres & "_CACHER_INACTIFS", IIf(OBJ_Coche_Inactif.Checked, "OUI", "NON"))
            RemoveHandler OBJ_Coche_Inactif.CheckedChanged, AddressOf Réafficher
        End If
        RemoveHandler OBJ_Zt_Rechercher.TextChanged, AddressOf Réafficher
    End Sub

    ''' <summary>
    ''' Reports False when the checkbox was never created, so the filter tests let every row through
    ''' for that option.
    ''' </summary>
    Public Function optAuteur() As Boolean
        If OBJ_Coche_Auteur Is Nothing Then Return (False)
        Return (OBJ_Coche_Auteur.Checked)
    End Function
    Public Function optEquipe() As Boolean
        If OBJ_Coche_Equipe Is Nothing Then Return (False)
        Return (OBJ_Coche_Equipe.Checked)
    End Function
    Public Function optPublic() As Boolean
        If OBJ_Coche_Public Is Nothing Then Return (False)
        Return (OBJ_Coche_Public.Checked)
    End Function
    Public Function optInactif() As Boolean
        If OBJ_Coche_Inactif Is Nothing Then Return (False)
        Return (OBJ_Coche_Inactif.Checked)
    End Function
    Public Function textRechercher() As String
        Return (Trim(OBJ_Zt_Rechercher.Text).ToLower)
    End Function
    ''' <summary>
    ''' Builds a new bold font from the list's family and size on each call, one per highlighted
    ''' cell.
    ''' </summary>
    Public Function fontResultats() As Font
        Return (New Font(LISTE.Font.FontFamily, LISTE.Font.Size, FontStyle.Bold))
    End Function

    ''' <summary>
    ''' True unless the author box is checked; when it is, only Participant rows pass. The
    ''' Uniquement variant keeps the opposite set. In every pair below, an unchecked box lets all
    ''' rows pass.
    ''' </summary>
    Private Function Doit_On_Afficher_Element_Des_Auteurs(ByVal isParticipant As Boolean) As Boolean
        Return (Not optAuteur() Or (optAuteur() And isParticipant))
    End Function
    Private Function Doit_On_Afficher_Uniquement_Element_Des_Auteurs(ByVal isParticipant As Boolean) As Boolean
        Return (Not optAuteur() Or (optAuteur() And Not isParticipant))
    End Function
    ''' <summary>
    ''' A team row has associations and is not mine (_aMoi False, _nbAssociations &gt; 0). Hide mode
    ''' drops these rows and show mode keeps only them. Example: with 2 associations, not mine and
    ''' the box checked, the first test returns False and the second returns True.
    ''' </summary>
    Private Function Doit_On_Afficher_Element_Des_Equipes(ByVal _aMoi As Boolean, ByVal _nbAssociations As Integer) As Boolean
        Return (Not optEquipe() Or (optEquipe() And (_nbAssociations <= 0 Or _aMoi)))
    End Function
    Private Function Doit_On_Afficher_Uniquement_Element_Des_Equipes(ByVal _aMoi As Boolean, ByVal _nbAssociations As Integer) As Boolean
        Return (Not optEquipe() Or (optEquipe() And Not (_nbAssociations <= 0 Or _aMoi)))
    End Function
    ''' <summary>
    ''' For public and inactive rows, hide mode drops the rows of the checked category and show mode
    ''' keeps only them.
    ''' </summary>
    Private Function Doit_On_Afficher_Element_Public(ByVal _publique As Boolean) As Boolean
        Return (Not optPublic() Or (optPublic() And Not _publique))
    End Function
    Private Function Doit_On_Afficher_Uniquement_Element_Public(ByVal _publique As Boolean) As Boolean
        Return (Not optPublic() Or (optPublic() And _publique))
    End Function
    Private Function Doit_On_Afficher_Element_Inactif(ByVal _actif As Boolean) As Boolean
        Return (Not optInactif() Or (optInactif() And _actif))
    End Function
    Private Function Doit_On_Afficher_Uniquement_Element_Inactif(ByVal _actif As Boolean) As Boolean
        Return (Not optInactif() Or (optInactif() And Not _actif))
    End Function


    ''' <summary>
    ''' Combines the four category tests with And, using the hide or show set according to Masquer.
    ''' When the search box is not blank, it also requires that Ajouter_Recherche matched at least
    ''' one column of this row. Example: in hide mode with only the inactive box checked, a row with
    ''' _actif False fails the inactive test and is rejected; in show mode the same row passes.
    ''' </summary>
    Public Function CriteresRemplis(ByVal _actif As Boolean, ByVal _aMoi As Boolean, ByVal _publique As Boolean, ByVal _nbAssociations As Integer, ByVal _acces As Integer) As Boolean
        Dim _selection_inclusion As Boolean = False
        If Masquer = True Then
            _selection_inclusion = ( _
            Doit_On_Afficher_Element_Des_Auteurs(_acces = CL_CLOUD.Acces.Participant) And _
            Doit_On_Afficher_Element_Des_Equipes(_aMoi, _nbAssociations) And _
            Doit_On_Afficher_Element_Public(_publique) And _
            Doit_On_Afficher_Element_Inactif(_actif) _
            )
        Else
            _selection_inclusion = ( _
            Doit_On_Afficher_Uniquement_Element_Des_Auteurs(_acces = CL_CLOUD.Acces.Participant) And _
            Doit_On_Afficher_Uniquement_Element_Des_Equipes(_aMoi, _nbAssociations) And _
            Doit_On_Afficher_Uniquement_Element_Public(_publique) And _
            Doit_On_Afficher_Uniquement_Element_Inactif(_actif) _
            )
        End If
        Dim _criteres_textuels As Boolean = (Trim(OBJ_Zt_Rechercher.Text) = "")

        ' Counted for every row tested, shown or not, so each label gives its category's total for
        ' the whole pass. The conditions are the same categories the filter tests use.
        If _acces <> CL_CLOUD.Acces.Participant Then Compteur_Auteurs += 1
        If _actif = False Then Compteur_Inactifs += 1
        If _publique = True Then Compteur_Publics += 1
        If _aMoi = False And _nbAssociations > 0 Then Compteur_Equipes += 1

        Return ((_criteres_textuels Or liste_resultats_recherches.Count > 0) And _selection_inclusion)
    End Function
    ''' <summary>
    ''' Indexes of the current row's columns that contain the search term. Cleared per row by
    ''' Initialiser_Recherche and read by CriteresRemplis and Appliquer_Resultats_Recherche.
    ''' </summary>
    Private liste_resultats_recherches As List(Of Int32)
    ''' <summary>
    ''' Must run before each row. The counters are zeroed only on the very first call and on the
    ''' first call after Mise_A_Jour_Des_Compteurs.
    ''' </summary>
    Public Sub Initialiser_Recherche()
        liste_resultats_recherches.Clear()
        If Commence_A_Compter = False Then
            Compteur_Auteurs = 0
            Compteur_Equipes = 0
            Compteur_Publics = 0
            Compteur_Inactifs = 0
            Commence_A_Compter = True
        End If
    End Sub
    ''' <summary>
    ''' A case-insensitive substring test: both sides are lowercased and the term is trimmed. With a
    ''' blank search box nothing is recorded, and CriteresRemplis then lets the row pass on text.
    ''' </summary>
    Public Sub Ajouter_Recherche(ByVal txt_a_chercher As String, ByVal colonneListe As Integer)
        If Trim(OBJ_Zt_Rechercher.Text) = "" Then Exit Sub
        If txt_a_chercher.ToLower.Contains(textRechercher()) Then liste_resultats_recherches.Add(colonneListe)
    End Sub
    ''' <summary>
    ''' Works on the last item of the list, so it must be called right after the row is added.
    ''' Turning off UseItemStyleForSubItems lets each subitem keep its own font. The recorded
    ''' indexes address SubItems, where index 0 is the item's own text.
    ''' </summary>
    Public Sub Appliquer_Resultats_Recherche()
        If LISTE.Items.Count = 0 Then Exit Sub
        Dim lvi As ListViewItem = LISTE.Items.Item(LISTE.Items.Count - 1)
        lvi.UseItemStyleForSubItems = False
        For Each index As Int32 In liste_resultats_recherches
            lvi.SubItems(index).Font = fontResultats()
        Next
    End Sub
    ''' <summary>
    ''' Each label becomes the name, then "s" when the count is above zero, then the count in
    ''' brackets: 3 gives "Auteurs(3)" and none gives "Auteur(0)". Resetting Commence_A_Compter lets
    ''' the next pass start from zero.
    ''' </summary>
    Public Sub Mise_A_Jour_Des_Compteurs()
        If OBJ_Coche_Auteur IsNot Nothing Then OBJ_Coche_Auteur.Text = TXT_Coche_Auteur & IIf(Compteur_Auteurs > 0, "s", "") & "(" & Compteur_Auteurs & ")"
        If OBJ_Coche_Equipe IsNot Nothing Then OBJ_Coche_Equipe.Text = TXT_Coche_Equipe & IIf(Compteur_Equipes > 0, "s", "") & "(" & Compteur_Equipes & ")"
        If OBJ_Coche_Public IsNot Nothing Then OBJ_Coche_Public.Text = TXT_Coche_Public & IIf(Compteur_Publics > 0, "s", "") & "(" & Compteur_Publics & ")"
        If OBJ_Coche_Inactif IsNot Nothing Then OBJ_Coche_Inactif.Text = TXT_Coche_Inactif & IIf(Compteur_Inactifs > 0, "s", "") & "(" & Compteur_Inactifs & ")"
        Commence_A_Compter = False
    End Sub
End Class
