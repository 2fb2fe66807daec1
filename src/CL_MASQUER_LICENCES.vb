Public Class CL_MASQUER_LICENCES

#Region "Contructeurs"

    ' Constructeur
    Public Sub New(ByVal i As IMASQUER, ByVal n As String, ByRef lV As ListView, ByVal cocheNouveau As Boolean, ByVal cocheSansGroupe As Boolean, ByVal cocheCode1234 As Boolean, ByVal cocheInactif As Boolean, Optional ByVal maxBord As Integer = 0)
        ' These fields must be set before Initialiser, which reads the list position, the ini name
        ' and the option flags to build the controls.
        Me.LISTE = lV
        Me.INTERFACE_FORM = i
        Me.Nom_Parametres = n
        Me.Opt_Nouveau = cocheNouveau
        Me.Opt_SansGroupe = cocheSansGroupe
        Me.Opt_Code1234 = cocheCode1234
        Me.Opt_Inactif = cocheInactif
        Me.liste_resultats_recherches = New List(Of Integer)
        Me._x = Me.LISTE.Location.X
        ' The filter bar sits 16 pixels above the top edge of the list and starts at its left
        ' edge.
        Me._y = Me.LISTE.Location.Y - 16
        Me.Initialiser(maxBord)
    End Sub
#End Region

#Region "Paramètres privés"

    ''' <summary>
    ''' The options are read when the controls are built. Setting one to True after construction
    ''' creates no control, yet Enregistrer_Parametres would then use a control that is Nothing.
    ''' </summary>
    Public Property Opt_Nouveau As Boolean = False ' "Option pour afficher/masquer les licences 'Nouvelles'"
    Public Property Opt_SansGroupe As Boolean = False '"Option pour afficher/masquer les licences Sans Groupe"
    Public Property Opt_Code1234 As Boolean = False '"Option pour afficher/masquer les licences avec le code 1234"
    Public Property Opt_Inactif As Boolean = False '"Option pour afficher/masquer les licences inactives"
    Public Property Barre_Rechercher As Boolean = False ' "Option pour afficher la barre de recherche des licences"
    ''' <summary>
    ''' Prefix of the keys in the FILTRES section of the ini file. Two filters with the same name
    ''' read and write the same settings.
    ''' </summary>
    Public Property Nom_Parametres As String = "" '"Nom utiliser dans les fichiers ini pour stocker les paramètres associés à ce filtre"
    Public LISTE As ListView
    Public INTERFACE_FORM As IMASQUER

#End Region

#Region "Objets"

    Private OBJ_Bt_Masquer As Button
    Private OBJ_Color_Nouveau As PictureBox
    Public OBJ_Coche_Nouveau As CheckBox
    Private OBJ_Color_SansGroupe As PictureBox
    Public OBJ_Coche_SansGroupe As CheckBox
    Private OBJ_Color_Code1234 As PictureBox
    Public OBJ_Coche_Code1234 As CheckBox
    Private OBJ_Color_Inactif As PictureBox
    Public OBJ_Coche_Inactif As CheckBox
    Private OBJ_Image_Rechercher As PictureBox
    Public OBJ_Zt_Rechercher As TextBox
    Public Masquer As Boolean = False ' "Variable pour afficher/masquer"
#End Region

#Region "Paramèters"
    Private Property _ecart As Integer = 30
    Private Property _x As Integer = 9
    Private Property _y As Integer = 9
    Private Property tailleRechercher As Integer = 150
    Private Commence_A_Compter As Boolean = False
    ' Compteur des différents groupes
    Private Compteur_Nouveau As Integer = 0
    Private Compteur_SansGroupe As Integer = 0
    Private Compteur_Code1234 As Integer = 0
    Private Compteur_Inactifs As Integer = 0
#End Region

#Region "Textes affichés"

    Private TXT_Coche_Nouveau As String = "Nouveau"
    Private TXT_Coche_SansGroupe As String = "Sans Groupe"
    Private TXT_Coche_Code1234 As String = "Mot de passe 1234"
    Private TXT_Coche_Inactif As String = "Inactif"
    Private TXT_Eti_Masquer As String = "&Masquer"
    Private TXT_Eti_Afficher As String = "&Afficher"
#End Region

#Region "Initialistion de l'espace de filtrage"

    ' Function qui construit les éléments nécessaire au filtre
    Public Sub Initialiser(ByVal maxBord As Integer)
        Me.Initialiser_Etiquette_Masquer()
        Me.Initialiser_Option_Nouveau()
        Me.Initialiser_Option_SansGroupe()
        Me.Initialiser_Option_Code1234()
        ' Always adds an extra _ecart before the inactive option, whether or not the preceding
        ' options were created.
        Me._x += Me._ecart
        Me.Initialiser_Option_Inactif()
        Me.Initialiser_Zone_Recherche(maxBord)
    End Sub

    ' Fonction pour initialiser l'étiquette de masquage ou d'affichage 
    Private Sub Initialiser_Etiquette_Masquer()
        ' On lit le paramètre en lecture ini
        Me.Masquer = Trim(CL_INI.LIRE("FILTRES", Me.Nom_Parametres & "_OPTION_MASQUER")) = "OUI"
        ' Déclare un nouvelle bouton qui servira a inverser la valeur de la variable
        Me.OBJ_Bt_Masquer = New Button : With Me.OBJ_Bt_Masquer
            .Location = New Point(Me._x - 1, Me._y - 7)
            .Text = IIf(Me.Masquer, Me.TXT_Eti_Masquer, Me.TXT_Eti_Afficher)
            .TextAlign = ContentAlignment.MiddleRight
            .FlatStyle = FlatStyle.Standard
            .Image = IIf(Me.Masquer, My.Resources.ico_masquer, My.Resources.ico_afficher)
            .ImageAlign = ContentAlignment.MiddleLeft
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top
            .Size = New Size(80, 23)
            ' Moves past the 80-pixel button plus a 20-pixel gap.
            Me._x += 100
        End With
        ' Rajoute le bouton dans le parent de la liste
        Me.LISTE.Parent.Controls.Add(Me.OBJ_Bt_Masquer)
        ' Rajoute une action lors du clic dessus pour appeller une metode de changement de cet état
        ' Dans cette metode on changera la valeur Boolean "masquer"
        AddHandler Me.OBJ_Bt_Masquer.Click, AddressOf Me.Bascule_Afficher_Masquer
    End Sub

    ' Fonction qui bascule de l'affichage ou le masaquage des licences concernées tout
    ' en changeant l'état de la variable "Masquer". Ensuite reaffiche
    Private Sub Bascule_Afficher_Masquer(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With OBJ_Bt_Masquer
            ' The state is read from the button text, not from Masquer. The two are always changed
            ' together here, and Enregistrer_Parametres also saves the state from the text.
            If .Text = Me.TXT_Eti_Masquer Then
                .Text = Me.TXT_Eti_Afficher
                .Image = My.Resources.ico_afficher
                Me.Masquer = False
            Else
                .Text = Me.TXT_Eti_Masquer
                .Image = My.Resources.ico_masquer
                Me.Masquer = True
            End If
        End With
        Me.INTERFACE_FORM.Réafficher()
    End Sub

    ' Fonction qui masque ou affiche les licences nouvelles
    Private Sub Initialiser_Option_Nouveau()
        ' Si afficher
        If Me.Opt_Nouveau Then
            ' Création du petit carré de couleur
            Me.OBJ_Color_Nouveau = New PictureBox : With Me.OBJ_Color_Nouveau
                .BackColor = CL_CLOUD.COLOR_NOUVEAU
                .BorderStyle = BorderStyle.FixedSingle
                .Location = New Point(Me._x, Me._y)
                .Size = New Size(6, 13)
                ' Each option advances _x by the square's width plus 1 pixel, then by the checkbox
                ' width plus _ecart, then by another _ecart. With the declared width of 66 and
                ' _ecart at 30, the next option starts 7 + 66 + 60 = 133 pixels further right.
                Me._x += .Size.Width + 1
            End With
            ' Création de la checkbox
            Me.OBJ_Coche_Nouveau = New CheckBox : With Me.OBJ_Coche_Nouveau
                .AutoSize = True
                .Location = New Point(Me._x, Me._y - 1)
                .Size = New Size(66, 17)
                .Text = Me.TXT_Coche_Nouveau
                ' The saved state is applied before the AddHandler below, so loading it does not
                ' call Réafficher during construction. Any value other than "OUI", including a
                ' missing key, leaves the box unchecked.
                .Checked = Trim(CL_INI.LIRE("FILTRES", Me.Nom_Parametres & "_CACHER_NOUVEAU")) = "OUI"
                .UseVisualStyleBackColor = True
                Me._x += .Size.Width + Me._ecart
            End With
            ' On ajoute ces deux éléments à la liste
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Color_Nouveau)
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Coche_Nouveau)
            Me._x += Me._ecart
            ' On ajoute une action d'événement de changement d'état pour la réaffichage
            AddHandler Me.OBJ_Coche_Nouveau.CheckedChanged, AddressOf Me.Réafficher
        End If
    End Sub

    ' Fonction qui masque ou affiche les licences possédant pas de groupe
    Private Sub Initialiser_Option_SansGroupe()
        ' Si afficher
        If Me.Opt_SansGroupe Then
            ' Création du petit carré de couleur
            Me.OBJ_Color_SansGroupe = New PictureBox : With Me.OBJ_Color_SansGroupe
                .BackColor = CL_CLOUD.COLOR_SANSGROUPE
                .BorderStyle = BorderStyle.FixedSingle
                .Location = New Point(Me._x, Me._y)
                .Size = New Size(6, 13)
                Me._x += .Size.Width + 1
            End With
            ' Création de la checkbox
            Me.OBJ_Coche_SansGroupe = New CheckBox : With Me.OBJ_Coche_SansGroupe
                .AutoSize = True
                .Location = New Point(Me._x, Me._y - 1)
                .Size = New Size(66, 17)
                .Text = Me.TXT_Coche_SansGroupe
                .UseVisualStyleBackColor = True
                .Checked = Trim(CL_INI.LIRE("FILTRES", Me.Nom_Parametres & "_CACHER_SANS_GROUPE")) = "OUI"
                Me._x += .Size.Width + Me._ecart
            End With
            ' On ajoute ces deux éléments à la liste
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Color_SansGroupe)
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Coche_SansGroupe)
            Me._x += Me._ecart
            ' On ajoute une action d'événement de changement d'état pour la réaffichage
            AddHandler Me.OBJ_Coche_SansGroupe.CheckedChanged, AddressOf Me.Réafficher
        End If
    End Sub

    ' Fonction qui masque ou affiche les licences ayant un mot de passe par défaut
    Private Sub Initialiser_Option_Code1234()
        ' Si afficher
        If Me.Opt_Code1234 Then
            ' Création du petit carré de couleur
            Me.OBJ_Color_Code1234 = New PictureBox : With Me.OBJ_Color_Code1234
                .BackColor = CL_CLOUD.COLOR_CODE1234
                .BorderStyle = BorderStyle.FixedSingle
                .Location = New Point(Me._x, Me._y)
                .Size = New Size(6, 13)
                Me._x += .Size.Width + 1
            End With
            ' Création de la checkbox
            Me.OBJ_Coche_Code1234 = New CheckBox : With Me.OBJ_Coche_Code1234
                .AutoSize = True
                .Location = New Point(Me._x, Me._y - 1)
                .Size = New Size(66, 17)
                .Text = Me.TXT_Coche_Code1234
                .Checked = Trim(CL_INI.LIRE("FILTRES", Me.Nom_Parametres & "_CACHER_CODE1234")) = "OUI"
                .UseVisualStyleBackColor = True
                Me._x += .Size.Width + Me._ecart
            End With
            ' On ajoute ces deux éléments à la liste
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Color_Code1234)
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Coche_Code1234)
            Me._x += Me._ecart
            ' On ajoute une action d'événement de changement d'état pour la réaffichage
            AddHandler Me.OBJ_Coche_Code1234.CheckedChanged, AddressOf Me.Réafficher
        End If
    End Sub

    ' Fonction qui masque ou affiche les licences inactives
    Private Sub Initialiser_Option_Inactif()
        ' Si afficher
        If Me.Opt_Inactif Then
            ' Création du petit carré de couleur
            Me.OBJ_Color_Inactif = New PictureBox : With Me.OBJ_Color_Inactif
                .BackColor = CL_CLOUD.COLOR_NOTACTIF
                .BorderStyle = BorderStyle.FixedSingle
                .Location = New Point(Me._x, Me._y)
                .Size = New Size(6, 13)
                Me._x += .Size.Width + 1
            End With
            ' Création de la checkbox
            Me.OBJ_Coche_Inactif = New CheckBox : With Me.OBJ_Coche_Inactif
                .AutoSize = True
                .Location = New Point(Me._x, Me._y - 1)
                .Size = New Size(66, 17)
                .Text = Me.TXT_Coche_Inactif
                .Checked = Trim(CL_INI.LIRE("FILTRES", Me.Nom_Parametres & "_CACHER_INACTIFS")) = "OUI"
                .UseVisualStyleBackColor = True
                Me._x += .Size.Width + Me._ecart
            End With
            ' On ajoute ces deux éléments à la liste
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Color_Inactif)
            Me.LISTE.Parent.Controls.Add(Me.OBJ_Coche_Inactif)
            Me._x += Me._ecart
            ' On ajoute une action d'événement de changement d'état pour la réaffichage
            AddHandler Me.OBJ_Coche_Inactif.CheckedChanged, AddressOf Me.Réafficher
        End If
    End Sub

    ' Fonction qui construit la zone de recherche des licences
    Private Sub Initialiser_Zone_Recherche(ByVal maxBord As Integer)
        ' Définit la taille de la zone de recherche si nécessaire
        Dim positionx As Integer = Me.LISTE.Location.X + Me.LISTE.Width - Me.tailleRechercher
        If maxBord <> 0 Then
            Me.tailleRechercher = 200
            positionx = maxBord - tailleRechercher
        End If
        ' On créer l'image
        Me.OBJ_Image_Rechercher = New PictureBox : With Me.OBJ_Image_Rechercher
            .Image = My.Resources.chercher
            ' The 16-pixel icon sits 20 pixels left of the box, leaving a 4-pixel gap.
            .Location = New Point(positionx - 20, Me._y - 6)
            .SizeMode = PictureBoxSizeMode.StretchImage
            .Size = New Size(16, 16)
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top
        End With
        ' Puis on la rajoute
        Me.LISTE.Parent.Controls.Add(Me.OBJ_Image_Rechercher)
        ' Création de la textbox
        Me.OBJ_Zt_Rechercher = New TextBox : With Me.OBJ_Zt_Rechercher
            .Location = New Point(positionx, Me._y - 6)
            .Size = New Size(Me.tailleRechercher, 20)
            .MaxLength = 32
            ' Anchored on the right as well, so the box stretches when the parent is resized.
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            ' On affiche la recherche enregistrée
            .Text = Trim(CL_INI.LIRE("FILTRES", (Me.Nom_Parametres & "_RECHERCHER"))).ToLower
        End With
        ' On ajoute cela au components 
        Me.LISTE.Parent.Controls.Add(Me.OBJ_Zt_Rechercher)
        ' On ajoute une action d'événement de changement de text à la zone de recherche
        AddHandler Me.OBJ_Zt_Rechercher.TextChanged, AddressOf Me.Réafficher
    End Sub

    ' Fonction permettant de rappeler la metode de réaffichage de la fiche
    Private Sub Réafficher(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.INTERFACE_FORM.Réafficher()
    End Sub

    ' Fonction qui enregistre le résultat des options dans le fichier .ini
    Public Sub Enregistrer_Parametres()
        ' Affectation de la valeur de la zone de recherche
        CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_RECHERCHER"), Trim(Me.OBJ_Zt_Rechercher.Text).ToLower)
        ' On retire l'événement pour ne plus recevoir de reaffichage
        RemoveHandler Me.OBJ_Zt_Rechercher.TextChanged, AddressOf Me.Réafficher
        ' Affectation de la valeur du bouton d'affichage/masquage
        CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_OPTION_MASQUER"), IIf(OBJ_Bt_Masquer.Text = TXT_Eti_Masquer, "OUI", "NON"))
        ' On retire l'événement pour ne plus recevoir de reaffichage
        RemoveHandler Me.OBJ_Bt_Masquer.Click, AddressOf Me.Bascule_Afficher_Masquer
        ' Si on affiche l'option "Nouveau"
        If Me.Opt_Nouveau Then
            CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_CACHER_NOUVEAU"), IIf(Me.OBJ_Coche_Nouveau.Checked, "OUI", "NON"))
            RemoveHandler Me.OBJ_Coche_Nouveau.CheckedChanged, AddressOf Me.Réafficher
        End If
        ' Si on affiche l'option "Sans Groupe"
        If Me.Opt_SansGroupe Then
            CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_CACHER_SANS_GROUPE"), IIf(Me.OBJ_Coche_SansGroupe.Checked, "OUI", "NON"))
            RemoveHandler Me.OBJ_Coche_SansGroupe.CheckedChanged, AddressOf Me.Réafficher
        End If
        ' Si on affiche l'option "Code 1234"
        If Me.Opt_Code1234 Then
            CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_CACHER_CODE1234"), IIf(Me.OBJ_Coche_Code1234.Checked, "OUI", "NON"))
            RemoveHandler Me.OBJ_Coche_Code1234.CheckedChanged, AddressOf Me.Réafficher
        End If
        ' Si on affiche l'option "Inactif"
        If Me.Opt_Inactif Then
            CL_INI.ECRIRE("FILTRES", (Me.Nom_Parametres & "_CACHER_INACTIFS"), IIf(Me.OBJ_Coche_Inactif.Checked, "OUI", "NON"))
            RemoveHandler Me.OBJ_Coche_Inactif.CheckedChanged, AddressOf Me.Réafficher
        End If
        ' On retire l'événement pour ne plus recevoir de reaffichage
        RemoveHandler Me.OBJ_Zt_Rechercher.TextChanged, AddressOf Me.Réafficher
    End Sub

    Public Function masquerNouveau() As Boolean
        ' Returns False when the option was not created, so a disabled option never hides
        ' anything.
        If Me.OBJ_Coche_Nouveau Is Nothing Then Return False
        Return Me.OBJ_Coche_Nouveau.Checked
    End Function

    Public Function masquerSansGroupe() As Boolean
        If Me.OBJ_Coche_SansGroupe Is Nothing Then Return False
        Return Me.OBJ_Coche_SansGroupe.Checked
    End Function

    Public Function masquerCode1234() As Boolean
        If Me.OBJ_Coche_Code1234 Is Nothing Then Return False
        Return Me.OBJ_Coche_Code1234.Checked
    End Function

    Public Function masquerInactif() As Boolean
        If Me.OBJ_Coche_Inactif Is Nothing Then Return False
        Return Me.OBJ_Coche_Inactif.Checked
    End Function

    Public Function textRechercher() As String
        ' Trimmed and lowercased like the text used for matching in Ajouter_Recherche.
        Return Trim(Me.OBJ_Zt_Rechercher.Text).ToLower
    End Function

    Public Function fontResultats() As Font
        With Me.LISTE
            ' Bold copy of the list's font, with the same family and size, used for the matching
            ' cells.
            Return New Font(.Font.FontFamily, .Font.Size, FontStyle.Bold)
        End With
    End Function


#End Region

#Region "Filtrage à la volée"

    ' Fonction pour masquer les licences nouvelles de la liste
    Private Function Doit_On_Afficher_Element_Des_Nouveau(ByVal isNouveau As Boolean) As Boolean
        Dim cas_afficher As Boolean = Not Me.masquerNouveau
        Dim cas_masquer As Boolean = Me.masquerNouveau
        ' Returns True when the box is not checked. When it is checked, only an element whose flag
        ' is True passes. CriteresRemplis ANDs the four results, so in show mode a licence must
        ' match every checked category.
        Return cas_afficher Or ((cas_masquer = True) And (isNouveau = True))
    End Function

    ' Fonction pour masquer les licences sans groupe de la liste
    Private Function Doit_On_Afficher_Element_Des_SansGroupe(ByVal isSansGroupe As Boolean) As Boolean
        Dim cas_afficher As Boolean = Not Me.masquerSansGroupe
        Dim cas_masquer As Boolean = Me.masquerSansGroupe
        Return cas_afficher Or ((cas_masquer = True) And (isSansGroupe = True))
    End Function

    ' Fonction pour masquer les licences ayant un mot de passe 1234 de la liste
    Private Function Doit_On_Afficher_Element_Code1234(ByVal isCode1234 As Boolean) As Boolean
        Dim cas_afficher As Boolean = Not Me.masquerCode1234
        Dim cas_masquer As Boolean = Me.masquerCode1234
        Return cas_afficher Or ((cas_masquer = True) And (isCode1234 = True))
    End Function

    ' Fonction pour masquer les licences inactives de la liste
    Private Function Doit_On_Afficher_Element_Inactif(ByVal isActif As Boolean) As Boolean
        Dim cas_afficher As Boolean = Not Me.masquerInactif
        Dim cas_masquer As Boolean = Me.masquerInactif
        ' Tests isActif = False, not True, so that a checked "Inactif" box selects inactive
        ' licences the same way the other boxes select their flag.
        Return cas_afficher Or ((cas_masquer = True) And (isActif = False))
    End Function

    ' Fonction qui nous permet de savoir si une licence est concernée par le masquage du groupe
    Public Function CriteresRemplis(ByVal nouveau As Boolean, ByVal sansGroupe As Boolean, ByVal code1234 As Boolean, ByVal actif As Boolean) As Boolean
        Dim result As Boolean
        Dim recherche As Boolean

        ' Commence à compter
        If nouveau Then Me.Compteur_Nouveau += 1
        If sansGroupe Then Me.Compteur_SansGroupe += 1
        If code1234 Then Me.Compteur_Code1234 += 1
        If Not actif Then Me.Compteur_Inactifs += 1

        ' Si le switch est activé, on inverse la valeur
        If Me.Masquer Then
            nouveau = Not nouveau
            sansGroupe = Not sansGroupe
            code1234 = Not code1234
            actif = Not actif
        End If

        ' Vérifie si on doit afficher ou masquer
        result = Me.Doit_On_Afficher_Element_Des_Nouveau(nouveau) And _
        Me.Doit_On_Afficher_Element_Des_SansGroupe(sansGroupe) And _
        Me.Doit_On_Afficher_Element_Code1234(code1234) And _
        Me.Doit_On_Afficher_Element_Inactif(actif)

        ' Si il n'y a pas de recherche en cours
        recherche = Trim(Me.OBJ_Zt_Rechercher.Text) = ""

        ' On retourne le résultat comme quoi la licence n'est pas à masquer
        Return (recherche Or (Me.liste_resultats_recherches.Count > 0)) And result

    End Function
#End Region

#Region "Gestion des recherches"
    ' Liste qui stocke les resultats de recherches pour la ligne courante 
    Private liste_resultats_recherches As List(Of Integer)


    ' Function permettant d'initialiser la recherche
    Public Sub Initialiser_Recherche()
        ' The results list holds the matches of one row only and is cleared on every call, so call
        ' this at the start of each row. The counters are reset only on the first call after
        ' Mise_A_Jour_Des_Compteurs, which starts a new count for the next full pass.
        Me.liste_resultats_recherches.Clear()
        ' Réinitialise les compteurs 
        If Not Me.Commence_A_Compter Then
            Me.Compteur_Nouveau = 0
            Me.Compteur_SansGroupe = 0
            Me.Compteur_Code1234 = 0
            Me.Compteur_Inactifs = 0
            Me.Commence_A_Compter = True
        End If
    End Sub

    ' Function permettant d'ajouter un enregistrement au resultat de la recherche
    Public Sub Ajouter_Recherche(ByVal txt_a_chercher As String, ByVal colonneListe As Integer)
        ' Si il n'y a pas de recherche en cours
        If Trim(Me.OBJ_Zt_Rechercher.Text) = "" Then
            Exit Sub
        End If

        ' Si le texte recherché est trouvé dans le texte fourni
        If txt_a_chercher.ToLower.Contains(Trim(Me.OBJ_Zt_Rechercher.Text).ToLower) Then
            ' On ajoute dans la lise 
            Me.liste_resultats_recherches.Add(colonneListe)
        End If
    End Sub

    Public Sub Appliquer_Resultats_Recherche()
        ' There is no row to style in an empty list.
        If Me.LISTE.Items.Count = 0 Then
            Exit Sub
        End If
        ' Always styles the last item. Call this right after adding the row whose columns were
        ' passed to Ajouter_Recherche, and before the next Initialiser_Recherche.
        With Me.LISTE.Items.Item(Me.LISTE.Items.Count - 1)
            ' Without this the item uses its own font for every subitem, and the bold fonts set
            ' below are ignored.
            .UseItemStyleForSubItems = False
            For Each idx As Integer In Me.liste_resultats_recherches
                ' Each idx is a colonneListe given to Ajouter_Recherche and must be a valid
                ' subitem index for this item.
                .SubItems(idx).Font = Me.fontResultats
            Next
        End With
    End Sub
#End Region

#Region "Compteurs"

    ' Fonction qui met à jour les indicateurs de groupe
    Public Sub Mise_A_Jour_Des_Compteurs()
        ' Sert à verifier qur le compteur est bien en cours de comptage
        If OBJ_Coche_Nouveau IsNot Nothing Then
            ' Adds "x" to form the plural label: 3 new licences give "Nouveaux (3)", none gives
            ' "Nouveau (0)". Changing Text does not raise CheckedChanged, so no redisplay follows.
            Me.OBJ_Coche_Nouveau.Text = Me.TXT_Coche_Nouveau & IIf(Me.Compteur_Nouveau > 0, "x", "") & " (" & Me.Compteur_Nouveau & ")"
        End If
        ' Sert à verifier qur le compteur est bien en cours de comptage
        If OBJ_Coche_SansGroupe IsNot Nothing Then
            Me.OBJ_Coche_SansGroupe.Text = Me.TXT_Coche_SansGroupe & IIf(Me.Compteur_SansGroupe > 0, "", "") & " (" & Me.Compteur_SansGroupe & ")"
        End If
        ' Sert à verifier qur le compteur est bien en cours de comptage
        If OBJ_Coche_Code1234 IsNot Nothing Then
            Me.OBJ_Coche_Code1234.Text = Me.TXT_Coche_Code1234 & IIf(Me.Compteur_Code1234 > 0, "", "") & " (" & Me.Compteur_Code1234 & ")"
        End If
        ' Sert à verifier qur le compteur est bien en cours de comptage
        If OBJ_Coche_Inactif IsNot Nothing Then
            ' Same plural rule: 2 inactive licences give "Inactifs (2)".
            Me.OBJ_Coche_Inactif.Text = Me.TXT_Coche_Inactif & IIf(Me.Compteur_Inactifs > 0, "s", "") & " (" & Me.Compteur_Inactifs & ")"
        End If
        ' Clearing the flag makes the next Initialiser_Recherche zero the counters, so the counts
        ' shown cover only one pass over the licences.
        Me.Commence_A_Compter = False
    End Sub
#End Region

End Class
