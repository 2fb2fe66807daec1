''' <summary>
''' Outils communs aux imports CSV. Les choix de l'utilisateur sont gardés dans la section
''' [IMPORT_CSV_&lt;TYPE&gt;] : CHAMPS (codes cochés, "CA,Q,RAT") et ATTRIBUTIONS ("CA=0;Q=1;BR=").
''' </summary>
Public Module CL_ImportCSV_Fct

    Private Function Section(ByVal type As FormImportCSV.ENUM_IMPORTCSV) As String
        ' The enum member name is upper-cased, so a member named Abc maps to section
        ' IMPORT_CSV_ABC.
        Return "IMPORT_CSV_" & type.ToString.ToUpper
    End Function

    Public Function GROUPE(ByVal liste As ListView, ByVal nom As String) As ListViewGroup
        Return liste.Groups(nom)
    End Function

    ''' <summary>Tag = "titre|*|largeur|*|libellé|*|description" (titre et largeur de la colonne du résultat).</summary>
    Public Function NouvelleColonne(ByVal code As String, ByVal titre As String, ByVal largeur As Integer, ByVal libelle As String, ByVal description As String,
                                    Optional ByVal coche As Boolean = False, Optional ByVal groupe As ListViewGroup = Nothing, Optional ByVal couleur As Color = Nothing) As ListViewItem
        Dim C As New ListViewItem(titre)
        With C
            .Name = code
            ' Packs four values into Tag with the same "|*|" separator, for example
            ' "Question|*|200|*|label|*|text" for a 200-wide column.
            .Tag = titre & "|*|" & largeur & "|*|" & libelle & "|*|" & description
            .SubItems.Add(code)
            .SubItems.Add(description)
            .ToolTipText = libelle & " : " & description
            .Group = groupe
            .Checked = coche
            ' An omitted colour arrives as an empty Color, so the default background is kept.
            If Not couleur.IsEmpty Then .BackColor = couleur
        End With
        Return C
    End Function

    Public Sub Coche_Colonnes_Selectionnees(ByVal F As FormImportCSV, ByVal champs As String)
        Dim codes As List(Of String) = Split(champs, ",").Select(Function(c) Trim(c)).ToList
        For Each C As ListViewItem In F.Obj_Liste_Champs_Possible.Items
            ' Codes are trimmed and compared exactly, so "CA, Q" checks the CA and Q items and
            ' unchecks all the others.
            C.Checked = codes.Contains(C.Name)
        Next
    End Sub

    Public Sub FCT_Charger_Parametres(ByVal F As FormImportCSV, ByVal type As FormImportCSV.ENUM_IMPORTCSV, ByRef champs As String)
        Dim V As String = CL_INI.LIRE(Section(type), "CHAMPS")
        ' When nothing is stored, LIRE returns "", and the caller's default list in champs is left
        ' as it was.
        If V <> "" Then champs = V
    End Sub

    Public Sub FCT_Enregistrer_Parametres(ByVal F As FormImportCSV, ByVal type As FormImportCSV.ENUM_IMPORTCSV)
        ' Saves the names of the checked items in CheckedItems order, joined with ",".
        CL_INI.ECRIRE(Section(type), "CHAMPS", String.Join(",", F.Obj_Liste_Champs_Possible.CheckedItems.Cast(Of ListViewItem).Select(Function(c) c.Name)))
    End Sub

    Public Sub FCT_Enregistrer_Attributions(ByVal F As FormImportCSV, ByVal type As FormImportCSV.ENUM_IMPORTCSV)
        ' Each combo gives Name=Text with "#" removed, so a combo Q showing "#1" is saved as
        ' "Q=1", and an empty one as "BR=".
        CL_INI.ECRIRE(Section(type), "ATTRIBUTIONS", String.Join(";", F.OBJ_Zt_Champs.Select(Function(z) z.Name & "=" & Replace(z.Text, "#", ""))))
    End Sub

    ''' <summary>Une colonne enregistrée au-delà des colonnes du fichier laisse le champ non attribué.</summary>
    Public Sub FCT_Charger_Attributions(ByVal F As FormImportCSV, ByVal type As FormImportCSV.ENUM_IMPORTCSV)
        For Each A As String In Split(CL_INI.LIRE(Section(type), "ATTRIBUTIONS"), ";")
            Dim P() As String = Split(A, "=")
            ' Pieces without exactly one "=" are skipped, which includes the single empty piece
            ' produced by an empty stored value.
            If P.Length <> 2 Then Continue For
            For Each Z As ComboBox In F.OBJ_Zt_Champs
                ' Looks for "#" plus the saved text. When it is not found, IndexOf returns -1 and
                ' Math.Max selects item 0, so "BR=" and out-of-range columns fall back to the
                ' first entry.
                If Z.Name = P(0) Then Z.SelectedIndex = Math.Max(0, Z.Items.IndexOf("#" & Trim(P(1))))
            Next
        Next
    End Sub

    ''' <summary>Identifiant de connexion : espaces en ".", sans accents, seulement a-z 0-9 - _ .</summary>
    Public Function SYNTAXE_IDENTIFIANT(ByVal s As String) As String
        Dim T As New Text.StringBuilder
        ' FormD splits accented letters into a base letter and a combining mark, and the filter
        ' below drops the mark, so " Café Noir 2 " becomes "cafe.noir.2". Letters that do not
        ' decompose, such as "ø", are dropped entirely.
        For Each c As Char In Replace(Trim(s), " ", ".").Normalize(Text.NormalizationForm.FormD).ToLower
            If (c >= "a"c And c <= "z"c) Or (c >= "0"c And c <= "9"c) Or "-_.".Contains(c) Then T.Append(c)
        Next
        Return T.ToString
    End Function
End Module
