''' <summary>
''' Sélecteur commun aux fenêtres FormCloud_Associer* : une liste cochée remplie par la classe
''' dérivée et l'insertion des ids cochés. Sans INSERER, une seule ligne est choisie et son id rendu.
''' </summary>
Public Class FormCloud_Associer

    ''' <summary>
    ''' Retour de l'insertion (> 0 = association écrite, l'appelant recharge sa liste), 0 sinon.
    ''' </summary>
    Public Property Resultat As Integer = 0
    ''' <summary>
    ''' Id de la ligne choisie en mode sélection simple (examens), -1 si rien n'est choisi.
    ''' </summary>
    Public id As Integer = -1
    ''' <summary>
    ''' Insertion des ids cochés, joints par des virgules. Nothing = mode sélection simple.
    ''' </summary>
    Protected INSERER As Func(Of String, Integer)

    Protected Sub New(ByVal titre As String)
        InitializeComponent()
        Obj_Titre.Text = IIf(titre = "", "Sélectionnez un élément", "Associer à : " & titre)
    End Sub

    Protected Sub Ajouter(ByVal _id As Integer, ByVal nom As String, ByVal description As String, ByVal auteur As String, ByVal actif As Boolean)
        Dim item As ListViewItem = Obj_Liste.Items.Add(_id.ToString)
        If Not actif Then item.BackColor = CL_CLOUD.COLOR_NOTACTIF
        item.SubItems.Add(nom)
        item.SubItems.Add(description)
        item.SubItems.Add(auteur)
    End Sub

    Private Sub FormCloud_Associer_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Liste.CheckBoxes = (INSERER IsNot Nothing)
        If INSERER Is Nothing Then Obj_Bt_Confirmer.Text = "&Choisir"
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Confirmer.Click
        Try
            If INSERER Is Nothing Then
                If Obj_Liste.SelectedItems.Count = 0 Then Exit Sub
                id = CInt(Obj_Liste.SelectedItems(0).Text)
                Me.Close()
                Exit Sub
            End If

            Dim ids As New List(Of String)
            For Each item As ListViewItem In Obj_Liste.CheckedItems
                ids.Add(item.Text)
            Next
            If ids.Count = 0 Then Exit Sub

            Resultat = INSERER(Join(ids.ToArray, ","))
            If Resultat > 0 Then
                Me.Close()
            Else
                MsgBox("L'association n'a pas été enregistrée." & vbLf & CL_LANGUAGE.MSG(22010), vbExclamation, CL_Variables.Evvanex)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
