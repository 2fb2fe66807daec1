''' <summary>
''' Choix du port du récepteur USB : la liste des ports connus, ou un chemin saisi (ex. /dev/pts/3).
''' </summary>
Public Class FormCOM
    ''' <summary>
    ''' This is the engine whose COM object holds the port name and opens the port.
    ''' </summary>
    Dim MOTEUR As CL_MOTEUR

    Public Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
    End Sub

    Private Sub FormCOM_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Obj_Zt_Port.Items.Clear()
        ' The list is rebuilt on each display from the ports present now. The text set next can
        ' still be a typed path that is not in the list.
        Obj_Zt_Port.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        Obj_Zt_Port.Text = MOTEUR.COM.serialPortComName
        ' Only "1" checks the box. Setting Checked can raise CheckedChanged, which writes the same
        ' value back to the INI.
        Obj_Coche_Notification.Checked = CL_INI.LIRE("PROGRAMME", "PORTCOM_Notification") = "1"
        Afficher_Etat()
    End Sub

    Private Sub Afficher_Etat()
        ' The state comes from the shared _CL_PortSerie, not from MOTEUR.
        Dim ouvert As Boolean = _CL_PortSerie.IsOpen
        Obj_Eti_Etat.ForeColor = IIf(ouvert, Color.DarkGreen, Color.Red)
        Obj_Eti_Etat.Text = "Port " & MOTEUR.COM.serialPortComName & IIf(ouvert, " ouvert.", " fermé.")
    End Sub

    Private Sub Obj_Bt_Valider_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Valider.Click
        Dim nom As String = Trim(Obj_Zt_Port.Text)
        ' A blank entry changes nothing and leaves the current port as it is.
        If nom = "" Then Exit Sub
        Try
            ' MOTEUR.COM.Close() fermerait aussi le fichier des votes : seul le port est fermé.
            If _CL_PortSerie.IsOpen Then _CL_PortSerie.serialPort.Close()
            MOTEUR.COM.serialPortComName = nom
            ' The engine and the port object are given the same name before Open, so both refer to
            ' the chosen port.
            _CL_PortSerie.serialPort.PortName = nom
            ' Only a port that opened is kept for the next start.
            If Not MOTEUR.COM.Open() Then MsgBox("EvvaNex n'arrive pas à ouvrir le port " & nom & ".", vbExclamation, CL_Variables.Evvanex) Else CL_INI.ECRIRE("USB", "VAR_PortUSB", nom)
            CL_Outils.LOGS_ADD("   [ PORTSERIE ] [ Port choisi ] => " & nom)
        Catch ex As Exception
            MsgBox("EvvaNex n'arrive pas à communiquer avec le récepteur USB." & vbLf & "Erreur : " & ex.Message, vbCritical, CL_Variables.Evvanex)
        End Try
        ' The status is refreshed after a success, a failed open, or an exception.
        Afficher_Etat()
    End Sub

    Private Sub Obj_Coche_Notification_CheckedChanged(sender As Object, e As System.EventArgs) Handles Obj_Coche_Notification.CheckedChanged
        CL_INI.ECRIRE("PROGRAMME", "PORTCOM_Notification", IIf(Obj_Coche_Notification.Checked, "1", "0"))
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub
End Class
