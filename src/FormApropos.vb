''' <summary>
''' About box: program name and version.
''' </summary>
Public Class FormApropos

    Private Sub FormApropos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Text = CL_LANGUAGE.MSG(20651)
        Obj_Eti_Programme.Text = CL_Variables.Evvanex & vbCrLf & "Version " & CL_Variables.Version
    End Sub

End Class
