''' <summary>
''' Window that keeps a report engine given at construction and lets the user pick one html report
''' file, which is then read line by line, looking at lines whose first non-blank character is "#".
''' </summary>
Public Class FormQuestionnaireMultiple
    Private _MOTEUR As CL_MOTEUR
    Public Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        _MOTEUR = _m
    End Sub
    Private Sub Obj_Bt_Ajouter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Ajouter.Click
        'Ajouter un rapport
        Dim _DLG_CHARGER As New OpenFileDialog
        With _DLG_CHARGER
            .Title = "Charger Questionnaire"
            .Filter = "EvvaNex Rapport|*.html"
            .Multiselect = False
            ' Cancel or any result other than OK leaves without reading a file.
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End With
        If System.IO.File.Exists(_DLG_CHARGER.FileName) Then
            Dim _FICH As New System.IO.StreamReader(_DLG_CHARGER.FileName)
            Dim _DATA As String
            Do
                _DATA = _FICH.ReadLine
                If _DATA IsNot Nothing Then
                    ' After trimming, Mid takes the first character; a blank line gives an empty
                    ' string and never matches.
                    If Mid(Trim(_DATA), 1, 1) = "#" Then
                        'Titre
                    End If
                End If
            Loop Until _DATA Is Nothing
            _FICH.Close()
        End If
    End Sub
End Class
