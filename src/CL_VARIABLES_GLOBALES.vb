''' <summary>
''' Holds a source record (title, text, URL) and a media reference (file name plus start and end
''' times in seconds), each with a one-line text form for storage and a Clone copy. CL_SOURCE stores
''' its text with CRLF replaced by the #SAUT# marker, so SourceStructure can join title, text and
''' URL with |*| on one line and Charger can split that form back. CL_MEDIA reads and writes the
''' form file:start:end and converts mm:ss strings to seconds and back.
''' </summary>
Public Class CL_SOURCE
    Private _var_CorrectionSource As String = ""

    Public Sub New()
    End Sub
    Public Sub New(txt As String)

        Contenu = txt

    End Sub
    ReadOnly Property ContenuBrut As String
        Get
            ' Returns the stored marker form, so "a" CRLF "b" comes out as "a#SAUT#b" and stays on
            ' one line.
            Return Replace(_var_CorrectionSource, vbCrLf, "#SAUT#")
        End Get
    End Property
    Property Contenu As String
        Get
            Return Replace(_var_CorrectionSource, "#SAUT#", vbCrLf)
        End Get
        Set(txt As String)
            txt = Replace(txt, vbCrLf, "#SAUT#")
            _var_CorrectionSource = txt

        End Set
    End Property
    Property Titre As String = ""
    Property Url As String = ""
    ReadOnly Property SourceStructure As String
        Get
            ' Gives an empty string when both title and text are blank, even if Url is set.
            If Trim(Titre) = "" And Trim(ContenuBrut) = "" Then
                Return ""
            Else
                Return Titre & "|*|" & ContenuBrut & "|*|" & Url
            End If
        End Get
    End Property
    Sub Charger(txt As String)
        If txt.Contains("|*|") = True Then
            Dim mat() As String = Split(txt, "|*|")
            ' Only an input with exactly three fields is loaded; any other count leaves all
            ' properties unchanged, while input without the separator is taken as plain text.
            If mat.Count = 3 Then
                Titre = Trim(mat(0))
                ' Goes through the Contenu setter, so the #SAUT# markers in the stored field stay
                ' as markers.
                Contenu = Trim(mat(1))
                Url = Trim(mat(2))
            End If
        Else
            Contenu = txt
        End If
    End Sub
    Public Function Clone() As CL_SOURCE
        Dim s As New CL_SOURCE("")
        With s
            .Contenu = Contenu
            .Titre = Titre
            .Url = Url
        End With
        Return s
    End Function

End Class
Public Class CL_MEDIA
    Property Fichier As String = ""
    Property Debut As Integer = 0
    Property Fin As Integer = 0
    Sub New()
    End Sub
    Sub New(f As String)
        Me.Fichier = f
        Me.Debut = 0
        Me.Fin = 0
        ' For "clip.mp4:10:20" this gives Fichier "clip.mp4", Debut 10 and Fin 20; Fichier is
        ' reassigned last because the two splits before it read the full string.
        If Fichier.Contains(":") = True Then
            Me.Debut = Split(Fichier, ":")(1)
            Me.Fin = Split(Fichier, ":")(2)
            Me.Fichier = Split(Fichier, ":")(0)
        End If
    End Sub
    Function MediaStructure() As String
        Return Fichier & ":" & Debut & ":" & Fin
    End Function
    Function isVideo() As Boolean
        If Fichier.ToLower.Contains(".mp4") = True Then Return True Else Return False
    End Function
    Function isAudio() As Boolean
        If Fichier.ToLower.Contains(".wav") = True Then Return True Else Return False
    End Function
    Function isPhoto() As Boolean
        If Fichier.ToLower.Contains(".png") = True Then Return True
        If Fichier.ToLower.Contains(".jpg") = True Then Return True
        If Fichier.ToLower.Contains(".jpeg") = True Then Return True
        Return False
    End Function
    Function isJpg() As Boolean
        If Trim(Fichier) = "" Then Return False
        Return Fichier.ToLower.Contains(".jpg")
    End Function
    Function isJpeg() As Boolean
        If Trim(Fichier) = "" Then Return False
        Return Fichier.ToLower.Contains(".jpeg")
    End Function
    Function isPng() As Boolean
        If Trim(Fichier) = "" Then Return False
        Return Fichier.ToLower.Contains(".png")
    End Function
    Function idSql() As Integer
        If Me.isAudio = True Then Return 1
        If Me.isVideo = True Then Return 2
        If Fichier.ToLower.Contains("http") = True Then Return 4
        If Fichier.ToLower.Contains(".jpg") = True Then Return 5
        If Fichier.ToLower.Contains(".jpeg") = True Then Return 6
        If Fichier.ToLower.Contains(".png") = True Then Return 7
        If Trim(Fichier) <> "" Then Return 3
        Return 0
    End Function
    Sub setDebut(txt As String)
        Try
            ' "02:05" becomes 2*60+5 = 125 seconds; text without a colon or with non-numeric parts
            ' gives 0.
            If txt.Contains(":") = False Then txt = "00:00"
            Dim m() As String = Split(txt, ":")
            If IsNumeric(m(0)) = True And IsNumeric(m(1)) = True Then
                Debut = CInt(Split(txt, ":")(0)) * 60 + CInt(Split(txt, ":")(1))
            Else
                Me.Debut = 0
            End If
        Catch ex As Exception
            Me.Debut = 0
        End Try
    End Sub
    Sub setFin(txt As String)
        Try
            If txt.Contains(":") = False Then txt = "00:00"
            Dim m() As String = Split(txt, ":")
            If IsNumeric(m(0)) = True And IsNumeric(m(1)) = True Then
                Fin = CInt(Split(txt, ":")(0)) * 60 + CInt(Split(txt, ":")(1))
            Else
                Me.Fin = 0
            End If
        Catch ex As Exception
            Me.Fin = 0
        End Try
    End Sub
    Function getDebut() As String
        Try
            Dim txt As String = "00:00"

            If Debut > 0 Then
                ' For Debut = 125, Int(125/60) = 2 gives "02" and 125 Mod 60 = 5 gives "05", so
                ' the result is "02:05"; zero or negative values give "00:00".
                txt = CStr(IIf(Int(Debut / 60) < 10, "0", "")) & Int(Debut / 60) & ":" & CStr(IIf(Debut Mod 60 < 10, "0", "")) & Debut Mod 60

            End If
            Return txt
        Catch ex As Exception
            Return "00:00"
        End Try
    End Function
    Function getFin() As String
        Try
            Dim txt As String = "00:00"
            If Fin > 0 Then
                ' Same mm:ss formatting as getDebut, so Fin = 90 gives "01:30".
                txt = CStr(IIf(Int(Fin / 60) < 10, "0", "")) & Int(Fin / 60) & ":" & CStr(IIf(Fin Mod 60 < 10, "0", "")) & Fin Mod 60

            End If
            Return txt
        Catch ex As Exception
            Return "00:00"
        End Try
    End Function
    Function Clone() As CL_MEDIA
        ' Built with an empty name so no split runs, then the three fields are copied over.
        Dim c As New CL_MEDIA("")
        With c
            .Fichier = Me.Fichier
            .Debut = Me.Debut
            .Fin = Me.Fin
        End With
        Return c
    End Function

End Class
