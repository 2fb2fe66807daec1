''' <summary>
''' Edits an existing cloud questionnaire. The constructor stores the current values, the Shown
''' handler loads the rubric list and copies those values into the controls, and the confirm button
''' writes any changes back through CL_CLOUD_SQL. The private fields stay as received and act as the
''' baseline that confirmation compares the controls against. Rubrics fetched from CL_CLOUD_SQL fill
''' both the list view and the rubric box's autocomplete, and picking a row copies its name into
''' that box. Resultat becomes True only after an update reports success, so the caller can read it
''' once the form has closed.
''' </summary>
Public Class FormCloud_ModifierQuestionnaire

    ''' <summary>
    ''' Baseline values set once by the constructor and never changed afterwards, so "unchanged"
    ''' always means unchanged against what the caller passed in.
    ''' </summary>
    Private _id_questionnaire As Int32 = 0
    Private _titre As String = ""
    Private _difficulte As Int32 = 0
    Private _rubrique As String = ""
    Private _actif As Int32 = 0
    Private _publique As Int32 = 0
    Private _une As Int32 = 0
    Private _ttag As String = ""
    ''' <summary>
    ''' Stays False on every path except a successful update, including when the user quits or
    ''' nothing was changed.
    ''' </summary>
    Private _Resultat As Boolean = False

    Private Property id_questionnaire() As Int32
        Get
            Return Me._id_questionnaire
        End Get
        Set(ByVal value As Int32)
            Me._id_questionnaire = value
        End Set
    End Property
    Private Property titre() As String
        Get
            Return Me._titre
        End Get
        Set(ByVal value As String)
            Me._titre = value
        End Set
    End Property
    Private Property difficulte() As Int32
        Get
            Return Me._difficulte
        End Get
        Set(ByVal value As Int32)
            Me._difficulte = value
        End Set
    End Property
    Private Property rubrique() As String
        Get
            Return Me._rubrique
        End Get
        Set(ByVal value As String)
            Me._rubrique = value
        End Set
    End Property
    Private Property actif() As Int32
        Get
            Return Me._actif
        End Get
        Set(ByVal value As Int32)
            Me._actif = value
        End Set
    End Property
    Private Property publique() As Int32
        Get
            Return Me._publique
        End Get
        Set(ByVal value As Int32)
            Me._publique = value
        End Set
    End Property
    Private Property une() As Int32
        Get
            Return Me._une
        End Get
        Set(ByVal value As Int32)
            Me._une = value
        End Set
    End Property

    Private Property ttag() As String
        Get
            Return Me._ttag
        End Get
        Set(ByVal value As String)
            Me._ttag = value
        End Set
    End Property

    Public Property Resultat As Boolean
        Get
            Return Me._Resultat
        End Get
        Set(ByVal value As Boolean)
            Me._Resultat = value
        End Set
    End Property
    ''' <summary>
    ''' Initialise un nouvel objet de type QUESTIONNAIRE
    ''' </summary>
    Public Sub New(ByVal idQ As Int32, ByVal t As String, ByVal d As Int32, ByVal r As String, ByVal vtag As String, ByVal o1 As Int32, ByVal o2 As Int32, ByVal o3 As Int32)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' o1, o2 and o3 go to actif, publique and une in that order. They are treated as 1/0
        ' flags, and only the value 1 later shows a checked box.
        Me.id_questionnaire = idQ
        Me.titre = t
        Me.difficulte = d
        Me.rubrique = r
        Me.actif = o1
        Me.publique = o2
        Me.une = o3
        Me.ttag = vtag

    End Sub

    Private Sub FormModifierQuestionnaire_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try


            ' The rubric list is filled first. An exception thrown there is handled inside
            ' Rubriques_Afficher_Liste, so the fields below are still filled.
            Rubriques_Afficher_Liste()
            ' If the control rejects this index, the exception lands in the Catch below, and the
            ' title, rubric, boxes and tag after it stay unfilled.
            Me.Obj_Liste_Etoiles.SelectedIndex = Me.difficulte
            Me.Obj_Zt_Nom_Rubrique.Text = Me.rubrique
            Me.Obj_Zt_Titre_Questionnaire.Text = Me.titre
            Me.Obj_Coche_Actif.Checked = (Me.actif = 1)
            Me.Obj_Coche_Public.Checked = (Me.publique = 1)
            Me.Obj_Coche_Une.Checked = (Me.une = 1)
            Me.Obj_Zt_Tag.Text = Me.ttag
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            ' StackFrame().GetMethod.Name puts the name of the current method into the log line,
            ' here the Shown handler.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " + ex.Message, "")
        End Try
    End Sub

    Private Sub Rubriques_Afficher_Liste()
        Try
            With Me.Obj_Liste_Rubrique.Items
                .Clear()
                Dim ListeRubriques As List(Of CL_CLOUD.TABLE_RUBRIQUES) = CL_CLOUD_SQL.SELECT_Liste_Rubriques()
                For Each ligne As CL_CLOUD.TABLE_RUBRIQUES In ListeRubriques
                    Me.Obj_Zt_Nom_Rubrique.AutoCompleteCustomSource.Add(ligne.Rubrique)
                    ' Or evaluates both sides. With the box unchecked every rubric is listed, and
                    ' with it checked only rubrics whose Id_Auteur equals CL_CLOUD.AUTEUR_ID. The
                    ' autocomplete source above still gets every rubric either way.
                    If Me.Obj_Coche_Afficher.Checked = False Or (ligne.Id_Auteur = CL_CLOUD.AUTEUR_ID) Then
                        With .Add(ligne.Rubrique)
                            ' The second column shows the usage count and the third the author, as
                            ' formatted by CL_CLOUD.FCT_VOUS.
                            .SubItems.Add(ligne.Nombre_Utilisations.ToString)
                            .SubItems.Add(CL_CLOUD.FCT_VOUS(ligne.Id_Auteur, ligne.Nom_Auteur))
                        End With
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " + ex.Message, "")
        End Try
    End Sub

    Private Sub Obj_Coche_Afficher_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Afficher.CheckedChanged
        ' Rebuilds the list from the database each time the filter box is toggled, because
        ' filtering is applied while rows are added.
        Rubriques_Afficher_Liste()
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click
        Close()
    End Sub

    Private Sub Obj_Liste_Rubrique_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Rubrique.SelectedIndexChanged
        If Obj_Liste_Rubrique.SelectedIndices.Count = 1 Then
            ' Acts only on exactly one selected row, copying its first column, the rubric name,
            ' trimmed. An empty or multiple selection leaves the text box alone.
            Me.Obj_Zt_Nom_Rubrique.Text = Trim(Obj_Liste_Rubrique.SelectedItems.Item(0).SubItems(0).Text)
        End If
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Confirmer.Click
        Try
            ' An empty or blank tag is accepted. Only a non-blank tag has to pass IsAlphaNum.
            If CL_Outils.IsAlphaNum(Me.Obj_Zt_Tag.Text) = False And Trim(Me.Obj_Zt_Tag.Text) <> "" Then
                MsgBox("Le tag doit contenir uniquement des lettres et/ou des chiffres.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            ElseIf Trim(Me.Obj_Zt_Nom_Rubrique.Text) <> Me._rubrique Or Trim(Me.Obj_Zt_Titre_Questionnaire.Text) <> Me._titre Or Me.Obj_Liste_Etoiles.SelectedIndex <> Me._difficulte Or Me._actif <> CInt(IIf(Me.Obj_Coche_Actif.Checked, 1, 0)) Or Me._publique <> CInt(IIf(Me.Obj_Coche_Public.Checked, 1, 0)) Or Me._une <> CInt(IIf(Me.Obj_Coche_Une.Checked, 1, 0)) Or Me.ttag <> Trim(Me.Obj_Zt_Tag.Text) Then
                ' All controls are sent, trimmed, with checkboxes turned into 1 or 0. Only a
                ' return value of exactly 1 counts as success.
                If CL_CLOUD_SQL._UPDATE_Questionnaire(Me._id_questionnaire, Trim(Me.Obj_Zt_Titre_Questionnaire.Text), Trim(Me.Obj_Zt_Nom_Rubrique.Text), Me.Obj_Liste_Etoiles.SelectedIndex, Trim(Me.Obj_Zt_Tag.Text), CInt(IIf(Me.Obj_Coche_Actif.Checked, 1, 0)), CInt(IIf(Me.Obj_Coche_Public.Checked, 1, 0)), CInt(IIf(Me.Obj_Coche_Une.Checked, 1, 0))) = 1 Then
                    MsgBox(CL_LANGUAGE.MSG(22712), MsgBoxStyle.Information, CL_Variables.Evvanex)
                    ' Set before Close so the value is in place when the caller regains control.
                    Me.Resultat = True
                    Close()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22713), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
                End If
            Else
                ' Reached when validation passes but no field differs from the baseline, so no
                ' database call is made.
                MsgBox(CL_LANGUAGE.MSG(22715), MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New System.Diagnostics.StackFrame().GetMethod.Name & " ] - " + ex.Message, "")
        End Try
    End Sub

    Private Sub Obj_Coche_Actif_MouseHover(sender As Object, e As EventArgs) Handles Obj_Coche_Actif.MouseHover
        ' Hovering the checkboxes and the rubric box shows the matching help text in
        ' Obj_Eti_Message, which stays until another hover replaces it.
        Obj_Eti_Message.Text = CL_LANGUAGE.MSG(22715)
    End Sub

    Private Sub Obj_Coche_Privé_MouseHover(sender As Object, e As EventArgs) Handles Obj_Coche_Public.MouseHover
        Obj_Eti_Message.Text = CL_LANGUAGE.MSG(22716)
    End Sub

    Private Sub Obj_Coche_Une_MouseHover(sender As Object, e As EventArgs) Handles Obj_Coche_Une.MouseHover
        Obj_Eti_Message.Text = CL_LANGUAGE.MSG(22717)
    End Sub

    Private Sub Obj_Zt_Nom_Rubrique_MouseHover(sender As Object, e As EventArgs) Handles Obj_Zt_Nom_Rubrique.MouseHover
        Obj_Eti_Message.Text = CL_LANGUAGE.MSG(22718)
    End Sub

    Private Sub FormCloud_ModifierQuestionnaire_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
