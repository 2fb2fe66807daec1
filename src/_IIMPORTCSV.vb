''' <summary>
''' Contract for a CSV import screen. Generer fills a ListView passed ByRef and reports success as a
''' Boolean. The other members set up columns, process data, load and save parameters and
''' attributions, and clear the element list. Implementers also supply the message texts for the
''' title, selection, empty results, the generate button and four steps.
''' </summary>
Public Interface _IIMPORTCSV
    Function Generer(ByRef liste As ListView) As Boolean
    Sub Initialisation_Configuration_Colonnes()

    Sub Traitement_Donnees()

    ReadOnly Property MESS_Selection As String

    ReadOnly Property MESS_Element_Selection As String
    Property MESS_Aucun_Resultat As String
    Property MESS_Titre_ImportCSV As String
    Property MESS_Bouton_Generer As String

    Property champsSelect As String

    Sub Charger_Parametres()

    Sub Enregistrer_Parametres()

    Sub Charger_Attributions()

    Sub Enregistrer_Attributions()

    Sub Vider_Liste_Elements()

    Property MESS_Etape1 As String
    Property MESS_Etape2 As String
    Property MESS_Etape3 As String
    Property MESS_Etape4 As String
End Interface
