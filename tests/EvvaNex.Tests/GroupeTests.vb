Imports System.Reflection
Imports System.Windows.Forms

' Issue [groups]: groupes, vérification cloud, export HTML, profils, rapport de fin de séance et statistiques.
Public Class GroupeTests
    Private ReadOnly Dossier As String

    Public Sub New()
        Programme.Preparer()
        Dossier = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GroupeTests")
        Directory.CreateDirectory(Dossier)
    End Sub

    Private Shared ReadOnly Property F As FormPrincipal
        Get
            Return Programme.Fenetre
        End Get
    End Property

    Private Shared Function Tous(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tous(x)))
    End Function

    ' Clique le bouton « Oui » d'une boîte de message.
    Private Shared Function Oui(f As Form) As Boolean
        Dim b As Button = Tous(f).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)
        If b IsNot Nothing Then b.PerformClick()
        Return b IsNot Nothing
    End Function

    ' Répond à une boîte de fichier comme l'utilisateur : le chemin dans la zone du nom, puis Ouvrir/Enregistrer.
    Private Shared Function Fichier(chemin As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim z As ComboBox = Tous(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If z Is Nothing Then Return False
                   z.Text = chemin
                   ' Un fichier existant fait demander « remplacer ? » : oui.
                   Programme.Avec_Dialogues(Sub() Tous(f).OfType(Of Button).First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick(), AddressOf Oui)
                   Return True
               End Function
    End Function

    ' Ouvre une fenêtre modale par son menu et la fait agir (les boîtes ouvertes ensuite sont fermées).
    Private Shared Sub Dans(Of T As Form)(menu As ToolStripMenuItem, agir As Action(Of T))
        Programme.Avec_Dialogues(Sub() menu.PerformClick(), Function(fm)
                                                                If TypeOf fm Is T Then agir(CType(fm, T))
                                                                Return False
                                                            End Function)
    End Sub

    <Fact>
    Public Sub Groupe_Gerer_Enregistrer_Et_Charger()
        Dim g As String = Path.Combine(Dossier, "Classe.groupe.xml")
        Dim fen = F : File.Delete(g) : File.Delete(g & ".old")
        Dans(Of FormGroupe)(F.MENU_GROUPE_GERER,
            Sub(fg)
                Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Nouveau.PerformClick(), AddressOf Oui)
                For Each p In {({"1", "Alice", "Alice Martin", "alice@ecole.example", "12"}), ({"2", "Bruno", "Bruno Petit", "", "0"}), ({"3", "Chloé", "Chloé Roux", "", "0"}), ({"2", "Basile", "Basile Noir", "", "0"})}
                    fg.Obj_Liste_Telecommande.SelectedIndex = CInt(p(0)) - 1
                    fg.Obj_Zt_Nom.Text = p(1) : fg.Obj_Zt_NomComplet.Text = p(2)
                    fg.Obj_Zt_AdresseElectronique.Text = p(3) : fg.Obj_Zt_NumeroUtilisateur.Text = p(4)
                    fg.Obj_Opt_EnvoieCourriel.Checked = p(3) <> ""
                    fg.Obj_Bt_Ajouter_Participants.PerformClick()
                Next
                Assert.Equal(3, fg.Obj_Liste_Participants.Items.Count)
                fg.Obj_Liste_Participants.Items(2).Selected = True
                Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Supprimer_Participant.PerformClick(), AddressOf Oui)
                fg.Obj_Zt_NomGroupe.Focus() : fg.Obj_Zt_NomGroupe.Text = "Classe A"
                Programme.Attendre(Function() fg.Obj_Bt_Enregistrer.Enabled)
                For i As Integer = 1 To 2
                    Programme.Avec_Dialogues(Sub() fg.Obj_Bt_Enregistrer.PerformClick(), Fichier(g))
                Next
            End Sub)
        Dim t As String = File.ReadAllText(g)
        Assert.Contains("<Nom>Classe A</Nom>", t)
        Assert.Contains("<Telecommande id=1>", t) : Assert.Contains("<AdresseElectronique>alice@ecole.example </AdresseElectronique>", t)
        Assert.Contains("<NumeroUtilisateur>12 </NumeroUtilisateur>", t) : Assert.Contains("<Autorise>Oui </Autorise>", t)
        Assert.Contains("<Nom>Basile </Nom>", t)
        Assert.DoesNotContain("Bruno", t) : Assert.DoesNotContain("Chlo", t) : Assert.DoesNotContain(CL_LANGUAGE.MSG(1000), t)
        Assert.Single(Directory.GetFiles(Dossier, "*.old"))

        ' Groupe › charger, puis le récent du menu.
        For Each charger As Action In {Sub() Programme.Avec_Dialogues(Sub() F.MENU_GROUPE_CHARGER.PerformClick(), Fichier(g)),
                                       Sub()
                                           GetType(FormPrincipal).GetField("delais_raffraichir", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F, Date.MinValue)
                                           Assert.True(Programme.Attendre(Function() F.MENU_RECENTS_GROUPES1.Text = "1. " & g))
                                           F.MENU_RECENTS_GROUPES1.PerformClick()
                                       End Sub}
            CL_Groupe.Liste_Participants.Clear() : Programme.MOTEUR.SEANCE.GROUPE.Nom = ""
            charger()
            Assert.Equal("Classe A", Programme.MOTEUR.SEANCE.GROUPE.Nom)
            Assert.Equal(_CL_PARAMETRES.NombreMaxTelecommandes, CL_Groupe.Liste_Participants.Count)
            With CL_Groupe.Trouver_Participant_ID(1)
                Assert.Equal({"Alice", "Alice Martin", "alice@ecole.example"}, {Trim(.Nom), Trim(.NomComplet), Trim(.AdresseElectronique)})
                Assert.True(.Autorise) : Assert.Equal(12, .Numero_Utilisateur)
            End With
            Assert.Equal(CL_LANGUAGE.MSG(1000), CL_Groupe.Trouver_Participant_ID(3).Nom)
            Assert.Equal(CL_LANGUAGE.MSG(1001) & " 3", CL_Groupe.Trouver_Participant_ID(3).NomComplet)
        Next
        Assert.Equal(g, CL_INI.LIRE("DOSSIERS_RECENTS", "CHEMIN_Dernier_Groupe"))
    End Sub
End Class
