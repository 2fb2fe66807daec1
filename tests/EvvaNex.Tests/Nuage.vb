Imports System.Net
Imports System.Net.Sockets
Imports System.Xml.Linq

' Test helper for the tests that use the cloud: once per run it starts stubs/cloud/start.sh (the cloud stand-in,
' built beforehand, and pure-ftpd; needs root) on two free ports in a fresh work folder, points the program at it
' through its proxy settings as config.ini's [PROXY] lines do, turns the cloud on, and stops both at exit.
Public Module Nuage
    Public Const LOGIN As String = "gestionnaire", CODE As String = "demo1234"
    Private _Dossier As String

    ' The stand-in's work folder: cloud.xml (its tables, re-read when changed) and ftp/<ftp user>/ (its FTP folders).
    Public ReadOnly Property Dossier As String
        Get
            If _Dossier Is Nothing Then Demarrer()
            Return _Dossier
        End Get
    End Property

    Private Sub Demarrer()
        Dim f = Programme.Fenetre
        Dim racine As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(racine, "stubs/cloud/start.sh")) : racine = Path.GetDirectoryName(racine.TrimEnd("/"c)) : Loop
        Dim d As String = Path.Combine(Path.GetTempPath(), "evvanex-nuage-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(d) Then Directory.Delete(d, True)
        Dim l1 As New TcpListener(IPAddress.Loopback, 0), l2 As New TcpListener(IPAddress.Loopback, 0)
        l1.Start() : l2.Start()
        Dim ports As String = CType(l1.LocalEndpoint, IPEndPoint).Port & " " & CType(l2.LocalEndpoint, IPEndPoint).Port
        l1.Stop() : l2.Stop()
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", "stubs/cloud/start.sh " & ports & " " & d) With {
            .WorkingDirectory = racine, .UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf Arreter
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Arreter
        Dim ligne As String = ""
        Do Until ligne Is Nothing OrElse ligne.StartsWith("SERVEUR_FTP=")
            ligne = p.StandardOutput.ReadLine()
            If ligne IsNot Nothing AndAlso ligne.Contains("=") Then CL_INI.ECRIRE("PROXY", Split(ligne, "=")(0), Split(ligne, "=")(1))
        Loop
        If ligne Is Nothing Then Throw New Exception("stubs/cloud/start.sh n'a pas démarré le serveur (root et pure-ftpd requis)")
        CL_CLOUD.PROXY = True
        CL_CLOUD.PROXY_HTTP_SERVEUR = CL_INI.LIRE("PROXY", "SERVEUR_HTTP")
        CL_CLOUD.PROXY_FTP_SERVEUR = CL_INI.LIRE("PROXY", "SERVEUR_FTP")
        CL_INI.ECRIRE("CLOUD", "ACTIF", "1")
        CL_CLOUD.CLOUD = True
        _Dossier = d
    End Sub

    Private Sub Arreter(sender As Object, e As EventArgs)
        If _Dossier Is Nothing Then Return
        For Each f In {"cloud.pid", "pureftpd.pid"}
            Try
                Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(_Dossier, f)).Trim())).Kill()
            Catch
            End Try
        Next
        Try
            Directory.Delete(_Dossier, True)
        Catch
        End Try
        _Dossier = Nothing
    End Sub

    ' Logs in as the program does at its start (CL_CLOUD.Initialisation_Authentification reading the INI's AES
    ' login that FormConnect writes); returns CL_CLOUD.CONNECTE.
    Public Function Connecter(Optional identifiant As String = LOGIN, Optional motDePasse As String = CODE) As Boolean
        Dim d = Dossier
        CL_CLOUD.COMPTE_ID = ""
        CL_INI.ECRIRE("CLOUD", "COMPTE", CL_Outils.AES_Encrypt(identifiant, CL_Variables.CRYPT_PASS))
        CL_INI.ECRIRE("CLOUD", "CODE", CL_Outils.AES_Encrypt(motDePasse, CL_Variables.CRYPT_PASS))
        Programme.MOTEUR.CLOUD.Initialisation_Authentification()
        Return CL_CLOUD.CONNECTE
    End Function

    ' The stand-in's tables (cloud.xml): read them, or change them (the stand-in re-reads the file on its next request).
    Public Function Lignes(table As String) As List(Of XElement)
        Return XDocument.Load(Path.Combine(Dossier, "cloud.xml")).Root.Elements(table).ToList()
    End Function

    Public Sub Modifier(action As Action(Of XDocument))
        Dim x As XDocument = XDocument.Load(Path.Combine(Dossier, "cloud.xml"))
        action(x)
        x.Save(Path.Combine(Dossier, "cloud.xml"))
    End Sub
End Module
