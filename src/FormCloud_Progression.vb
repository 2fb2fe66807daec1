''' <summary>
''' A progress window where callers add steps under a string key, then update each step's progress
''' text, status text and icon by that key. Errors go to a second list, and a bar sums percentage
''' increments up to its maximum. The step methods catch exceptions and print them to debug output,
''' so updating an unknown key changes nothing.
''' </summary>
Public Class FormCloud_Progression
    Public Enum ETAT_ICONE
        Rien
        Ok
        Attention
        Probleme
    End Enum

    Public Sub Ajouter_Etape(ByVal Key As String, ByVal Icone As ETAT_ICONE, ByVal Texte As String, ByVal Progression As String, ByVal Etat As String)
        Try

            ' The enum value doubles as the image index, so the enum order must follow the list's
            ' image order. Subitems 2 and 3 hold the progress and status texts.
            Dim _Etape As ListViewItem = Obj_Liste_Etapes.Items.Add(Key, "", Icone)
            _Etape.SubItems.Add(Texte)
            _Etape.SubItems.Add(Progression)
            _Etape.SubItems.Add(Etat)
            _Etape = Nothing

            Obj_Liste_Etapes.Refresh()

        Catch ex As Exception
            Debug.Print("FormCloud_Progression / Ajouter_Etape : " & ex.Message)

        End Try
    End Sub

    Public Sub Mettre_A_Jour_Etape(ByVal Key As String, ByVal Icone As ETAT_ICONE, ByVal Progression As String, ByVal Etat As String)
        Try

            ' Passing Nothing for either text keeps its current value.
            If Progression IsNot Nothing Then

                Obj_Liste_Etapes.Items(Key).SubItems.Item(2).Text = Progression

            End If
            If Etat IsNot Nothing Then

                Obj_Liste_Etapes.Items(Key).SubItems.Item(3).Text = Etat

            End If
            ' Nothing for an enum is 0, so passing Rien keeps the current icon.
            If Icone <> Nothing Then

                Obj_Liste_Etapes.Items(Key).ImageIndex = Icone

            End If
            Obj_Liste_Etapes.Refresh()

        Catch ex As Exception
            Debug.Print("FormCloud_Progression / Mettre_A_Jour_Etape : " & ex.Message)

        End Try
    End Sub

    Private Sub Obj_Raffraichissement_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
    End Sub

    Public Sub Ajouter_Erreur(ByVal Texte As String, ByVal Icone As ETAT_ICONE)
        With Obj_Liste

            ' Rows are added without a key, so they cannot be updated later.
            Dim _Erreur As ListViewItem = .Items.Add("", Icone)
            _Erreur.SubItems.Add(Texte)
            _Erreur = Nothing
            .Refresh()

        End With
    End Sub

    Private Sub Obj_Bt_Terminer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Terminer.Click
        Me.Close()
    End Sub

    Public Property Pourcentage As Double = 0

    Public Sub Mettre_A_Jour_Barre(ByVal val As Double)
        ' The running total is not capped. With a total of 95 and val 10, the total becomes 105
        ' and the bar shows its maximum.
        Pourcentage += val
        If Pourcentage < Obj_Progression.Maximum Then
            Obj_Progression.Value = Pourcentage
        Else
            Obj_Progression.Value = Obj_Progression.Maximum
        End If

    End Sub

    Private Sub FormCloud_Progression_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
