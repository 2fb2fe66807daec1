''' <summary>
''' Tri d'une ListView au clic sur une colonne (texte des sous-éléments, valeurs numériques comparées
''' comme des nombres). Le trieur n'est posé que le temps du tri : les remplissages lisent le dernier
''' élément ajouté (Items(Count - 1)), qu'un tri automatique déplacerait.
''' </summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public Property Colonne As Integer = -1
    Public Property Ordre As SortOrder = SortOrder.None

    Public Shared Sub Initialiser(ByVal lv As ListView, ByRef s As ListViewColumnSorter)
        s = New ListViewColumnSorter
        lv.Sorting = SortOrder.None
    End Sub

    ''' <summary>
    ''' Même colonne : l'ordre s'inverse ; autre colonne : ordre croissant.
    ''' </summary>
    Public Shared Sub ClicColonne(ByVal lv As ListView, ByVal s As ListViewColumnSorter, ByVal e As ColumnClickEventArgs)
        s.Ordre = If(e.Column = s.Colonne And s.Ordre = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
        s.Colonne = e.Column
        lv.ListViewItemSorter = s
        lv.Sort()
        lv.ListViewItemSorter = Nothing
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = CType(x, ListViewItem).SubItems(Colonne).Text
        Dim b As String = CType(y, ListViewItem).SubItems(Colonne).Text
        Dim r As Integer = If(IsNumeric(a) And IsNumeric(b), CDbl(a).CompareTo(CDbl(b)), String.Compare(a, b, True))
        Return If(Ordre = SortOrder.Descending, -r, r)
    End Function
End Class
