''' <summary>
''' A settings form edits the session's profile, held in CL_SEANCE.PROFILS, which is shared state
''' outside the form. Two calls move values between them: _Mise_A_Jour_Formulaire copies the profile
''' into the controls, and _Mise_A_Jour_Variables copies the controls back into the profile. Every
''' load path (browse, template, default) refreshes the controls after loading. Every save path
''' (browse, template, closing) collects the controls before writing. Templates are files in a
''' "Modeles" folder under the application path, named after the template plus a suffix taken from
''' message 6402. A timer keeps dependent controls enabled or disabled.
''' </summary>
Public Class FormProfil

    Private _Moteur As CL_MOTEUR
    ''' <summary>
    ''' Creates the designer controls before storing the engine reference passed by the caller.
    ''' </summary>
    Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        _Moteur = _m
    End Sub

    ''' <summary>
    ''' Runs on every close, including through the Quitter button. Edits therefore stay in the
    ''' session's profile even if the user never saves them to a file.
    ''' </summary>
    Private Sub FormProfil_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Récupère la valeur des cases à cocher et des listes ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        CL_SEANCE.PROFILS._Mise_A_Jour_Variables(Me)
    End Sub

    ''' <summary>
    ''' Fills the controls from the current profile when the form first appears.
    ''' </summary>
    Private Sub FormProfil_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Met à jour le formulaire ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        CL_SEANCE.PROFILS._Mise_A_Jour_Formulaire(Me)
    End Sub

    Private Sub Obj_Bt_Ouvrir_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Ouvrir.Click
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Charge un fichier de profil ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        CL_SEANCE.PROFILS._Charger_Parcourir()
        ' Without this refresh, the controls would still show the values from before the file was
        ' loaded.
        CL_SEANCE.PROFILS._Mise_A_Jour_Formulaire(Me)
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Ferme ce formulaire ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        Me.Close()
    End Sub

    Private Sub Obj_Bt_Enregistrer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Enregistrer.Click
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Récupère la valeur des cases à cocher et des listes ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        CL_SEANCE.PROFILS._Mise_A_Jour_Variables(Me)
        ' Collecting the controls first makes the written file match what is on screen.
        CL_SEANCE.PROFILS._Enregistrer_Parcourir()
    End Sub

    ''' <summary>
    ''' Polls state on each tick instead of reacting to events. The correction frame is enabled only
    ''' while its checkbox is ticked, and Use is enabled only while a template is selected (-1 means
    ''' none).
    ''' </summary>
    Private Sub Obj_Mise_a_Jour_Interface_Tick(sender As System.Object, e As System.EventArgs) Handles Obj_Mise_a_Jour_Interface.Tick
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Vérifie ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        Obj_Profil_Cadre_Correction.Enabled = Obj_Profil_Reponses_Correction.Checked
        Obj_Modele_Utiliser.Enabled = (Obj_Modele_Liste.SelectedIndex > -1)
    End Sub

    Private Sub Obj_Modele_Utiliser_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Modele_Utiliser.Click
        ' Repeats the timer's check, because a click can arrive before the next tick has disabled
        ' the button.
        If Obj_Modele_Liste.SelectedIndex = -1 Then Exit Sub
        ' For example, the item "Exam" gives Chemin_Application + "Modeles\Exam" followed by the
        ' suffix.
        Dim m As String = CL_Variables.Chemin_Application + "Modeles\" + CStr(Obj_Modele_Liste.Items(Obj_Modele_Liste.SelectedIndex)) + CL_LANGUAGE.MSG(6402)
        If IO.File.Exists(m) Then
            CL_SEANCE.PROFILS._Charger_Fichier(m)
            CL_SEANCE.PROFILS._Mise_A_Jour_Formulaire(Me)
        Else
            ' The warning shows the full path that was looked for.
            MsgBox(CL_LANGUAGE.MSG(22766) + m, MsgBoxStyle.Exclamation, CL_Variables.Evvanex + " - Modèle")
        End If
    End Sub

    Private Sub Obj_Bt_Ajouter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Ajouter.Click
        '--------------------------------------------------------------------------------------------------------------------------------- 
        '--- Ajoute aux modèles ces paramètres ..
        '--------------------------------------------------------------------------------------------------------------------------------- 
        Dim t As String = CL_Variables.Evvanex + " - Créer un modèle"
        ' Captures the current controls so the new template stores what the user sees.
        CL_SEANCE.PROFILS._Mise_A_Jour_Variables(Me)
        Dim n As String = InputBox(CL_LANGUAGE.MSG(22767), t, "Mon_Modele")
        ' Underscores become "8" only for this test, so "Mon_Modele" is checked as "Mon8Modele"
        ' and passes. Other symbols or spaces are rejected.
        If CL_Outils.IsAlphaNum(Replace(n, "_", "8")) = False Then
            MsgBox(CL_LANGUAGE.MSG(22768), MsgBoxStyle.Exclamation, t)
        Else
            If IO.File.Exists(CL_Variables.Chemin_Application + "Modeles\" + n + CL_LANGUAGE.MSG(6402)) Then
                ' Any answer other than Yes, whether No or Cancel, leaves the existing template
                ' untouched.
                If MsgBox(CL_LANGUAGE.MSG(22769), MsgBoxStyle.YesNoCancel, t) <> MsgBoxResult.Yes Then Exit Sub
            End If
            CL_SEANCE.PROFILS._Enregistrer_Fichier(CL_Variables.Chemin_Application + "Modeles\" + n + CL_LANGUAGE.MSG(6402), False)
            CL_SEANCE.PROFILS._Mise_A_Jour_Formulaire(Me)
        End If
    End Sub

    Private Sub Obj_Mode_MortSubite_Chances_TextChanged(sender As System.Object, e As System.EventArgs) Handles Obj_Mode_MortSubite_Chances.TextChanged
        ' Any non-numeric text, including an emptied box, resets to "1". The reset fires this
        ' handler again, but "1" is numeric, so it stops there.
        If IsNumeric(Obj_Mode_MortSubite_Chances.Text) = False Then Obj_Mode_MortSubite_Chances.Text = "1"
    End Sub

    Private Sub Obj_Mode_MortSubite_Delais_TextChanged(sender As System.Object, e As System.EventArgs) Handles Obj_Mode_MortSubite_Delais.TextChanged
        ' Same rule with "10" as the fallback value.
        If IsNumeric(Obj_Mode_MortSubite_Delais.Text) = False Then Obj_Mode_MortSubite_Delais.Text = "10"
    End Sub

    Private Sub Obj_Bt_Nouveau_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Nouveau.Click
        ' Unlike the template paths, this name carries no Chemin_Application prefix.
        CL_SEANCE.PROFILS._Charger_Fichier("defaut.profil.xml")
        CL_SEANCE.PROFILS._Mise_A_Jour_Formulaire(Me)
    End Sub

    Private Sub FormProfil_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub
End Class
