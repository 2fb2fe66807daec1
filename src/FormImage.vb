' Lets the user pick a crop area on an image, showing a live preview of it. The constructor loads
' the source file and sets the selection to the wanted output size. _Dessiner redraws everything
' from shared state: it fits the source into Obj_Image, outlines the crop in red and renders the
' crop into Obj_Apercu. The arrow buttons, zoom buttons and mouse drags change zoneSelection or
' zoom and then redraw. Saving copies the crop, in source pixels, into the CL_IMAGE passed in.
Imports System.IO

Partial Public Class FormImage

    Public BMP_SRC As Bitmap = Nothing
    Public BMP As Bitmap
    Public GR As Graphics

    Public dimensionImageVoulue As Size
    Public dimensionObjetImageSource As Size
    ''' <summary>
    ''' X and Y are in source pixels and Width/Height stay equal to the wanted size, so the real
    ''' crop is Width*zoom by Height*zoom.
    ''' </summary>
    Public zoneSelection As Rectangle

    Public zoom As Double = 4

    ''' <summary>
    ''' Coeff scales source pixels to display pixels, and the offsets centre the scaled image inside
    ''' a 16 px margin.
    ''' </summary>
    Public Coeff As Double = 1
    Public offSetX As Integer = 0
    Public offSetY As Integer = 0

    Public iconeModif As Boolean = True

#Region "Private Methods"

    ''' <summary>
    ''' The first draw sets zoom so the crop spans the full source width, then centres it. Source
    ''' 1000x800 and wanted 200x100 give zoom 5, X 0 and Y (800-500)/2 = 150.
    ''' </summary>
    Public Init As Boolean = False

    Private Sub _Dessiner()

        If BMP_SRC Is Nothing Then
            Exit Sub
        End If

        If Init = False Then
            Init = True
            zoom = BMP_SRC.Width / dimensionImageVoulue.Width
            zoneSelection.X = (BMP_SRC.Width - dimensionImageVoulue.Width * zoom) / 2
            zoneSelection.Y = (BMP_SRC.Height - dimensionImageVoulue.Height * zoom) / 2
        End If

        ' Leaves a 16 px border on each side of the picture box.
        dimensionObjetImageSource = New Size(Obj_Image.Size.Width - 32, Obj_Image.Height - 32)

        If GR IsNot Nothing Then GR.Dispose()
        If BMP IsNot Nothing Then BMP.Dispose()
        BMP = New Bitmap(Obj_Image.Width, Obj_Image.Height)
        GR = Graphics.FromImage(BMP)

        Dim ratioAffichage As Double = dimensionObjetImageSource.Width / dimensionObjetImageSource.Height
        Dim ratioImage As Double = dimensionImageVoulue.Width / dimensionImageVoulue.Height
        Dim ratioImageSource As Double = BMP_SRC.Width / BMP_SRC.Height

        ' Fits the whole source inside the display. A 600x400 box gives a 568x368 area, ratio
        ' 1.54; against a 1000x800 source (ratio 1.25), height limits, so Coeff = 0.46, the drawn
        ' width is 460 and offSetX is (568-460)/2+16 = 70.
        If ratioAffichage > ratioImageSource Then
            Coeff = dimensionObjetImageSource.Height / BMP_SRC.Height
        Else
            Coeff = dimensionObjetImageSource.Width / BMP_SRC.Width
        End If

        offSetX = (dimensionObjetImageSource.Width - BMP_SRC.Width * Coeff) / 2 + 16
        offSetY = (dimensionObjetImageSource.Height - BMP_SRC.Height * Coeff) / 2 + 16

        GR.Clear(Color.Black)
        GR.DrawImage(BMP_SRC, New Rectangle(offSetX, offSetY, BMP_SRC.Width * Coeff, BMP_SRC.Height * Coeff), New Rectangle(0, 0, BMP_SRC.Width, BMP_SRC.Height), GraphicsUnit.Pixel)

        ' Maps the crop from source to display pixels with the same Coeff and offsets as the drawn
        ' image, so the outline lines up with it.
        Dim rect As Rectangle = New Rectangle(offSetX + zoneSelection.X * Coeff, offSetY + zoneSelection.Y * Coeff, zoneSelection.Width * Coeff * zoom, zoneSelection.Height * Coeff * zoom)

        GR.DrawRectangle(Pens.Red, rect)

        ' The new image is assigned before the old one is disposed, so the control never shows a
        ' disposed image.
        Dim ancienneImage As Image = Obj_Image.Image
        Obj_Image.Image = BMP.Clone
        If ancienneImage IsNot Nothing Then ancienneImage.Dispose()

        Dim BMP_Apercu As Bitmap = New Bitmap(dimensionImageVoulue.Width, dimensionImageVoulue.Height)
        Dim GR_Apercu As Graphics = Graphics.FromImage(BMP_Apercu)

        GR_Apercu.Clear(Color.Black)
        ' Scales the crop to exactly the wanted size, so the preview matches what will be saved.
        GR_Apercu.DrawImage(BMP_SRC, New Rectangle(0, 0, BMP_Apercu.Width, BMP_Apercu.Height), New Rectangle(zoneSelection.X, zoneSelection.Y, zoneSelection.Width * zoom, zoneSelection.Height * zoom), GraphicsUnit.Pixel)

        Dim anciennePreview As Image = Obj_Apercu.Image
        Obj_Apercu.Image = BMP_Apercu.Clone
        If anciennePreview IsNot Nothing Then anciennePreview.Dispose()
        GR_Apercu.Dispose()
        BMP_Apercu.Dispose()

        GC.Collect()

    End Sub

#End Region

    ''' <summary>
    ''' Arrow buttons move the crop one source pixel per click.
    ''' </summary>
    Private Property _PasDeplacement() As Integer = 1

    Private Sub Obj_Bt_Up_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Up.Click
        zoneSelection.Y -= _PasDeplacement
        _Dessiner()
    End Sub

    Private Sub Obj_Bt_Down_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Down.Click
        zoneSelection.Y += _PasDeplacement
        _Dessiner()
    End Sub

    Private Sub Obj_Bt_Left_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Left.Click
        zoneSelection.X -= _PasDeplacement
        _Dessiner()
    End Sub

    Private Sub Obj_Bt_Right_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Right.Click
        zoneSelection.X += _PasDeplacement
        _Dessiner()
    End Sub

    Private Sub Obj_Bt_Retrecir_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Retrecir.Click
        ' Each click changes the crop size by a tenth of the wanted size. With a 200x100 wanted
        ' size, that is 20x10 source pixels.
        zoom -= 0.1
        _Dessiner()
    End Sub

    Private Sub Obj_Bt_Agrandir_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Agrandir.Click
        zoom += 0.1
        _Dessiner()
    End Sub

#Region "Properties"

    Private Property _Zone() As CL_IMAGE = Nothing

#End Region

    Sub New(ByRef _imgSrc As CL_IMAGE, _dd As Size)

        ' A null path becomes empty, so the file name is then used on its own.
        If CL_Variables.Questionnaire_Chemin Is Nothing Then
            CL_Variables.Questionnaire_Chemin = ""
        End If

        ' InitializeComponent runs only when the file exists. Otherwise the controls stay Nothing,
        ' and the Shown handler leaves without drawing.
        If IO.File.Exists(CL_Variables.Questionnaire_Chemin & _imgSrc.NomFichier) Then
            InitializeComponent()
            _Zone = _imgSrc
            ' The file is read fully into memory before the bitmap is built from it.
            BMP_SRC = Image.FromStream(New MemoryStream(File.ReadAllBytes(CL_Variables.Questionnaire_Chemin & _imgSrc.NomFichier)))
            dimensionImageVoulue = _dd
            zoneSelection = New Rectangle(0, 0, dimensionImageVoulue.Width, dimensionImageVoulue.Height)
        End If

    End Sub

    Private Sub FormImage_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        If Obj_Image Is Nothing Then
            Exit Sub
        End If

        ' Normal mode draws the bitmap at 1:1, so mouse coordinates match the offsets used in
        ' _Dessiner.
        Obj_Image.SizeMode = PictureBoxSizeMode.Normal
        _Dessiner()

    End Sub

    Private Sub Obj_Image_Click(sender As Object, e As EventArgs) Handles Obj_Image.Click

    End Sub

#Region "gestion selection image avec souris"

    ''' <summary>
    ''' Drag state: clic is set while the button is down, and clicEnd is reset to Nothing on press,
    ''' so MouseMove only acts during a drag.
    ''' </summary>
    Dim clic As Boolean = False
    Dim clicEnd As New Point(0, 0)
    Dim clicMove As New Point(0, 0)

    Private Sub Obj_Image_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Obj_Image.MouseDown
        clicMove = New Point(e.X, e.Y)
        clicEnd = Nothing
        clic = True
    End Sub

    Private Sub Obj_Image_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Obj_Image.MouseUp
        clicEnd = New Point(e.X, e.Y)
        clic = False
    End Sub

    Private Sub Obj_Image_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Obj_Image.MouseMove

        'permet de detecter si le moment de la souris est effectué en enfonçant le button gauche
        If clic And clicEnd = Nothing Then

            'on trace un rectangle pendant le deplacement
            Dim deltaX As Integer
            Dim deltaY As Integer

            deltaX = clicMove.X - e.X
            deltaY = clicMove.Y - e.Y
            ' The anchor moves on each event, so each delta covers one move only. It is in display
            ' pixels and is divided by Coeff to give source coordinates.
            clicMove = New Point(e.X, e.Y)

            ' The crop follows the mouse. Moving right 10 display px gives deltaX = -10, so with
            ' Coeff 0.46, X grows by CInt(21.7) = 22 source px.
            zoneSelection.Y -= CInt(deltaY / Coeff)
            zoneSelection.X -= CInt(deltaX / Coeff)

            _Dessiner()

        End If

    End Sub

#End Region

    Private Sub Obj_Bt_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Quitter.Click
        Me.Close()
    End Sub

    Private Sub Obj_Bt_Enregistrer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Enregistrer.Click
        ' The crop in source pixels, as drawn in the preview.
        _Zone.ZoneSelectionnee = New Rectangle(zoneSelection.X, zoneSelection.Y, zoneSelection.Width * zoom, zoneSelection.Height * zoom)
        ' Only this path writes to _Zone and sets the modified flag; Quitter closes without
        ' changing either.
        CL_Questionnaire.QUESTIONNAIRE_MODIFIE = True
        Me.Close()
    End Sub

    Private Sub FormImage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Return
    End Sub

End Class
