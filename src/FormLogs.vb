''' <summary>
''' Fills the log list each time the form is shown, turning every entry of CL_Outils._LOGS into a
''' row with three columns.
''' </summary>
Public Class FormLogs
    Private Sub FormLogs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Obj_Liste_Logs.Items.Clear()
            For Each L As String In CL_Outils._LOGS
                Dim LS() As String = Split(L, " /**/ ")
                With Obj_Liste_Logs.Items.Add(LS.First)
                    ' The whole entry is checked, ignoring case, so a match in any part turns the
                    ' row red.
                    If L.ToLower.Contains("erreur") Then
                        .BackColor = Color.Red
                        .ForeColor = Color.White
                    End If
                    Dim Categorie As String = ""
                    If LS.Count > 2 Then Categorie = LS(1)
                    .SubItems.Add(Categorie)

                    ' An entry with no separator shows the same text in both the first and the
                    ' last column.
                    .SubItems.Add(LS.Last)
                End With
            Next
        Catch ex As Exception
            MsgBox(CL_LANGUAGE.MSG(22763), MsgBoxStyle.Critical, CL_Variables.Evvanex)
        End Try
    End Sub
End Class
