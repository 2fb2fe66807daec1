''' <summary>
''' Holds a category's id, description and list of states, plus the engine reference given to the
''' second constructor.
''' </summary>
Public Class CL_Categorie

    Private _MOTEUR As CL_MOTEUR

    Private _Description As String = ""

    Public Property Id As String
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            ' Semicolons become colons, so 'a;b' is stored as 'a:b'.
            value = Replace(value, ";", ":")
            _Description = value
        End Set
    End Property
    Public Property Liste_Etats As New List(Of String)

    Sub New()
    End Sub

    Sub New(ByRef _m As CL_MOTEUR, _i As String, _d As String)
        _MOTEUR = _m
        Id = _i
        ' Set through the property, so the semicolon replacement applies here too.
        Description = _d

        Liste_Etats = New List(Of String)
    End Sub
End Class
