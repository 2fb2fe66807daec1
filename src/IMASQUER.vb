''' <summary>
''' Contract for any type that can redisplay itself through one Réafficher call.
''' </summary>
Public Interface IMASQUER
    Sub Réafficher()
End Interface
