''' <summary>
''' A settings window that shows the current application, radio, cloud and proxy values and writes
''' each user change straight away to the INI file through CL_INI.ECRIRE, as well as to the shared
''' objects that hold those values. FormConfig_Shown fills every control first. Programmatic changes
''' to the proxy fields fire their change handlers, so Shown resets Modification last. Radio and
''' cloud handlers check Focused instead, so only user edits are saved. Radio channel and box ID are
''' sent as text commands on _CL_PortSerie. Leaving the window warns that a restart is needed when
''' any proxy handler has run.
''' </summary>
Public Class FormConfigApplication
    Private MOTEUR As CL_MOTEUR
    Private Property Modification As Boolean = False
    Public Sub New(ByRef _m As CL_MOTEUR)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MOTEUR = _m
    End Sub

    Private Sub FormConfig_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Rafraichir les Valeurs System
        Me.Obj_Config_Zt_TelMaitre.Text = _CL_PARAMETRES.Telecommande_Maitre
        Me.Obj_Config_Zt_CanalRadio.Text = _CL_PARAMETRES.CanalRadio
        Me.Obj_Config_Zt_IDBoitier.Text = _CL_PARAMETRES.IdBoitier

        Me.Obj_Coche_Cloud.Checked = CL_CLOUD.CLOUD
        ' The box is ticked when the receiver is not disabled. Changing Checked here fires
        ' Obj_Coche_RechercheBoitiers_CheckedChanged, which skips the INI write because the box
        ' has no focus but still updates Obj_Table_Materiel.Enabled.
        Me.Obj_Coche_RechercheBoitiers.Checked = Not CL_Variables.DesactiverRecepteur

        ' Both send buttons write to the serial port, so they are usable only while it is open
        ' when the window appears.
        Me.Obj_Config_Bt_CanalRadio.Enabled = _CL_PortSerie.IsOpen
        Me.Obj_Config_Bt_IDBoitier.Enabled = _CL_PortSerie.IsOpen

        ' Proxy
        Me.Obj_Coche_Proxy.Checked = CL_CLOUD.PROXY
        ' Each assignment below fires its TextChanged handler, which rewrites the same value to
        ' the INI file and sets Modification.
        Me.Obj_Proxy_HTTP_Zt_Serveur.Text = CL_CLOUD.PROXY_HTTP_SERVEUR
        Me.Obj_Proxy_HTTP_Zt_Utilisateur.Text = CL_CLOUD.PROXY_USER
        Me.Obj_Proxy_HTTP_Zt_Motdepasse.Text = CL_CLOUD.PROXY_PASSWORD
        Me.Obj_Proxy_FTP_ZT_Serveur.Text = CL_CLOUD.PROXY_FTP_SERVEUR
        ' Reset after all the assignments so the reload above does not count as a user change that
        ' needs a restart.
        Modification = False
    End Sub

    Private Sub Obj_Bt_Quitter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Quitter.Click

        ' Modification is set only by the proxy handlers, so cloud, receiver or radio changes
        ' never trigger this restart notice.
        If Modification Then MsgBox("Vos réglages proxy ont changé. Pour que ces modifications prennent effet, vous devez redémarrer l'application.", MsgBoxStyle.Information, CL_Variables.Evvanex)

        Me.Close()
    End Sub

    Private Sub Obj_Bt_Generer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Generer.Click
        Using FB As New FolderBrowserDialog
        ' Browsing starts at the user's Documents folder; the storage folders are created only
        ' when the dialog returns OK.
        FB.RootFolder = Environment.SpecialFolder.MyDocuments
        If FB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Créer les dossiers liés au stockage
            CL_Variables._Creer_Dossiers_Stockages(FB.SelectedPath)
        End If
        End Using
    End Sub

    Private Sub Obj_Bt_Reinitialiser_Language_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Reinitialiser_EvvaNex.Click
        ' ----------------------------------
        '               LOGS
        Dim method_name As String = New StackFrame().GetMethod().Name
        ' ----------------------------------

        Dim ListeFichiers As New List(Of String)

        ' Liste des fichiers à supprimer avant installation
        ListeFichiers.Add(CL_Variables.Chemin_Application & CL_INI.Nom_Fichier_Configuration)
        ListeFichiers.Add(CL_Variables.Chemin_Application & CL_INI.Nom_Fichier_Configuration_Old)
        ListeFichiers.Add(CL_Variables.Chemin_Application & "LangFR.txt")

        ' Each deletion has its own Try, so a file that cannot be deleted is reported and logged
        ' without stopping the others. Missing files are skipped silently.
        For Each Fichier As String In ListeFichiers

            Try
                If IO.File.Exists(Fichier) Then IO.File.Delete(Fichier)
            Catch ex As Exception
                MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)

                ' ----------------------------------
                '               LOGS
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
                ' ----------------------------------
            End Try

        Next

        ' Shown after the loop whether or not every deletion succeeded.
        MsgBox(CL_LANGUAGE.MSG(22733), MsgBoxStyle.Information, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22739))

    End Sub

    Private Sub Obj_Config_Bt_CanalRadio_Click(sender As Object, e As EventArgs) Handles Obj_Config_Bt_CanalRadio.Click
        Try
            Dim NUM As String
            Dim TL As String
            NUM = Obj_Config_Zt_CanalRadio.Text
            TL = CL_LANGUAGE.MSG(22734)
            ' IsNumeric runs first so the CDbl calls below cannot throw on text such as "abc".
            If Not IsNumeric(NUM) Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22738)) : Exit Sub
            ' Accepts whole numbers from 1 to 127. "12.5" fails the Int comparison, while "64"
            ' passes and sends "&0:64".
            If CDbl(NUM) < 1 Or CDbl(NUM) > 127 Or CDbl(NUM) <> Int(CDbl(NUM)) Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22738)) : Exit Sub
            _CL_PortSerie.serialPort.Write("&0:" & CInt(NUM))
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)

            ' ----------------------------------
            '               LOGS
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            ' ----------------------------------
        End Try
    End Sub

    Private Sub Obj_Config_Zt_TelMaitre_TextChanged(sender As Object, e As EventArgs) Handles Obj_Config_Zt_TelMaitre.TextChanged
        Try
            ' Values assigned in FormConfig_Shown happen without focus, so they are not validated
            ' or saved again. The handler runs on every keystroke, so an empty or partly typed
            ' field shows the message.
            If Not Me.Obj_Config_Zt_TelMaitre.Focused Then Exit Sub
            Dim NUM As String
            Dim TL As String
            NUM = Obj_Config_Zt_TelMaitre.Text
            TL = CL_LANGUAGE.MSG(22736)
            If Not IsNumeric(NUM) Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22737)) : Exit Sub
            ' CInt rounds rather than rejects decimals: "10.7" becomes 11 and passes. The allowed
            ' range is 0 to 64, which is wider than the radio fields and includes zero.
            If CInt(NUM) < 0 Or CInt(NUM) > 64 Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22737)) : Exit Sub

            _CL_PARAMETRES.Telecommande_Maitre = CInt(Obj_Config_Zt_TelMaitre.Text)

            CL_INI.ECRIRE("CONFIG", "VAR_Telecommande_Maitre", Trim(Obj_Config_Zt_TelMaitre.Text))
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)

            ' ----------------------------------
            '               LOGS
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            ' ----------------------------------
        End Try
    End Sub

    Private Sub Obj_Coche_Cloud_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Cloud.CheckedChanged
        If Obj_Coche_Cloud.Focused Then
            ' The INI stores "1" for ticked and "0" for unticked.
            CL_INI.ECRIRE("CLOUD", "ACTIF", IIf(Obj_Coche_Cloud.Checked = True, "1", "0"))
            CL_CLOUD.CLOUD = Obj_Coche_Cloud.Checked
        End If
    End Sub

    Private Sub Obj_Coche_RechercheBoitiers_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_RechercheBoitiers.CheckedChanged

        If Me.Obj_Coche_RechercheBoitiers.Focused Then
            ' Writes 1 when searching is on, which is the inverse of the DesactiverRecepteur flag
            ' set next.
            CL_INI.ECRIRE("RECEPTEUR", "ACTIF", IIf(Obj_Coche_RechercheBoitiers.Checked = True, "1", "0")) '1= ACTIF
            CL_Variables.DesactiverRecepteur = Not Obj_Coche_RechercheBoitiers.Checked
            MsgBox("Les modifications ne prendront effet qu'au prochain redémarrage de l'application.", MsgBoxStyle.Exclamation, CL_Variables.Evvanex)
        End If


        ' Runs outside the focus test, so the equipment table follows the flag on programmatic
        ' changes too.
        Me.Obj_Table_Materiel.Enabled = Not CL_Variables.DesactiverRecepteur
    End Sub

    Private Sub Obj_Config_Bt_IDBoitier_Click(sender As Object, e As EventArgs) Handles Obj_Config_Bt_IDBoitier.Click
        Try
            Dim NUM As String
            Dim TL As String
            NUM = Obj_Config_Zt_IDBoitier.Text
            TL = CL_LANGUAGE.MSG(22735)
            If Not IsNumeric(NUM) Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22738)) : Exit Sub
            ' Same checks as the radio channel but with a range of 1 to 255. "200" sends "&1:200".
            If CDbl(NUM) < 1 Or CDbl(NUM) > 255 Or CDbl(NUM) <> Int(CDbl(NUM)) Then MsgBox(TL, MsgBoxStyle.Exclamation, CL_Variables.Evvanex & " - " & CL_LANGUAGE.MSG(22738)) : Exit Sub
            _CL_PortSerie.serialPort.Write("&1:" & CInt(NUM))
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22074) & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)

            ' ----------------------------------
            '               LOGS
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message, "")
            ' ----------------------------------
        End Try
    End Sub

    Private Sub FormConfigApplication_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Obj_Bt_Aide_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Aide.Click
        ' Opens the help page identified by this topic key.
        _CL_Aide_En_Ligne._AIDE("133-aide-parametres-application")
    End Sub

    ''' <summary>
    ''' This handler has no focus guard, so it also runs when FormConfig_Shown sets the box, unless
    ''' the value equals the current state. In that case it saves "PROXY/ACTIF" again and sets
    ''' Modification before it is reset.
    ''' </summary>
    Private Sub Obj_Coche_Proxy_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Proxy.CheckedChanged
        CL_CLOUD.PROXY = Obj_Coche_Proxy.Checked
        ' Both proxy frames can be edited only while the proxy is active.
        Obj_Proxy_Cadre_FTP.Enabled = CL_CLOUD.PROXY
        Obj_Proxy_Cadre_HTTP.Enabled = CL_CLOUD.PROXY
        CL_INI.ECRIRE("PROXY", "ACTIF", IIf(CL_CLOUD.PROXY = True, "1", "0"))
        Modification = True
    End Sub

    Private Sub Obj_Proxy_HTTP_Zt_Serveur_TextChanged(sender As Object, e As EventArgs) Handles Obj_Proxy_HTTP_Zt_Serveur.TextChanged
        ' Runs on each keystroke. Surrounding spaces are trimmed before both the in-memory value
        ' and the INI entry are updated.
        CL_CLOUD.PROXY_HTTP_SERVEUR = Trim(Obj_Proxy_HTTP_Zt_Serveur.Text)
        CL_INI.ECRIRE("PROXY", "SERVEUR_HTTP", CL_CLOUD.PROXY_HTTP_SERVEUR)
        Modification = True
    End Sub

    Private Sub Obj_Proxy_HTTP_Zt_Utilisateur_TextChanged(sender As Object, e As EventArgs) Handles Obj_Proxy_HTTP_Zt_Utilisateur.TextChanged
        CL_CLOUD.PROXY_USER = Trim(Obj_Proxy_HTTP_Zt_Utilisateur.Text)
        CL_INI.ECRIRE("PROXY", "UTILISATEUR", CL_CLOUD.PROXY_USER)
        Modification = True
    End Sub

    Private Sub Obj_Proxy_HTTP_Zt_Motdepasse_TextChanged(sender As Object, e As EventArgs) Handles Obj_Proxy_HTTP_Zt_Motdepasse.TextChanged
        CL_CLOUD.PROXY_PASSWORD = Trim(Obj_Proxy_HTTP_Zt_Motdepasse.Text)
        ' The in-memory value keeps the trimmed text. The INI file receives the result of
        ' CL_Outils.AES_Encrypt using CL_Variables.CRYPT_PASS.
        CL_INI.ECRIRE("PROXY", "MOT_DE_PASSE", CL_Outils.AES_Encrypt(CL_CLOUD.PROXY_PASSWORD, CL_Variables.CRYPT_PASS))
        Modification = True
    End Sub

    Private Sub Obj_Proxy_FTP_ZT_Serveur_TextChanged(sender As Object, e As EventArgs) Handles Obj_Proxy_FTP_ZT_Serveur.TextChanged
        ' Follows the same trim-then-save pattern as the HTTP server field, for the FTP proxy.
        CL_CLOUD.PROXY_FTP_SERVEUR = Trim(Obj_Proxy_FTP_ZT_Serveur.Text)
        CL_INI.ECRIRE("PROXY", "SERVEUR_FTP", CL_CLOUD.PROXY_FTP_SERVEUR)
        Modification = True
    End Sub
End Class
