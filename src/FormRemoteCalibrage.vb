''' <summary>
''' Runs a guided remote-control calibration in which a red marker walks an 8×8 grid along a fixed
''' route and advances only when a captured serial frame carries the key the current cell expects.
''' Start resets the bitmap, the grid and the counters, and switches on capture in the shared COM
''' object. Each timer tick then drains the capture queue, moves the marker, tallies gaps in the
''' frame counter per expected key, and redraws the grid. The route array is read by cell index
''' y*MaxX+x, while the grid array is indexed (x, y). Reaching the cell holding 99 stops the timer
''' and prints the totals, and closing the form turns capture off.
''' </summary>
Public Class FormRemoteCalibrage

    Private MOTEUR As CL_MOTEUR
    Dim BMP As Bitmap
    Dim GR As Graphics
    Dim OffSet As Point = New Point(0, 0)
    Dim MaxX As Integer = 8
    Dim MaxY As Integer = 8
    ''' <summary>
    ''' Cell size in pixels; the grid is MaxX*T by MaxY*T, so 320×320 here.
    ''' </summary>
    Dim T As Integer = 40
    Dim y As Integer = 0
    Dim x As Integer = 0
    Dim direction As Integer = 0
    ''' <summary>
    ''' -1 means no frame counter has been seen yet, so the first frame never counts as a gap.
    ''' </summary>
    Dim crc_ref As Integer = -1
    Dim anomalieA As Integer = 0
    Dim anomalieB As Integer = 0
    Dim anomalieC As Integer = 0
    Dim anomalieD As Integer = 0
    Dim anomalieON As Integer = 0
    Dim ListePosition As Integer = 1
    ''' <summary>
    ''' Route codes per cell (row-major): 1 up, 2 left, 4 right, 8 down; adding 16 also accepts
    ''' command 16 for that move; 99 marks the finish cell. Following it from (0,0): down to (0,7),
    ''' whose 20 moves right.
    ''' </summary>
    Dim LISTE() As Integer = {8, 24, 2, 2, 2, 2, 2, 18, 8, 4, 4, 4, 4, 4, 8, 1, 8, 4, 4, 8, 4, 8, 8, 1, 8, 1, 8, 2, 1, 8, 8, 1, 8, 1, 4, 4, 1, 8, 8, 1, 8, 1, 99, 2, 2, 2, 8, 1, 8, 1, 2, 2, 2, 2, 2, 1, 20, 4, 4, 4, 4, 4, 4, 17}
    ''' <summary>
    ''' 0 is unvisited, 1 is visited, and n&gt;1 means n-1 gap events were recorded while on that
    ''' cell.
    ''' </summary>
    Dim LISTE_GRILLE(MaxX - 1, MaxY - 1) As Integer

    Public Sub New(ByRef _m As CL_MOTEUR)
        InitializeComponent()
        MOTEUR = _m
    End Sub


    Private Sub Obj_Bt_Demarrer_Click(sender As System.Object, e As System.EventArgs) Handles Obj_Bt_Demarrer.Click
        If GR IsNot Nothing Then GR.Dispose()
        If BMP IsNot Nothing Then
            ' The picture box is detached first so it never paints a disposed bitmap.
            Obj_Image.Image = Nothing
            BMP.Dispose()
        End If
        BMP = New Bitmap(Obj_Image.ClientSize.Width, Obj_Image.ClientSize.Height)
        GR = Graphics.FromImage(BMP)
        ' Centres the grid; for a 400×360 client area, ((400-320)>>1, (360-320)>>1) gives (40,
        ' 20).
        OffSet = New Point((BMP.Width - (MaxX * T)) >> 1, (BMP.Height - (MaxY * T)) >> 1)
        Obj_Timer.Enabled = True
        MOTEUR.COM._Transmission_Capture = True
        ' Clearing after enabling capture drops frames left from any earlier run.
        MOTEUR.COM._Transmission_Capture_Liste.Clear()

        For j As Integer = 0 To MaxX - 1
            For i As Integer = 0 To MaxY - 1
                LISTE_GRILLE(i, j) = 0
            Next
        Next
        LISTE_GRILLE(0, 0) = 1

        Obj_Liste.Items.Clear()
        anomalieA = 0
        anomalieB = 0
        anomalieC = 0
        anomalieD = 0
        anomalieON = 0
        Obj_Resultats.Text = "Suivez le mouvement !"
        ListePosition = 1
        x = 0
        y = 0
        direction = 0
        crc_ref = -1
    End Sub

    Private Sub Obj_Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Obj_Timer.Tick

        direction = LISTE(y * MaxX + x)

        Dim Xm As Integer = 0
        Dim Ym As Integer = 0
        Dim Xt As Integer = 0
        Dim Yt As Integer = 0

        Dim Phase As String = ""

        ' Tenths of a second since midnight; A Mod 10 cycles 0..9 once a second to animate the
        ' marker.
        Dim A As Integer = DateAndTime.Timer * 10


        ' The bound is read once, so frames queued during the loop wait for the next tick.
        For i As Integer = 0 To MOTEUR.COM._Transmission_Capture_Liste.Count - 1
            ' ###################"
            ' # Lecture du port série (une donnée par ligne chaque 247 ; 8 ; 0 ; 32 ; 1 ; E9)
            Dim Trame As String = MOTEUR.COM._Transmission_Capture_Liste.Dequeue
            ' #(ligne de commentaire)
            If Trame.Contains("#") = False Then

                ' ###################"
                ' # Lecture du port série (une donnée par ligne chaque 247 ; 8 ; 0 ; 32 ; 1 ; E9)
                Dim Data() As String = Split(Trame, " ")
                Dim Cmd_Sens As Integer
                Dim Cmd_Direction As Integer
                Dim CRC As Integer
                ' A frame needs at least seven space-separated fields; field 1 is the key code and
                ' field 4 is a sequence counter.
                If Data.Count > 6 AndAlso Integer.TryParse(Data(0), Cmd_Sens) AndAlso Integer.TryParse(Data(1), Cmd_Direction) AndAlso Integer.TryParse(Data(4), CRC) Then
                    direction = LISTE(y * MaxX + x)

                    ' Example: on a cell holding 20, command 4 or command 16 moves right; on a
                    ' plain 4, only command 4 does.
                    If ((direction = Cmd_Direction) Or (((direction - 16) > 0) And (Cmd_Direction = 16))) Then
                        Select Case direction
                            Case 1
                                y = y - 1
                            Case 2
                                x = x - 1
                            Case 4
                                x = x + 1
                            Case 8
                                y = y + 1

                            Case 17
                                y = y - 1
                            Case 18
                                x = x - 1
                            Case 20
                                x = x + 1
                            Case 24
                                y = y + 1
                        End Select
                        LISTE_GRILLE(x, y) = 1
                        Obj_Liste.Items.Add(Trame)
                        Obj_Liste.SelectedIndex = Obj_Liste.Items.Count - 1
                    End If

                    ' Counters run 0..254, and 254 followed by 0 is treated as consecutive; any
                    ' other step other than +1 is a gap.
                    If ((((CRC - 1) <> crc_ref) Or ((CRC - crc_ref) < 0)) And (crc_ref <> -1)) And (CRC = 0 And crc_ref = 254) = False Then
                        Dim Err As Integer = CRC - crc_ref - 1
                        ' Wrap example: crc_ref 253 then CRC 1 gives 1-253-1 = -253, plus 255 = 2
                        ' lost frames (254 and 0).
                        If CRC < crc_ref Then Err += 255
                        ' Losses go to the key expected for the current cell, after any move made
                        ' by an earlier frame in this batch.
                        Select Case direction
                            Case 1
                                anomalieA += Err
                            Case 2
                                anomalieB += Err
                            Case 4
                                anomalieC += Err
                            Case 8
                                anomalieD += Err
                            Case Is > 15
                                anomalieON += Err
                        End Select
                        ' Adds one per gap event, whatever its size, so the drawn number counts
                        ' events rather than lost frames.
                        LISTE_GRILLE(x, y) += 1
                    End If
                    crc_ref = CRC
                End If
            End If
        Next

        direction = LISTE(y * MaxX + x)
        If direction = 99 Then
            Obj_Timer.Enabled = False
            ' Each lost frame weighs 100/64 = 1.5625%, so 4 lost frames give a note of 6.25%.
            Obj_Resultats.Text = "Anomalie A : " & anomalieA & vbLf & "Anomalie B : " & anomalieB & vbLf & "Anomalie C : " & anomalieC & vbLf & "Anomalie D : " & anomalieD & vbLf & "Anomalie E : " & anomalieON & vbLf & vbLf & "Note : " & Math.Round((100 / (MaxX * MaxY)) * (anomalieA + anomalieB + anomalieC + anomalieD + anomalieON), 2) & "%"
        End If

        GR.Clear(Color.Black)

        ' DESSIN DE LA GRILLE
        For j As Integer = 0 To MaxX - 1
            For i As Integer = 0 To MaxY - 1

                    If LISTE_GRILLE(i, j) > 0 Then
                        GR.FillRectangle(Brushes.Green, New Rectangle(OffSet.X + (i * T), OffSet.Y + (j * T), T - 2, T - 2))
                    End If
                    GR.DrawRectangle(Pens.Gray, New Rectangle(OffSet.X + (i * T), OffSet.Y + (j * T), T - 2, T - 2))

                    ' A visited cell with recorded gaps shows a white X and, offset below it, the
                    ' gap-event count.
                    If LISTE_GRILLE(i, j) > 1 Then
                        Using F12 As New Font("ARIAL", 12, FontStyle.Bold), F8 As New Font("ARIAL", 8, FontStyle.Bold)
                            Dim SZ = GR.MeasureString("X", F12)
                            GR.DrawString("X", F12, Brushes.White, 1 + OffSet.X + (i * T) + ((T - Int(SZ.Width)) >> 1), 1 + OffSet.Y + (j * T) + ((T - Int(SZ.Height)) >> 1))
                            GR.DrawString(LISTE_GRILLE(i, j) - 1, F8, Brushes.Red, 8 + OffSet.X + (i * T) + ((T - Int(SZ.Width)) >> 1), 8 + OffSet.Y + (j * T) + ((T - Int(SZ.Height)) >> 1))
                        End Using
                    End If


            Next
        Next

        ' The phase letters match the result labels, with "ON" reported as Anomalie E; since 99 is
        ' above 15, the finish cell also shows "ON".
        Select Case direction

            Case 1 ' AVANT 

                Phase = "A"
                Xm = 0
                ' Up shifts the marker up to 9 px upward, and left (next case) shifts it leftward.
                Ym = A Mod 10
                Xt = 0
                Yt = 0

            Case 2 ' ARRIERE

                Phase = "B"
                Xm = A Mod 10
                Ym = 0
                Xt = 0
                Yt = 0

            Case 4 ' GAUCHE

                Phase = "C"
                Xm = 0
                Ym = 0
                ' Right and down grow the marker's width or height instead of moving its origin.
                Xt = A Mod 10
                Yt = 0


            Case 8 ' DROITE

                Phase = "D"
                Xm = 0
                Ym = 0
                Xt = 0
                Yt = A Mod 10

            Case Is > 15 ' Diag.

                Phase = "ON"
                ' Combined codes shift the origin by k and grow the size by 2k, so the marker
                ' swells evenly on all sides.
                Xm = A Mod 10
                Ym = A Mod 10
                Xt = (A Mod 10) << 1
                Yt = (A Mod 10) << 1
        End Select

        ' DESSIN DU BOT
        GR.FillRectangle(Brushes.Red, New Rectangle(OffSet.X + (x * T) - Xm + 1, OffSet.Y + (y * T) - Ym + 1, T - 2 + Xt, T - 2 + Yt))

        Using FP As New Font("ARIAL", 12, FontStyle.Bold)
            Dim SZT = GR.MeasureString(Phase, FP)
            GR.DrawString(Phase, FP, Brushes.Black, 1 + OffSet.X + (x * T) + ((T - Int(SZT.Width)) >> 1), 1 + OffSet.Y + (y * T) + ((T - Int(SZT.Height)) >> 1))
        End Using

        ' ON RAFRAICHIE L'ECRAN ;)
        Obj_Image.Image = BMP
    End Sub


    Private Sub FormRemoteCalibrage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MOTEUR.COM._Transmission_Capture = False : Obj_Timer.Enabled = False ' the closed dialog lives on: its timer would drain the queue
    End Sub
End Class
