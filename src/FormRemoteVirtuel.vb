''' <summary>
''' Télécommande virtuelle : chaque touche passe par le même décodage que le récepteur. Il faut
''' d'abord On/Off (participant actif), puis une lettre. Avec le numéro maître, les touches sont
''' des commandes de séance.
''' </summary>
Public Class FormRemoteVirtuel
    Dim MOTEUR As CL_MOTEUR
    Dim Numero As Integer = 0

    Public Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
    End Sub

    Private Sub FormRemoteVirtuel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Premier numéro que n'occupe aucune autre télécommande virtuelle ouverte.
        Dim n As Integer = 1
        Do While CL_Variables.Virtuel_Telecommande.Contains(n)
            n += 1
        Loop
        Obj_Zt_Numero.Maximum = Math.Max(_CL_PARAMETRES.NombreMaxTelecommandes, n)
        Obj_Zt_Numero.Value = n
        Obj_Zt_Numero_ValueChanged(Obj_Zt_Numero, e)
    End Sub

    Private Sub Obj_Zt_Numero_ValueChanged(sender As Object, e As System.EventArgs) Handles Obj_Zt_Numero.ValueChanged
        If Not Me.IsHandleCreated Then Exit Sub ' valeur du concepteur, avant Load
        CL_Variables.Virtuel_Telecommande.Remove(Numero)
        Numero = CInt(Obj_Zt_Numero.Value)
        CL_Variables.Virtuel_Telecommande.Add(Numero)
        Me.Text = CL_Variables.Evvanex & " - Télécommande virtuelle " & Numero
    End Sub

    ' Tag de chaque bouton : A 1, B 2, C 4, D 8, On/Off 16.
    Private Sub Obj_Bt_Touche_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_A.Click, Obj_Bt_B.Click, Obj_Bt_C.Click, Obj_Bt_D.Click, Obj_Bt_OnOff.Click
        MOTEUR.COM._Action_Pression(CStr(Numero) & " " & CStr(sender.Tag) & " 49 17 90 1 210")
    End Sub

    Private Sub FormRemoteVirtuel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CL_Variables.Virtuel_Telecommande.Remove(Numero)
    End Sub
End Class
