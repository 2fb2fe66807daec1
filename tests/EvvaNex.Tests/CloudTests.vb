Imports System.Reflection
Imports System.Windows.Forms

' The cloud jobs of the main window through the cloud stand-in (Nuage).
Public Class CloudTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so Preparer runs before every test.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
    End Sub

    Private Shared ReadOnly Property F As FormPrincipal
        Get
            Return Programme.Fenetre
        End Get
    End Property

    ' Runs action; a message box it opens has its text kept (Mono draws it: no control holds it) and is answered
    ' Yes when oui, else closed; other windows go to repondre.
    Private Shared Function Messages(action As Action, Optional oui As Boolean = False, Optional repondre As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim vus As New List(Of String)
        Programme.Avec_Dialogues(action, Function(f)
                                             ' Only a form whose type has a non-public instance
                                             ' field msgbox_text counts as a message box; with no
                                             ' repondre given, any other form makes the callback
                                             ' give False.
                                             Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                             If t Is Nothing Then Return repondre IsNot Nothing AndAlso repondre(f)
                                             ' Texts are kept in the order the boxes open, so the
                                             ' tests compare whole sequences of messages.
                                             vus.Add(CStr(t.GetValue(f)))
                                             If oui Then f.DialogResult = DialogResult.Yes
                                             Return oui
                                         End Function)
        Return vus
    End Function

    ' Opens the window of a menu item, drives it with agir (failures come back here) and closes it.
    Private Shared Sub Fenetre(Of T As Form)(menu As ToolStripMenuItem, agir As Action(Of T))
        ' agir runs on each non-message window the click opens, and the callback then always gives
        ' False; message boxes opened meanwhile are collected into a list that is dropped here.
        Messages(Sub() menu.PerformClick(), repondre:=Function(f)
                                                          agir(CType(f, T))
                                                          Return False
                                                      End Function)
    End Sub

    ' Cloud › se connecter (or se déconnecter when connected): FormConnect filled and confirmed; the messages shown.
    Private Shared Function Se_Connecter(login As String, code As String) As List(Of String)
        Dim vus As New List(Of String)
        Fenetre(Of FormConnect)(F.MENU_CLOUD_SE_CONNECTER, Sub(c)
                                                               ' In this single-line If, both assignments depend on
                                                               ' the condition, so the code box is left as it is
                                                               ' when the identifier box is disabled.
                                                               If c.Obj_Zt_Identifiant.Enabled Then c.Obj_Zt_Identifiant.Text = login : c.Obj_Zt_Code.Text = code
                                                               ' vus is replaced by the messages of the confirm
                                                               ' click only, so boxes opened by the menu click
                                                               ' itself are not returned.
                                                               vus = Messages(Sub() c.Obj_Bt_Confirmer.PerformClick())
                                                           End Sub)
        Return vus
    End Function

    Private Shared Sub Deconnecter()
        ' The menu is run with empty fields only when Nuage.Connecter() gives True, and CONNECTE
        ' must be False afterwards in both cases.
        If Nuage.Connecter() Then Se_Connecter("", "")
        Assert.False(CL_CLOUD.CONNECTE)
    End Sub

    Private Shared Sub Compte(colonne As String, valeur As String)
        ' Tests that change a column put it back in Finally, because later tests read the same
        ' row.
        Nuage.Modifier(Sub(x) x.Root.Element("comptes").SetElementValue(colonne, valeur))
    End Sub

    Private Shared Function Participant(identifiant As String) As Xml.Linq.XElement
        ' The null-conditional access skips rows without an identifiant element, and
        ' FirstOrDefault gives Nothing when no row matches, which the tests use to check that a
        ' user is absent.
        Return Nuage.Lignes("participants").FirstOrDefault(Function(p) p.Element("identifiant")?.Value = identifiant)
    End Function

    ' A new questionnaire of n questions, each with its good answer A.
    Private Shared Sub Questionnaire(n As Integer)
        Programme.MOTEUR.SEANCE.Nouveau_Questionnaire()
        Programme.MOTEUR.SEANCE.QUESTIONNAIRE.Titre.Texte = "Nuage " & n
        For i As Integer = 1 To n
            Dim q As New CL_QUIZ With {.BonneReponse = "A"}
            ' For i = 3 this gives "3 + 3 ?", with A "6" (the good answer) and B "3".
            q.Question.Texte = i & " + " & i & " ?" : q.Reponses(0).Titre.Texte = CStr(2 * i) : q.Reponses(1).Titre.Texte = CStr(i)
            CL_Questionnaire.Liste_Questions.Add(q)
        Next
        CL_Questionnaire.ReNumeroter_Questions()
        ' The test waits until the window enables the send item, so that no click lands on a
        ' disabled item.
        Assert.True(Programme.Attendre(Function() F.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.Enabled))
    End Sub

    <Fact>
    Public Sub Connexion_Menus_Ini_Reconnexion_Au_Demarrage_Puis_Deconnexion()
        Deconnecter()
        ' A successful login shows no message box at all.
        Assert.Empty(Se_Connecter(Nuage.LOGIN, Nuage.CODE))
        Assert.True(CL_CLOUD.CONNECTE)
        Assert.True(Programme.Attendre(Function() F.MENU_CLOUD_GERER.Enabled AndAlso F.MENU_CLOUD_SE_CONNECTER.Text.Contains(Nuage.LOGIN)))
        ' The INI keeps the login AES-encrypted with CRYPT_PASS; decrypting it gives back the
        ' login typed.
        Assert.Equal(Nuage.LOGIN, CL_Outils.AES_Decrypt(CL_INI.LIRE("CLOUD", "COMPTE"), CL_Variables.CRYPT_PASS))
        ' The next start: CL_MOTEUR.Initialiser logs in again from the INI.
        CL_CLOUD.COMPTE_ID = "" : CL_CLOUD.ACCES_LOGIN = ""
        Programme.MOTEUR.CLOUD.Initialisation_Authentification()
        Assert.True(CL_CLOUD.CONNECTE)
        Assert.Equal("DEMO", CL_CLOUD.COMPTE_ID)
        Se_Connecter("", "")
        Assert.False(CL_CLOUD.CONNECTE)
        ' Disconnecting empties the INI entry, so the next start has nothing to log in with.
        Assert.Equal("", CL_INI.LIRE("CLOUD", "COMPTE"))
        Assert.True(Programme.Attendre(Function() Not F.MENU_CLOUD_GERER.Enabled))
    End Sub

    <Fact>
    Public Sub Connexion_Refusee_Mauvais_Mot_De_Passe_Ou_Compte_Expire()
        Deconnecter()
        Assert.Equal({CL_LANGUAGE.MSG(22080)}, Se_Connecter(Nuage.LOGIN, "mauvais"))
        Assert.False(CL_CLOUD.CONNECTE)
        Compte("date_expiration", "2020-01-01 00:00:00")
        Try
            ' An expired account gets the same single message as a wrong code, so the two causes
            ' cannot be told apart by text.
            Assert.Equal({CL_LANGUAGE.MSG(22080)}, Se_Connecter(Nuage.LOGIN, Nuage.CODE))
            Assert.False(CL_CLOUD.CONNECTE)
            Assert.Equal("", CL_INI.LIRE("CLOUD", "COMPTE"))
        Finally
            ' Clearing the expiry in Finally lets the other tests log in again.
            Compte("date_expiration", "")
        End Try
    End Sub

    <Fact>
    Public Sub Licences_Liste_Filtre_Creation_Limite_Modification_Code_Suppression()
        Assert.True(Nuage.Connecter())
        ' Rows posed by other tests without the server's default "nouveau" (0) would break the list it reads.
        Nuage.Modifier(Sub(x) x.Root.Elements("participants").Where(Function(p) p.Element("nouveau") Is Nothing).ToList().ForEach(Sub(p) p.SetElementValue("nouveau", "0")))
        ' The limit is set to the DEMO rows plus one, so exactly one creation passes: with 4 rows
        ' the limit is 5, the first user is created and the second is refused.
        Compte("nb_licences", CStr(Nuage.Lignes("participants").Where(Function(p) p.Element("id_compte")?.Value = "DEMO").Count + 1))
        ' Emptying every filter key lets the window open unfiltered, so n counts all rows.
        For Each k In {"RECHERCHER", "OPTION_MASQUER", "CACHER_NOUVEAU", "CACHER_SANS_GROUPE", "CACHER_CODE1234", "CACHER_INACTIFS"}
            CL_INI.ECRIRE("FILTRES", "LICENCES_" & k, "")
        Next
        ' Stored passwords are the MD5 of the code followed by MD5_CODE; this gives the value the
        ' window must write.
        Dim md5 = Function(c As String) CL_Outils.CSTRMD5(c & CL_CLOUD.MD5_CODE)
        ' Mod binds tighter than &, so the name is "licence" followed by the tick count's last six
        ' digits.
        Dim nom As String = "licence" & Now.Ticks Mod 1000000    ' its own users only, whatever other tests left
        Try
            Fenetre(Of FormCloud_Licences)(F.MENU_CLOUD_GERER_LICENCES,
                Sub(l)
                    Dim n = l.Obj_Liste.Items.Count
                    Dim vus As New List(Of String)
                    For Each u In {nom & "a", nom & "b"}
                        l.Obj_Zt_Identifiant.Text = u : l.Obj_Zt_Email.Text = u & "@demo.example" : l.Obj_Zt_Nom.Text = "Licence"
                        vus.AddRange(Messages(Sub() l.Obj_Bt_Nouveau.PerformClick()))
                    Next
                    Assert.Equal({"L'utilisateur a été créé.", "Vous avez atteint la limite autorisée."}, vus)
                    Assert.Equal(n + 1, l.Obj_Liste.Items.Count)
                    Assert.Null(Participant(nom & "b"))
                    ' Typing the name in the search box narrows the list to this test's users.
                    l.Obj_Liste.Parent.Controls.OfType(Of TextBox).Last().Text = nom     ' the filter bar's search box
                    Assert.Equal({nom & "a"}, l.Obj_Liste.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                    ' Each action works on the selected row, so the row is selected again before
                    ' each one.
                    l.Obj_Liste.Items(0).Selected = True
                    l.Obj_Zt_Nom.Text = "Licence Un" : l.Obj_Zt_Code.Text = "secret"
                    Messages(Sub() l.Obj_Bt_Modifier.PerformClick())
                    Assert.Equal("Licence Un", Participant(nom & "a").Element("nom").Value)
                    Assert.Equal(md5("secret"), Participant(nom & "a").Element("mot_de_passe").Value)
                    l.Obj_Liste.Items(0).Selected = True
                    ' True answers Yes to the confirmation, and the reset writes the hash of 1234.
                    Messages(Sub() l.Obj_Bt_Reinitialiser.PerformClick(), True)
                    Assert.Equal(md5("1234"), Participant(nom & "a").Element("mot_de_passe").Value)
                    l.Obj_Liste.Items(0).Selected = True
                    Messages(Sub() l.Obj_Bt_Supprimer.PerformClick(), True)
                    Assert.Null(Participant(nom & "a"))
                    ' After the deletion, both the row and the filtered list are empty.
                    Assert.Empty(l.Obj_Liste.Items)
                End Sub)
        Finally
            ' The limit goes back to 5 whatever it was before the test.
            Compte("nb_licences", "5")
        End Try
    End Sub

    <Fact>
    Public Sub Envoi_Questionnaire_Tables_Dossier_FTP_Et_Etapes()
        Assert.True(Nuage.Connecter())
        Questionnaire(10)
        ' The questionnaire's sound, named in its folder, goes with it and counts in the registered size.
        Dim dossier = Path.Combine(Nuage.Dossier, "quiz")
        ' The sound is 200000 zero bytes, large enough to weigh in the registered size.
        Directory.CreateDirectory(dossier) : File.WriteAllBytes(Path.Combine(dossier, "intro.wav"), New Byte(199999) {})
        CL_Variables.Questionnaire_Chemin = dossier : Programme.MOTEUR.SEANCE.QUESTIONNAIRE.Media.Fichier = "intro.wav"
        ' The progress window is handed to repondre, which gives True for it; the test finds it
        ' later among the open forms and closes it itself.
        Dim vus = Messages(Sub() F.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.PerformClick(), repondre:=Function(p) TypeOf p Is FormCloud_Progression)
        Assert.Equal({CL_LANGUAGE.MSG(22075)}, vus)
        Dim q = Nuage.Lignes("questionnaires").Last()
        Dim id = q.Element("id").Value
        Assert.Equal("Nuage 10", q.Element("titre").Value)
        ' Assert.Single with a predicate checks that exactly one category row points at the new
        ' questionnaire.
        Assert.Single(Nuage.Lignes("categories"), Function(c) c.Element("id_questionnaire").Value = id)
        ' The question titles must come in the order 1 to 10.
        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) i & " + " & i & " ?"), Nuage.Lignes("questions").Where(Function(x) x.Element("id_questionnaire").Value = id).Select(Function(x) x.Element("titre_question").Value))
        ' The exported images, in the questionnaire's folder of the author's FTP folder.
        Dim ftp = Path.Combine(Nuage.Dossier, "ftp", "quizftp-DEMO@ftp.cluster006.ovh.net", CL_CLOUD.FTP_CLOUD_AUTEUR, CL_Outils.CSTRMD5(id & "questionnaire-<salt>") & "_" & id)
        Dim k = CL_CLOUD.LISTE_FICHIERS_EXPORTS.Count
        Assert.True(k >= 10)
        ' The AUDIO.wav entry is compared by its key and every other entry by the file name of its
        ' value, so the sound lands in the FTP folder under that key's name.
        Assert.Equal(CL_CLOUD.LISTE_FICHIERS_EXPORTS.Select(Function(v) If(v.Key = "AUDIO.wav", v.Key, Path.GetFileName(v.Value))).OrderBy(Function(x) x), Directory.GetFiles(ftp).Select(Function(v) Path.GetFileName(v)).OrderBy(Function(x) x))
        ' A value may be a full path or a name relative to the questionnaire folder; each is
        ' resolved before its length is summed.
        Dim taille = CL_CLOUD.LISTE_FICHIERS_EXPORTS.Values.Sum(Function(v) New FileInfo(If(File.Exists(v), v, Path.Combine(dossier, v))).Length)
        ' The stored size is the byte total over 1000, rounded by CInt to the even neighbour:
        ' 250500 bytes give 250.5, which becomes 250.
        Assert.Equal(CStr(CInt(taille / 1000)), q.Element("stockage").Value)
        Dim fp = Application.OpenForms.OfType(Of FormCloud_Progression).Single()
        ' Four steps are expected in order, the last counting all k exports.
        Assert.Equal({"Questionnaire # " & id & " Terminé", "1 sur 1 Terminé", "10 sur 10 Terminé", k & " sur " & k & " Terminé"}, fp.Obj_Liste_Etapes.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text & " " & i.SubItems(3).Text))
        fp.Close()
    End Sub

    <Fact>
    Public Sub Envoi_Refuse_Moins_De_10_Questions_Ou_Question_Sans_Bonne_Reponse()
        Assert.True(Nuage.Connecter())
        Dim n = Nuage.Lignes("questionnaires").Count
        Questionnaire(9)
        ' With 9 questions the send is refused with one two-line message.
        Assert.Equal({"Il vous faut au moins 10 questions dans votre QCM." & vbLf & "Corrigez, puis relancez l'opération."}, Messages(Sub() F.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.PerformClick()))
        Questionnaire(10)
        ' The fifth question loses its good answer.
        CL_Questionnaire.Liste_Questions(4).BonneReponse = ""
        Assert.Single(Messages(Sub() F.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.PerformClick()), Function(m) m.StartsWith("Attention votre questionnaire comporte au moins une question sans bonne réponse."))
        ' Image slides only: nothing to export, so the transfer stops, its window can be closed and the capture ends.
        Questionnaire(10)
        ' With every slide set to the image model, nothing is exported.
        CL_Questionnaire.Liste_Questions.ForEach(Sub(x) x.Modele = _CL_QUESTION.Modeles_de_question.Image)
        Messages(Sub() F.MENU_CLOUD_ENVOYER_QUESTIONNAIRE.PerformClick(), repondre:=Function(p) TypeOf p Is FormCloud_Progression)
        Dim fp = Application.OpenForms.OfType(Of FormCloud_Progression).Single()
        ' And evaluates both sides here: the Terminer button must be enabled and the capture must
        ' have ended.
        Assert.True(fp.Obj_Bt_Terminer.Enabled And Not CL_CLOUD.CLOUD_CAPTURE)
        fp.Close()
        ' None of the three attempts added a questionnaire row.
        Assert.Equal(n, Nuage.Lignes("questionnaires").Count)
    End Sub

    <Fact>
    Public Sub Mise_A_Jour_Proposee_Si_Plus_Recente_Sinon_A_Jour()
        Dim version = Sub(v As String) Nuage.Modifier(Sub(x) x.Root.Element("serveur").SetElementValue("version", v))
        version("99.0101.1")
        Try
            ' MSG 5000 gets the program's version in place of %%1 and the server's version in
            ' place of %%2.
            Assert.Equal({Replace(Replace(CL_LANGUAGE.MSG(5000), "%%1", CL_Variables.Version), "%%2", "99.0101.1")}, Messages(Sub() F.MENU_AIDE_RECHERCHER.PerformClick()))
        Finally
            ' The server's version is put back to the program's own in Finally, which the next
            ' click then reports as up to date with MSG 5001.
            version(CL_Variables.Version)
        End Try
        Assert.Equal({CL_LANGUAGE.MSG(5001)}, Messages(Sub() F.MENU_AIDE_RECHERCHER.PerformClick()))
        ' At the start (cloud on) an up-to-date program says nothing.
        Assert.Empty(Messages(Sub() _CL_UPDATE.Rechercher(True)))
    End Sub
End Class
