''' <summary>
''' Holds one enum of three open modes, NEXUS, LAN and WAN, valued 0 to 2.
''' </summary>
Public Module _RESEAUX
    Public Enum Sous_Ouverture_SQL
        NEXUS = 0
        LAN = 1
        WAN = 2
    End Enum

End Module
