Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Outils communs : journal, chronomètre, textes HTML/URL, empreintes et chiffrement, dates,
''' presse-papier.
''' </summary>
Public Module CL_Outils
    Public Const _FONTC As String = "Arial"

#Region "Journal"
    Private ReadOnly LISTE_LOGS As New List(Of String)

    ''' <summary>Copie du journal : le port série peut écrire pendant que FormLogs la parcourt.</summary>
    Public ReadOnly Property _LOGS As List(Of String)
        Get
            SyncLock LISTE_LOGS
                Return New List(Of String)(LISTE_LOGS)
            End SyncLock
        End Get
    End Property

    ''' <summary>Ligne "date /**/ catégorie /**/ texte", découpée par FormLogs.</summary>
    Public Sub LOGS_ADD(ByVal txt As String, Optional ByVal categorie As String = "")
        SyncLock LISTE_LOGS
            LISTE_LOGS.Add(Now & " /**/ " & categorie & " /**/ " & txt)
        End SyncLock
    End Sub
#End Region

#Region "Temps"
    ''' <summary>Secondes écoulées sur l'horloge du système ; ne demande aucune initialisation.</summary>
    Public Function TIMER() As Double
        Return Stopwatch.GetTimestamp / Stopwatch.Frequency
    End Function

    Public Sub _Init_CPU()
        LOGS_ADD("CPU : " & Environment.ProcessorCount & " coeur(s), horloge " & Stopwatch.Frequency & " Hz" & IIf(Stopwatch.IsHighResolution, " (haute résolution)", ""))
    End Sub

    ''' <summary>Compte à rebours : "mm:ss", ou "hh:mm:ss" avec heures.</summary>
    Public Function Format_CourtDateTime(ByVal secondes As Long, ByVal heures As Boolean) As String
        If secondes < 0 Then secondes = 0
        Dim m As Long = secondes \ 60
        Return If(heures, Format(m \ 60, "00") & ":" & Format(m Mod 60, "00"), Format(m, "00")) & ":" & Format(secondes Mod 60, "00")
    End Function

    ''' <summary>(0) horodatage pour un nom de fichier "yyyy-MM-dd_HH_mm_ss" ; (1) date relue par CDate.</summary>
    Public Function Generer_DateFichier() As String()
        Dim D As Date = Now
        Return {Format(D, "yyyy-MM-dd_HH_mm_ss"), CStr(D)}
    End Function

    ''' <summary>"yyyy-MM-dd[ hh:mm:ss]" (SQL) vers la date locale.</summary>
    Public Function SQL_vers_DATE(ByVal s As String) As String
        Return CStr(Date.ParseExact(Left(Trim(s), 10), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
    End Function
#End Region

#Region "Textes"
    ''' <summary>Texte d'une valeur pour le rapport HTML (Nothing donne "").</summary>
    Public Function get__SP(ByVal v As Object) As String
        Return _SP(v)
    End Function

    ''' <summary>Sans point-virgule : le texte va aussi dans les données brutes séparées par ";".</summary>
    Public Function _SP(ByVal s As String) As String
        Return (s & "").Replace(";", ",")
    End Function

    Public Function IsAlphaNum(ByVal s As String) As Boolean
        Return s <> "" AndAlso s.All(Function(c) Char.IsLetterOrDigit(c))
    End Function

    Public Function URLENCODE(ByVal s As String) As String
        Return _CL_HTML.CODAGE_URL.Encode(s)
    End Function

    Public Function URLDECODE(ByVal s As String) As String
        Return _CL_HTML.CODAGE_URL.Decode(s)
    End Function
#End Region

#Region "Empreinte et chiffrement"
    ''' <summary>MD5 des octets UTF-8, 32 caractères hexadécimaux en minuscules.</summary>
    Public Function CSTRMD5(ByVal s As String) As String
        Using M As MD5 = MD5.Create()
            Return String.Concat(M.ComputeHash(Encoding.UTF8.GetBytes(s & "")).Select(Function(o) o.ToString("x2")))
        End Using
    End Function

    ''' <summary>AES (clé = SHA-256 de cle), vecteur aléatoire en tête, le tout en Base64.</summary>
    Public Function AES_Encrypt(ByVal texte As String, ByVal cle As String) As String
        If texte = "" Then Return ""
        Using A As Aes = _AES(cle), E As ICryptoTransform = A.CreateEncryptor()
            Dim b() As Byte = Encoding.UTF8.GetBytes(texte)
            Return Convert.ToBase64String(A.IV.Concat(E.TransformFinalBlock(b, 0, b.Length)).ToArray)
        End Using
    End Function

    ''' <summary>Texte vide ou illisible (autre clé, Base64 invalide) : "".</summary>
    Public Function AES_Decrypt(ByVal texte As String, ByVal cle As String) As String
        If texte = "" Then Return ""
        Try
            Dim b() As Byte = Convert.FromBase64String(texte)
            Using A As Aes = _AES(cle)
                A.IV = b.Take(16).ToArray
                Using D As ICryptoTransform = A.CreateDecryptor()
                    Return Encoding.UTF8.GetString(D.TransformFinalBlock(b, 16, b.Length - 16))
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function _AES(ByVal cle As String) As Aes
        Dim A As Aes = Aes.Create()
        Using H As SHA256 = SHA256.Create()
            A.Key = H.ComputeHash(Encoding.UTF8.GetBytes(cle & ""))
        End Using
        Return A
    End Function
#End Region

#Region "Fichiers et presse-papier"
    Public Function ConvertFileToBase64(ByVal chemin As String) As String
        Return Convert.ToBase64String(File.ReadAllBytes(chemin))
    End Function

    Public Function ClipboardExist() As Boolean
        Return Clipboard.ContainsImage()
    End Function

    ''' <summary>Enregistre l'image du presse-papier en JPEG ; "" si réussi, sinon le message d'erreur.</summary>
    Public Function CopyFromClipboard(ByVal chemin As String) As String
        Try
            Using I As Image = Clipboard.GetImage()
                I.Save(chemin, Imaging.ImageFormat.Jpeg)
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
#End Region
End Module
