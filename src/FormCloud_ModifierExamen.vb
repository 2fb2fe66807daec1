''' <summary>
''' Edits an existing exam record: the constructor loads it by id, the Shown handler fills the
''' half-hour lists and copies the record into the controls, and each change handler paints its
''' control pink when the user changed it. Saving reads those pink backgrounds back, so every
''' unmarked field is sent as "-1" and only edited values reach CL_CLOUD_SQL.UPDATE_Examen.
''' Validation and the duration label share the error provider Obj_Erreur, and its markers decide
''' whether the update is sent. The date and hour handlers are attached only after loading, so
''' filling the form does not recompute the duration.
''' </summary>
Public Class FormCloud_ModifierExamen

    Private Const ERR_Plage_Incorrecte As String = "Il y a une erreur dans les horaires."
    Private Const ERR_Titre As String = "Vous devez entrer un titre à votre examen."
    Private Const ERR_Point As String = "La valeur minimale est de 1 points."

    ''' <summary>
    ''' Record loaded by the constructor; in modification mode Shown copies its fields into the
    ''' controls, otherwise it stays a new empty record.
    ''' </summary>
    Private DONNEES_EXAMEN_SELECT As CL_CLOUD.TABLE_EXAMENS

    ''' <summary>
    ''' Read by Shown to decide whether the controls are filled from DONNEES_EXAMEN_SELECT.
    ''' </summary>
    Private modification As Boolean = False
    ''' <summary>
    ''' Change marker: Detecte_Modifications paints this colour and Modification_Examen compares
    ''' each control's BackColor with it, so no control may start with this colour or it would be
    ''' sent as edited.
    ''' </summary>
    Private cModif As Color = System.Drawing.Color.Pink
    Public Sub New(Optional _modif As Boolean = False, Optional _id As Integer = -1)
        InitializeComponent()

        'Si c'est une modification.
        modification = _modif

        ' -1 is the default meaning no record to load, which leaves an empty TABLE_EXAMENS.
        If _id <> -1 Then
            DONNEES_EXAMEN_SELECT = CL_CLOUD_SQL.SELECT_Examen(_id)
        Else
            DONNEES_EXAMEN_SELECT = New CL_CLOUD.TABLE_EXAMENS
        End If
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

    Private Sub Obj_Bt_Parcourir_Questionnaire_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Parcourir_Questionnaire.Click

        ' Opens the picker modally; its id is read only after ShowDialog returns.
        Dim formulaire As New FormCloud_AssocierQuestionnaires(-1, CL_CLOUD_SQL.ENUM_SELECT_Liste_Questionnaire.Examen, "")
        formulaire.ShowDialog()

        ' An id above zero means a row was picked; Str puts a leading space before positive
        ' numbers, which Trim removes at save, so 5 is sent as "5".
        If formulaire.id > 0 Then
            Me.Obj_Eti_Questionnaire.Text = Str(formulaire.id)
            Me.Detecte_Modifications(12)
        End If
        ' Disposed only after its id has been read.
        formulaire.Dispose()

    End Sub

    Private Sub Obj_Bt_Parcourir_Groupe_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Parcourir_Groupe.Click
        ' Same flow as the questionnaire picker, marking control 13.
        Dim formulaire As New FormCloud_AssocierGroupes(-1, CL_CLOUD_SQL.ENUM_SELECT_Liste_Groupe.Examen, "")
        formulaire.ShowDialog()

        If formulaire.id > 0 Then
            Me.Obj_Eti_Groupe.Text = Str(formulaire.id)
            Me.Detecte_Modifications(13)
        End If
        formulaire.Dispose()
    End Sub

    Private Sub FormCloud_ModifierExamen_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Initialisation_Listes_Plages_Horaires()

        ' Only in modification mode are the controls filled; setting them here does not mark them,
        ' because the change handlers ignore controls without focus.
        If Me.modification = True Then
            With Me.DONNEES_EXAMEN_SELECT
                Me.Obj_Zt_Index.Text = Str(.Id)

                Me.Obj_Zt_Titre_Examen.Text = .Titre
                Me.Obj_Coche_Actif.Checked = .Actif
                Me.Obj_Text_Point.Text = .Points
                Me.Obj_Text_XP.Text = .Xp
                Me.Obj_Text_Duree.Text = .Duree
                ' The duration checkbox is ticked when the stored duration is positive.
                Me.Obj_Coche_Duree.Checked = (.Duree > 0)

                ' Parser la date.
                Dim tmp_date_Debut As DateTime = .Date_Debut

                ' Builds "HH:mm" to match the list items, padding the hour and rounding minutes
                ' down to the half hour: 9:45 gives "09:30", 14:10 gives "14:00".
                Dim tmp_Heure_Debut As String = ""
                If tmp_date_Debut.Hour < 10 Then
                    tmp_Heure_Debut = tmp_Heure_Debut & "0"
                End If
                tmp_Heure_Debut = tmp_Heure_Debut & tmp_date_Debut.Hour & ":"

                If tmp_date_Debut.Minute < 30 Then
                    tmp_Heure_Debut = tmp_Heure_Debut & "00"
                Else
                    tmp_Heure_Debut = tmp_Heure_Debut & "30"
                End If

                Me.Obj_Liste_Date_Debut.Value = tmp_date_Debut
                Me.Obj_Liste_Heure_Debut.Text = tmp_Heure_Debut

                ' Same rounding for the end time, so the Text assignment matches an existing item.
                Dim tmp_date_Fin As DateTime = .Date_Fin

                Dim tmp_Heure_Fin As String = ""
                If tmp_date_Fin.Hour < 10 Then
                    tmp_Heure_Fin = tmp_Heure_Fin & "0"
                End If
                tmp_Heure_Fin = tmp_Heure_Fin & tmp_date_Fin.Hour & ":"

                If tmp_date_Fin.Minute < 30 Then
                    tmp_Heure_Fin = tmp_Heure_Fin & "00"
                Else
                    tmp_Heure_Fin = tmp_Heure_Fin & "30"
                End If

                Me.Obj_Liste_Date_Fin.Value = tmp_date_Fin
                Me.Obj_Liste_Heure_Fin.Text = tmp_Heure_Fin

                Me.Obj_Coche_StrictPlage.Checked = .Strict_Plage
                Me.Obj_Zt_Tag.Text = .Tag

                ' AJoute vers la liste.
                Me.Obj_Eti_Questionnaire.Text = .Titre_Questionnaire & " (" & .Id_Questionnaire & ")"
                Me.Obj_Eti_Groupe.Text = .Nom_Groupe & " (" & .Id_Groupe & ")"
            End With

            'Lance une vérification.
            Me.Calcul_Disponibilité_Examen(Nothing, Nothing)
        End If

        ' Lance les ananlyses des plages horaires.
        AddHandler Me.Obj_Liste_Date_Debut.ValueChanged, AddressOf Me.Calcul_Disponibilité_Examen
        ' Attached after the record is loaded, so only later date or hour edits recompute the
        ' duration label.
        AddHandler Me.Obj_Liste_Date_Fin.ValueChanged, AddressOf Me.Calcul_Disponibilité_Examen
        AddHandler Me.Obj_Liste_Heure_Debut.SelectedIndexChanged, AddressOf Me.Calcul_Disponibilité_Examen
        AddHandler Me.Obj_Liste_Heure_Fin.SelectedIndexChanged, AddressOf Me.Calcul_Disponibilité_Examen

    End Sub

    ''' <summary>
    ''' Vérification des saisies avant écriture en base de donnée.
    ''' </summary>
    ''' <returns>
    ''' TRUE = Erreur
    ''' FALSE = 0K
    ''' </returns>
    Private Function Verification() As Boolean
        ' Every check runs even after a failure, so all faulty fields are marked at once.
        Dim erreur As Boolean = False

        ' Titre
        If Trim(Me.Obj_Zt_Titre_Examen.Text) = "" Then
            erreur = True
            Me.Obj_Erreur.SetError(Me.Obj_Zt_Titre_Examen, ERR_Titre)
        End If

        ' Points.
        If IsNumeric(Me.Obj_Text_Point.Text) = True AndAlso CInt(Me.Obj_Text_Point.Text) > 0 Then
            ' OK.
        Else
            ' AndAlso keeps CInt from running on non-numeric text; "", "abc", "0" and "-3" all end
            ' here.
            erreur = True
            Me.Obj_Erreur.SetError(Me.Obj_Text_Point, ERR_Point)
        End If

        ' XP
        If IsNumeric(Me.Obj_Text_XP.Text) = True AndAlso CInt(Me.Obj_Text_XP.Text) > 0 Then
            ' OK.
        Else
            ' XP follows the same rule and message as points.
            erreur = True
            Me.Obj_Erreur.SetError(Me.Obj_Text_XP, ERR_Point)
        End If

        ' Plage horaire : marquée par le calcul de la durée.
        Me.Calcul_Disponibilité_Examen(Nothing, Nothing)
        ' The range result is read from the marker Calcul_Disponibilité_Examen sets, which works
        ' because Modification_Examen clears all markers before calling this.
        If Me.Obj_Erreur.GetError(Me.Obj_Text_Calcul_Duree) <> "" Then erreur = True

        Return erreur
    End Function

    Private Sub Initialisation_Listes_Plages_Horaires()
        ' Both lists receive the same items.
        Dim liste As ComboBox() = {Me.Obj_Liste_Heure_Debut, Me.Obj_Liste_Heure_Fin}

        For Each l In liste
            l.Items.Clear()
            ' Steps 30 minutes from midnight until the day rolls over, adding 48 items "00:00" to
            ' "23:30"; Mid keeps the first five characters of the "hh:mm:ss" time.
            Dim d As DateTime = "01/01/2022 00:00"

            While d.Day <> 2
                l.Items.Add(Mid(d.TimeOfDay.ToString, 1, 5))
                d = d.AddMinutes(30)
            End While

        Next

        ' Index 16 is 16 × 30 = 480 minutes, "08:00"; index 17 is "08:30".
        Me.Obj_Liste_Heure_Debut.SelectedIndex = 16
        Me.Obj_Liste_Heure_Fin.SelectedIndex = 17
    End Sub

    Private Sub Calcul_Disponibilité_Examen(sender As Object, e As EventArgs)
        Dim tmp_Dispo As String = ""

        Try
            ' The date part and the chosen hour are joined as text and converted back to DateTime;
            ' text that does not convert throws, and the empty Catch leaves the label blank.
            Dim debut As DateTime = Me.Obj_Liste_Date_Debut.Value.Date & " " & Me.Obj_Liste_Heure_Debut.Text
            Dim fin As DateTime = Me.Obj_Liste_Date_Fin.Value.Date & " " & Me.Obj_Liste_Heure_Fin.Text

            ' For 08:00 to 09:30 the same day, t is 1 hour 30 minutes and the label reads "1 heure
            ' 30 minutes"; two days apart at the same hour gives "2 jours".
            Dim t As TimeSpan = fin.Subtract(debut)

            ' Only positive parts are written, so a negative span leaves the label empty.
            If t.Days > 0 Then
                tmp_Dispo = tmp_Dispo & t.Days & " jour" & IIf(t.Days = 1, "", "s")
            End If

            If t.Hours > 0 Then
                tmp_Dispo = tmp_Dispo & IIf(tmp_Dispo <> "", " ", "") & t.Hours & " heure" & IIf(t.Hours = 1, "", "s")
            End If

            If t.Minutes > 0 Then
                tmp_Dispo = tmp_Dispo & IIf(tmp_Dispo <> "", " ", "") & t.Minutes & " minute" & IIf(t.Minutes = 1, "", "s")
            End If

            ' A zero or negative range flags all three controls. These errors stay shown until
            ' Obj_Erreur.Clear runs when saving, and Verification marks them again.
            If t.TotalMinutes <= 0 Then
                Me.Obj_Erreur.SetError(Me.Obj_Liste_Heure_Debut, ERR_Plage_Incorrecte)
                Me.Obj_Erreur.SetError(Me.Obj_Liste_Heure_Fin, ERR_Plage_Incorrecte)
                Me.Obj_Erreur.SetError(Me.Obj_Text_Calcul_Duree, ERR_Plage_Incorrecte)
            End If

        Catch ex As Exception

        End Try

        ' Runs even after an exception, clearing the previous text.
        Me.Obj_Text_Calcul_Duree.Text = tmp_Dispo
    End Sub

    Private Sub Obj_Coche_Duree_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Duree.CheckedChanged
        ' Ticking enables the box and proposes 60; unticking empties it.
        Me.Obj_Text_Duree.Enabled = Me.Obj_Coche_Duree.Checked

        If Me.Obj_Coche_Duree.Checked = False Then
            Me.Obj_Text_Duree.Text = ""
        Else
            Me.Obj_Text_Duree.Text = "60"
        End If

        ' Détecte la modification.
        If Not CType(sender, CheckBox).Focused Then Exit Sub
        ' The Focused test skips changes made by code, such as Shown setting Checked.
        Me.Detecte_Modifications(4)
    End Sub

    Private Sub FormCloud_ModifierExamen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Obj_Zt_Titre_Examen_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Titre_Examen.TextChanged
        ' Same guard as the other handlers: only a focused control counts as a user edit.
        If Not CType(sender, TextBox).Focused Then Exit Sub
        Me.Detecte_Modifications(0)
    End Sub

    Private Sub Obj_Coche_Actif_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Actif.CheckedChanged
        If Not CType(sender, CheckBox).Focused Then Exit Sub
        Me.Detecte_Modifications(1)
    End Sub

    Private Sub Obj_Text_Point_TextChanged(sender As Object, e As EventArgs) Handles Obj_Text_Point.TextChanged
        If Not CType(sender, TextBox).Focused Then Exit Sub
        Me.Detecte_Modifications(2)
    End Sub

    Private Sub Obj_Text_XP_TextChanged(sender As Object, e As EventArgs) Handles Obj_Text_XP.TextChanged
        If Not CType(sender, TextBox).Focused Then Exit Sub
        Me.Detecte_Modifications(3)
    End Sub

    Private Sub Obj_Text_Duree_TextChanged(sender As Object, e As EventArgs) Handles Obj_Text_Duree.TextChanged
        If Not CType(sender, TextBox).Focused Then Exit Sub
        Me.Detecte_Modifications(5)
    End Sub

    Private Sub Obj_Liste_Date_Debut_ValueChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Date_Debut.ValueChanged
        ' Date pickers use the same focus rule as the text boxes.
        If Me.Obj_Liste_Date_Debut.Focused = False Then Exit Sub
        Me.Detecte_Modifications(6)
    End Sub

    Private Sub Obj_Liste_Date_Fin_ValueChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Date_Fin.ValueChanged
        If Me.Obj_Liste_Date_Fin.Focused = False Then Exit Sub
        Me.Detecte_Modifications(7)
    End Sub

    Private Sub Obj_Liste_Heure_Debut_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Heure_Debut.SelectedIndexChanged
        If Me.Obj_Liste_Heure_Debut.Focused = False Then Exit Sub
        Me.Detecte_Modifications(8)
    End Sub

    Private Sub Obj_Liste_Heure_Fin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Heure_Fin.SelectedIndexChanged
        If Me.Obj_Liste_Heure_Fin.Focused = False Then Exit Sub
        Me.Detecte_Modifications(9)
    End Sub

    Private Sub Obj_Coche_StrictPlage_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_StrictPlage.CheckedChanged
        If Not CType(sender, CheckBox).Focused Then Exit Sub
        Me.Detecte_Modifications(10)
    End Sub

    Private Sub Obj_Zt_Tag_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Tag.TextChanged
        If Not CType(sender, TextBox).Focused Then Exit Sub
        Me.Detecte_Modifications(11)
    End Sub

    Private Sub Detecte_Modifications(obj As Integer)
        ' Numbers 0 to 13 each map to one control, matching the fields read in
        ' Modification_Examen; nothing in this form restores a control's colour once marked.
        Select Case obj
            Case 0
                Me.Obj_Zt_Titre_Examen.BackColor = cModif
            Case 1
                Me.Obj_Coche_Actif.BackColor = cModif
            Case 2
                Me.Obj_Text_Point.BackColor = cModif
            Case 3
                Me.Obj_Text_XP.BackColor = cModif
            Case 4
                Me.Obj_Coche_Duree.BackColor = cModif
            Case 5
                Me.Obj_Text_Duree.BackColor = cModif
            Case 6
                Me.Obj_Liste_Date_Debut.BackColor = cModif
            Case 7
                Me.Obj_Liste_Date_Fin.BackColor = cModif
            Case 8
                Me.Obj_Liste_Heure_Debut.BackColor = cModif
            Case 9
                Me.Obj_Liste_Heure_Fin.BackColor = cModif
            Case 10
                Me.Obj_Coche_StrictPlage.BackColor = cModif
            Case 11
                Me.Obj_Zt_Tag.BackColor = cModif
            Case 12
                Me.Obj_Eti_Questionnaire.BackColor = cModif
            Case 13
                Me.Obj_Eti_Groupe.BackColor = cModif
        End Select
    End Sub

    Private Sub Modification_Examen()
        ' Efface les erreurs.
        Me.Obj_Erreur.Clear()
        ' Nothing is sent while a field is marked.
        If Me.Verification() Then Exit Sub

        ' The index holds Str(.Id) with its leading space, which CInt accepts.
        Dim id As Integer = CInt(Me.Obj_Zt_Index.Text)

        Try
            With Me
                ' "-1" stands for an unchanged field throughout this block.
                Dim titre As String = IIf(.Obj_Zt_Titre_Examen.BackColor = Me.cModif, Trim(.Obj_Zt_Titre_Examen.Text), "-1")
                Dim actif As String = IIf(.Obj_Coche_Actif.BackColor = Me.cModif, IIf(.Obj_Coche_Actif.Checked, 1, 0), "-1")
                Dim point As String = IIf(.Obj_Text_Point.BackColor = Me.cModif, Trim(.Obj_Text_Point.Text), "-1")
                Dim xp As String = IIf(.Obj_Text_XP.BackColor = Me.cModif, Trim(.Obj_Text_XP.Text), "-1")
                Dim duree As String = IIf(.Obj_Coche_Duree.BackColor = Me.cModif, IIf(.Obj_Coche_Duree.Checked, 1, 0), "-1")
                ' Toggling the checkbox or editing the box sends the box text: ticking yields "1"
                ' above, then the text "60" replaces it here.
                duree = IIf(.Obj_Text_Duree.BackColor = Me.cModif Or duree <> "-1", Trim(.Obj_Text_Duree.Text), "-1")

                Dim date_Debut As String = IIf(.Obj_Liste_Date_Debut.BackColor = Me.cModif, Trim(.Obj_Liste_Date_Debut.Value.ToString), "-1")
                Dim date_Fin As String = IIf(.Obj_Liste_Date_Fin.BackColor = Me.cModif, Trim(.Obj_Liste_Date_Fin.Value.ToString), "-1")
                Dim heure_Debut As String = IIf(.Obj_Liste_Heure_Debut.BackColor = Me.cModif, Trim(.Obj_Liste_Heure_Debut.Text), "-1")
                Dim heure_Fin As String = IIf(.Obj_Liste_Heure_Fin.BackColor = Me.cModif, Trim(.Obj_Liste_Heure_Fin.Text), "-1")

                Dim strictPlage As String = IIf(.Obj_Coche_StrictPlage.BackColor = Me.cModif, IIf(.Obj_Coche_StrictPlage.Checked, 1, 0), "-1")

                Dim tag As String = IIf(.Obj_Zt_Tag.BackColor = Me.cModif, Trim(.Obj_Zt_Tag.Text), "-1")
                Dim questionnaire As String = IIf(.Obj_Eti_Questionnaire.BackColor = Me.cModif, Trim(.Obj_Eti_Questionnaire.Text), "-1")
                Dim groupe As String = IIf(.Obj_Eti_Groupe.BackColor = Me.cModif, Trim(.Obj_Eti_Groupe.Text), "-1")

                ' An unticked duration is always sent as "0".
                If Me.Obj_Coche_Duree.Checked = False Then
                    duree = "0"
                End If

                ' If every field is still "-1", only a warning is shown and nothing is sent.
                If titre = "-1" And actif = "-1" And point = "-1" And xp = "-1" And
                    duree = "-1" And date_Debut = "-1" And date_Fin = "-1" And heure_Debut = "-1" And heure_Fin = "-1" And
                    strictPlage = "-1" And tag = "-1" And questionnaire = "-1" And groupe = "-1" Then
                    MsgBox("Vous devez modifier au moins une données de l'examen.", vbOKOnly + vbExclamation, CL_Variables.Evvanex)
                Else

                    Dim tmp_D1, tmp_H1, tmp_D2, tmp_H2 As String

                    tmp_D1 = Me.Obj_Liste_Date_Debut.Value.ToString
                    tmp_H1 = Me.Obj_Liste_Heure_Debut.Text

                    tmp_D2 = Me.Obj_Liste_Date_Fin.Value.ToString
                    tmp_H2 = Me.Obj_Liste_Heure_Fin.Text

                    ' The start is sent if either its date or its hour changed, combining both
                    ' controls; the Mid positions expect Value.ToString to begin "dd/MM/yyyy" and
                    ' produce "yyyy-MM-dd HH:mm:00".
                    Dim d_Debut As String = IIf(date_Debut = "-1" And heure_Debut = "-1", "-1", Mid(tmp_D1, 7, 4) & "-" & Mid(tmp_D1, 4, 2) & "-" & Mid(tmp_D1, 1, 2) & " " & tmp_H1 & ":00")
                    Dim d_Fin As String = IIf(date_Fin = "-1" And heure_Fin = "-1", "-1", Mid(tmp_D2, 7, 4) & "-" & Mid(tmp_D2, 4, 2) & "-" & Mid(tmp_D2, 1, 2) & " " & tmp_H2 & ":00")

                    Dim reponse As CL_CLOUD_SQL.CL_REPONSE_SQL = CL_CLOUD_SQL.UPDATE_Examen(id, titre, questionnaire, groupe, xp, point, duree, d_Debut, d_Fin, strictPlage, tag, actif)

                    ' Only result 1 closes the form; results other than 1 or 0 show nothing.
                    If reponse.resultat = 1 Then
                        MsgBox("L'examen a bien été mis à jour.", vbOKOnly + vbInformation, CL_Variables.Evvanex)
                        Me.Close()
                    ElseIf reponse.resultat = 0 Then
                        MsgBox("L'examen n'a pas pu être mis à jour." & vbLf & "Peut-être qu'aucune modification n'a été détectée.", vbOKOnly + vbInformation, CL_Variables.Evvanex)
                    End If
                End If
            End With
        Catch ex As Exception
            ' The error is shown and logged with the current method's name taken from a
            ' StackFrame.
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod.Name & " ] - " & ex.Message, "")
        End Try
    End Sub

    Private Sub Obj_Bt_Enregistrer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Enregistrer.Click
        ' Saving goes through Modification_Examen, which clears, validates and then sends.
        Me.Modification_Examen()
    End Sub
End Class
