''' <summary>
''' Operations on the questionnaire categories (CL_Questionnaire.Liste_Categories) and their score
''' states. A state is "score|*|description" with the score on three digits, e.g. "050|*|Moyen".
''' </summary>
Public Class _CL_CATEGORIES

    ''' <summary>
    ''' Default states: those saved in the INI ("s|*|d|**|s|*|d"), else 000, 050 and 075.
    ''' </summary>
    Public Shared ReadOnly Property _Liste_Etats_Defauts As List(Of String)
        Get
            Dim _memo As String = CL_INI.LIRE("CATEGORIES", "ETATS_DEFAUTS")
            If Trim(_memo) <> "" Then Return Split(_memo, "|**|").ToList
            Return New List(Of String) From {"000|*|" & CL_LANGUAGE.MSG(7201), "050|*|" & CL_LANGUAGE.MSG(7202), "075|*|" & CL_LANGUAGE.MSG(7203)}
        End Get
    End Property

    Public Shared Sub _Mémoriser_Etats_Par_Defaut(ByVal _etats As String)
        CL_INI.ECRIRE("CATEGORIES", "ETATS_DEFAUTS", _etats)
        CL_INI.ENREGISTRER()
    End Sub

    Public Shared Function _Nb_Questions_Liees(ByVal _cat As String) As Integer
        Return CL_Questionnaire.Liste_Questions.Where(Function(q) Trim(UCase(q.Categorie)) = Trim(UCase(_cat))).Count
    End Function

    Public Shared Function _Nb_Points_Questions_Liees(ByVal _cat As String) As Integer
        Return CL_Questionnaire.Liste_Questions.Where(Function(q) Trim(UCase(q.Categorie)) = Trim(UCase(_cat))).Sum(Function(q) q.Point)
    End Function

    ''' <summary>
    ''' Moves every question of _de into _vers and returns how many moved.
    ''' </summary>
    Public Shared Function _Reaffecter_Questions(ByVal _de As String, ByVal _vers As String) As Integer
        Dim _n As Integer = 0
        For Each _q As CL_QUIZ In CL_Questionnaire.Liste_Questions
            If Trim(UCase(_q.Categorie)) = Trim(UCase(_de)) Then
                _q.Categorie = Trim(_vers)
                _n += 1
            End If
        Next
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        Return _n
    End Function

    ''' <summary>
    ''' Adds the category, or changes its description when it exists.
    ''' </summary>
    Public Shared Sub _ADD(ByRef _m As CL_MOTEUR, ByVal _cat As String, ByVal _desc As String)
        If CL_Questionnaire.Liste_Categories.ContainsKey(_cat) Then
            CL_Questionnaire.Liste_Categories(_cat).Description = _desc
        Else
            CL_Questionnaire.Liste_Categories.Add(_cat, New CL_Categorie(_m, _cat, _desc))
        End If
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    ''' <summary>
    ''' Adds a state, replacing one with the same score, and keeps the list in ascending order.
    ''' </summary>
    Public Shared Sub _ADD_Etat(ByRef _m As CL_MOTEUR, ByVal _cat As String, ByVal _score As Integer, ByVal _desc As String)
        If Not CL_Questionnaire.Liste_Categories.ContainsKey(_cat) Then Exit Sub
        With CL_Questionnaire.Liste_Categories(_cat).Liste_Etats
            .RemoveAll(Function(e) Val(Split(e, "|*|").First) = _score)
            .Add(Format(_score, "000") & "|*|" & _desc)
            .Sort()
        End With
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    Public Shared Sub _CLEAR(ByRef _m As CL_MOTEUR, ByVal _cat As String)
        If CL_Questionnaire.Liste_Categories.ContainsKey(_cat) Then CL_Questionnaire.Liste_Categories(_cat).Liste_Etats.Clear()
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
    End Sub

    Public Shared Sub _Generer_Etats_Par_Defaut(ByVal _cat As String)
        _CLEAR(Nothing, _cat)
        For Each _etat As String In _Liste_Etats_Defauts
            _ADD_Etat(Nothing, _cat, CInt(Val(Split(_etat, "|*|").First)), Split(_etat, "|*|").Last)
        Next
    End Sub

    ''' <summary>
    ''' The highest state whose score is at most _taux, followed by "|*|" and its index (0 red, 1
    ''' orange, 2 green), e.g. "050|*|Moyen|*|1"; "" when none applies.
    ''' </summary>
    Public Shared Function _Retourne_Etat(ByVal _taux As Integer, ByVal _cat As String) As String
        Dim _r As String = ""
        If Not CL_Questionnaire.Liste_Categories.ContainsKey(_cat) Then Return _r
        With CL_Questionnaire.Liste_Categories(_cat).Liste_Etats
            For _i As Integer = 0 To .Count - 1
                If Val(Split(.Item(_i), "|*|").First) <= _taux Then _r = .Item(_i) & "|*|" & _i
            Next
        End With
        Return _r
    End Function

End Class
