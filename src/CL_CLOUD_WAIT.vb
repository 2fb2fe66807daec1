''' <summary>
''' Indicateur d'attente (curseur sablier) pendant une requête cloud bloquante : une requête à la fois,
''' sans compter l'imbrication.
''' </summary>
Public Class CL_CLOUD_WAIT

    Public Shared Sub CHARGEMENT_EN_COURS(ByVal code As Integer)
        If CL_CLOUD.DEV_DEBUG Then Debug.Print("CHARGEMENT EN COURS : " & code)
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Shared Sub CHARGEMENT_TERMINE()
        Cursor.Current = Cursors.Default
    End Sub

End Class
