''' <summary>
''' Lets the user swap the remote-control numbers of two participants held in the shared
''' CL_Groupe.Liste_Participants. Both list views are filled from that one list in the same order,
''' so an index selected in both lists means the same participant. The swap handler turns both
''' chosen remotes into list indices through the engine's session, exchanges the entries and then
''' their numbers, and refills both lists from the changed data.
''' </summary>
Public Class FormChangeTelco
    Private _MOTEUR As CL_MOTEUR
    Public Sub New(ByRef _m As CL_MOTEUR)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _MOTEUR = _m
    End Sub

    Private Sub FormChangeTelco_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Text = MSG(20300)
        Obj_Liste1.Columns(0).Text = MSG(20301)
        Obj_Liste1.Columns(1).Text = MSG(20302)

        Obj_Liste2.Columns(0).Text = MSG(20301)
        Obj_Liste2.Columns(1).Text = MSG(20302)

        Call _Initialiser()
    End Sub

    Sub _Initialiser()
        Call _Remplir_Liste(Obj_Liste1)
        Call _Remplir_Liste(Obj_Liste2)
    End Sub

    Sub _Remplir_Liste(ByVal _liste As Windows.Forms.ListView)
        With _liste.Items
            .Clear()
            For Each _p As _CL_PARTICIPANT In CL_Groupe.Liste_Participants
                ' Remote numbers are padded to two digits, so 7 gives "07" and 12 stays "12", and
                ' the swap handler reads them back with CInt. A master-remote row is recolored
                ' after the unknown-name gray, so dark red wins, and "(MAITRE)" is appended to the
                ' name with no space.
                With .Add(CStr(IIf(_p.Numero_Telecommande < 10, "0" + CStr(_p.Numero_Telecommande), _p.Numero_Telecommande)))
                    If _p.Nom = _INCONNU_NOM Then
                        .BackColor = Drawing.Color.LightGray
                        .SubItems.Add(MSG(6111))
                    Else
                        .SubItems.Add(_p.Nom)
                    End If
                    If _p.Numero_Telecommande = _CL_PARAMETRES.Telecommande_Maitre Then
                        .BackColor = Drawing.Color.DarkRed
                        .ForeColor = Drawing.Color.White
                        .SubItems(1).Text += "(MAITRE)"
                    End If
                End With
            Next
        End With
    End Sub

    Private Sub FormChangeTelco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Obj_Echanger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Echanger.Click
        'verifs
        If Obj_Liste1.SelectedIndices.Count = 0 Or Obj_Liste2.SelectedIndices.Count = 0 Then
            MsgBox(MSG(6112), MsgBoxStyle.Exclamation, MSG(6113))
            Exit Sub
        ElseIf Obj_Liste1.SelectedIndices(0) = Obj_Liste2.SelectedIndices(0) Then
            MsgBox(MSG(6114), MsgBoxStyle.Exclamation, MSG(6113))
            Exit Sub
        End If
        ' The session's GROUPE turns the remote number parsed from the row text into an index in
        ' the participant list, and a result of -1 for either side is rejected just below.
        Dim _idx_g1 As Integer = _MOTEUR.SEANCE.GROUPE(CInt(Obj_Liste1.SelectedItems(0).Text))
        Dim _idx_g2 As Integer = _MOTEUR.SEANCE.GROUPE(CInt(Obj_Liste2.SelectedItems(0).Text))
        If _idx_g1 = -1 Or _idx_g2 = -1 Then
            MsgBox(MSG(6115), MsgBoxStyle.Exclamation, MSG(6113))
            Exit Sub
        End If

        'Echange dans la liste principale
        Dim _p As _CL_PARTICIPANT = CL_Groupe.Liste_Participants(_idx_g1)
        CL_Groupe.Liste_Participants(_idx_g1) = CL_Groupe.Liste_Participants(_idx_g2)
        CL_Groupe.Liste_Participants(_idx_g2) = _p

        'Echange Telecommande
        Dim _tmp_tle As Integer = CL_Groupe.Liste_Participants(_idx_g1).Numero_Telecommande
        CL_Groupe.Liste_Participants(_idx_g1).Numero_Telecommande = CL_Groupe.Liste_Participants(_idx_g2).Numero_Telecommande
        CL_Groupe.Liste_Participants(_idx_g2).Numero_Telecommande = _tmp_tle

        Call _Initialiser()
    End Sub

    Private Sub Obj_Bt_Quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
