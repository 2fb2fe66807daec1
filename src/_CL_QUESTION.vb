''' <summary>
''' Question models (CL_QUIZ.Modele). Model 3 is an image page that is not a question.
''' </summary>
Public Class _CL_QUESTION
    Public Enum Modeles_de_question
        Image = 3
    End Enum
End Class
