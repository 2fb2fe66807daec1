Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Linq

' Cloud › gérer (FormCloud), its seven tabs and their dialogs, against the cloud stand-in.
Public Class CloudWindowTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so Programme.Preparer runs again
    ''' before every test below.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
    End Sub

    ' Values a row needs for the program to read it (account DEMO, author 1: the login of Nuage).
    Private Shared ReadOnly Base As New Dictionary(Of String, String) From {
        {"participants", "id_compte=DEMO|niveau_acces=3|actif=1"},
        {"groupes", "id_compte=DEMO|id_auteur=1|actif=1|publique=0|highscore=0|date_creation=2024-01-01 00:00:00"},
        {"questionnaires", "id_compte=DEMO|id_auteur=1|difficulte=2|actif=1|publique=0|une=0|stockage=1|date_creation=2024-01-01 00:00:00"},
        {"ressources", "id_compte=DEMO|id_auteur=1|taille=0|actif=1|type_media=internet|date_creation=2024-01-01 00:00:00|date_expiration=-1"},
        {"messages", "id_compte=DEMO|id_auteur=1|id_groupe=-1|id_destinataire=-1|lu=0|actif=1|date_creation=2024-01-01 00:00:00"},
        {"examens", "id_compte=DEMO|id_auteur=1|actif=1|duree=0|strict_plage=0|points=10|xp=1|date_creation=2024-01-01 00:00:00|date_debut=2024-05-01 08:00:00|date_fin=2024-05-01 10:00:00"},
        {"resultats", "points=15|points_penalites=0|points_max=20|temps=600|justes=15|faux=5|total=20|xp_total=1|tentative=1"},
        {"liens", ""}}

    ' Adds a row to a table of the stand-in (base values, then "colonne=valeur|..."); returns its id.
    Private Shared Function Poser(table As String, champs As String) As Integer
        ' id is declared outside the lambda so the value chosen inside Nuage.Modifier can be
        ' returned once Modifier has run it.
        Dim id As Integer
        Nuage.Modifier(Sub(x)
                           ' The new id is one more than the highest id already in that table, or
                           ' 1 when the table has no rows. For example, existing ids 3 and 7 give
                           ' 8.
                           id = x.Root.Elements(table).Select(Function(e) CInt(Val(e.Element("id")?.Value))).DefaultIfEmpty(0).Max() + 1
                           Dim r As New XElement(table, New XElement("id", id))
                           ' The Base pairs come first and champs after. SetElementValue replaces
                           ' an element that already exists, so a pair in champs overrides the
                           ' base one: "publique=1" leaves groupes with publique=1. Pieces without
                           ' "=" are skipped, including the empty first piece for liens. Each
                           ' piece is split at its first "=", so values holding spaces or colons,
                           ' such as dates, stay whole. A table missing from Base makes the
                           ' dictionary lookup throw.
                           For Each c In (Base(table) & "|" & champs).Split("|"c).Where(Function(s) s.Contains("="))
                               r.SetElementValue(c.Substring(0, c.IndexOf("="c)), c.Substring(c.IndexOf("="c) + 1))
                           Next
                           ' The row is attached only after all its elements are set, so the
                           ' document never holds a half-built row.
                           x.Root.Add(r)
                       End Sub)
        Return id
    End Function

    ''' <summary>
    ''' Returns the first row of the table whose colonne element has exactly the text valeur, or
    ''' Nothing when none does. Tests check deletions with Assert.Null on this result.
    ''' </summary>
    Private Shared Function Ligne(table As String, colonne As String, valeur As String) As XElement
        Return Nuage.Lignes(table).FirstOrDefault(Function(e) e.Element(colonne)?.Value = valeur)
    End Function

    ' Cloud › gérer as the user opens it (connected to the stand-in, filter bars at their defaults); agir drives the
    ' window, which is then left by its Quitter button.
    Private Shared Sub Fenetre(agir As Action(Of FormCloud))
        For Each n In {"QUESTIONNAIRES", "GROUPES", "RESSOURCES", "MESSAGES", "EXAMENS"}
            CL_INI.ECRIRE("FILTRES", n & "_RECHERCHER", "") : CL_INI.ECRIRE("FILTRES", n & "_OPTION_MASQUER", "OUI")
            For Each c In {"AUTEURS", "EQUIPES", "PUBLICS", "INACTIFS"} : CL_INI.ECRIRE("FILTRES", n & "_CACHER_" & c, "NON") : Next
        Next
        ' The menu item is only used once it is enabled. Attendre returns whether the condition
        ' came true, so a connection that never finishes fails here rather than at the click.
        Assert.True(Nuage.Connecter())
        Assert.True(Programme.Attendre(Function() Programme.Fenetre.MENU_CLOUD_GERER.Enabled))
        ' agir runs inside a dialog callback, not on the test's own call path. erreur carries its
        ' exception out, and pilote marks the time it is running.
        Dim erreur As Exception = Nothing, pilote As Boolean = False
        ' MENU_CLOUD_GERER opens FormCloud through Avec_Dialogues, which hands each form that
        ' appears to the function below. The function returns True for a form it takes charge of
        ' and False for one it leaves alone.
        Programme.Avec_Dialogues(Sub() Programme.Fenetre.MENU_CLOUD_GERER.PerformClick(),
                                 Function(f)
                                     If pilote Then Return True ' agir answers the dialogs it opens
                                     ' Forms other than FormCloud seen before agir starts are not
                                     ' claimed here.
                                     If Not TypeOf f Is FormCloud Then Return False
                                     Dim fc = CType(f, FormCloud)
                                     ' piloter runs agir with pilote set, keeps any exception
                                     ' instead of letting it escape the event handler, and clears
                                     ' pilote. It then clicks Quitter whether agir passed or
                                     ' failed, so the window always closes and the menu click
                                     ' returns.
                                     Dim piloter As Action = Sub()
                                                                 pilote = True
                                                                 Try
                                                                     agir(fc)
                                                                 Catch ex As Exception
                                                                     erreur = ex
                                                                 End Try
                                                                 pilote = False
                                                                 fc.Obj_Bt_Quitter.PerformClick()
                                                             End Sub
                                     ' Seen from Load (it pumps the messages): wait for Shown, which loads the first list.
                                     If fc.Obj_Patience_Progress.Maximum = 0 Then piloter() Else AddHandler fc.Shown, Sub() piloter()
                                     ' The FormCloud counts as answered at once; the actual
                                     ' driving happens in piloter.
                                     Return True
                                 End Function)
        ' The rethrow happens on the test's own path after the window has closed. The original
        ' exception is kept as InnerException so its stack trace is not lost.
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ' Brings forward the tab pages holding c (only a visible control can be clicked).
    Private Shared Sub Montrer(c As Control)
        ' The walk goes from c up to the form, whose Parent is Nothing. Each TabPage met on the
        ' way becomes the selected tab of its TabControl, so tabs nested inside other tabs are all
        ' brought forward.
        Do Until c.Parent Is Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
    End Sub

    ' Clicks a button once the window enables it; the dialogs it opens go to repondre (else they are closed).
    Private Shared Function Cliquer(b As Button, Optional repondre As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Montrer runs first because CanSelect stays False for a control on a hidden tab page.
        Montrer(b)
        ' The wait also covers a button the window enables on a later tick. The button's name is
        ' the failure message.
        Assert.True(Programme.Attendre(Function() b.CanSelect), b.Name)
        ' The returned list holds one entry per dialog the click opened. Tests use its count, for
        ' example Assert.Empty when a click must open nothing.
        Return Programme.Avec_Dialogues(Sub() b.PerformClick(), repondre)
    End Function

    ''' <summary>
    ''' Clearing first leaves only the chosen row selected in lists that allow several. The row is
    ''' found by its id in the second column (SubItems(1)). First throws when no row has that id.
    ''' </summary>
    Private Shared Sub Choisir(lv As ListView, id As Integer)
        Montrer(lv)
        ' The detail lists read just after Choisir are filled from this selection change.
        lv.SelectedIndices.Clear()
        lv.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = CStr(id)).Selected = True
    End Sub

    ''' <summary>
    ''' The ids come in display order, so Assert.Equal on this array checks sorting as well as
    ''' content.
    ''' </summary>
    Private Shared Function Ids(lv As ListView) As Integer()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) CInt(i.SubItems(1).Text)).ToArray
    End Function

    ' Answers the dialog of type T: agir fills it and confirms; the message boxes that follow are closed (a picker
    ' opened by agir is answered by its own Associer).
    Private Shared Function Dialogue(Of T As Form)(agir As Action(Of T)) As Func(Of Form, Boolean)
        ' Forms of any other type get False, so the other handling of Avec_Dialogues applies to
        ' them.
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   ' agir runs inside a nested Avec_Dialogues, so message boxes raised by the
                   ' confirm click are caught there rather than by the outer click.
                   Programme.Avec_Dialogues(Sub() agir(CType(f, T)), Function(x) TypeOf x Is FormCloud_Associer)
                   ' The dialog counts as answered only if agir made it go away. A dialog that
                   ' stays open after a refused confirm reports False.
                   Return Not f.Visible
               End Function
    End Function

    ' Answers a picker (FormCloud_Associer*): ticks the rows of ids (selects it for a single choice) and confirms.
    Private Shared Function Associer(ParamArray ids() As Integer) As Func(Of Form, Boolean)
        ' Picker rows are matched on their first column (Text), not on SubItems(1) as in the
        ' window's lists.
        Return Dialogue(Of FormCloud_Associer)(Sub(a)
                                                   ' Ids with no row in the picker are skipped without
                                                   ' error, and Confirmer is clicked anyway.
                                                   For Each i In a.Obj_Liste.Items.Cast(Of ListViewItem).Where(Function(x) ids.Contains(CInt(x.Text)))
                                                       ' A list with checkboxes takes several ticks;
                                                       ' without checkboxes each match is selected instead,
                                                       ' which suits single choice.
                                                       If a.Obj_Liste.CheckBoxes Then i.Checked = True Else i.Selected = True
                                                   Next
                                                   a.Obj_Bt_Confirmer.PerformClick()
                                               End Sub)
    End Function

    ' Ajouter associates id through its picker, then Retirer (answered Yes) takes it away again.
    Private Shared Sub Associer_Puis_Retirer(ajouter As Button, retirer As Button, liste As ListView, id As Integer)
        ' The picker is answered with only this id.
        Cliquer(ajouter, Associer(id))
        ' The association list must be empty before the call, since exactly {id} is expected after
        ' adding.
        Assert.Equal({id}, Ids(liste))
        Choisir(liste, id)
        ' Retirer asks for confirmation first, so Oui answers it. Without an answer the list would
        ' not empty.
        Cliquer(retirer, AddressOf Oui)
        Assert.Empty(Ids(liste))
    End Sub

    ' Answers Yes to a Yes/No/Cancel message box (Mono's: its accept button reads "Yes").
    Private Shared Function Oui(f As Form) As Boolean
        ' Any form whose AcceptButton is not a button reading "Yes" is left unanswered with False.
        Dim b = TryCast(f.AcceptButton, Button)
        If b Is Nothing OrElse b.Text <> "Yes" Then Return False
        b.PerformClick()
        Return True
    End Function

    ' Answers a file dialog as the user does: the path in the name box, then Open.
    Private Shared Function Fichier(chemin As String) As Func(Of Form, Boolean)
        Return Function(f)
                   ' tous is declared as Nothing first so the lambda can call itself. It lists
                   ' every control under c, depth first, at any nesting level.
                   Dim tous As Func(Of Control, IEnumerable(Of Control)) = Nothing
                   tous = Function(c) c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(tous(x)))
                   ' The name box is taken to be the first editable combo box (DropDown style). A
                   ' form without one is not treated as a file dialog.
                   Dim z = tous(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If z Is Nothing Then Return False
                   z.Text = chemin
                   ' Buttons that close with a preset DialogResult are skipped, and the first
                   ' visible button left is clicked to open the file.
                   tous(f).OfType(Of Button).First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick()
                   Return True
               End Function
    End Function

    ' A browser for Process.Start(url): Mono runs an executable found at the URL's own path under the current
    ' folder; it leaves a mark beside itself. Returns the mark's path.
    Private Shared Function Navigateur(url As String) As String
        Dim p As String = Path.Combine(Environment.CurrentDirectory, url.Replace("://", ":/"))
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        ' The script touches "$0.vu", its own path plus ".vu", which is the path returned. The
        ' mark exists only if this exact file was run.
        File.WriteAllText(p, "#!/bin/sh" & vbLf & "touch ""$0.vu""" & vbLf)
        ' WaitForExit makes sure the script is executable before any click tries to open the URL.
        Process.Start("chmod", "+x """ & p & """").WaitForExit()
        Return p & ".vu"
    End Function

    <Fact>
    Public Sub Fenetre_Onglets_Boutons_Filtres_Tri_Quitter()
        Dim q = Poser("questionnaires", "titre=W1 Quiz")
        Dim a = Poser("groupes", "nom=W1 Alpha"), b = Poser("groupes", "nom=W1 Beta|publique=1")
        Fenetre(Sub(f)
                    ' The window opens on tab 0, the questionnaires, whose list is already loaded.
                    Assert.Equal(0, f.Obj_Onglets.SelectedIndex)
                    Assert.Contains(q, Ids(f.Obj_Questionnaire_Liste))
                    f.Obj_Onglets.SelectedIndex = 1
                    Assert.Contains(b, Ids(f.Obj_Groupes_Liste))
                    ' With no row selected, Supprimer is disabled, but only on the window's next
                    ' update, hence the wait.
                    f.Obj_Groupes_Liste.SelectedIndices.Clear()
                    Assert.True(Programme.Attendre(Function() Not f.Obj_Groupes_Bt_Supprimer.Enabled))
                    Choisir(f.Obj_Groupes_Liste, a)
                    Assert.True(Programme.Attendre(Function() f.Obj_Groupes_Bt_Supprimer.Enabled))
                    ' The current-group label reads "(#id) nom", for example "(#5) W1 Alpha" when
                    ' a is 5.
                    Assert.Equal("(#" & a & ") W1 Alpha", f.Obj_Groupe_Courant.Text)
                    ' The filter bar is the container holding the list. It has one search box and
                    ' one "Public…" checkbox.
                    Dim barre = f.Obj_Groupes_Liste.Parent.Controls
                    barre.OfType(Of TextBox).Single().Text = "W1"
                    ' The search is "W1", so both a and b match. Ticking Public then removes b,
                    ' which leaves {a}.
                    barre.OfType(Of CheckBox).Single(Function(c) c.Text.StartsWith("Public")).Checked = True ' mode Masquer: hides it
                    Assert.Equal({a}, Ids(f.Obj_Groupes_Liste))
                    ' A row added to Nuage while the window is open shows only after Raffraichir.
                    ' It still passes the active filters.
                    Dim c2 = Poser("groupes", "nom=W1 Gamma")
                    f.Obj_Bt_Raffraichir.PerformClick()
                    Assert.Equal({a, c2}, Ids(f.Obj_Groupes_Liste))
                    For i = 1 To 2
                        ' OnColumnClick is protected, so it is invoked through reflection to reach
                        ' the window's sort handler. Clicking column 1, the id column, twice
                        ' leaves the ids in descending order: {c2, a}.
                        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Obj_Groupes_Liste, {New ColumnClickEventArgs(1)})
                    Next
                    Assert.Equal({c2, a}, Ids(f.Obj_Groupes_Liste))
                End Sub)
        ' After the window closes, the INI holds the search lower-cased ("w1" for the typed "W1"),
        ' Masquer mode, and the Public flag as OUI.
        Assert.Equal({"w1", "OUI", "OUI"}, {CL_INI.LIRE("FILTRES", "GROUPES_RECHERCHER"), CL_INI.LIRE("FILTRES", "GROUPES_OPTION_MASQUER"), CL_INI.LIRE("FILTRES", "GROUPES_CACHER_PUBLICS")})
    End Sub

    <Fact>
    Public Sub Questionnaires_Details_Modifier_Associer_Statistiques_Supprimer()
        ' The tag lets the tag filter isolate q from questionnaires left by other tests.
        Dim q = Poser("questionnaires", "titre=Q2 Histoire|tag=q2tag")
        Dim g = Poser("groupes", "nom=Q2 Classe"), g2 = Poser("groupes", "nom=Q2 Autre")
        Dim r = Poser("ressources", "titre=Q2 Carte"), r2 = Poser("ressources", "titre=Q2 Atlas")
        Dim u = Poser("participants", "nom=Q2 Élève")
        ' Each liens row joins a to b by kind t: gq is group g to questionnaire q, gu is group g
        ' to participant u, and rq is resource r to questionnaire q. That gives one enrolled
        ' participant, one group and one resource for q.
        Poser("liens", "t=gq|a=" & g & "|b=" & q) : Poser("liens", "t=gu|a=" & g & "|b=" & u) : Poser("liens", "t=rq|a=" & r & "|b=" & q)
        Fenetre(Sub(f)
                    f.Obj_Liste_Questionnaire_FiltreTag.Text = "q2tag"
                    Assert.Equal({q}, Ids(f.Obj_Questionnaire_Liste))
                    Choisir(f.Obj_Questionnaire_Liste, q)
                    ' u appears as enrolled only through group g, and column 4 names that group.
                    Assert.Equal({u}, Ids(f.Obj_Questionnaires_Liste_Inscrits))
                    Assert.Equal("Q2 Classe", f.Obj_Questionnaires_Liste_Inscrits.Items(0).SubItems(4).Text)
                    Assert.Equal({g}, Ids(f.Obj_Questionnaires_Liste_Groupes))
                    Assert.Equal({r}, Ids(f.Obj_Questionnaires_Liste_Ressources))

                    ' Each of the last two statistics buttons uses the selected group or
                    ' participant, so both are chosen before the loop.
                    Choisir(f.Obj_Questionnaires_Liste_Groupes, g) : Choisir(f.Obj_Questionnaires_Liste_Inscrits, u)
                    ' Each button is paired with the full URL it must open, built from the base
                    ' URL and the parameters passed to FCT_URL.
                    For Each s In {(f.Obj_Questionnaires_Bt_VoirStats, CL_CLOUD.Url_Statistiques_Questionnaires & CL_CLOUD.FCT_URL({"a=1", "q=" & q, "g=-1"})),
                                   (f.Obj_Questionnaire_Groupes_Bt_VoirStats, CL_CLOUD.Url_Statistiques_Groupes_pour_le_Questionnaire & CL_CLOUD.FCT_URL({"a=1", "q=" & q, "g=" & g})),
                                   (f.Obj_Questionnaire_Participants_Bt_VoirStats, CL_CLOUD.Url_Statistiques_Participant_pour_le_Questionnaire & CL_CLOUD.FCT_URL({"q=" & q, "u=" & u}))}
                        ' The script is placed at that exact URL before the click. Only a
                        ' Process.Start on the same URL can leave the mark.
                        Dim vu = Navigateur(s.Item2)
                        ' Opening statistics must show no dialog at all.
                        Assert.Empty(Cliquer(s.Item1))
                        Assert.True(Programme.Attendre(Function() File.Exists(vu)), s.Item2)
                        ' The same URL, fetched directly, must be accepted by the server and
                        ' return the statistics page.
                        Using page = CL_CLOUD.HTTPWEBREQUEST(s.Item2).GetResponse(), l As New StreamReader(page.GetResponseStream())
                            Assert.Contains("<h1>Statistiques</h1>", l.ReadToEnd()) ' the page answers the signed URL
                        End Using
                    Next

                    ' Adding g2 keeps g, giving {g, g2}. Retiring g with Yes then leaves {g2};
                    ' resources follow the same steps below.
                    Cliquer(f.Obj_Questionnaires_Bt_Ajouter_Groupe, Associer(g2))
                    Assert.Equal({g, g2}, Ids(f.Obj_Questionnaires_Liste_Groupes))
                    Choisir(f.Obj_Questionnaires_Liste_Groupes, g)
                    Cliquer(f.Obj_Questionnaires_Bt_Retirer_Groupe, AddressOf Oui)
                    Assert.Equal({g2}, Ids(f.Obj_Questionnaires_Liste_Groupes))
                    Cliquer(f.Obj_Questionnaires_Bt_Ajouter_Ressource, Associer(r2))
                    Assert.Equal({r, r2}, Ids(f.Obj_Questionnaires_Liste_Ressources))
                    Choisir(f.Obj_Questionnaires_Liste_Ressources, r)
                    Cliquer(f.Obj_Questionnaires_Bt_Retirer_Ressource, AddressOf Oui)
                    Assert.Equal({r2}, Ids(f.Obj_Questionnaires_Liste_Ressources))

                    Cliquer(f.Obj_Questionnaires_Bt_Modifier, Dialogue(Of FormCloud_ModifierQuestionnaire)(Sub(d)
                                                                                                              d.Obj_Zt_Titre_Questionnaire.Text = "Q2 Histoire moderne"
                                                                                                              d.Obj_Bt_Confirmer.PerformClick()
                                                                                                          End Sub))
                    ' Column 3 holds the title. The list shows the new value right after the
                    ' dialog confirms.
                    Assert.Equal("Q2 Histoire moderne", f.Obj_Questionnaire_Liste.Items(0).SubItems(3).Text)
                    Choisir(f.Obj_Questionnaire_Liste, q)
                    Cliquer(f.Obj_Questionnaires_Bt_Supprimer, AddressOf Oui)
                    Assert.Empty(Ids(f.Obj_Questionnaire_Liste))
                End Sub)
        ' Supprimer removes the row from Nuage itself, not only from the list.
        Assert.Null(Ligne("questionnaires", "id", CStr(q)))
    End Sub

    <Fact>
    Public Sub Groupes_Creer_Modifier_Participants_Associations_Supprimer()
        Dim u = Poser("participants", "nom=G3 Élève|email=g3@demo.example")
        Dim q = Poser("questionnaires", "titre=G3 Quiz"), r = Poser("ressources", "titre=G3 Doc")
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 1
                    ' The same FormCloud_AddGroupe dialog serves both creating and modifying a
                    ' group.
                    Cliquer(f.Obj_Groupes_Bt_Creer, Dialogue(Of FormCloud_AddGroupe)(Sub(d)
                                                                                       d.Obj_Zt_Nom.Text = "G3 Groupe" : d.Obj_Zt_TagFiltre.Text = "g3tag"
                                                                                       d.Obj_Bt_Confirmer.PerformClick()
                                                                                   End Sub))
                    f.Obj_Liste_Groupe_FiltreTag.Text = "g3tag"
                    ' Single finds the new group's id, since only the new group carries g3tag. Any
                    ' other match would throw.
                    Dim g = Ids(f.Obj_Groupes_Liste).Single()
                    Choisir(f.Obj_Groupes_Liste, g)
                    Cliquer(f.Obj_Groupes_Bt_Modifier, Dialogue(Of FormCloud_AddGroupe)(Sub(d)
                                                                                          d.Obj_Zt_Description.Text = "G3 description"
                                                                                          d.Obj_Bt_Confirmer.PerformClick()
                                                                                      End Sub))
                    ' Column 5 holds the description.
                    Assert.Equal("G3 description", f.Obj_Groupes_Liste.Items(0).SubItems(5).Text)

                    Choisir(f.Obj_Groupes_Liste, g)
                    ' The participant chooser is a plain Form holding one CheckedListBox. Its
                    ' entries start with the participant's name, and its AcceptButton confirms.
                    Cliquer(f.Obj_Groupes_Ajouter_Participant, Dialogue(Of Form)(Sub(d)
                                                                                    Dim cl = d.Controls.OfType(Of CheckedListBox).Single()
                                                                                    ' FindIndex gives -1 if the name is absent, and
                                                                                    ' SetItemChecked then throws.
                                                                                    cl.SetItemChecked(cl.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("G3 Élève")), True)
                                                                                    d.AcceptButton.PerformClick()
                                                                                End Sub))
                    Assert.Equal({u}, Ids(f.Obj_Groupes_Liste_Participants))
                    Choisir(f.Obj_Groupes_Liste_Participants, u)
                    Cliquer(f.Obj_Groupes_Retirer_Participant, AddressOf Oui)
                    Assert.Empty(Ids(f.Obj_Groupes_Liste_Participants))
                    ' Questionnaires and resources use the same add-then-retire sequence, each
                    ' with its own buttons and list.
                    For Each t In {(f.Obj_Groupes_Ajouter_Questionnaire, f.Obj_Groupes_Retirer_Questionnaire, f.Obj_Groupes_Liste_Questionnaires, q),
                                   (f.Obj_Groupes_Bt_Ajouter_Ressources, f.Obj_Groupes_Bt_Retirer_Ressources, f.Obj_Groupes_Liste_Ressources, r)}
                        Associer_Puis_Retirer(t.Item1, t.Item2, t.Item3, t.Item4)
                    Next
                    Choisir(f.Obj_Groupes_Liste, g)
                    Cliquer(f.Obj_Groupes_Bt_Supprimer, AddressOf Oui)
                    Assert.Empty(Ids(f.Obj_Groupes_Liste))
                End Sub)
        ' The group is looked up by name, since the window assigned its id.
        Assert.Null(Ligne("groupes", "nom", "G3 Groupe"))
    End Sub

    <Fact>
    Public Sub Ressources_Envoi_FTP_Modifier_Associer_Supprimer()
        Dim q = Poser("questionnaires", "titre=R4 Quiz"), g = Poser("groupes", "nom=R4 Classe")
        ' This one resource has a real expiry date; every other resource keeps date_expiration=-1
        ' from Base.
        Dim d = Poser("ressources", "titre=R4 Carte|date_expiration=2030-06-25 00:00:00")
        Dim dossier As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CloudWindowTests")
        Directory.CreateDirectory(dossier)
        Dim doc As String = Path.Combine(dossier, "r4_plan.pdf"), gros As String = Path.Combine(dossier, "r4_gros.zip")
        ' A file of 1000 zero bytes, so the size recorded after upload can be checked exactly.
        File.WriteAllBytes(doc, New Byte(999) {})
        Using s = File.Create(gros) : s.SetLength(CL_CLOUD.LIMIT_UPLOAD) : End Using
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 2
                    ' Nouvelle opens no dialog. It resets the form and sets the date to today.
                    Assert.Empty(Cliquer(f.Obj_Ressources_Bt_Nouvelle))
                    Assert.Equal(Date.Today, f.Obj_Ressources_Zt_Date.Value.Date)
                    ' Two dialogs open: the file chooser, then the size-limit message. The URL box
                    ' stays empty.
                    Assert.Equal(2, Cliquer(f.Obj_Ressources_Bt_Parcourir, Fichier(gros)).Count) ' the dialog, then the size limit
                    Assert.Equal("", f.Obj_Ressources_Zt_Url.Text)
                    Cliquer(f.Obj_Ressources_Bt_Parcourir, Fichier(doc))
                    Assert.Equal(doc, f.Obj_Ressources_Zt_Url.Text)
                    f.Obj_Ressources_Zt_Titre.Text = "R4 Plan"
                    ' Envoyer with a valid local file opens no dialog.
                    Assert.Empty(Cliquer(f.Obj_Ressources_Bt_Envoyer))
                    Dim x = Ligne("ressources", "titre", "R4 Plan")
                    ' taille records the 1000 bytes and type_media becomes "document" for this
                    ' file.
                    Assert.Equal({"1000", "document"}, {x.Element("taille").Value, x.Element("type_media").Value})
                    ' The url column names the stored file. Exactly one file of that name must
                    ' exist under the ftp folder of Nuage.Dossier, and it must be 1000 bytes long.
                    Assert.Equal(1000, New FileInfo(Directory.GetFiles(Path.Combine(Nuage.Dossier, "ftp"), x.Element("url").Value, SearchOption.AllDirectories).Single()).Length)
                    Dim r = CInt(x.Element("id").Value)

                    ' A dated resource is shown with its date and modified in place.
                    Dim n = Nuage.Lignes("ressources").Count
                    Choisir(f.Obj_Ressources_Liste, d)
                    ' A row with a real expiry date loads it into the date box, and the Toujours
                    ' box stays unchecked.
                    Assert.Equal({New Date(2030, 6, 25), False}, {CObj(f.Obj_Ressources_Zt_Date.Value), f.Obj_Ressources_Coche_Toujours.Checked})
                    f.Obj_Ressources_Zt_Titre.Text = "R4 Carte du monde"
                    Assert.Empty(Cliquer(f.Obj_Ressources_Bt_Envoyer))
                    Assert.Equal({"R4 Carte du monde", CStr(n)}, {Ligne("ressources", "id", CStr(d)).Element("titre").Value, CStr(Nuage.Lignes("ressources").Count)})
                    Choisir(f.Obj_Ressources_Liste, r)
                    f.Obj_Ressources_Zt_Titre.Text = "R4 Plan du cours"
                    ' With r chosen, Envoyer updates r's title instead of uploading again.
                    Cliquer(f.Obj_Ressources_Bt_Envoyer)
                    Assert.Equal("R4 Plan du cours", Ligne("ressources", "id", CStr(r)).Element("titre").Value)
                    Choisir(f.Obj_Ressources_Liste, r)
                    For Each t In {(f.Obj_Ressources_Bt_Ajouter_Questionnaire, f.Obj_Ressources_Bt_Retirer_Questionnaire, f.Obj_Ressources_Liste_Questionnaires, q),
                                   (f.Obj_Ressources_Bt_Ajouter_Groupe, f.Obj_Ressources_Bt_Retirer_Groupe, f.Obj_Ressources_Liste_Groupes, g)}
                        Associer_Puis_Retirer(t.Item1, t.Item2, t.Item3, t.Item4)
                    Next
                    Choisir(f.Obj_Ressources_Liste, r)
                    ' Supprimer on a resource needs no Yes answer, unlike the other tabs.
                    Cliquer(f.Obj_Ressources_Bt_Supprimer)
                    Assert.DoesNotContain(r, Ids(f.Obj_Ressources_Liste))
                End Sub)
    End Sub

    <Fact>
    Public Sub Messages_Nouveau_Modifier_Supprimer()
        Dim g = Poser("groupes", "nom=M5 Classe"), u = Poser("participants", "nom=M5 Élève")
        Poser("liens", "t=gu|a=" & g & "|b=" & u)
        ' b is inactive and addressed to u. The Inactif filter hides it, yet its participant
        ' column still matches the search.
        Dim a = Poser("messages", "message=M5 premier"), b = Poser("messages", "message=M5 second|actif=0|id_destinataire=" & u)
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 3
                    ' The inactive message, hidden, matches the search in its participant column: the row before stays plain there.
                    Dim barre = f.Obj_Messages_Liste.Parent.Controls
                    barre.OfType(Of CheckBox).Single(Function(c) c.Text.StartsWith("Inactif")).Checked = True
                    barre.OfType(Of TextBox).Single().Text = "m5"
                    Dim l = f.Obj_Messages_Liste.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = CStr(a))
                    Assert.DoesNotContain(b, Ids(f.Obj_Messages_Liste))
                    ' In row a, column 5 is bold and column 4 is not.
                    Assert.Equal({True, False}, {l.SubItems(5).Font.Bold, l.SubItems(4).Font.Bold})
                    ' The search is cleared so the rows read back afterwards are not filtered by
                    ' it.
                    barre.OfType(Of TextBox).Single().Text = ""

                    Cliquer(f.Obj_Messages_Nouveau)
                    ' Both combo boxes list entries as "id - name", for example "4 - M5 Classe".
                    f.Obj_Messages_Liste_Groupes.SelectedItem = g & " - M5 Classe"
                    f.Obj_Messages_Liste_Participants.SelectedItem = u & " - M5 Élève"
                    f.Obj_Messages_Zt_Message.Text = "M5 bonjour"
                    Cliquer(f.Obj_Messages_Bt_Envoyer)
                    Dim x = Ligne("messages", "message", "M5 bonjour")
                    ' A new message is stored as active with the chosen group and participant ids.
                    Assert.Equal({CStr(g), CStr(u), "1"}, {x.Element("id_groupe").Value, x.Element("id_destinataire").Value, x.Element("actif").Value})
                    Dim m = CInt(x.Element("id").Value)
                    Choisir(f.Obj_Messages_Liste, m)
                    Assert.Equal({"M5 bonjour", u & " - M5 Élève"}, {f.Obj_Messages_Zt_Message.Text, f.Obj_Messages_Liste_Participants.Text})
                    f.Obj_Messages_Zt_Message.Text = "M5 bonsoir"
                    f.Obj_Messages_Liste_Groupes.SelectedIndex = 0
                    Cliquer(f.Obj_Messages_Bt_Envoyer)
                    x = Ligne("messages", "id", CStr(m))
                    Assert.Equal({"M5 bonsoir", "-1", "-1"}, {x.Element("message").Value, x.Element("id_groupe").Value, x.Element("id_destinataire").Value})
                    Choisir(f.Obj_Messages_Liste, m)
                    ' Détruire opens no confirmation here.
                    Cliquer(f.Obj_Messages_Bt_Détruire)
                    Assert.DoesNotContain(m, Ids(f.Obj_Messages_Liste))
                End Sub)
    End Sub

    <Fact>
    Public Sub Examens_Resultats_Modifier_Supprimer()
        Dim q = Poser("questionnaires", "titre=X6 Quiz"), q2 = Poser("questionnaires", "titre=X6 Autre quiz")
        Dim g = Poser("groupes", "nom=X6 Classe"), g2 = Poser("groupes", "nom=X6 Autre classe")
        Dim u = Poser("participants", "nom=X6 Élève")
        ' The exam starts from the Base times, 2024-05-01 08:00 to 10:00. The tag isolates it in
        ' the list.
        Dim x = Poser("examens", "titre=X6 Examen|tag=x6tag|id_questionnaire=" & q & "|id_groupe=" & g)
        Poser("resultats", "id_examen=" & x & "|id_participant=" & u)
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 4
                    f.Obj_Liste_Examens_FiltreTag.Text = "x6tag"
                    Assert.Equal({x}, Ids(f.Obj_Examens_Liste))
                    Choisir(f.Obj_Examens_Liste, x)
                    ' u has one result for this exam, so it appears in the results list.
                    Assert.Equal({u}, Ids(f.Obj_Examen_Resultats_Liste))
                    ' Modifier stays enabled until the window's next tick: with no row chosen it only asks for one.
                    Assert.True(Programme.Attendre(Function() f.Obj_Examens_Bt_Modifier.Enabled))
                    f.Obj_Examens_Liste.SelectedIndices.Clear()
                    ' With no row selected, the click opens exactly one dialog, the request for a
                    ' row, and no edit dialog.
                    Assert.Single(Programme.Avec_Dialogues(Sub() f.Obj_Examens_Bt_Modifier.PerformClick()))
                    Choisir(f.Obj_Examens_Liste, x)
                    Cliquer(f.Obj_Examens_Bt_Modifier, Dialogue(Of FormCloud_ModifierExamen)(Sub(d)
                                                                                                ' Each field gets focus before its value changes, as
                                                                                                ' it would under a user.
                                                                                                d.Obj_Zt_Titre_Examen.Focus() : d.Obj_Zt_Titre_Examen.Text = ""
                                                                                                ' The row's full XML is captured so the next checks
                                                                                                ' can prove that a refused save changed nothing.
                                                                                                Dim avant As String = Ligne("examens", "id", CStr(x)).ToString
                                                                                                d.Obj_Bt_Enregistrer.PerformClick() ' an empty title is marked and nothing is sent
                                                                                                Assert.Equal({"Vous devez entrer un titre à votre examen.", avant}, {d.Obj_Erreur.GetError(d.Obj_Zt_Titre_Examen), Ligne("examens", "id", CStr(x)).ToString})
                                                                                                d.Obj_Zt_Titre_Examen.Focus() : d.Obj_Zt_Titre_Examen.Text = "X6 Examen final"
                                                                                                ' May 1 is the start date, so April 30 puts the end
                                                                                                ' before the start.
                                                                                                d.Obj_Liste_Date_Fin.Focus() : d.Obj_Liste_Date_Fin.Value = New Date(2024, 4, 30) ' an end before the start is marked and nothing is sent
                                                                                                d.Obj_Bt_Enregistrer.PerformClick()
                                                                                                Assert.Equal({"Il y a une erreur dans les horaires.", avant}, {d.Obj_Erreur.GetError(d.Obj_Text_Calcul_Duree), Ligne("examens", "id", CStr(x)).ToString})
                                                                                                d.Obj_Coche_Duree.Focus() : d.Obj_Coche_Duree.Checked = True ' its 60 minutes alone
                                                                                                d.Obj_Liste_Date_Fin.Focus() : d.Obj_Liste_Date_Fin.Value = New Date(2024, 5, 20)
                                                                                                d.Obj_Liste_Heure_Fin.Focus() : d.Obj_Liste_Heure_Fin.SelectedItem = "12:30"
                                                                                                Montrer(d.Obj_Bt_Parcourir_Questionnaire)
                                                                                                ' The questionnaire and group pickers each open from
                                                                                                ' their own browse button and are answered inline,
                                                                                                ' with q2 and g2.
                                                                                                Programme.Avec_Dialogues(Sub() d.Obj_Bt_Parcourir_Questionnaire.PerformClick(), Associer(q2))
                                                                                                Programme.Avec_Dialogues(Sub() d.Obj_Bt_Parcourir_Groupe.PerformClick(), Associer(g2))
                                                                                                d.Obj_Bt_Enregistrer.PerformClick()
                                                                                            End Sub))
                    ' The list is refreshed so the columns show the saved exam.
                    f.Obj_Bt_Raffraichir.PerformClick()
                    ' Columns 3, 5 and 6 show the questionnaire, the duration in minutes (60), and
                    ' the group.
                    Assert.Equal({"X6 Autre quiz", "60", "X6 Autre classe"}, {3, 5, 6}.Select(Function(i) f.Obj_Examens_Liste.Items(0).SubItems(i).Text))
                    ' The end combines the chosen date and hour as "2024-05-20 12:30:00".
                    Assert.Equal({"X6 Examen final", "2024-05-20 12:30:00"}, {"titre", "date_fin"}.Select(Function(c) Ligne("examens", "id", CStr(x)).Element(c).Value))
                    Choisir(f.Obj_Examens_Liste, x)
                    Cliquer(f.Obj_Examens_Bt_Supprimer, AddressOf Oui)
                    Assert.Empty(Ids(f.Obj_Examens_Liste))
                End Sub)
    End Sub

    <Fact>
    Public Sub Equipes_Creer_Modifier_Membres_Associations_Supprimer()
        ' This participant, with niveau_acces=2, is the one added and removed in the team's
        ' authors list.
        Dim a = Poser("participants", "nom=E7 Auteur|niveau_acces=2")
        Dim g = Poser("groupes", "nom=E7 Classe"), q = Poser("questionnaires", "titre=E7 Quiz"), r = Poser("ressources", "titre=E7 Doc")
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 5
                    Cliquer(f.Obj_Equipes_Bt_Creer, Dialogue(Of FormCloud_AddEquipe)(Sub(d)
                                                                                        d.Obj_Zt_Nom.Text = "E7 Equipe"
                                                                                        d.Obj_Bt_Confirmer.PerformClick()
                                                                                    End Sub))
                    ' equipes has no Base entry. The window creates the row, and its id is read
                    ' back from Nuage.
                    Dim e = CInt(Ligne("equipes", "nom", "E7 Equipe").Element("id").Value)
                    Choisir(f.Obj_Equipes_Liste, e)
                    Cliquer(f.Obj_Equipes_Bt_Modifier, Dialogue(Of FormCloud_AddEquipe)(Sub(d)
                                                                                           d.Obj_Zt_Nom.Text = "E7 Équipe" : d.Obj_Coche_Fusion.Checked = True
                                                                                           d.Obj_Bt_Confirmer.PerformClick()
                                                                                       End Sub))
                    Dim l = f.Obj_Equipes_Liste.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = CStr(e))
                    ' Column 2 holds the renamed team and column 3 shows "Oui" for the ticked
                    ' Fusion box.
                    Assert.Equal({"E7 Équipe", "Oui"}, {l.SubItems(2).Text, l.SubItems(3).Text})
                    Choisir(f.Obj_Equipes_Liste, e)
                    ' Authors, groups, questionnaires and resources each go through the same
                    ' add-then-retire sequence on the chosen team.
                    For Each t In {(f.Obj_Equipes_Auteurs_Bt_Ajouter, f.Obj_Equipes_Auteurs_Bt_Retirer, f.Obj_Equipes_Auteurs_Liste, a),
                                   (f.Obj_Equipes_Groupes_Bt_Ajouter, f.Obj_Equipes_Groupes_Bt_Retirer, f.Obj_Equipes_Groupes_Liste, g),
                                   (f.Obj_Equipes_Questionnaires_Bt_Ajouter, f.Obj_Equipes_Questionnaires_Bt_Retirer, f.Obj_Equipes_Questionnaires_Liste, q),
                                   (f.Obj_Equipes_Ressources_Bt_Ajouter, f.Obj_Equipes_Ressources_Bt_Retirer, f.Obj_Equipes_Ressources_Liste, r)}
                        Associer_Puis_Retirer(t.Item1, t.Item2, t.Item3, t.Item4)
                    Next
                    Choisir(f.Obj_Equipes_Liste, e)
                    Cliquer(f.Obj_Equipes_Bt_Supprimer, AddressOf Oui)
                    Assert.DoesNotContain(e, Ids(f.Obj_Equipes_Liste))
                End Sub)
    End Sub

    <Fact>
    Public Sub Connectes_Liste_Et_Machine()
        Fenetre(Sub(f)
                    f.Obj_Onglets.SelectedIndex = 6
                    ' Selecting the current author's row opens exactly one dialog.
                    Dim vus = Programme.Avec_Dialogues(Sub() Choisir(f.Obj_Statistiques_Liste_Connectés, CL_CLOUD.AUTEUR_ID))
                    Assert.Single(vus)
                    ' The selected row's Tag holds the IP and the machine name, each on its own
                    ' line after a leading line break.
                    Assert.Equal(vbLf & "IP : 127.0.0.1" & vbLf & "Nom Machine : " & Environment.MachineName, f.Obj_Statistiques_Liste_Connectés.SelectedItems(0).Tag)
                End Sub)
    End Sub
End Class
