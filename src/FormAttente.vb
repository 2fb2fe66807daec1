Public Class FormAttente

    Private Sub FormAttente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This replaces the designer text with the localized message.
        Obj_Eti.Text = MSG(20000) '==>         "Traitement en cours." + vbCrLf + "Veuillez patienter encore quelques secondes ..."

    End Sub
End Class
