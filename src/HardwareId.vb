''' <summary>
''' Licence key of this machine for the receiver (only MENU_AIDE_ACTIVATION_Click asks for it, and nothing calls
''' that handler). No key is produced here: the caller then sends nothing.
''' </summary>
Public Class HardwareId
    Public Shared Function KEY_LICENCE() As String
        Return Nothing
    End Function
End Class
