' Stand-in for the program's cloud web service (HTTP_SERVEUR/sql/<dir>/<file>.php and the update check's
' /download/version.txt). Tables live in a DataSet saved as XML after each change.
' Usage: mono CloudStandIn.exe <port> <datafile>   (datafile made from seed.xml when missing)
'        mono CloudStandIn.exe --ftp <datafile>     (prints "quizftp-<ID>@<ftp host> <password>" per account)
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text

Module Serveur
    Const MD5_CODE As String = "<md5-salt>"                    ' CL_CLOUD.MD5_CODE
    Const SCHEMA As String = "serveur:version|comptes:id nom description nb_licences nb_abonnements date_creation date_expiration actif|" &
        "participants:id id_compte identifiant mot_de_passe email pseudo nom photo niveau_acces tag date_creation date_dernier_acces date_abonnement date_expiration actif nouveau archiver ip materiel|" &
        "groupes:id id_compte nom description id_auteur date_creation actif date_inactif publique highscore tag|" &
        "questionnaires:id id_compte titre rubrique tag id_auteur difficulte date_creation actif date_inactif publique une stockage media url|" &
        "categories:id_questionnaire id description liste_etats|" &
        "questions:id_questionnaire id categorie modele img_q img_a img_b img_c img_d bonne_reponse duree points points_penalites source titre_question titre_a titre_b titre_c titre_d media url media2 url2|" &
        "ressources:id id_compte id_auteur titre description categorie type_media taille date_creation date_expiration url fichier actif|" &
        "messages:id id_compte id_groupe id_auteur id_destinataire message date_creation lu actif|" &
        "equipes:id id_compte nom date_creation id_auteur mode|" &
        "examens:id id_compte id_auteur id_questionnaire id_groupe titre date_creation actif tag date_debut date_fin duree strict_plage points xp|" &
        "resultats:id_examen date_creation id_participant points points_penalites points_max temps justes faux total xp_total date_debut date_fin tentative|" &
        "liens:t a b commentaire"
    Const TYPES_LIENS As String = "gu gq rq rg eu eg eq er"     ' g groupe, q questionnaire, r ressource, e équipe, u participant
    Const DATE_SQL As String = "yyyy-MM-dd HH:mm:ss"

    Dim BASE As New DataSet("cloud")
    Dim FICHIER As String, DATE_FICHIER As Date, SALE As Boolean, CHANGEMENTS As Integer
    Dim Q As New Dictionary(Of String, String)
    Dim ROUTES As New Dictionary(Of String, KeyValuePair(Of String, Func(Of String)))

    Sub Main(args As String())
        For Each tdef In Split(SCHEMA, "|")
            Dim dt = BASE.Tables.Add(Split(tdef, ":")(0))
            For Each c In Split(Split(tdef, ":")(1)) : dt.Columns.Add(c).DefaultValue = "" : Next
        Next
        FICHIER = Path.GetFullPath(args(1))
        If Not File.Exists(FICHIER) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.xml"), FICHIER)
        Charger()
        If args(0) = "--ftp" Then
            For Each c In Lignes("comptes")
                Console.WriteLine("quizftp-" & UCase(S(c, "id")) & "@ftp.cluster006.ovh.net " & Mid(CSTRMD5(UCase(S(c, "id")) & "code-" & MD5_CODE), 1, 9) & "A")
            Next
            Return
        End If
        Definir()
        ' A 127.0.0.1 prefix refuses the proxy-form requests of the program (Mono matches the prefix host against
        ' the request's host): listen on every address and answer loopback callers only.
        Dim ecoute As New HttpListener
        ecoute.Prefixes.Add("http://*:" & args(0) & "/")
        ecoute.Start()
        Console.WriteLine("CloudStandIn: port " & args(0) & ", données " & FICHIER)
        Do
            Dim ctx = ecoute.GetContext()
            Try
                Traiter(ctx)
            Catch ex As Exception
                Console.WriteLine("ERREUR " & ex.ToString)
            End Try
        Loop
    End Sub

    Sub Charger()
        BASE.Clear()
        BASE.ReadXml(FICHIER, XmlReadMode.IgnoreSchema)
        BASE.AcceptChanges()
        DATE_FICHIER = File.GetLastWriteTimeUtc(FICHIER)
    End Sub

    Sub Traiter(ctx As HttpListenerContext)
        Dim url = ctx.Request.RawUrl, chemin = url, reponse = "", code = 200
        If File.GetLastWriteTimeUtc(FICHIER) <> DATE_FICHIER Then Charger()   ' the data file was edited by hand or a test
        If chemin.Contains("?") Then chemin = chemin.Substring(0, chemin.IndexOf("?"))
        If chemin.StartsWith("http://") Then chemin = If(chemin.IndexOf("/", 7) < 0, "/", chemin.Substring(chemin.IndexOf("/", 7)))
        Q.Clear()
        For Each p In Split(If(url.Contains("?"), url.Substring(url.IndexOf("?") + 1), ""), "&")
            If p.IndexOf("=") > 0 Then Q(p.Substring(0, p.IndexOf("="))) = WebUtility.UrlDecode(p.Substring(p.IndexOf("=") + 1))
        Next
        Dim route As KeyValuePair(Of String, Func(Of String)) = Nothing
        If Not IPAddress.IsLoopback(ctx.Request.RemoteEndPoint.Address) Then
            code = 403
        ElseIf chemin = "/download/version.txt" Then
            reponse = S(Lignes("serveur").FirstOrDefault, "version")
        ElseIf Not ROUTES.TryGetValue(chemin, route) Then
            code = 404
        ElseIf Not SignatureOk(route.Key) Then
            reponse = "ERREUR MD5"
        Else
            Journal(ctx.Request.RemoteEndPoint.Address.ToString)
            Try
                reponse = route.Value()()
            Catch ex As Exception
                code = 500 : reponse = ex.Message
            End Try
            If BASE.HasChanges OrElse SALE Then
                BASE.AcceptChanges() : SALE = False
                BASE.WriteXml(FICHIER) : DATE_FICHIER = File.GetLastWriteTimeUtc(FICHIER)
            End If
        End If
        Console.WriteLine(code & " " & chemin & " -> " & Left(reponse, 200))
        Dim octets = New UTF8Encoding(False).GetBytes(reponse)
        ctx.Response.StatusCode = code
        ctx.Response.ContentType = If(chemin.StartsWith("/sql/stats/"), "text/html", "text/plain") & "; charset=utf-8"
        ctx.Response.ContentLength64 = octets.Length
        ctx.Response.OutputStream.Write(octets, 0, octets.Length)
        ctx.Response.Close()
    End Sub

    ' md5 = CSTRMD5(values of the listed keys in order & MD5_CODE); "~k" = the client hashed Trim(k) but sent k.
    Function SignatureOk(cles As String) As Boolean
        Dim texte = ""
        For Each k In Split(cles)
            texte &= If(k.StartsWith("~"), Trim(Arg(k.Substring(1))), Arg(k))
        Next
        Return String.Equals(CSTRMD5(texte & MD5_CODE), Arg("md5"), StringComparison.OrdinalIgnoreCase)
    End Function

    Function CSTRMD5(s As String) As String
        Using h = System.Security.Cryptography.MD5.Create()
            Return String.Concat(h.ComputeHash(Encoding.UTF8.GetBytes(s)).Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    ' STR_ARG_LOG: log_a (author id) and log_m (machine name) ride on every query, outside the signature.
    Sub Journal(ip As String)
        Dim r = Ligne("participants", Arg("log_a"))
        If r IsNot Nothing Then r("date_dernier_acces") = Maintenant() : r("ip") = ip : r("materiel") = Arg("log_m")
    End Sub

#Region "Endpoints"

    Sub Def(nom As String, signature As String, f As Func(Of String))
        ROUTES("/sql/" & nom & ".php") = New KeyValuePair(Of String, Func(Of String))(signature, f)
    End Sub

    Sub Definir()
        Const PCOLS = "id id_compte pseudo nom email mot_de_passe niveau_acces date_creation date_dernier_acces date_abonnement date_expiration actif @commentaire"
        Const GCOLS = "id id_compte nom description id_auteur date_creation actif date_inactif #u @id_auteur.nom publique #q tag #e highscore"
        Const QCOLS = "id titre rubrique id_auteur difficulte date_creation actif date_inactif @nb_questions @nb_inscrits publique une stockage @id_auteur.nom tag #e"
        Const RCOLS = "id titre description categorie type_media taille date_creation date_expiration actif @id_auteur.nom id_auteur #e"
        Const XCOLS = "id id_compte id_auteur @id_auteur.nom id_questionnaire @id_questionnaire.titre date_creation titre actif tag date_debut date_fin duree strict_plage id_groupe @id_groupe.nom points xp @nb_resultats @nb_participants"
        ' participants and accounts
        Def("se_connecter_2020_v1", "u p", AddressOf Connexion)
        Def("u/show_licences_v2020_v1", "c op", Function() Liste(De("participants", Function(r) Compte(r) AndAlso (S(r, "archiver") = "1") = (Arg("op") = "1")), "id id_compte identifiant email pseudo nom niveau_acces date_creation date_dernier_acces date_abonnement date_expiration actif nouveau photo tag @groupes mot_de_passe"))
        Def("u/insert_utilisateur_v2020_v1", "c p n em u p1 a r t", AddressOf NouvelUtilisateur)
        Def("u/update_utilisateurs_v2020_v1", "c ids p n em u p1 r a t e x ac", AddressOf MajUtilisateurs)
        Def("u/delete_utilisateurs_v2020", "c ids", Function() Rep(Supprimer("participants", "ids"), ""))
        Def("u/update_utilisateur_code_v2020", "id", Function() Modifier("participants", "id", "mot_de_passe:" & CSTRMD5("1234" & MD5_CODE)))
        Def("u/show_participant_v2020", "e", Function() Liste(De("participants", Function(r) S(r, "email") = LCase(Arg("e"))), "id id_compte email pseudo nom niveau_acces date_creation date_dernier_acces date_abonnement date_expiration actif @id_compte.nom"))
        Def("u/show_participants_v2020", "c g", Function() Liste(De("participants", Function(r) Compte(r) AndAlso Not Lie("g", Arg("g"), "u", S(r, "id"))), "id nom pseudo email date_dernier_acces actif niveau_acces"))   ' candidates for group g
        Def("a/stats_connexions_v2020", "c a", AddressOf Connectes)
        ' the statistics pages a browser opens (FormCloud's "Voir statistiques" buttons)
        For Each p In {"questionnaire a q g", "questionnaire_groupe a q g", "questionnaire_participant q u"}
            Dim cles = p.Substring(p.IndexOf(" ") + 1)
            Def("stats/stats_" & Split(p)(0) & "_v2020", cles, Function() "<html><body><h1>Statistiques</h1><p>" & String.Join(", ", Split(cles).Select(Function(k) k & "=" & Arg(k))) & "</p></body></html>")
        Next
        Def("u/show_participants_du_questionnaire_v2020", "q", Function() Liste(De("participants", Function(r) Lies("q", Arg("q"), "g").Any(Function(g) Lie("g", g, "u", S(r, "id")))), PCOLS & " @groupes @nb_reset"))
        Def("u/show_participants_du_groupe_v2020", "g", Function() Liste(De("participants", Function(r) Lie("g", Arg("g"), "u", S(r, "id"))), PCOLS))
        ' groups
        Def("g/show_groupes_v2020", "c a id op", Function() Liste(De("groupes", Function(r) Filtre(r, "qr", Val(Arg("op")), Arg("id"))), GCOLS))
        Def("g/insert_groupe_v2020", "c a t d o1 o2 o3 tag", Function() S(Poser("groupes", "c=id_compte a=id_auteur t=nom d=description o1=actif o2=publique o3=highscore tag=tag"), "id"))
        Def("g/update_groupe_v2020", "g t d o1 o2 o3 tag", Function() Modifier("groupes", "g", "t=nom d=description o1=actif o2=publique o3=highscore tag=tag"))
        Def("g/delete_groupe_v2020", "g", Function() Supprimer("groupes", "g"))
        Def("a/insert_participants_au_groupe_v2020", "g u", Function() Lier("g", "g", "u", "u"))
        Def("a/delete_participant_du_groupe_v2020", "g u", Function() Delier("g", "g", "u", "u"))
        Def("a/insert_questionnaires_au_groupe_v2020", "g q", Function() Lier("g", "g", "q", "q"))
        Def("a/insert_groupes_au_questionnaire_v2020", "q g", Function() Lier("q", "q", "g", "g"))
        Def("a/delete_groupe_du_questionnaire_v2020", "g q", Function() Delier("g", "g", "q", "q"))
        ' questionnaires
        Def("q/show_questionnaires_v2020", "c a id op", Function() Liste(De("questionnaires", Function(r) Filtre(r, "gr", Val(Arg("op")), Arg("id"))), QCOLS))
        Def("q/insert_questionnaire_v2020", "c t a d s tag m url", Function() S(Poser("questionnaires", "c=id_compte t=titre a=id_auteur d=difficulte s=stockage tag=tag m=media url=url actif:1 publique:0 une:0"), "id"))
        Def("q/insert_categorie_v2020", "q ~id ~d ~l", Function() If(Poser("categories", "d=description l=liste_etats", "q=id_questionnaire id=id") Is Nothing, "0", "1"))
        Def("q/insert_question_v2020", "q q2 c m iq ia ib ic id b d p pp s", Function() If(Poser("questions", "c=categorie m=modele iq=img_q ia=img_a ib=img_b ic=img_c id=img_d b=bonne_reponse d=duree p=points pp=points_penalites s=source", "q=id_questionnaire q2=id") Is Nothing, "0", "1"))
        Def("q/insert_question2_v2020", "q q2 ~tq ~ta ~tb ~tc ~td a ~url a2 ~url2", Function() If(Poser("questions", "tq=titre_question ta=titre_a tb=titre_b tc=titre_c td=titre_d a=media url=url a2=media2 url2=url2", "q=id_questionnaire q2=id") Is Nothing, "0", "1"))
        Def("q/update_questionnaire_v2020", "id t r d o1 o2 o3 tag", Function() Modifier("questionnaires", "id", "t=titre r=rubrique d=difficulte o1=actif o2=publique o3=une tag=tag"))
        Def("q/delete_questionnaire_v2020", "q", Function() Supprimer("questionnaires", "q", "categories:id_questionnaire questions:id_questionnaire"))
        Def("q/show_rubriques_compte_v2020", "c a", Function() String.Join("<br>", De("questionnaires", Function(r) Compte(r) AndAlso S(r, "rubrique") <> "").GroupBy(Function(r) S(r, "rubrique") & "|" & S(r, "id_auteur")).Select(Function(g) Champs(g.First, "rubrique id_auteur @id_auteur.nom") & "|*|" & g.Count)))
        ' resources
        Def("r/show_ressources_v2020", "c a op id", Function() Liste(De("ressources", Function(r) Filtre(r, "qg", Val(Arg("op")), Arg("id"))), RCOLS))
        Def("r/insert_ressource_2020", "c a ~t ~d ~z ~m s ~e ~u ~f", Function() S(Poser("ressources", "c=id_compte a=id_auteur t=titre d=description z=categorie m=type_media s=taille e=date_expiration u=url f=fichier actif:1"), "id"))
        Def("r/update_ressource_v2020", "id t d c ex e", Function() Modifier("ressources", "id", "t=titre d=description c=categorie ex=date_expiration e=actif"))
        Def("r/delete_ressource_v2020", "id", Function() Supprimer("ressources", "id"))
        Def("a/insert_questionnaires_a_la_ressource_v2020", "r q", Function() Lier("r", "r", "q", "q"))
        Def("a/delete_questionnaire_de_la_ressource_v2020", "r q", Function() Delier("r", "r", "q", "q"))
        Def("a/insert_groupes_a_la_ressource_v2020", "r g", Function() Lier("r", "r", "g", "g"))
        Def("a/delete_groupe_de_la_ressource_v2020", "r g", Function() Delier("r", "r", "g", "g"))
        Def("a/insert_ressources_au_questionnaire_v2020", "q r", Function() Lier("q", "q", "r", "r"))
        Def("a/insert_ressources_au_groupe_v2020", "g r", Function() Lier("g", "g", "r", "r"))
        ' exams
        Def("ex/update_examen", "id t q g xp p d dd df s tag e", AddressOf MajExamen)
        Def("ex/show_examen", "id", Function() Liste(De("examens", Function(r) S(r, "id") = Arg("id")), XCOLS))
        Def("ex/show_examens", "c a", Function() Liste(De("examens", Function(r) Compte(r) AndAlso (S(r, "id_auteur") = Arg("a") OrElse CoEquipiers(Arg("a")).Contains(S(r, "id_auteur")))), XCOLS))
        Def("ex/show_examen_resultats", "id", Function() Liste(De("resultats", Function(r) S(r, "id_examen") = Arg("id")), "date_creation id_participant @id_participant.nom @id_participant.pseudo points points_penalites points_max temps justes faux total xp_total date_debut date_fin tentative"))
        Def("ex/delete_examen", "id", Function() Supprimer("examens", "id", "resultats:id_examen"))
        ' messages
        Def("m/show_messages_v2020", "a", Function() Liste(De("messages", Function(r) S(r, "id_auteur") = Arg("a") OrElse CoEquipiers(Arg("a")).Contains(S(r, "id_auteur"))), "id id_compte id_groupe @id_groupe.nom id_auteur id_destinataire @id_destinataire.nom message date_creation lu actif @id_auteur.nom @id_auteur.pseudo"))
        Def("m/insert_message_v2020", "c g a d m", Function() S(Poser("messages", "c=id_compte g=id_groupe a=id_auteur d=id_destinataire m=message lu:0 actif:1"), "id"))
        Def("m/update_message_v2020", "id g d m e", Function() Modifier("messages", "id", "g=id_groupe d=id_destinataire m=message e=actif"))
        Def("m/delete_message_v2020", "id", Function() Supprimer("messages", "id"))
        ' teams
        Def("e/show_equipes_v2020", "c a", Function() Liste(De("equipes", Function(r) Compte(r) AndAlso EquipeDe(r, Arg("a"))), "id nom date_creation id_auteur @id_auteur.nom #u mode"))
        Def("e/show_membres_equipe_v2020", "c id op", Function() Liste(De("participants", Function(r) If(Arg("op") = "1", Compte(r) AndAlso Val(S(r, "niveau_acces")) <= 2 AndAlso Not EquipeDe(Ligne("equipes", Arg("id")), S(r, "id")), Lie("e", Arg("id"), "u", S(r, "id")))), "id nom pseudo email actif tag"))
        Def("e/show_equipe_groupes_v2020", "c id a op", Function() Liste(De("groupes", Function(r) Filtre(r, "qr", 5 + Val(Arg("op")), Arg("id"))), "id nom description actif id_auteur @id_auteur.nom #u publique #e"))
        Def("e/show_equipe_questionnaires_v2020", "c a id op", Function() Liste(De("questionnaires", Function(r) Filtre(r, "gr", 5 + Val(Arg("op")), Arg("id"))), QCOLS))
        Def("e/show_equipe_ressources_v2020", "c a id op", Function() Liste(De("ressources", Function(r) Filtre(r, "qg", 5 + Val(Arg("op")), Arg("id"))), RCOLS))
        Def("e/insert_equipe_v2020", "c a t f", Function() S(Poser("equipes", "c=id_compte a=id_auteur t=nom f=mode"), "id"))
        Def("e/update_equipe_v2020", "e t f", Function() Modifier("equipes", "e", "t=nom f=mode"))
        Def("e/delete_equipe_v2020", "e", Function() Supprimer("equipes", "e"))
        Def("e/insert_membres_equipe_v2020", "id ids", Function() Lier("e", "id", "u", "ids"))
        Def("e/delete_membre_equipe_v2020", "id ida", Function() Delier("e", "id", "u", "ida"))
        Def("e/insert_groupes_equipe_v2020", "e ids", Function() Lier("e", "e", "g", "ids"))
        Def("e/delete_groupe_equipe_v2020", "e g", Function() Delier("e", "e", "g", "g"))
        Def("e/insert_questionnaires_equipe_v2020", "e ids", Function() Lier("e", "e", "q", "ids"))
        Def("e/delete_questionnaire_equipe_v2020", "e q", Function() Delier("e", "e", "q", "q"))
        Def("e/insert_ressources_equipe_v2020", "e ids", Function() Lier("e", "e", "r", "ids"))
        Def("e/delete_ressource_equipe_v2020", "e r", Function() Delier("e", "e", "r", "r"))
        Def("e/show_ids_auteur_v2020", "c a", Function() String.Join("<br>", CoEquipiers(Arg("a"))))
    End Sub

    ' Login: accepted (column 12 = 1) only for an active participant of an active account, neither expired.
    Function Connexion() As String
        Dim r = De("participants", Function(x) (S(x, "identifiant") = LCase(Arg("u")) OrElse S(x, "email") = LCase(Arg("u"))) AndAlso String.Equals(S(x, "mot_de_passe"), Arg("p"), StringComparison.OrdinalIgnoreCase)).FirstOrDefault
        If r Is Nothing Then Return "0"
        r("date_dernier_acces") = Maintenant()
        Dim c = Ligne("comptes", S(r, "id_compte"))
        Dim ok = S(r, "actif") = "1" AndAlso c IsNot Nothing AndAlso S(c, "actif") = "1" AndAlso Valide(S(r, "date_expiration")) AndAlso Valide(S(c, "date_expiration"))
        Return Champs(r, "identifiant mot_de_passe id id_compte pseudo nom niveau_acces email date_creation date_dernier_acces date_abonnement date_expiration") &
            "|*|" & If(ok, "1", "0") & "|*|" & Champs(r, "@id_compte.nom @id_compte.description @id_compte.nb_licences @id_compte.nb_abonnements")
    End Function

    Function Valide(d As String) As Boolean
        Dim x As Date
        Return d = "" OrElse d = "-1" OrElse (Date.TryParse(d, CultureInfo.InvariantCulture, DateTimeStyles.None, x) AndAlso x.Date >= Today)
    End Function

    ' A new user: refused past the account's licence count and on a used e-mail or login.
    Function NouvelUtilisateur() As String
        Dim c = Ligne("comptes", Arg("c"))
        If c Is Nothing Then Return Rep(-3, "Compte inconnu")
        If De("participants", AddressOf Compte).Count >= Val(S(c, "nb_licences")) Then Return Rep(-2, "Limite de licences atteinte")
        If Doublon("") <> "" Then Return Rep(-1, Doublon(""))
        Return Rep(S(Poser("participants", "c=id_compte p=pseudo n=nom em=email u=identifiant p1=mot_de_passe a=niveau_acces r=photo t=tag actif:1 nouveau:1 archiver:0"), "id"), "")
    End Function

    Function MajUtilisateurs() As String
        Dim d = If(Ids("ids").Count = 1, Doublon(Ids("ids")(0)), "")
        Return If(d <> "", Rep(-1, d), Rep(Modifier("participants", "ids", "p=pseudo n=nom em=email u=identifiant p1=mot_de_passe r=photo a=niveau_acces t=tag e=actif x=archiver", True), ""))
    End Function

    Function Doublon(moi As String) As String
        For Each p In {"em=email", "u=identifiant"}
            Dim v = LCase(Arg(Split(p, "=")(0))), c = Split(p, "=")(1)
            If v <> "" AndAlso v <> "-1" AndAlso De("participants", Function(r) S(r, c) = v AndAlso S(r, "id") <> moi).Any Then Return "Duplicate entry '" & v & "' for key '" & c & "'"
        Next
        Return ""
    End Function

    ' Connected in the last 15 minutes, one row per (participant, group), all on one line.
    Function Connectes() As String
        Dim res As New List(Of String), x As Date
        For Each r In De("participants", Function(p) Compte(p) AndAlso Date.TryParse(S(p, "date_dernier_acces"), CultureInfo.InvariantCulture, DateTimeStyles.None, x) AndAlso Now - x < TimeSpan.FromMinutes(15))
            Dim debut = Champs(r, "id id_compte pseudo nom email photo niveau_acces date_creation date_dernier_acces ip materiel")
            Dim gs = Lies("u", S(r, "id"), "g")
            If gs.Count = 0 Then res.Add(debut & "|*||*|")
            For Each g In gs
                res.Add(debut & "|*|" & g & "|*|" & Champ(Ligne("groupes", g), "nom"))
            Next
        Next
        Return String.Join("<br>", res)
    End Function

    ' Exam update: "-1" leaves a field as it is; 1 = changed, 0 = nothing changed or a date it cannot read.
    Function MajExamen() As String
        For Each k In {"dd", "df"}
            If Arg(k) <> "-1" AndAlso Not Date.TryParseExact(Arg(k), DATE_SQL, CultureInfo.InvariantCulture, DateTimeStyles.None, Nothing) Then Return Rep(0, "date")
        Next
        CHANGEMENTS = 0
        Modifier("examens", "id", "t=titre q=id_questionnaire g=id_groupe xp=xp p=points d=duree dd=date_debut df=date_fin s=strict_plage tag=tag e=actif", True)
        Return Rep(If(CHANGEMENTS > 0, 1, 0), "")
    End Function

#End Region

#Region "Generic handlers"

    Function Arg(k As String) As String
        Dim s As String = Nothing
        Return If(Q.TryGetValue(k, s), s, "")
    End Function

    Function Ids(k As String) As List(Of String)
        Return Split(Arg(k).Replace(";", ",").Replace(" ", ","), ",").Where(Function(x) x <> "").ToList
    End Function

    Function T(nom As String) As DataTable
        Return BASE.Tables(nom)
    End Function

    Function S(r As DataRow, c As String) As String
        Return If(r Is Nothing OrElse Not r.Table.Columns.Contains(c) OrElse IsDBNull(r(c)), "", CStr(r(c)))
    End Function

    Function Lignes(table As String) As List(Of DataRow)
        Return T(table).Rows.Cast(Of DataRow).ToList
    End Function

    Function De(table As String, filtre As Func(Of DataRow, Boolean)) As List(Of DataRow)
        Return Lignes(table).Where(filtre).ToList
    End Function

    Function Ligne(table As String, id As String) As DataRow
        Return Lignes(table).FirstOrDefault(Function(r) UCase(S(r, "id")) = UCase(Trim(id)))
    End Function

    Function Maintenant() As String
        Return Now.ToString(DATE_SQL, CultureInfo.InvariantCulture)
    End Function

    Function Rep(n As Integer, message As String) As String
        Return n & " /* = */ " & message
    End Function

    Function Lettre(table As String) As String
        Dim i = Array.IndexOf(Split("groupes questionnaires ressources equipes participants"), table)
        Return If(i < 0, "-", "gqreu"(i))
    End Function

    Function Compte(r As DataRow) As Boolean
        Return UCase(S(r, "id_compte")) = UCase(Trim(Arg("c")))
    End Function

    ' Rows of account c that author a owns, that are public, or that a team of a shares.
    Function Visible(r As DataRow) As Boolean
        Return Compte(r) AndAlso (S(r, "id_auteur") = Arg("a") OrElse S(r, "publique") = "1" OrElse
            Lies(Lettre(r.Table.TableName), S(r, "id"), "e").Any(Function(e) EquipeDe(Ligne("equipes", e), Arg("a"))))
    End Function

    ' op: 1/2 linked to id (kinds xy(0)/xy(1)), 3/4 visible and not linked, 5/6 the same with a team, 7 visible and active.
    Function Filtre(r As DataRow, xy As String, op As Integer, id As String) As Boolean
        Dim lien = Lie(Lettre(r.Table.TableName), S(r, "id"), If(op >= 5, "e", xy(1 - op Mod 2)), id)
        Select Case op
            Case 1, 2, 5 : Return Compte(r) AndAlso lien
            Case 3, 4, 6 : Return Visible(r) AndAlso Not lien
            Case 7 : Return Visible(r) AndAlso S(r, "actif") = "1"
        End Select
        Return Visible(r)
    End Function

    Function EquipeDe(e As DataRow, a As String) As Boolean
        Return e IsNot Nothing AndAlso (S(e, "id_auteur") = a OrElse Lie("e", S(e, "id"), "u", a))
    End Function

    Function CoEquipiers(a As String) As List(Of String)
        Return De("equipes", Function(e) EquipeDe(e, a)).SelectMany(Function(e) Lies("e", S(e, "id"), "u").Concat({S(e, "id_auteur")})).Where(Function(x) x <> a).Distinct.ToList
    End Function

    Function LiensDe(x As String, idx As String, y As String, idy As String) As List(Of DataRow)
        Return De("liens", Function(l) (S(l, "t") = x & y AndAlso S(l, "a") = idx AndAlso (idy Is Nothing OrElse S(l, "b") = idy)) OrElse
                                       (S(l, "t") = y & x AndAlso S(l, "b") = idx AndAlso (idy Is Nothing OrElse S(l, "a") = idy)))
    End Function

    Function Lies(x As String, idx As String, y As String) As List(Of String)
        Return LiensDe(x, idx, y, Nothing).Select(Function(l) If(S(l, "t")(0) = x, S(l, "b"), S(l, "a"))).ToList
    End Function

    Function Lie(x As String, idx As String, y As String, idy As String) As Boolean
        Return LiensDe(x, idx, y, idy).Count > 0
    End Function

    ' Links (x, value of key kx) to each id listed in key ky; returns the links made.
    Function Lier(x As String, kx As String, y As String, ky As String) As Integer
        Dim n = 0
        For Each idy In Ids(ky)
            If Lie(x, Arg(kx), y, idy) Then Continue For
            If Split(TYPES_LIENS).Contains(x & y) Then T("liens").Rows.Add(x & y, Arg(kx), idy, "") Else T("liens").Rows.Add(y & x, idy, Arg(kx), "")
            n += 1
        Next
        Return n
    End Function

    Function Delier(x As String, kx As String, y As String, ky As String) As Integer
        Return Retirer(LiensDe(x, Arg(kx), y, Arg(ky)))
    End Function

    Function Retirer(lignes As IEnumerable(Of DataRow)) As Integer
        Dim liste = lignes.ToList
        For Each r In liste
            r.Table.Rows.Remove(r) : SALE = True
        Next
        Return liste.Count
    End Function

    ' map: "param=colonne" (value of the query) or "colonne:valeur" (constant). sautMoinsUn: "-1" = leave unchanged.
    Sub Affecter(r As DataRow, map As String, Optional sautMoinsUn As Boolean = False)
        For Each p In Split(map)
            Dim c As String, v As String
            If p.Contains(":") Then
                c = Split(p, ":")(0) : v = Split(p, ":")(1)
            Else
                c = Split(p, "=")(1) : v = Arg(Split(p, "=")(0))
                If sautMoinsUn AndAlso v = "-1" Then Continue For
            End If
            If c = "id_compte" Then v = UCase(Trim(v))
            If c = "email" OrElse c = "identifiant" Then v = LCase(v)
            If c = "actif" AndAlso S(r, c) = "1" AndAlso v = "0" AndAlso r.Table.Columns.Contains("date_inactif") Then r("date_inactif") = Maintenant()
            If S(r, c) <> v Then r(c) = v : CHANGEMENTS += 1
        Next
    End Sub

    ' Insert, or with cle ("param=colonne ...") update the row those keys name (insert when none).
    Function Poser(table As String, map As String, Optional cle As String = "") As DataRow
        Dim r = If(cle = "", Nothing, Lignes(table).FirstOrDefault(Function(x) Split(cle).All(Function(p) S(x, Split(p, "=")(1)) = Arg(Split(p, "=")(0)))))
        If r Is Nothing Then
            r = T(table).NewRow
            If cle = "" Then r("id") = Lignes(table).Select(Function(x) CInt(Val(S(x, "id")))).DefaultIfEmpty(0).Max + 1
            If r.Table.Columns.Contains("date_creation") Then r("date_creation") = Maintenant()
            If cle <> "" Then Affecter(r, cle)
            T(table).Rows.Add(r)
        End If
        Affecter(r, map)
        Return r
    End Function

    ' Updates the rows whose ids are listed in key cle; returns how many exist.
    Function Modifier(table As String, cle As String, map As String, Optional sautMoinsUn As Boolean = False) As Integer
        Dim lignes = Ids(cle).Select(Function(id) Ligne(table, id)).Where(Function(r) r IsNot Nothing).ToList
        For Each r In lignes
            Affecter(r, map, sautMoinsUn)
        Next
        Return lignes.Count
    End Function

    ' Deletes the rows listed in key cle (of account c when c is given), their links and their children
    ' ("table:colonne ..." holding the id).
    Function Supprimer(table As String, cle As String, Optional enfants As String = "") As Integer
        Dim n = 0
        For Each r In Ids(cle).Select(Function(id) Ligne(table, id)).Where(Function(x) x IsNot Nothing AndAlso (Arg("c") = "" OrElse Compte(x))).ToList
            Dim id = S(r, "id"), l = Lettre(table)
            Retirer(De("liens", Function(k) (S(k, "t")(0) = l AndAlso S(k, "a") = id) OrElse (S(k, "t")(1) = l AndAlso S(k, "b") = id)))
            For Each e In Split(enfants).Where(Function(x) x <> "")
                Retirer(De(Split(e, ":")(0), Function(x) S(x, Split(e, ":")(1)) = id))
            Next
            n += Retirer({r})
        Next
        Return n
    End Function

    ' A LIST reply: rows joined by <br>, columns by |*|; see Champ for the column names.
    Function Liste(lignes As IEnumerable(Of DataRow), colonnes As String) As String
        Return String.Join("<br>", lignes.Select(Function(r) Champs(r, colonnes)))
    End Function

    Function Champs(r As DataRow, colonnes As String) As String
        Return String.Join("|*|", Split(colonnes).Select(Function(c) Champ(r, c)))
    End Function

    ' "col" stored value; "@fk.col" a column of the row that fk names; "#x" count of links to kind x; "@name" derived.
    Function Champ(r As DataRow, c As String) As String
        Dim v As String, id = S(r, "id")
        If c.StartsWith("#") Then
            v = Lies(Lettre(r.Table.TableName), id, c.Substring(1)).Count
        ElseIf c.StartsWith("@") AndAlso c.Contains(".") Then
            Dim fk = Split(c.Substring(1), ".")
            v = S(Ligne(If(fk(0) = "id_groupe", "groupes", If(fk(0) = "id_compte", "comptes", If(fk(0) = "id_questionnaire", "questionnaires", "participants"))), S(r, fk(0))), fk(1))
        Else
            Select Case c
                Case "@nb_questions" : v = De("questions", Function(x) S(x, "id_questionnaire") = id).Count
                Case "@nb_inscrits" : v = Lies("q", id, "g").SelectMany(Function(g) Lies("g", g, "u")).Distinct.Count
                Case "@nb_participants" : v = Lies("g", S(r, "id_groupe"), "u").Count
                Case "@nb_resultats" : v = De("resultats", Function(x) S(x, "id_examen") = id).Count
                Case "@groupes" : v = String.Join(", ", Lies("u", id, "g").Where(Function(g) Arg("q") = "" OrElse Lie("g", g, "q", Arg("q"))).Select(Function(g) S(Ligne("groupes", g), "nom")))
                Case "@nb_reset" : v = "0"   ' resets happen on the mobile platform, not stored here
                Case "@commentaire" : v = S(LiensDe("g", Arg("g"), "u", id).FirstOrDefault, "commentaire")
                Case Else : v = S(r, c)
            End Select
        End If
        Return v.Replace(vbCr, " ").Replace(vbLf, " ").Replace("|*|", "| * |").Replace("<br>", "< br>")
    End Function

#End Region

End Module
