''' <summary>
''' Lets the user create a cloud group or edit an existing one, choosing the mode by which
''' constructor is called. The edit constructor stores the group's values in private fields, and the
''' Shown handler copies them into the controls after the localized captions are set. Hover handlers
''' swap help text into the info label. Confirm validates the tag and name, then calls either the
''' insert or the update routine of CL_CLOUD_SQL, stores its return value in Resultat and closes the
''' form only when that value is above 0.
''' </summary>
Public Class FormCloud_AddGroupe

    ''' <summary>
    ''' Starts at 0 and is overwritten by each insert or update attempt, so after the dialog closes
    ''' a caller can read it, with a value above 0 meaning success.
    ''' </summary>
    Public Property Resultat As Integer = 0
    Private Property MODE_MODIFIER As Boolean = False

    ''' <summary>
    ''' Classe de creation d'un groupe
    ''' </summary>
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MODE_MODIFIER = False

    End Sub

    ''' <summary>
    ''' Filled only by the edit constructor and read only by the Shown handler, which loads them
    ''' into the controls when MODE_MODIFIER is True.
    ''' </summary>
    Private Property id_groupe As Integer = 0
    Private Property nom As String = ""
    Private Property description As String = ""
    Private Property actif As Integer = 0
    Private Property publique As Integer = 0
    Private Property ttag As String = ""
    Private Property highscore As Integer = 0
    ''' <summary>
    ''' Classe de modification d'un groupe
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal n As String, ByVal d As String, ByVal a As Integer, ByVal p As Integer, ByVal h As Integer, ByVal vtag As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MODE_MODIFIER = True
        ' The integer flags a, p and h are later treated as checked only when exactly 1.
        Me.id_groupe = id
        nom = n
        description = d
        actif = a
        publique = p
        highscore = h
        ttag = vtag

    End Sub

    ''' <summary>
    ''' Runs after the constructor, so the mode flag and stored values are already set when the
    ''' controls are filled.
    ''' </summary>
    Private Sub FormCloud_AddGroupe_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        Try

            Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(22026)
            Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22027)
            Obj_Coche_Actif.Text = CL_LANGUAGE.MSG(22028)
            Obj_Coche_Publique.Text = CL_LANGUAGE.MSG(22029)
            Obj_Eti_Nom.Text = CL_LANGUAGE.MSG(22030) & " :"
            Obj_Eti_Description.Text = CL_LANGUAGE.MSG(22031) & " :"
            Obj_Eti_Index.Text = CL_LANGUAGE.MSG(22032) & " :"
            Obj_Bt_Confirmer.Text = CL_LANGUAGE.MSG(22033)

            ' The index box and its label are visible only when editing, since a new group has no
            ' id yet.
            Obj_Zt_Index.Visible = MODE_MODIFIER
            Obj_Eti_Index.Visible = MODE_MODIFIER
            If MODE_MODIFIER = True Then

                Obj_Zt_Index.Text = id_groupe.ToString
                Obj_Zt_Description.Text = description
                Obj_Zt_Nom.Text = nom
                ' Any flag value other than 1, such as 0 or 2, leaves the box unchecked.
                Obj_Coche_Actif.Checked = IIf(actif = 1, True, False)
                Obj_Coche_Publique.Checked = IIf(publique = 1, True, False)
                Obj_Coche_Highscore.Checked = IIf(highscore = 1, True, False)
                Obj_Zt_TagFiltre.Text = ttag

                ' Both branches replace the confirm caption set just above with a mode-specific
                ' one.
                Obj_Bt_Confirmer.Text = CL_LANGUAGE.MSG(22022)

            Else

                Obj_Bt_Confirmer.Text = CL_LANGUAGE.MSG(22023)

            End If


        Catch ex As Exception
            ' Errors are shown to the user and also logged with the name of the current method,
            ' taken from the stack frame.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Each hover handler writes help for the control under the mouse, and the text stays until
    ''' another control is hovered.
    ''' </summary>
    Private Sub Obj_Zt_Nom_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Obj_Zt_Nom.MouseMove
        Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22019)
    End Sub

    Private Sub Obj_Zt_Description_MouseMove(sender As Object, e As System.EventArgs) Handles Obj_Zt_Description.MouseMove
        Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22020)
    End Sub

    Private Sub Obj_Coche_Publique_MouseMove(sender As Object, e As System.EventArgs) Handles Obj_Coche_Publique.MouseMove
        Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22021)
    End Sub

    Private Sub Obj_Coche_Actif_MouseMove(sender As Object, e As System.EventArgs) Handles Obj_Coche_Actif.MouseMove
        Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22024)
    End Sub

    Private Sub Obj_Zt_Index_MouseMove(sender As Object, e As System.EventArgs) Handles Obj_Zt_Index.MouseMove
        Obj_Eti_Info.Text = CL_LANGUAGE.MSG(22025)
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Confirmer.Click
        Try
            ' A blank or whitespace-only tag skips the IsAlphaNum check, while a non-blank tag
            ' must pass it before the name is checked.
            If IsAlphaNum(Obj_Zt_TagFiltre.Text) = False And Trim(Obj_Zt_TagFiltre.Text) <> "" Then
                MsgBox("Le tag doit contenir uniquement des lettres et/ou des chiffres.", vbExclamation, CL_Variables.Evvanex)
                Exit Sub
            End If

            ' A blank name marks the field through the error provider and stops before any
            ' database call.
            If Trim(Obj_Zt_Nom.Text) = "" Then
                Obj_Erreur.SetError(Obj_Zt_Nom, CL_LANGUAGE.MSG(22014))
                Exit Sub
            End If

            If MODE_MODIFIER = True Then
                ' The id is parsed from the index box, so non-numeric text makes CInt throw and
                ' lands in the Catch. Checkboxes become 1 or 0, and the tag is lowercased and
                ' trimmed, so "  AbC " is sent as "abc".
                Resultat = CL_CLOUD_SQL._UPDATE_Groupe(CInt(Obj_Zt_Index.Text), Trim(Obj_Zt_Nom.Text), Trim(Obj_Zt_Description.Text), IIf(Obj_Coche_Actif.Checked = True, 1, 0), IIf(Obj_Coche_Publique.Checked = True, 1, 0), IIf(Obj_Coche_Highscore.Checked = True, 1, 0), Trim(LCase(Obj_Zt_TagFiltre.Text)))
                ' When the result is 0 or below, the form stays open so the user can correct the
                ' input and retry.
                If Resultat > 0 Then
                    MsgBox(CL_LANGUAGE.MSG(22015), vbInformation, CL_Variables.Evvanex)
                    Me.Close()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22016) & vbLf & CL_LANGUAGE.MSG(22010), vbExclamation, CL_Variables.Evvanex)
                End If
            Else
                ' Sends the same converted values as the update call, but without an id.
                Resultat = CL_CLOUD_SQL.INSERT_Groupe(Trim(Obj_Zt_Nom.Text), Trim(Obj_Zt_Description.Text), IIf(Obj_Coche_Actif.Checked = True, 1, 0), IIf(Obj_Coche_Publique.Checked = True, 1, 0), IIf(Obj_Coche_Highscore.Checked = True, 1, 0), Trim(LCase(Obj_Zt_TagFiltre.Text)))
                If Resultat > 0 Then
                    MsgBox(CL_LANGUAGE.MSG(22017), vbInformation, CL_Variables.Evvanex)
                    Me.Close()
                Else
                    MsgBox(CL_LANGUAGE.MSG(22018) & vbLf & CL_LANGUAGE.MSG(22010), vbExclamation, CL_Variables.Evvanex)
                End If
            End If


        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing here leaves Resultat at 0, or at the last result that did not succeed.
    ''' </summary>
    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
