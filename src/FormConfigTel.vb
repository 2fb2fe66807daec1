''' <summary>
''' Lets the user send commands to the USB receiver over the shared serial port and watch the
''' captured traffic. The constructor turns on capture in the engine's communication object and
''' gives it a new queue. A timer then moves the queued strings into the debug list. The buttons
''' send fixed commands ("&amp;2:1", "&amp;3:1"), a checked remote Id as "&amp;4:n", or free text.
''' Closing the form turns capture off and stops the timer.
''' </summary>
Public Class FormConfigTel

    Dim MOTEUR As CL_MOTEUR

    Private Sub FormConfigTel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub New(ByRef _m As CL_MOTEUR)
        MyBase.New()
        MOTEUR = _m
        ' Capture is switched on with a new queue before the controls exist, so lines left from an
        ' earlier capture are dropped.
        MOTEUR.COM._Transmission_Capture = True
        MOTEUR.COM._Transmission_Capture_Liste = New Queue(Of String)
        Call InitializeComponent()
    End Sub

    Private Sub Obj_Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Obj_Timer.Tick
        Try
            ' Count is read once when the loop starts, so strings queued during the loop wait for
            ' the next tick.
            For a As Integer = 0 To MOTEUR.COM._Transmission_Capture_Liste.Count - 1
                Obj_Liste_Debug.Items.Add(MOTEUR.COM._Transmission_Capture_Liste.Dequeue)
                ' Selecting the last item keeps the newest captured line in view.
                Obj_Liste_Debug.SelectedIndex = Obj_Liste_Debug.Items.Count - 1
            Next
        Catch ex As Exception
            Debug.Print("FORMCONFIGTEL/Obj_Timer_Tick : " & ex.Message)
        End Try
    End Sub

    Private Sub Obj_Bt_Envoyer_Canal_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Envoyer_Canal.Click
        Try
            ' WriteLine adds the port's NewLine, while the Id and free-command buttons use Write
            ' and add nothing.
            _CL_PortSerie.serialPort.WriteLine("&2:1")
        Catch ex As Exception
            MsgBox("EvvaNex n'arrive pas à communiquer avec le récepteur USB." & vbLf & "Erreur : " & ex.Message, vbCritical, CL_Variables.Evvanex)
        End Try
    End Sub

    Private Sub Obj_Bt_Envoyer_IdBoitier_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Envoyer_IdBoitier.Click
        Try
            _CL_PortSerie.serialPort.WriteLine("&3:1")
        Catch ex As Exception
            MsgBox("EvvaNex n'arrive pas à communiquer avec le récepteur USB." & vbLf & "Erreur : " & ex.Message, vbCritical, CL_Variables.Evvanex)
        End Try
    End Sub

    Private Sub Obj_Bt_Envoyer_IdTel_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Envoyer_IdTel.Click
        Dim _Id As String = Obj_Zt_IdTel.Text

        ' IsNumeric accepts surrounding spaces and the value is sent as a whole number, so " 12 " sends "&4:12".
        If Not IsNumeric(_Id) Then
            MsgBox("La valeur doit être numérique. L'Id de la télécommande doit être compris entre 1 et 60.", vbExclamation, "EvvaNex - Id Télécommande")
        ElseIf CDbl(_Id) < 1 Or CDbl(_Id) > 60 Or CDbl(_Id) <> Int(CDbl(_Id)) Then
            MsgBox("La valeur est en dehors de la plage autorisée. L'Id de la télécommande doit être compris entre 1 et 60.", vbExclamation, "EvvaNex - Id Télécommande")
        Else
            Try
                _CL_PortSerie.serialPort.Write("&4:" & CInt(_Id))
            Catch ex As Exception
                MsgBox("EvvaNex n'arrive pas à communiquer avec le récepteur USB." & vbLf & "Erreur : " & ex.Message, vbCritical, CL_Variables.Evvanex)
            End Try
        End If
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

    Private Sub Obj_Bt_Envoyer_CMD_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Envoyer_CMD.Click
        Try
            ' When the port is closed, the click sends nothing and shows no message.
            If _CL_PortSerie.serialPort.IsOpen = True Then
                _CL_PortSerie.serialPort.Write(Trim(Obj_Zt_CMD.Text))
            End If
        Catch ex As Exception
            MsgBox("EvvaNex n'arrive pas à communiquer avec le récepteur USB." & vbLf & "Erreur : " & ex.Message, vbCritical, CL_Variables.Evvanex)
        End Try
    End Sub

    Private Sub FormConfigTel_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' These fields are filled from the shared parameters each time the form is shown, because
        ' the Load handler is empty.
        Obj_Zt_Canal.Text = _CL_PARAMETRES.CanalRadio.ToString()
        Obj_Zt_IdBoitier.Text = _CL_PARAMETRES.IdBoitier.ToString()
    End Sub
    Private Sub FormConfigTel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MOTEUR.COM._Transmission_Capture = False : Obj_Timer.Enabled = False ' the closed dialog lives on: its timer would drain the queue
    End Sub
End Class
