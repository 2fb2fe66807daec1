Imports System.Xml.Serialization

''' <summary>
''' Text styles drawn by CL_MOTEUR2D and saved with the questionnaire. Font, brush and zone are not
''' serialised: the font travels as the text _Police.
''' </summary>
Public Class CL_STYLE

    Public Enum _ALIGNEMENT
        Aucun
        HautGauche
        HautCentré
        HautDroite
        AGauche
        Centré
        ADroite
        BasGauche
        BasCentré
        BasDroite
    End Enum

    Public Class _MARGE
        Public Property Gauche As Integer = 0
        Public Property Haut As Integer = 0
        Public Property Droite As Integer = 0
        Public Property Bas As Integer = 0
    End Class

    Public Class _COULEUR_COMPOSITION
        Public Property _ARGB As Integer = Color.White.ToArgb
        ''' <summary>
        ''' Contour width in pixels, e.g. (255, 0, 0, 0, 6) is a black contour of 6 px.
        ''' </summary>
        Public Property _Epaisseur As Integer = 1
        Private _vBrush As SolidBrush = Nothing

        Public Sub New()
        End Sub
        Public Sub New(_r As Integer, _g As Integer, _b As Integer)
            Me.New(Color.FromArgb(_r, _g, _b))
        End Sub
        Public Sub New(_a As Integer, _r As Integer, _g As Integer, _b As Integer, _e As Integer)
            Me.New(Color.FromArgb(_a, _r, _g, _b))
            _Epaisseur = _e
        End Sub
        Public Sub New(_c As Color)
            _ARGB = _c.ToArgb
        End Sub

        <XmlIgnore> Public ReadOnly Property _Color As Color
            Get
                Return Color.FromArgb(_ARGB)
            End Get
        End Property
        ''' <summary>
        ''' Kept between frames and rebuilt only when the colour changed.
        ''' </summary>
        <XmlIgnore> Public ReadOnly Property _Brush As Brush
            Get
                If _vBrush Is Nothing OrElse _vBrush.Color.ToArgb <> _ARGB Then _vBrush = New SolidBrush(_Color)
                Return _vBrush
            End Get
        End Property
    End Class

    Public Class CL_TEXTE
        Private _vTexte As String = ""
        Private _vFont As Font = Nothing

        Public Property Texte As String
            Get
                Return _vTexte
            End Get
            Set(value As String)
                ' A new text must be fitted again from the base font.
                If value <> _vTexte Then ForcerAjustement = True
                _vTexte = value
            End Set
        End Property
        Public _Objet As String = ""
        <XmlIgnore> Public Property _Font As Font
            Get
                Return _vFont
            End Get
            Set(value As Font)
                _vFont = value
                If _FontOld Is Nothing Then _FontOld = value
            End Set
        End Property
        ''' <summary>
        ''' Base font kept while auto-fit lowers _Font.
        ''' </summary>
        <XmlIgnore> Public _FontOld As Font = Nothing
        ''' <summary>
        ''' The base font as "name|size|style", the form saved in the questionnaire file.
        ''' </summary>
        Public Property _Police As String
            Get
                Dim _f As Font = If(_FontOld, _vFont)
                If _f Is Nothing Then Return ""
                Return If(_f.OriginalFontName, _f.Name) & "|" & _f.Size.ToString(Globalization.CultureInfo.InvariantCulture) & "|" & CInt(_f.Style)
            End Get
            Set(value As String)
                Dim _p() As String = Split(value, "|")
                If _p.Length < 3 Then Exit Property
                _FontOld = Nothing
                _Font = New Font(_p(0), Single.Parse(_p(1), Globalization.CultureInfo.InvariantCulture), CType(CInt(_p(2)), FontStyle))
            End Set
        End Property
        Public _Couleur As New _COULEUR_COMPOSITION(255, 255, 255)
        Public _CouleurContour As _COULEUR_COMPOSITION = Nothing
        Public _Marges As New _MARGE
        <XmlIgnore> Public _Zone As Rectangle
        Public _Alignement As _ALIGNEMENT = _ALIGNEMENT.Aucun
        Public _EspacementY As Integer = 0
        Public _Ajuster As Boolean = False
        <XmlIgnore> Public _Ajuster_Ok As Boolean = False
        ''' <summary>
        ''' True: the text is drawn with the theme style instead of its own.
        ''' </summary>
        Public _Par_Defaut As Boolean = True
        Public FondsurTitre As Boolean = False

        ''' <summary>
        ''' Setting True puts the base font back and asks for a new fit on the next drawing.
        ''' </summary>
        <XmlIgnore> Public WriteOnly Property ForcerAjustement As Boolean
            Set(value As Boolean)
                If Not value Then Exit Property
                If _FontOld IsNot Nothing Then _vFont = _FontOld
                _Ajuster_Ok = False
            End Set
        End Property

        <XmlIgnore> Public ReadOnly Property _Get_Color As Color
            Get
                Return _Couleur._Color
            End Get
        End Property

        Public Function Clone() As CL_TEXTE
            Dim _c As New CL_TEXTE
            CopyTo(_c)
            _c._vTexte = _vTexte
            _c._Font = _vFont
            _c._Ajuster_Ok = _Ajuster_Ok
            _c._Zone = _Zone
            _c.FondsurTitre = FondsurTitre
            Return _c
        End Function

        ''' <summary>
        ''' Copies the style only: the text, the zone and the title band of _d are kept, and _d is
        ''' fitted again from the base font.
        ''' </summary>
        Public Sub CopyTo(ByRef _d As CL_TEXTE)
            With _d
                ._Objet = _Objet
                ._FontOld = Nothing
                ._Font = If(_FontOld, _vFont)
                ._Couleur = _Couleur
                ._CouleurContour = _CouleurContour
                ._Marges = New _MARGE With {.Gauche = _Marges.Gauche, .Haut = _Marges.Haut, .Droite = _Marges.Droite, .Bas = _Marges.Bas}
                ._Alignement = _Alignement
                ._EspacementY = _EspacementY
                ._Ajuster = _Ajuster
                ._Ajuster_Ok = False
                ._Par_Defaut = _Par_Defaut
            End With
        End Sub
    End Class

End Class
