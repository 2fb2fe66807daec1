Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Private Enum _REC As Integer
        SEANCE = 0
        QUESTIONNAIRE = 1
        GROUPE = 2
        PROFIL = 3
    End Enum
End Class
