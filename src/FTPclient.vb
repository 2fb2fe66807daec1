Imports System.IO
Imports System.Net

Namespace Global._FTP

    ''' <summary>
    ''' Client FTP (FtpWebRequest). Hostname sans schéma, éventuellement avec ":port" ; les chemins sont relatifs
    ''' au dossier de connexion. Chaque opération renvoie False en cas d'échec, sans lever d'exception.
    ''' </summary>
    Public Class FTPclient
        Public Property Hostname As String = ""
        Public Property Username As String = ""
        Public Property Password As String = ""

        Public Function FtpCreateDirectory(ByVal dirpath As String) As Boolean
            Return Executer(dirpath, WebRequestMethods.Ftp.MakeDirectory)
        End Function

        ''' <summary>
        ''' GetFileSize is used as the existence test. Any failure gives False, whether the file is
        ''' missing or the connection or credentials fail, so False does not prove the file is
        ''' absent.
        ''' </summary>
        Public Function FtpFileExists(ByVal filename As String) As Boolean
            Return Executer(filename, WebRequestMethods.Ftp.GetFileSize)
        End Function

        Public Function Upload(ByVal localFilename As String, ByVal targetFilename As String) As Boolean
            Return Executer(targetFilename, WebRequestMethods.Ftp.UploadFile, localFilename)
        End Function

        Private Function Executer(ByVal chemin As String, ByVal methode As String, Optional ByVal fichier As String = Nothing) As Boolean
            Try
                Dim rq As FtpWebRequest = WebRequest.Create("ftp://" & Hostname & "/" & chemin.TrimStart("/"c))
                rq.Method = methode
                rq.Credentials = New NetworkCredential(Username, Password)
                ' With no proxy, the request goes straight to Hostname and ignores the system
                ' proxy settings.
                rq.Proxy = Nothing
                If fichier IsNot Nothing Then
                    ' The Using block closes the request stream, which ends the uploaded data
                    ' before GetResponse asks for the server's reply.
                    Using source As FileStream = File.OpenRead(fichier), cible As Stream = rq.GetRequestStream()
                        source.CopyTo(cible)
                    End Using
                End If
                ' GetResponse throws on an FTP error status, so reaching True means the server
                ' accepted the command. The reply body is not read.
                rq.GetResponse().Close()
                Return True
            Catch ex As Exception
                Debug.Print("FTP " & methode & " " & chemin & " : " & ex.Message)
                Return False
            End Try
        End Function
    End Class

End Namespace
