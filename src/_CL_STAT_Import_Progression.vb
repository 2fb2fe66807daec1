''' <summary>
''' Reads the raw data block from saved reports. DONNEES is shared and gains one entry per file
''' loaded, across all calls.
''' </summary>
Public Class _CL_STAT_Import_Progression

    ''' <summary>
    ''' Loading the same path twice adds two separate entries, because _Charger does not compare
    ''' _fichier against entries already in the list.
    ''' </summary>
    Public Shared DONNEES As New List(Of _CL_STAT_LISTE_PROGRESSIONS)
    ''' <summary>
    ''' Holds everything read from one file: three section collections and the path they came from.
    ''' </summary>
    Public Class _CL_STAT_LISTE_PROGRESSIONS
        ''' <summary>
        ''' Participant rows are found here by number when their category rows arrive, so the lookup
        ''' depends on the same trimmed key being used for both.
        ''' </summary>
        Public _liste_resultats_groupe As New Dictionary(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR)
        Public _liste_resultats_individuel As New List(Of _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR)
        Public _liste_resultats_questionnaire As New List(Of _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR)

        Public _fichier As String = ""

        ''' <summary>
        ''' The field initializers already create these collections, so the constructor only resets
        ''' them to the same empty state.
        ''' </summary>
        Public Sub New()
            _liste_resultats_groupe = New Dictionary(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR)
            _liste_resultats_individuel = New List(Of _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR)
            _liste_resultats_questionnaire = New List(Of _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR)
            _fichier = ""

        End Sub

    End Class


    ''' <summary>
    ''' Any error shows a message, and that file adds nothing to DONNEES.
    ''' </summary>
    Public Shared Sub _Charger(ByVal _fichier As String)
        ' Opening, reading and parsing all sit inside this Try, so a missing file, an unreadable
        ' file or a malformed row all end in the same message below.
        Try
            Dim LISTE As New _CL_STAT_LISTE_PROGRESSIONS

            ' The path is recorded before any reading so the entry names its source file.
            LISTE._fichier = _fichier

            ' Using closes the reader even when a row throws, before control reaches the Catch.
            Using READER As New System.IO.StreamReader(_fichier)
            Dim LIGNE As String

            ' DEBUT turns True at the marker and stays True for the rest of the file. ENOURS stays
            ' empty until the first section header, and rows read while it is empty match no Case
            ' and are ignored.
            Dim DEBUT As Boolean = False
            Dim ENOURS As String = ""

            Do
                LIGNE = READER.ReadLine

                ' ReadLine returns Nothing only at end of file, so the loop always leaves here.
                If LIGNE Is Nothing Then Exit Do

                ' Whitespace-only lines are skipped both before and after the marker.
                If Trim(LIGNE).Length = 0 Then Continue Do


                ' Everything before the raw data marker is ignored, and so is the marker line.
                If LIGNE.Contains("<!-- DONNEES BRUT") Then
                    DEBUT = True
                    Continue Do
                End If

                If Not DEBUT Then Continue Do
                ' After the marker, any line containing "[?" is skipped in every section, before
                ' headers are checked.
                If LIGNE.Contains("[?") Then Continue Do


                ' A section header replaces that section's collection, so a repeated header drops
                ' the rows read before it in that section.
                If LIGNE.Contains("[DONNEES GROUPE]") Then
                    ENOURS = "[DONNEES GROUPE]"
                    LISTE._liste_resultats_groupe = New Dictionary(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR)
                    Continue Do
                Else
                    If LIGNE.Contains("[DONNEES INDIVIDUELLES]") Then
                        ENOURS = "[DONNEES INDIVIDUELLES]"
                        LISTE._liste_resultats_individuel = New List(Of _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR)
                        Continue Do
                    Else
                        If LIGNE.Contains("[DONNEES QUESTIONNAIRE]") Then
                            ENOURS = "[DONNEES QUESTIONNAIRE]"
                            LISTE._liste_resultats_questionnaire = New List(Of _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR)
                            Continue Do
                        End If
                    End If
                End If

                ' Fields are split on ';' with no quoting, so columns are read by position.
                Dim DATA() As String = Split(LIGNE, ";")

                ' Split always returns at least one element, so DATA(0) exists, but any higher
                ' index read from a short row throws and drops the file.
                Select Case ENOURS
                    Case "[DONNEES GROUPE]"

                        ' The markers "[+]", "[++]" and "[+++]" are distinct text, so none of them
                        ' matches inside another.
                        If DATA(0).Contains("[+]") Then
                            Dim STAT As New _CL_STAT_GROUPE._CL_STAT_GROUPES_STR
                            With STAT
                                ' Résultat is True when the first field contains "True" anywhere.
                                ' For example, "[+]True" gives True and "[+]False" gives False.
                                .Résultat = DATA(0).Contains("True")
                                ' Numeric fields rely on implicit string conversion; text that is
                                ' not a number throws and drops the whole file.
                                .Numero = DATA(1)
                                .NomAffiché = Trim(DATA(2))
                                .NomComplet = Trim(DATA(3))
                                .Justes = {DATA(4), DATA(5)}
                                .Points = {DATA(6), DATA(7)}
                                .Note = {DATA(7), DATA(8)}
                                .SommeTemps = DATA(9)
                                ' A participant row needs at least 11 fields, indices 0 to 10, or
                                ' reading DATA(10) throws.
                                .Tentatives = DATA(10)
                                ' Penalty points are read only when the row has more than 12
                                ' fields; shorter rows keep the default {0, 10}.
                                If DATA.Count > 12 Then
                                    .Points_Pénalité = {DATA(11), DATA(12)}
                                End If
                                .ListeCategories = New Dictionary(Of String, _CL_STAT_GROUPE._CL_STAT_GROUPES_STR._CL_STAT_GROUPES_CATEGORIE)
                            End With
                            ' Rows are keyed by the trimmed remote number. A repeated number
                            ' throws and drops the whole file.
                            LISTE._liste_resultats_groupe.Add(Trim(DATA(1)), STAT)
                        Else
                            ' The category name is the first field with "[++]" removed and
                            ' trimmed. For example, "[++] Maths;12;75" attaches category "Maths"
                            ' with Taux 75 to participant "12".
                            If DATA(0).Contains("[++]") Then
                                ' Category rows whose number matches no participant row are
                                ' dropped.
                                If LISTE._liste_resultats_groupe.ContainsKey(Trim(DATA(1))) Then
                                    With LISTE._liste_resultats_groupe(Trim(DATA(1)))
                                        ' A second category with the same name for the same
                                        ' participant makes Dictionary.Add throw, which drops the
                                        ' file.
                                        .ListeCategories.Add(Trim(Replace(DATA(0), "[++]", "")), New _CL_STAT_GROUPE._CL_STAT_GROUPES_STR._CL_STAT_GROUPES_CATEGORIE With {.Etat = Trim(DATA(1)), .Taux = DATA(2)})
                                    End With
                                End If
                            End If
                        End If

                    Case "[DONNEES INDIVIDUELLES]"
                        ' Individual participants go into a plain list in file order, so repeated
                        ' numbers are kept as separate entries.
                        If DATA(0).Contains("[+]") Then
                            Dim STAT As New _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR
                            With STAT
                                .Résultat = DATA(0).Contains("True")
                                .Numero = DATA(1)
                                .NomAffiché = Trim(DATA(2))
                                .NomComplet = Trim(DATA(3))
                                .Note = {DATA(4), DATA(5)}
                                .ListeCategories = New Dictionary(Of String, _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE)
                                .ListeQuestions = New List(Of _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ)
                            End With
                            LISTE._liste_resultats_individuel.Add(STAT)

                        Else
                            If DATA(0).Contains("[++]") Then
                                ' Category and question rows attach to the most recently read
                                ' participant; rows that come before any participant are dropped.
                                If LISTE._liste_resultats_individuel.Count > 0 Then
                                    With LISTE._liste_resultats_individuel(LISTE._liste_resultats_individuel.Count - 1)
                                        ' Category names must be unique per participant, since a
                                        ' repeat makes Add throw and drops the file. The row needs
                                        ' at least 4 fields.
                                        .ListeCategories.Add(Trim(Replace(DATA(0), "[++]", "")), New _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_CATEGORIE With {.Description = Trim(DATA(1)), .Etat = Trim(DATA(2)), .Taux = DATA(3)})

                                    End With
                                End If

                            Else
                                ' Question rows need at least 10 fields, indices 0 to 9.
                                If DATA(0).Contains("[+++]") Then
                                    If LISTE._liste_resultats_individuel.Count > 0 Then
                                        With LISTE._liste_resultats_individuel(LISTE._liste_resultats_individuel.Count - 1)
                                            With .ListeQuestions
                                                Dim Item As New _CL_STAT_INDIVIDUEL._CL_STAT_INDIVIDUEL_STR._CL_STAT_INDIVIDUEL_QUIZ
                                                With Item
                                                    ' Unlike the other rows, Résultat here is the
                                                    ' untrimmed rest of the first field after removing
                                                    ' "[+++]". For example, "[+++]True" gives "True".
                                                    .Résultat = Replace(DATA(0), "[+++]", "")
                                                    .Numero = DATA(1)
                                                    .Tag = DATA(2)
                                                    .Catégorie = Trim(DATA(3))
                                                    .Titre = Trim(DATA(4))
                                                    .Point = DATA(5)
                                                    .Temps = DATA(6)
                                                    .Reponse = Trim(DATA(7))
                                                    .Tentative = DATA(8)
                                                    .PointPénalité = DATA(9)
                                                End With
                                                .Add(Item)
                                            End With
                                        End With
                                    End If

                                End If
                            End If

                        End If


                    Case "[DONNEES QUESTIONNAIRE]"
                        ' Only "[+]" rows are read in this section; rows with other markers fall
                        ' through and are ignored.
                        If DATA(0).Contains("[+]") Then
                            Dim STAT As New _CL_STAT_QUESTIONNAIRE._CL_STAT_QUESTIONNAIRE_STR
                            With STAT
                                .Résultat = DATA(0).Contains("True")
                                ' A questionnaire row needs at least 16 fields, indices 0 to 15,
                                ' or it throws and drops the file.
                                .Numero = DATA(1)
                                .Tag = Trim(DATA(2))
                                .Categorie = Trim(DATA(3))
                                .Titre = Trim(DATA(4))
                                .Pourcentage_Réussite = DATA(5)
                                .Juste = DATA(6)
                                .Faux = DATA(7)
                                .Nul = DATA(7)
                                .Rapide = DATA(8)
                                .Moyenne = DATA(9)
                                .Tentative = DATA(10)
                                ' The four answer values come from fields 11 to 14, in that order.
                                .Reponses = {DATA(11), DATA(12), DATA(13), DATA(14)}
                                .PointPénalité = DATA(15)
                            End With
                            LISTE._liste_resultats_questionnaire.Add(STAT)
                        End If

                End Select

            Loop Until LIGNE Is Nothing
            End Using

            ' The file is added only after every line has been read without error.
            DONNEES.Add(LISTE)

        Catch ex As Exception
            ' The message is built from the language text followed by the exception text. The Sub
            ' then returns normally and the partly filled LISTE is discarded, so the caller sees
            ' the failure only as a missing entry in DONNEES.
            MsgBox(CL_LANGUAGE.MSG(7004) & ex.Message, MsgBoxStyle.Exclamation, CL_LANGUAGE.MSG(7003))
        End Try

    End Sub

End Class
