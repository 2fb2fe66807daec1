Partial Public Class CL_CLOUD

#Region "CLOUD-TYPES-ENUM"

#Region "SQL-TYPES"

    ''' <summary>
    ''' Holds one account row. Apart from Id, every member is an auto-property with a default, so a
    ''' new instance has an empty name, zero licences and Actif set to True.
    ''' </summary>
    Public Class TABLE_COMPTES

        Private var_compte As String = ""
        Public Property Id() As String

            Get
                Return var_compte
            End Get

            Set(value As String)
                ' Trims surrounding spaces and upper-cases the value on every assignment, so "
                ' ab12 " is stored as "AB12" and ids compare equal however they were typed. The
                ' same normalization is repeated on the Id_Compte properties of the resource,
                ' questionnaire, group, participant and message records.
                var_compte = Trim(UCase(value))
            End Set
        End Property

        Public Property Nom As String = ""
        Public Property Description As String = ""
        Public Property NbLicences As Integer = 0
        ''' <summary>
        ''' Dates in these records are kept as plain strings. Nothing in this file parses or
        ''' validates them, so their format is whatever the code that fills them writes.
        ''' </summary>
        Public Property Date_Creation As String = ""
        Public Property Actif As Boolean = True

    End Class

    ''' <summary>
    ''' Team record. Id starts at 0 but Id_Auteur starts at -1, so an instance whose author was
    ''' never filled differs from one whose author id is 0.
    ''' </summary>
    Public Class TABLE_EQUIPES
        Public Property Id As Integer = 0

        Public Property Nom As String = ""
        Public Property Date_Creation As String = ""

        Public Property Id_Auteur As Integer = -1
        Public Property Nom_Auteur As String = ""

        'Association groupe de travail / compte
        Public Property Nombre_Membres As Integer = 0

        'Tampon
        Public Property Mode As Boolean = False
    End Class

    ''' <summary>
    ''' One attempt's result. PARTICIPANT, QUESTIONNAIRE and XPS are public fields created together
    ''' with the instance, so a new object carries empty nested records rather than Nothing until
    ''' they are reassigned.
    ''' </summary>
    Public Class TABLE_RESULTATS

        Public Property Date_Creation As String = ""
        Public PARTICIPANT As New TABLE_PARTICIPANT

        Public QUESTIONNAIRE As New TABLE_QUESTIONNAIRES
        Public Property Points As Integer = 0
        ''' <summary>
        ''' Penalty points are held apart from Points and Points_Max. Nothing in this class combines
        ''' the three, so any net score or ratio is computed by whoever reads the record.
        ''' </summary>
        Public Property Points_Pénalités As Integer = 0
        Public Property Points_Max As Integer = 0
        Public Property Temps As Double = 0

        ''' <summary>
        ''' Justes, Faux and Total are independent counters. No code here keeps Total equal to
        ''' Justes plus Faux.
        ''' </summary>
        Public Property Justes As Integer = 0
        Public Property Faux As Integer = 0
        Public Property Total As Integer = 0

        ''' <summary>
        ''' Nested breakdown of experience points. Xp_Total is a plain property and is not summed
        ''' from the other six fields in this class.
        ''' </summary>
        Public Class TABLE_XPS
            Public Property Xp_Quiz As Integer = 0
            Public Property Xp_Qui_Max As Integer = 0
            Public Property Xp_Complexe As Integer = 0
            Public Property Xp_New As Integer = 0
            Public Property Xp_Assiduite As Integer = 0
            Public Property Xp_Progression As Integer = 0
            Public Property Xp_Total As Integer = 0
        End Class

        Public XPS As New TABLE_XPS

        Public Property Date_Debut As String = ""
        Public Property Date_Fin As String = ""
        Public Property Tentative As Integer = 0

        ''' <summary>
        ''' Both references start at -1 instead of 0, like the author and group references elsewhere
        ''' in this file.
        ''' </summary>
        Public Property Id_Examen As Integer = -1
        Public Property Id_Defi As Integer = -1
    End Class

    ''' <summary>
    ''' Exam record. Unlike the other Id_Compte members in this file, Id_Compte here is a plain
    ''' auto-property, so values assigned to it are neither trimmed nor upper-cased.
    ''' </summary>
    Public Class TABLE_EXAMENS

        Public Property Id As Integer = 0
        Public Property Id_Compte As String = ""

        Public Property Id_Auteur As Integer = -1
        Public Property Nom_Auteur As String = ""

        Public Property Id_Questionnaire As Integer = -1
        Public Property Titre_Questionnaire As String = ""
        Public Property Date_Creation As String = ""
        Public Property Titre As String = ""
        Public Property Actif As Boolean = True

        Public Property Tag As String = ""

        Public Property Date_Debut As String = ""
        Public Property Date_Fin As String = ""
        Public Property Duree As Integer = 0
        Public Property Strict_Plage As Boolean = False
        Public Property Id_Groupe As Integer = -1
        Public Property Nom_Groupe As String = ""
        Public Property Points As Integer = 0
        Public Property Xp As Integer = 0

        ''' <summary>
        ''' These counts are carried with the row as received. They are not derived from any
        ''' collection in this class.
        ''' </summary>
        Public Property Nombre_Resultats As Integer = 0
        Public Property Nombre_Participants As Integer = 0
    End Class

    ''' <summary>
    ''' Resource record with size, address and validity dates. Its Id_Compte setter normalizes the
    ''' account id like TABLE_COMPTES.Id, and Groupe_Id and Id_Auteur start at -1.
    ''' </summary>
    Public Class TABLE_RESSOURCES

        Public Property Id As Integer = 0
        Private var_compte As String = ""
        Public Property Id_Compte() As String
            Get
                Return var_compte
            End Get

            Set(value As String)
                var_compte = Trim(UCase(value))
            End Set
        End Property

        Public Property Titre As String = ""
        Public Property Description As String = ""

        Public Property Categorie As String = ""
        Public Property Type_Media As String = ""

        ''' <summary>
        ''' Taille is a Long, so sizes above Integer.MaxValue (about 2.1 billion bytes) fit.
        ''' CL_CLOUD.LIMIT_UPLOAD, by contrast, is an Integer byte count.
        ''' </summary>
        Public Property Taille As Long = 0
        Public Property Url As String = ""

        Public Property Date_Creation As String = ""
        Public Property Date_Expiration As String = ""

        Public Property Actif As Boolean = True

        Public Property Groupe_Id As Integer = -1
        Public Property Groupe_Nom As String = ""
        Public Property Id_Auteur As Integer = -1
        Public Property Nom_Auteur As String = ""


        ''' <summary>
        ''' Champ tampon utilisé pour afficher la date de la première association groupe équipe.
        ''' </summary>
        Public Property Date_Association As String = ""

        ''' <summary>
        ''' Champ tampon utilisé pour afficher le nombre d'association avec des groupes d'équipes.
        ''' </summary>
        Public Property Nombre_Associations_Equipe As Integer = 0

    End Class

    ''' <summary>
    ''' Flat question row with four answer titles A to D and the expected answer kept as a String in
    ''' Reponse. Its format is not constrained by this class.
    ''' </summary>
    Public Class TABLE_QUESTIONS
        Public Property Id As Integer = 0
        Public Property Id_Questionnaire As Integer = 0
        Public Property Nom_Catégorie As String = ""
        Public Property Titre_Question As String = ""
        Public Property Titre_Reponse_A As String = ""
        Public Property Titre_Reponse_B As String = ""
        Public Property Titre_Reponse_C As String = ""
        Public Property Titre_Reponse_D As String = ""
        Public Property Reponse As String = ""
        Public Property Temps As Double = 0
        Public Property Points As Integer = 0
        Public Property Tag As String = ""
    End Class

    ''' <summary>
    ''' Questionnaire record. Its Id_Auteur defaults to 0, not -1 as in TABLE_EQUIPES. So while
    ''' CL_CLOUD.AUTEUR_ID is still at its default of 0, FCT_VOUS, FCT_COLOR and FCT_ICONES treat an
    ''' unfilled instance as belonging to the current author.
    ''' </summary>
    Public Class TABLE_QUESTIONNAIRES
        Public Property Id As Integer = 0
        Private var_compte As String = ""
        Public Property Id_Compte() As String
            Get
                Return var_compte
            End Get

            Set(value As String)
                var_compte = Trim(UCase(value))
            End Set
        End Property

        Public Property Titre As String = ""
        Public Property Rubrique As String = ""
        Public Property Tag As String = ""

        Public Property Id_Auteur As Integer = 0
        Public Property Nom_Auteur As String = ""

        Public Property Nombre_Questions As Integer = 0
        Public Property Difficulte As Integer = 0

        Public Property Actif As Boolean = True

        Public Property Date_Creation As String = ""
        Public Property Date_Inactif As String = ""

        Public Property Publique As Boolean = False
        Public Property Une As Boolean = False

        'Champs Propriétés
        Public Property Stockage As Integer = 0

        Public Property Nombre_Inscrits As Integer = 0

        'Association groupe de travail / compte
        Public Property Nombre_Associations_Equipe As Integer = 0
    End Class

    ''' <summary>
    ''' Group record with a normalized Id_Compte. Liste_Etat and Disponible_Sur_HighScore default to
    ''' True, while Publique defaults to False.
    ''' </summary>
    Public Class TABLE_GROUPES

        Public Property Id As Integer = 0
        Private var_compte As String = ""
        Public Property Id_Compte() As String
            Get
                Return var_compte
            End Get

            Set(value As String)
                var_compte = Trim(UCase(value))
            End Set
        End Property

        Public Property Nom As String = ""
        Public Property Description As String = ""

        Public Property Id_Auteur As Integer = 0
        Public Property Nom_Auteur As String = ""
        Public Property Date_Creation As String = ""

        Public Property Nombre_Questionnaires As Integer = 0
        Public Property Nombre_Participants As Integer = 0

        Public Property Actif As Boolean = True
        Public Property Date_Inactif As String = ""

        Public Property Publique As Boolean = False

        Public Property Liste_Etat As Boolean = True
        Public Property Tag As String = ""

        'Association groupe de travail / compte
        Public Property Nombre_Associations_Equipe As Integer = 0
        Public Property Disponible_Sur_HighScore As Boolean = True
    End Class

    Public Class TABLE_PARTICIPANT
        Public Property Id As Integer = 0
        Public Property Pseudo As String = ""
        Private _varNom As String = ""
        Public Property Email As String = ""
        Public Property Photo As String = ""
        Public Property Actif As Boolean = True

        Public Property Nom() As String
            Get
                Return _varNom
            End Get
            Set(value As String)
                ' Every tab in an assigned name is replaced by a single space before it is stored,
                ' so "A" & vbTab & "B" becomes "A B". Other whitespace is kept as given.
                value = Replace(value, vbTab, " ")
                _varNom = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Participant as seen within one account. It wraps a TABLE_PARTICIPANT in IDENTITE and a
    ''' CL_Securite in SECURITE, both created with the instance, and adds account, subscription,
    ''' device, grouping and statistics data.
    ''' </summary>
    Public Class TABLE_PARTICIPANTS
        Public Property Checked As Boolean = False

        Private var_compte As String = ""
        Public Property Id_Compte() As String
            Get
                Return var_compte
            End Get

            Set(value As String)
                var_compte = Trim(UCase(value))
            End Set
        End Property

        Public Property Nom_Compte As String = ""

        Public IDENTITE As New TABLE_PARTICIPANT

        Public Class CL_Securite
            Public Property Identifiant As String = ""
            Public Property Mot_de_Passe As String = ""
            ''' <summary>
            ''' The default is Acces.Participant, which is 3 counting from Administrateur at 0. That
            ''' is above Acces.Auteur, so this level would not meet the "&lt;= Acces.Auteur" rule
            ''' that CONNECTE applies to AUTEUR_ACCES.
            ''' </summary>
            Public Property Niveau_Acess As Integer = Acces.Participant
        End Class
        Public SECURITE As New CL_Securite

        Public Property Date_Creation As String = ""
        Public Property Date_Dernier_Acces As String = ""

        Public Property Date_Abonnement As String = ""
        Public Property Date_Expiration As String = ""

        Public Property Ip As String = ""
        Public Property Materiel_Guid As String = ""

        ''' <summary>
        ''' Group ids and names arrive as single strings rather than lists. Nothing here splits
        ''' them, so their separator is set by whoever fills them.
        ''' </summary>
        Public Property Liste_Groupes_Id As String = ""
        Public Property Liste_Groupes_Nom As String = ""

        Public Property Archiver As Boolean = False
        Public Property Code_Activation As String = ""

        'Tampon pour vérifier lors de la suppréssion de l'occurence Cloud.
        'A supprimer à leur passage dans la BDD.
        Public Property Code_Confirmation As String = ""

        Public Property Commentaire As String = ""
        Public Property Nouveau As Boolean = False

        'Juin 2017
        Public Property Moyenne As Double = -1
        Public Property Nombre_Reset As Integer = 0
        Public Property Nombre_Resultats As Integer = 0

        'Septembre 2017
        'Favoris
        Public Property Favoris As Boolean = False
        Public Property Tag As String = ""

    End Class

    ''' <summary>
    ''' Message row between an author and a recipient within a group. Id_Compte is normalized by its
    ''' setter, and the author's name and pseudo travel alongside Id_Auteur.
    ''' </summary>
    Public Class TABLE_MESSAGES
        Public Property Id As Integer = 0
        Private var_compte As String = ""
        Public Property Id_Compte() As String
            Get
                Return var_compte
            End Get

            Set(value As String)
                var_compte = Trim(UCase(value))
            End Set
        End Property
        Public Property Id_Groupe As Integer = 0
        Public Property Nom_Groupe As String = ""
        Public Property Id_Auteur As Integer = 0
        Public Property Id_Destinataire As Integer = 0
        Public Property Nom_Destinataire As String = ""
        Public Property Message As String = ""
        Public Property Date_Creation As String = ""
        Public Property Lu As Integer = 0
        Public Property Actif As Boolean = True
        Public Property Nom_Auteur As String = ""
        Public Property Pseudo_Auteur As String = ""
    End Class

    Public Class TABLE_RUBRIQUES
        ''' <summary>
        ''' Le nom de l'association créée par l'utilisateur pour son QCM.
        ''' </summary>
        Public Property Rubrique As String = ""

        ''' <summary>
        ''' Le nombre de fois ou la rubrique est utilisée.
        ''' </summary>
        Public Property Nombre_Utilisations As Integer = 0

        ''' <summary>
        ''' L'identifiant du créateur du QCM.
        ''' </summary>
        Public Property Id_Auteur As Integer = 0

        ''' <summary>
        ''' Le nom de l'auteur qui a créé le QCM.
        ''' </summary>
        Public Property Nom_Auteur As String = ""
    End Class

#End Region

#End Region

End Class
