' Règles de CL_INI, CL_LANGUAGE et CL_Outils (une seule classe : les modules sont partagés).
Public Class CoreTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so Programme.Preparer runs before
    ''' every test here, and the CL_ modules it prepares are shared by all of them.
    ''' </summary>
    Public Sub New()
        Programme.Preparer()
    End Sub

    <Fact>
    Public Sub Ini_Ecrit_Enregistre_Et_Relit()
        ' The configuration file names are module state shared with the other tests, so they are
        ' saved here and restored in Finally, followed by a reload.
        Dim Nom As String = CL_INI.Nom_Fichier_Configuration, Old As String = CL_INI.Nom_Fichier_Configuration_Old
        CL_INI.Nom_Fichier_Configuration = "core_test.ini" : CL_INI.Nom_Fichier_Configuration_Old = "core_test.ini.old"
        Dim F As String = CL_Variables.Chemin_Application & "core_test.ini"
        Try
            ' With no file on disk, CHARGER starts empty, so every value read later must come from
            ' the two ECRIRE calls.
            File.Delete(F)
            CL_INI.CHARGER()
            CL_INI.ECRIRE("PROXY", "MOT_DE_PASSE", "abc==")
            ' IIf returns the Integer 1 as an Object, and LIRE later gives it back as the text
            ' "1".
            CL_INI.ECRIRE("CONFIG", "VAR_Fps", IIf(True, 1, 0))
            Assert.Contains("[PROXY]", File.ReadAllText(F))
            Assert.True(File.Exists(F & ".old"))
            ' Reloading from disk shows the values were written to the file and not only held in
            ' memory; a key that is absent then reads as an empty string.
            CL_INI.CHARGER()
            Assert.Equal("abc==", CL_INI.LIRE("PROXY", "MOT_DE_PASSE"))
            Assert.Equal("1", CL_INI.LIRE("CONFIG", "VAR_Fps"))
            Assert.Equal("", CL_INI.LIRE("CONFIG", "ABSENTE"))
        Finally
            File.Delete(F) : File.Delete(F & ".old")
            CL_INI.Nom_Fichier_Configuration = Nom : CL_INI.Nom_Fichier_Configuration_Old = Old
            CL_INI.CHARGER()
        End Try
    End Sub

    <Fact>
    Public Sub Msg_Lit_LangFR_Avec_Saut_Et_Id_Inconnu()
        Dim F As String = CL_Variables.Chemin_Application & "LangFR.txt"
        Dim Avant() As Byte = If(File.Exists(F), File.ReadAllBytes(F), Nothing)
        Try
            ' The file has LF line endings, a # comment line, the #SAUT# marker that MSG turns
            ' into vbCrLf, and a value starting with a backslash that must stay literal; an id
            ' missing from the file comes back as its number in brackets.
            File.WriteAllText(F, "# commentaire" & vbLf & "20000=Traitement en cours.#SAUT#Veuillez patienter" & vbLf & "5100=\Questionnaires" & vbLf, System.Text.Encoding.UTF8)
            CL_LANGUAGE._Charger()
            Assert.Equal("Traitement en cours." & vbCrLf & "Veuillez patienter", CL_LANGUAGE.MSG(20000))
            Assert.Equal("\Questionnaires", CL_LANGUAGE.MSG(5100))
            Assert.Equal("[424242]", CL_LANGUAGE.MSG(424242))
        Finally
            ' Restores the original file byte for byte, or deletes it when there was none, then
            ' reloads so that later tests see the real texts.
            If Avant Is Nothing Then File.Delete(F) Else File.WriteAllBytes(F, Avant)
            CL_LANGUAGE._Charger()
        End Try
    End Sub

    <Fact>
    Public Sub Md5_Hexadecimal_Minuscule_De_UTF8()
        ' The digest is compared as lowercase hex; the accented input pins down the text encoding
        ' used before hashing.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", CL_Outils.CSTRMD5("abc"))
        Assert.Equal("93146781d4c808e8ebf7a64da31f5c2e", CL_Outils.CSTRMD5("Clé secrète"))
    End Sub

    <Fact>
    Public Sub Aes_Aller_Retour_Et_Entree_Invalide()
        ' A round trip with an accented text; decrypting empty input, input that is not base64, or
        ' well-formed base64 that is no cipher text for this key yields an empty string rather
        ' than an exception.
        Dim C As String = CL_Outils.AES_Encrypt("mot de passe é", CL_Variables.CRYPT_PASS)
        Assert.NotEqual("mot de passe é", C)
        Assert.Equal("mot de passe é", CL_Outils.AES_Decrypt(C, CL_Variables.CRYPT_PASS))
        Assert.Equal("", CL_Outils.AES_Decrypt("", CL_Variables.CRYPT_PASS))
        Assert.Equal("", CL_Outils.AES_Decrypt("pas du base64 !", CL_Variables.CRYPT_PASS))
        Assert.Equal("", CL_Outils.AES_Decrypt("AAAA", CL_Variables.CRYPT_PASS))
    End Sub

    <Fact>
    Public Sub Url_Encode_Et_Decode_Accents_Et_Reserves()
        ' Traced: a space becomes +, + becomes %2B, é becomes its UTF-8 bytes %C3%A9, and ; = &
        ' are escaped, all with uppercase hex.
        Dim E As String = CL_Outils.URLENCODE("a b+c é;=&")
        Assert.Equal("a+b%2Bc+%C3%A9%3B%3D%26", E)
        Assert.Equal("a b+c é;=&", CL_Outils.URLDECODE(E))
        ' What other encoders write: %20 for a space, lowercase hex.
        Assert.Equal("a b+c é", CL_Outils.URLDECODE("a%20b%2bc%20%c3%a9"))
    End Sub
End Class
