' Stand-in for the USB radio receiver of the clickers (a CH340 serial device, which cannot be had here).
' It opens a pseudo-terminal, links the given path (e.g. the program's ./COM16) to its slave end, answers the
' receiver's commands (&9, &0:n, &1:n, &2:1, &3:1, &4:n, free text) and sends the frames typed on its standard
' input in the receiver's format "<remote> <keys> <battery> <x> <counter> <y> <receiverId>":
'   v <remote> <A|B|C|D>   a vote            o <remote>         On/Off
'   k <remote> <keys>      any key mask      c <remote>         a calibration run (63 frames, 120 ms apart)
'   <a whole frame>        sent as typed     q                  quit
' The program must run with LD_PRELOAD=libptyshim.so (built beside this file) for Mono to open the pty.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Module Recepteur
    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="open")> Private Function open_(path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function read(fd As Integer, buf As Byte(), n As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function write(fd As Integer, buf As Byte(), n As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function symlink(target As String, link As String) As Integer
    End Function
    <DllImport("libc")> Private Function unlink(path As String) As Integer
    End Function

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100
    Private master As Integer
    Private Canal As Integer = 76, IdBoitier As Integer = 210
    Private ReadOnly Compteurs As New Dictionary(Of Integer, Integer)
    Private ReadOnly Recu As New StringBuilder
    Private DernierOctet As DateTime = DateTime.MinValue

    Sub Main(args As String())
        Dim lien As String = If(args.Length > 0, args(0), "COM16")
        If args.Length > 1 Then Canal = CInt(args(1))
        If args.Length > 2 Then IdBoitier = CInt(args(2))
        master = posix_openpt(O_RDWR Or O_NOCTTY)
        grantpt(master) : unlockpt(master)
        Dim esclave As String = Marshal.PtrToStringAnsi(ptsname(master))
        open_(esclave, O_RDWR Or O_NOCTTY) ' kept open, so the master never reads EIO while the program is away
        unlink(lien) : symlink(esclave, lien)
        Console.WriteLine("PRET " & lien & " -> " & esclave)
        Dim lecteur As New Thread(AddressOf Lire) With {.IsBackground = True} : lecteur.Start()
        Dim decoupe As New Thread(AddressOf Decouper) With {.IsBackground = True} : decoupe.Start()
        Do
            Dim ligne As String = Console.ReadLine()
            If ligne Is Nothing OrElse ligne.Trim() = "q" Then Exit Do
            Saisie(ligne.Trim())
        Loop
        unlink(lien)
    End Sub

    Private Sub Saisie(ligne As String)
        Dim p As String() = ligne.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        If p.Length = 0 Then Return
        Select Case p(0).ToLower()
            Case "v" : Trame(CInt(p(1)), 1 << ("ABCD".IndexOf(p(2).ToUpper())))
            Case "o" : Trame(CInt(p(1)), 16)
            Case "k" : Trame(CInt(p(1)), CInt(p(2)))
            Case "c"
                Dim touches As Integer() = {8, 8, 8, 8, 8, 8, 8, 16, 4, 4, 4, 4, 4, 4, 16, 1, 1, 1, 1, 1, 1, 16, 2, 2, 2, 2, 2, 16,
                    4, 4, 4, 4, 4, 8, 8, 8, 8, 8, 2, 2, 2, 2, 2, 1, 1, 1, 1, 4, 4, 8, 2, 8, 4, 4, 1, 1, 4, 8, 8, 8, 2, 2, 2}
                For Each t In touches
                    Trame(CInt(p(1)), t) : Thread.Sleep(120)
                Next
            Case Else : Envoyer(ligne)
        End Select
    End Sub

    Private Sub Trame(telecommande As Integer, touches As Integer)
        Dim c As Integer = 0
        SyncLock Compteurs
            Compteurs.TryGetValue(telecommande, c)
            Compteurs(telecommande) = (c + 1) Mod 255
        End SyncLock
        Envoyer(String.Join(" ", telecommande, touches, 49, 0, c, 0, IdBoitier))
    End Sub

    Private Sub Envoyer(ligne As String)
        Dim b As Byte() = Encoding.ASCII.GetBytes(ligne & vbCrLf)
        SyncLock Compteurs
            write(master, b, New IntPtr(b.Length))
        End SyncLock
        Console.WriteLine("> " & ligne)
    End Sub

    Private Sub Lire()
        Dim buf(255) As Byte
        Do
            Dim n As Integer = read(master, buf, New IntPtr(buf.Length)).ToInt32()
            If n <= 0 Then Thread.Sleep(50) : Continue Do
            SyncLock Recu
                For i As Integer = 0 To n - 1
                    Dim ch As Char = ChrW(buf(i))
                    If ch = "&"c AndAlso Recu.Length > 0 Then Commande(Recu.ToString()) : Recu.Clear()
                    If ch = vbCr OrElse ch = vbLf Then
                        If Recu.Length > 0 Then Commande(Recu.ToString()) : Recu.Clear()
                    Else
                        Recu.Append(ch)
                    End If
                Next
                DernierOctet = DateTime.Now
            End SyncLock
        Loop
    End Sub

    ' Commands sent with Write (no line end) are delimited by about 50 ms of silence.
    Private Sub Decouper()
        Do
            Thread.Sleep(20)
            SyncLock Recu
                If Recu.Length > 0 AndAlso (DateTime.Now - DernierOctet).TotalMilliseconds > 50 Then Commande(Recu.ToString()) : Recu.Clear()
            End SyncLock
        Loop
    End Sub

    Private Sub Commande(cmd As String)
        cmd = cmd.Trim()
        Console.WriteLine("< " & cmd)
        Dim valeur As Integer
        If cmd = "&9" Then
            Envoyer("## Canal Radio : --> " & Canal) : Envoyer("## ID Boitier : --> " & IdBoitier)
        ElseIf cmd.StartsWith("&0:") AndAlso Integer.TryParse(cmd.Substring(3), valeur) Then
            Canal = valeur : Envoyer("## Canal Radio : --> " & Canal)
        ElseIf cmd.StartsWith("&1:") AndAlso Integer.TryParse(cmd.Substring(3), valeur) Then
            IdBoitier = valeur : Envoyer("## ID Boitier : --> " & IdBoitier)
        ElseIf cmd.StartsWith("&4:") AndAlso Integer.TryParse(cmd.Substring(3), valeur) Then
            Envoyer("# OK " & cmd) : Trame(valeur, 0)
        ElseIf cmd <> "" Then
            Envoyer("# OK " & cmd)
        End If
    End Sub
End Module
