''' <summary>
''' Creates a team, or edits an existing one, through CL_CLOUD_SQL. The parameterless constructor
''' opens it in creation mode, and the three-argument one switches to edit mode and pre-fills the
''' name and the fusion box. On Shown, the labels are set from CL_LANGUAGE, with the confirm caption
''' picked by mode. Confirm checks the trimmed name, then calls the insert or the update and stores
''' the reply in Resultat. The dialog closes by itself only when Resultat is positive, so a caller
''' reading Resultat after the window closes can treat a positive value as a save.
''' </summary>
Public Class FormCloud_AddEquipe

    ''' <summary>
    ''' Retour de l'insertion (id de la nouvelle équipe) ou de la modification ; reste 0 si la
    ''' fenêtre est fermée sans enregistrer.
    ''' </summary>
    Public Property Resultat As Integer = 0
    Private Property MODE_MODIFIER As Boolean = False
    Private Property id_equipe As Integer = 0

    ''' <summary>
    ''' Classe de création d'une équipe
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Classe de modification d'une équipe ; f est le texte affiché de la colonne Fusion ("Oui"/"Non").
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal n As String, ByVal f As String)
        InitializeComponent()
        MODE_MODIFIER = True
        id_equipe = id
        Obj_Zt_Nom.Text = n
        ' Only the exact text "Oui" checks the box. "oui" or "Non" leave it unchecked.
        Obj_Coche_Fusion.Checked = (f = "Oui")
        Me.Text = "EvvaNex - Modifier l'équipe (#" & id & ")"
    End Sub

    Private Sub FormCloud_AddEquipe_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Eti_Nom.Text = CL_LANGUAGE.MSG(22030) & " :"
        Obj_Bt_Confirmer.Text = CL_LANGUAGE.MSG(IIf(MODE_MODIFIER, 22022, 22023))
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Confirmer.Click
        Try
            Obj_Erreur.Clear()
            ' Obj_Erreur.Clear runs first, so an earlier error icon disappears. A name that is
            ' blank after trimming never reaches the server.
            If Trim(Obj_Zt_Nom.Text) = "" Then
                Obj_Erreur.SetError(Obj_Zt_Nom, CL_LANGUAGE.MSG(22014))
                Exit Sub
            End If

            If MODE_MODIFIER Then
                Resultat = CL_CLOUD_SQL._UPDATE_Equipe(id_equipe, Trim(Obj_Zt_Nom.Text), Obj_Coche_Fusion.Checked)
            Else
                ' -99 : réponse illisible du serveur.
                Resultat = CL_CLOUD_SQL._INSERT_Equipe(Trim(Obj_Zt_Nom.Text), Obj_Coche_Fusion.Checked)
            End If

            ' Only a result above zero counts as a save. Zero or a negative value such as -99
            ' shows the failure and keeps the dialog open with the typed values for another try.
            If Resultat > 0 Then
                MsgBox(IIf(MODE_MODIFIER, "L'équipe a été modifiée.", "L'équipe a été créée."), vbInformation, CL_Variables.Evvanex)
                Me.Close()
            Else
                MsgBox(IIf(MODE_MODIFIER, "L'équipe n'a pas été modifiée.", "L'équipe n'a pas été créée.") & vbLf & CL_LANGUAGE.MSG(22010), vbExclamation, CL_Variables.Evvanex)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            ' New StackFrame().GetMethod().Name puts this handler's own name in the log line.
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
