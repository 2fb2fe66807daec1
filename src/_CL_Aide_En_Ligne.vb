' Opens a support page built from a shared base address plus a caller's item, logging and showing
' any failure.
Imports System.Windows.Forms
Public Class _CL_Aide_En_Ligne
    Public Shared Property _VARUrl_SUPPORT As String = "http://support-portal.example/index.php/support/item/"
    Public Shared Sub _AIDE(ByVal _url As String)
        Try
            ' No separator is added, so "42" yields ".../item/42" through the base's trailing
            ' slash.
            Process.Start(_VARUrl_SUPPORT & _url)
        Catch ex As Exception
            '-_-_-MISE EN PLACE DES LOGS-_-_-
            CL_Outils.LOGS_ADD("Accéder à la plateforme mobile impossible. Erreur : " & ex.Message, "CLOUD")
            MsgBox("Impossible d'acceder à la plategorme mobile. " & vbLf & "Erreur : " & ex.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try
    End Sub
End Class
