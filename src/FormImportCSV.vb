''' <summary>
''' Assistant d'import CSV en 4 étapes : 1 fichier (retouches par double-clic), 2 champs utilisés,
''' 3 colonne de chaque champ, 4 vérification puis génération par l'implémentation IMPORT.
''' </summary>
Public Class FormImportCSV
    ''' <summary>
    ''' The constructor reads this value to pick which _IIMPORTCSV implementation runs the wizard.
    ''' </summary>
    Public Enum ENUM_IMPORTCSV
        Questionnaires
        Participants
    End Enum

    Dim MOTEUR As CL_MOTEUR
    ''' <summary>
    ''' Import implementation that supplies every text shown, saves the settings and field
    ''' assignments, builds the sorted rows and generates the result.
    ''' </summary>
    Dim IMPORT As _IIMPORTCSV
    ''' <summary>
    ''' Current step, from 1 to 4. It is changed only by Afficher_Etape.
    ''' </summary>
    Dim Etape As Integer = 1
    ''' <summary>Une liste par champ coché, dans l'ordre de Obj_Liste_Champs_Possible.CheckedItems.</summary>
    Public OBJ_Zt_Champs As New List(Of ComboBox)

    ''' <summary>
    ''' Only the two enum values set IMPORT. Any other value leaves it Nothing, and the Load handler
    ''' then fails on its first use.
    ''' </summary>
    Public Sub New(ByVal type As ENUM_IMPORTCSV, ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
        Select Case type
            Case ENUM_IMPORTCSV.Questionnaires : IMPORT = New CL_ImportCSV_Questionnaire(Me, MOTEUR)
            Case ENUM_IMPORTCSV.Participants : IMPORT = New CL_ImportCSV_Utilisateurs(Me, MOTEUR)
        End Select
    End Sub

    Private Sub FormImportCSV_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = IMPORT.MESS_Titre_ImportCSV
        Obj_Bt_Etape4_Suivant.Text = IMPORT.MESS_Bouton_Generer
        ' The encoding list starts on its first entry. Its text is passed to Import_CSV when a
        ' file is loaded.
        Obj_Zt_Codage.SelectedIndex = 0
        IMPORT.Initialisation_Configuration_Colonnes()
        Afficher_Etape(1)
    End Sub

    Private Sub Afficher_Etape(ByVal n As Integer)
        Etape = n
        ' Choose uses a 1-based index, so n = 3 gives MESS_Etape3. A value outside 1 to 4 gives
        ' Nothing.
        Obj_Titre.Text = Choose(n, IMPORT.MESS_Etape1, IMPORT.MESS_Etape2, IMPORT.MESS_Etape3, IMPORT.MESS_Etape4)
        Obj_Etape1.Visible = n = 1
        ' The raw data list is visible at steps 1 and 3, so the "#k" column headers are in view
        ' while fields are assigned.
        Obj_Liste_Donnees_Attribution.Visible = n = 1 Or n = 3
        Obj_Liste_Champs_Possible.Visible = n = 2
        Obj_Etape3.Visible = n = 3
        Obj_Liste_Donnees_Triees.Visible = n = 4
        Obj_Coche_Selection.Visible = n = 4
        Obj_Eti_Selection.Visible = n = 4
        ' The Back button is disabled at step 1. At step 4, Next is replaced by the generate
        ' button.
        Obj_Bt_Precedent.Enabled = n > 1
        Obj_Bt_Suivant.Visible = n < 4
        Obj_Bt_Etape4_Suivant.Visible = n = 4
        Afficher_Selection()
    End Sub

    Private Sub Afficher_Selection()
        Obj_Eti_Selection.Text = IMPORT.MESS_Selection & "    " & IMPORT.MESS_Element_Selection
    End Sub

    Private Sub Obj_Bt_Charger_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Charger.Click
        Using D As New OpenFileDialog With {.Filter = "CSV (*.csv)|*.csv|*.*|*.*"}
            ' Cancelling the dialog keeps the rows already loaded.
            If D.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            IMPORT.Vider_Liste_Elements()
            Dim Lignes As List(Of ListViewItem) = MOTEUR.SEANCE.GROUPE.Import_CSV(D.FileName, Obj_Zt_Codage.Text)
            With Obj_Liste_Donnees_Attribution
                .Items.Clear()
                .Columns.Clear()
                ' Une colonne "#k" par champ : SubItems(k) est le champ k de la ligne.
                For i As Integer = 0 To Lignes.Select(Function(l) l.SubItems.Count).DefaultIfEmpty(0).Max - 1
                    .Columns.Add("#" & i, 90)
                Next
                .Items.AddRange(Lignes.ToArray)
            End With
        End Using
    End Sub

    Private Sub Obj_Liste_Donnees_Attribution_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Obj_Liste_Donnees_Attribution.MouseDoubleClick
        Dim H As ListViewHitTestInfo = Obj_Liste_Donnees_Attribution.HitTest(e.Location)
        ' A double-click outside any subitem does nothing.
        If H.SubItem Is Nothing Then Exit Sub
        Dim V As String = InputBox(IMPORT.MESS_Titre_ImportCSV, CL_Variables.Evvanex, H.SubItem.Text)
        ' InputBox returns "" on Cancel, so an empty answer leaves the cell as it was. A cell
        ' cannot be blanked this way.
        If V <> "" Then H.SubItem.Text = V
    End Sub

    ''' <summary>Étape 3 : une étiquette et une liste "#0".."#n" par champ coché, prises dans l'ordre des colonnes.</summary>
    Private Sub Construire_Champs()
        ' The panel and the list are rebuilt on every move from step 2 to step 3, and the previous
        ' combo boxes are dropped.
        Obj_Etape3.Controls.Clear()
        OBJ_Zt_Champs.Clear()
        Dim nb As Integer = Obj_Liste_Donnees_Attribution.Columns.Count
        For Each C As ListViewItem In Obj_Liste_Champs_Possible.CheckedItems
            ' Name and Tag are copied from the checked item, so the implementation can tell which
            ' field each combo box stands for.
            Dim Z As New ComboBox With {.Name = C.Name, .Tag = C.Tag, .Width = 150, .DropDownStyle = ComboBoxStyle.DropDownList}
            Z.Items.Add("")
            For i As Integer = 0 To nb - 1
                Z.Items.Add("#" & i)
            Next
            ' Index 0 is the blank entry. The k-th field, counted from 0, gets "#k" while k < nb
            ' and blank after that. With 2 columns and 3 fields, this gives #0, #1 and blank.
            Z.SelectedIndex = IIf(OBJ_Zt_Champs.Count < nb, OBJ_Zt_Champs.Count + 1, 0)
            Obj_Etape3.Controls.Add(New Label With {.Text = C.Text & " :", .Width = 110, .TextAlign = ContentAlignment.MiddleRight})
            Obj_Etape3.Controls.Add(Z)
            ' The flow break puts each label and combo box pair on its own row.
            Obj_Etape3.SetFlowBreak(Z, True)
            OBJ_Zt_Champs.Add(Z)
        Next
    End Sub

    Private Sub Obj_Bt_Suivant_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Suivant.Click
        Select Case Etape
            Case 1
                ' Step 1 cannot be left until a file has produced rows.
                If Obj_Liste_Donnees_Attribution.Items.Count = 0 Then MsgBox(IMPORT.MESS_Aucun_Resultat, MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
            Case 2
                ' The order matters. The settings are saved, the combo boxes are built, and only
                ' then are attributions loaded into the combo boxes that now exist.
                IMPORT.Enregistrer_Parametres()
                Construire_Champs()
                IMPORT.Charger_Attributions()
            Case 3
                ' The assignments are saved before processing, which fills the sorted list. If
                ' that list is empty, the wizard stays on step 3.
                IMPORT.Enregistrer_Attributions()
                IMPORT.Traitement_Donnees()
                If Obj_Liste_Donnees_Triees.Items.Count = 0 Then MsgBox(IMPORT.MESS_Aucun_Resultat, MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        End Select
        ' This is reached only when no check above exited.
        Afficher_Etape(Etape + 1)
    End Sub

    Private Sub Obj_Bt_Precedent_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Precedent.Click
        ' Going back does no checks. Moving forward again from step 2 rebuilds the combo boxes.
        Afficher_Etape(Etape - 1)
    End Sub

    Private Sub Obj_Coche_Selection_Click(sender As Object, e As System.EventArgs) Handles Obj_Coche_Selection.Click
        ' Each item change fires ItemChecked, so the selection label refreshes once per row.
        For Each L As ListViewItem In Obj_Liste_Donnees_Triees.Items
            L.Checked = Obj_Coche_Selection.Checked
        Next
    End Sub

    Private Sub Obj_Liste_Donnees_Triees_Changement(sender As Object, e As System.EventArgs) Handles Obj_Liste_Donnees_Triees.ItemChecked, Obj_Liste_Donnees_Triees.SelectedIndexChanged
        Afficher_Selection()
    End Sub

    Private Sub Obj_Bt_Etape4_Suivant_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Etape4_Suivant.Click
        ' The form closes with OK only when Generer returns True. Otherwise it stays on step 4.
        If IMPORT.Generer(Obj_Liste_Donnees_Triees) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
