Imports System
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography

Module _WEB
    Private GL_Module As String = "_WEB"

    ''' <summary>
    ''' Returns True only when both the download and the image decode succeed. Any exception, such
    ''' as a bad address or unreadable image data, returns False and leaves the picture box image as
    ''' it was.
    ''' </summary>
    Function LoadWebImageToPictureBox(pb As PictureBox, ImageURL As String) As Boolean
        Dim ms As MemoryStream
        Dim wc As WebClient
        Dim p As String = Trim(ImageURL)

        Try
            'Check If protocol is set to http and if not set it to http
            If Not p.ToLower().StartsWith("http://") AndAlso Not p.ToLower().StartsWith("https://") Then
                p = "http://" & p
            End If

            wc = New WebClient

            'Read the image from the url And load it into a memory stream
            ms = New MemoryStream(wc.DownloadData(p))

            'Load the memory stream into the image of the picturebox
            pb.Image = Image.FromStream(ms)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Declare Function URLDownloadToFile Lib "urlmon" Alias "URLDownloadToFileA" (ByVal pCaller As Long, ByVal szURL As String, ByVal szFileName As String, ByVal dwReserved As Long, ByVal lpfnCB As Long) As Long

    '''''''''''''''''''''''''''''''''
    '                               '
    ' Afficher un fichier FTP WEB   '
    '                               '
    '   ftp://ftp.microsoft.com/    '
    '                               '
    '''''''''''''''''''''''''''''''''

    ' This function will display a files contents  
    ' from an FTP site.
    Public Function DisplayFileFromServer( _
    ByVal serverUri As Uri) As Boolean

        ' The serverUri should start with the ftp:// scheme.
        If serverUri.Scheme <> Uri.UriSchemeFtp Then
            ' Any scheme other than ftp returns False before any request is made.
            Return False
        End If
        ' Get the object used to communicate with the server.
        Dim request As WebClient = New WebClient()

        ' This example assumes the FTP site uses anonymous logon.
        request.Credentials = New NetworkCredential("anonymous", "janeDoe@contoso.com")

        Try
            Dim newFileData() As Byte = request.DownloadData(serverUri.ToString())
            ' The downloaded bytes are always decoded as UTF-8.
            Dim fileString As String = System.Text.Encoding.UTF8.GetString(newFileData)
            Console.WriteLine(fileString)
        Catch e As WebException
            Console.WriteLine(e.ToString())
        End Try
        ' Still returns True after a WebException, whose text only goes to the console. Other
        ' exception types are not caught here.
        Return True
    End Function 'DisplayFileFromServer 

End Module
