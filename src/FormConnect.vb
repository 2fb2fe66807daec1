''' <summary>
''' Connexion et déconnexion du CLOUD. Rien n'est relu par l'appelant : les menus suivent
''' CL_CLOUD.CONNECTE.
''' </summary>
Public Class FormConnect

    Private MOTEUR As CL_MOTEUR

    Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
    End Sub

    Private Sub FormConnect_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Obj_Bt_Quitter.Text = CL_LANGUAGE.MSG(22026)
        Obj_Eti_Quitter.Text = CL_LANGUAGE.MSG(22026)
        ' Déjà connecté : la fenêtre ne propose que la déconnexion.
        Obj_Zt_Identifiant.Text = CL_CLOUD.ACCES_LOGIN
        Obj_Zt_Identifiant.Enabled = Not CL_CLOUD.CONNECTE
        Obj_Zt_Code.Enabled = Not CL_CLOUD.CONNECTE
        If CL_CLOUD.CONNECTE Then
            Obj_Eti_Info.Text = "Connecté au compte " & CL_CLOUD.COMPTE_NOM & " (" & CL_CLOUD.AUTEUR_NOM & ")"
            Obj_Bt_Confirmer.Text = "Se &déconnecter"
        End If
    End Sub

    Private Sub Obj_Bt_Confirmer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Confirmer.Click
        Try
            If CL_CLOUD.CONNECTE Then
                ' Vider le compte vide aussi ACCES_LOGIN et ACCES_PASSWORD ; plus de connexion automatique.
                CL_CLOUD.COMPTE_ID = ""
                CL_INI.ECRIRE("CLOUD", "COMPTE", "")
                CL_INI.ECRIRE("CLOUD", "CODE", "")
                Me.Close()
                Exit Sub
            End If

            Dim login As String = LCase(Trim(Obj_Zt_Identifiant.Text))
            Dim code As String = Trim(Obj_Zt_Code.Text)
            CL_CLOUD_SQL._ERR_CONNEXION = ""
            Dim participant As CL_CLOUD.TABLE_PARTICIPANTS = CL_CLOUD_SQL.Se_Connecter(login, CL_Outils.CSTRMD5(code & CL_CLOUD.MD5_CODE))
            ' Se_Connecter ne renseigne le compte que pour un compte actif, et CONNECTE demande
            ' aussi l'identifiant.
            If participant IsNot Nothing AndAlso participant.IDENTITE.Actif Then
                CL_CLOUD.ACCES_LOGIN = login
                CL_CLOUD.ACCES_PASSWORD = code
            End If

            If CL_CLOUD.CONNECTE Then
                ' Relus au démarrage par CL_CLOUD.Initialisation_Authentification (connexion automatique).
                CL_INI.ECRIRE("CLOUD", "COMPTE", CL_Outils.AES_Encrypt(login, CL_Variables.CRYPT_PASS))
                CL_INI.ECRIRE("CLOUD", "CODE", CL_Outils.AES_Encrypt(code, CL_Variables.CRYPT_PASS))
                MOTEUR.CLOUD.Initialisation_Groupes_de_travail()
                Me.Close()
            Else
                CL_CLOUD.COMPTE_ID = ""
                MsgBox(IIf(CL_CLOUD_SQL._ERR_CONNEXION <> "", CL_CLOUD_SQL._ERR_CONNEXION, CL_LANGUAGE.MSG(22080)), vbExclamation, CL_Variables.Evvanex)
            End If
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, vbCritical, CL_Variables.Evvanex)
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "CLOUD")
        End Try
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

End Class
