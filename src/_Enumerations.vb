''' <summary>
''' Vote results (Faux, Vrai, Sondage) and who has control (Participant or Animateur).
''' </summary>
Public Enum _RESULTAT_VOTE
    Faux
    Vrai
    Sondage
End Enum

Public Enum ENUM_CONTROLEPAR
    Participant
    Animateur
End Enum
