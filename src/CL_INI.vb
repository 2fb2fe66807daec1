Imports System.IO
Imports System.Text

''' <summary>
''' Fichier de configuration (Chemin_Application) au format "[SECTION]" / "CLE=VALEUR", ";" pour
''' un commentaire. LIRE charge le fichier à la première lecture ; ECRIRE enregistre aussitôt.
''' Un fichier supprimé depuis (Réinitialiser) n'est pas réécrit de mémoire : l'écriture suivante
''' repart du disque.
''' </summary>
Public Module CL_INI
    Public Nom_Fichier_Configuration As String = "config.ini"
    Public Nom_Fichier_Configuration_Old As String = "config.ini.old"
    ''' <summary>
    ''' Sections map to key-value dictionaries, and both levels compare names ignoring case, so
    ''' "[Ecran]" and "ECRAN" reach the same entries.
    ''' </summary>
    Private ReadOnly SECTIONS As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' _Charge records that a load has happened. _Sur_Disque records whether the file existed at
    ''' the last load or was written since; _A_Jour uses it to spot a file deleted afterwards.
    ''' </summary>
    Private _Charge As Boolean = False, _Sur_Disque As Boolean = False

    Private ReadOnly Property Fichier As String
        Get
            ' The folder and the file name are simply concatenated, with no separator added
            ' between them.
            Return CL_Variables.Chemin_Application & Nom_Fichier_Configuration
        End Get
    End Property

    ''' <summary>Crée le fichier s'il n'existe pas encore.</summary>
    Public Sub Initialisation()
        Try
            ' Writes an empty file only when none exists, so an existing configuration is never
            ' overwritten here.
            If Not File.Exists(Fichier) Then File.WriteAllText(Fichier, "", Encoding.UTF8)
        Catch ex As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
        End Try
    End Sub

    Public Sub CHARGER()
        SyncLock SECTIONS
            ' Memory is emptied before reading, so a missing file leaves every lookup returning
            ' "".
            SECTIONS.Clear()
            _Charge = True
            _Sur_Disque = File.Exists(Fichier)
            If Not _Sur_Disque Then Return
            Dim Section As Dictionary(Of String, String) = _Section("")
            For Each Ligne As String In File.ReadAllLines(Fichier, Encoding.UTF8)
                ' Keys before any header go to the "" section. For the line "  Largeur = 800", the
                ' trimmed line gives key "Largeur" and value " 800", because only the key is
                ' trimmed.
                Dim L As String = Ligne.Trim, p As Integer = L.IndexOf("=")
                If L.StartsWith("[") And L.EndsWith("]") Then
                    Section = _Section(L.Substring(1, L.Length - 2).Trim)
                ElseIf Not L.StartsWith(";") And p > 0 Then
                    Section(L.Substring(0, p).Trim) = L.Substring(p + 1)
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>Réécrit tout le fichier ; la version précédente est gardée dans Nom_Fichier_Configuration_Old.</summary>
    Public Sub ENREGISTRER()
        SyncLock SECTIONS
            _A_Jour()
            Dim T As New StringBuilder
            For Each S As KeyValuePair(Of String, Dictionary(Of String, String)) In SECTIONS
                ' Empty sections are not written. The "" section is written without a header, and
                ' each section ends with a blank line.
                If S.Value.Count = 0 Then Continue For
                If S.Key <> "" Then T.AppendLine("[" & S.Key & "]")
                For Each C As KeyValuePair(Of String, String) In S.Value
                    T.AppendLine(C.Key & "=" & C.Value)
                Next
                T.AppendLine()
            Next
            Try
                ' The current file is copied over the .old file before being replaced. A failed
                ' write is only logged and leaves _Sur_Disque unchanged.
                If File.Exists(Fichier) Then File.Copy(Fichier, CL_Variables.Chemin_Application & Nom_Fichier_Configuration_Old, True)
                File.WriteAllText(Fichier, T.ToString, Encoding.UTF8)
                _Sur_Disque = True
            Catch ex As Exception
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & New StackFrame().GetMethod().Name & " ] - " & ex.Message)
            End Try
        End SyncLock
    End Sub

    ''' <summary>"" pour une clé absente.</summary>
    Public Function LIRE(ByVal section As String, ByVal cle As String) As String
        SyncLock SECTIONS
            ' LIRE loads on first use but does not check for a deleted file, so it keeps answering
            ' from memory until the next ECRIRE or ENREGISTRER.
            If Not _Charge Then CHARGER()
            Dim S As Dictionary(Of String, String) = Nothing, V As String = ""
            If SECTIONS.TryGetValue(section, S) AndAlso S.TryGetValue(cle, V) Then Return V
            Return ""
        End SyncLock
    End Function

    Public Sub ECRIRE(ByVal section As String, ByVal cle As String, ByVal valeur As Object)
        SyncLock SECTIONS
            _A_Jour()
            ' _A_Jour runs first, so after a deletion the reload happens before the new value is
            ' set. The call inside ENREGISTRER then finds _Sur_Disque False and keeps that value.
            ' A Nothing value is stored as "".
            _Section(section)(cle) = CStr(valeur) & ""
            ENREGISTRER()
        End SyncLock
    End Sub

    ''' <summary>Charge le fichier s'il ne l'est pas, ou à nouveau s'il a été supprimé depuis.</summary>
    Private Sub _A_Jour()
        ' Reloads when never loaded, or when the file was present at the last load or write but is
        ' gone now.
        If Not _Charge OrElse (_Sur_Disque AndAlso Not File.Exists(Fichier)) Then CHARGER()
    End Sub

    Private Function _Section(ByVal nom As String) As Dictionary(Of String, String)
        ' Missing sections are created on demand, so writing to a new section needs no prior
        ' setup.
        If Not SECTIONS.ContainsKey(nom) Then SECTIONS.Add(nom, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        Return SECTIONS(nom)
    End Function
End Module
