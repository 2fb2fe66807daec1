Imports System.IO
Imports System.Text

''' <summary>
''' Textes de l'interface, lus dans LangFR.txt (UTF-8) : une ligne "id=texte" par message, "#" en
''' début de ligne pour un commentaire, "#SAUT#" pour un retour à la ligne.
''' </summary>
Public Module CL_LANGUAGE
    Private ReadOnly MESSAGES As New Dictionary(Of Integer, String)

    ''' <summary>Fichier absent ou illisible : la table reste vide, MSG rend alors "[id]".</summary>
    Public Sub _Charger()
        MESSAGES.Clear()
        Try
            For Each Ligne As String In File.ReadAllLines(CL_Variables.Chemin_Application & "LangFR.txt", Encoding.UTF8)
                Dim p As Integer = Ligne.IndexOf("=")
                If Ligne.StartsWith("#") Or p < 1 Then Continue For
                Dim id As Integer
                If Integer.TryParse(Ligne.Substring(0, p).Trim, id) Then MESSAGES(id) = Ligne.Substring(p + 1).Replace("#SAUT#", vbCrLf)
            Next
        Catch ex As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    Public Function MSG(ByVal id As Integer) As String
        Dim Texte As String = Nothing
        If MESSAGES.TryGetValue(id, Texte) Then Return Texte
        Return "[" & id & "]"
    End Function
End Module
