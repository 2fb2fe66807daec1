' Drives a serial link to a USB receiver of handheld remotes and turns its text lines into
' participant votes and session commands. Construction purges old .txt files, finds the receiver's
' COM port through WMI, opens the shared port and starts a background thread that reads lines.
' Lines starting with '#' are only logged or parsed for radio settings in ReadLine; other lines go
' to _Action_Pression. _Action_Pression updates the participant list and appends each handled
' press to the backup file, but only once _Init_Backup has opened that file. The port object and
' the stop flag are shared by all instances.
#Region "IMPORTATION DES LIBRAIRIES"
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Management

#End Region

Public Class _CL_PortSerie
#Region "ATTRIBUTES"
    ''' <summary>
    ''' Set True by Init right after the open attempt; shared so other classes can read it without
    ''' an instance.
    ''' </summary>
    Public Shared Property PortActif As Boolean = False

    ''' <summary>
    ''' Running character counts: sizeReadsValue grows by each line's trimmed length in ReadLine,
    ''' and SizeClear zeroes both.
    ''' </summary>
    Private sizeSendsValue, sizeReadsValue As Long
    ''' <summary>
    ''' Shared: every instance uses the same port, and each Init replaces it with a new SerialPort,
    ''' so the last constructed instance owns the link.
    ''' </summary>
    Public Shared Property serialPort As SerialPort
    ''' <summary>
    ''' Default only; the constructor overwrites it, and _Trouver_Boitier_USB replaces it again when
    ''' it finds the receiver.
    ''' </summary>
    Public Property serialPortComName As String = "COM16"
    Public Property serialPortComBaudRate As Integer = 115200
    Private _MOTEUR As CL_MOTEUR
    Public Property isDead As Boolean = False
    Public Property showDebug As Boolean
    ''' <summary>
    ''' Backup writer opened by _Init_SAVE; it stays Nothing until then, and _Action_Pression skips
    ''' its file writes while it is Nothing.
    ''' </summary>
    Dim _SAVE As System.IO.StreamWriter = Nothing
    ''' <summary>
    ''' Tag of the question whose section header was written last, so a header is written once each
    ''' time the current question changes.
    ''' </summary>
    Dim _SAVE_QUIZ As String = ""
    ''' <summary>
    ''' Stop flag polled by the reader thread after each pass; it is set elsewhere when the
    ''' application closes.
    ''' </summary>
    Public Shared _Application_En_Cours_De_Fermeture As Boolean = False

    Private listeDonnees As New Queue(Of String)()
    Public listeDonneesArchivees As New List(Of String)
#End Region

    ''' <summary>
    ''' Full path of the backup file; _Init_SAVE writes to whatever path is here, so it must be set
    ''' first, as _Init_Backup does.
    ''' </summary>
    Public Property _NomFichier_Flag As String = ""
    Public Property _DateTime_Flag As String = ""
    ''' <summary>
    ''' When True, ReadLine also enqueues each data line into _Transmission_Capture_Liste for
    ''' another consumer.
    ''' </summary>
    Public Property _Transmission_Capture As Boolean = False
    Public Property _Transmission_Capture_Liste As New Queue(Of String)
    Dim _thread As Thread

#Region "PROPERTIES"
    Public ReadOnly Property sizeReads As Long
        Get
            Return sizeReadsValue
        End Get
    End Property
    Public ReadOnly Property sizeSends As Long
        Get
            Return sizeSendsValue
        End Get
    End Property
#End Region

#Region "CONSTRUCTEUR"

    ''' <summary>
    ''' Order matters: the port name is stored before _Trouver_Boitier_USB so a detected port
    ''' overrides the argument, and Init runs last so it opens the final name.
    ''' </summary>
    Public Sub New(ByRef _m As CL_MOTEUR, Optional ByVal _serialPortComName As String = "COM16", Optional ByVal _serialPortComBaudRate As Integer = 115200)
        ' Method name captured for log messages; the same pattern recurs in each method.
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        _MOTEUR = _m
        _Purge()
        CL_Outils.LOGS_ADD("   [ PORTSERIE ] [ Initilisation ] => " & _serialPortComName & " : " & CStr(_serialPortComBaudRate))

        serialPortComName = _serialPortComName
        serialPortComBaudRate = _serialPortComBaudRate
        _Trouver_Boitier_USB()
        Init()

    End Sub

#End Region

#Region "FONCTION ET SUBS"

    ''' <summary>
    ''' Clears old .txt files, including earlier save_ backups made by _Init_Backup, out of the
    ''' temporary folder.
    ''' </summary>
    Public Sub _Purge()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        If IO.Directory.Exists(CL_Variables.Chemin_Temporaire) = True Then
            Dim filePaths As String() = IO.Directory.GetFileSystemEntries(CL_Variables.Chemin_Temporaire, "*.txt")
            For Each _f As String In filePaths

                Try
                    ' Deletes only files created more than 30 days ago: a file 30 days old is
                    ' kept, and one 31 days old is removed.
                    If DateDiff(DateInterval.Day, IO.File.GetCreationTime(_f), Date.Now) > 30 Then
                        IO.File.Delete(_f)
                        CL_Outils.LOGS_ADD(Instance_methode_En_Cours & " - Purge activée => " & _f)
                    End If
                Catch exp As Exception
                    CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ERREUR /!\ " & exp.Message & " => " & _f)
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' The writer is closed before the port; both are inside one Try, so an error is logged, not
    ''' raised.
    ''' </summary>
    Public Sub Close()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        Try
            If Not (_SAVE Is Nothing) Then
                _SAVE.Close()
            End If
            serialPort.Close()
        Catch exp As Exception
            CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ERREUR /!\ " & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the backup file at _NomFichier_Flag, overwriting it unless _append is True; AutoFlush
    ''' pushes each line to disk as it is written.
    ''' </summary>
    Public Sub _Init_SAVE(Optional ByVal _append As Boolean = False)
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        Try

            _SAVE = New IO.StreamWriter(_NomFichier_Flag, _append) With {.AutoFlush = True}
            _SAVE.WriteLine("## ###################################################################################### ##")
            _SAVE.WriteLine("# Configuration")
            _SAVE.WriteLine("## ###################################################################################### ##")
            ' When appending, the date line is left out, so a resumed file keeps a single date
            ' header.
            If _append = False Then
                _SAVE.WriteLine("## DATE = " & _DateTime_Flag)
            End If
            _SAVE.WriteLine("")


        Catch exp As Exception
            CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ERREUR /!\ " & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' _FDT(0) builds the file name and _FDT(1) is the date text for the header. ORDRE lists the
    ''' session's question tags in order, for example "Q3, Q1, Q2"; MELANGE the shuffle of their answers.
    ''' </summary>
    Public Sub _Init_Backup()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Dim _FDT As String() = CL_Outils.Generer_DateFichier()

        ' The name is the temporary folder, then "save_", then the first date element, then
        ' ".txt"; this is the pattern _Purge later matches by extension.
        _NomFichier_Flag = CL_Variables.Chemin_Temporaire & "save_" & _FDT(0) & ".txt"
        _DateTime_Flag = _FDT(1)

        Try
            ' _Init_SAVE must come first; if it fails, _SAVE may be Nothing and the WriteLine
            ' below throws into the Catch, which logs it.
            _Init_SAVE()
            _SAVE.WriteLine("## QUIZ = " & CL_Variables.Questionnaire_Chemin & CL_Variables.Questionnaire_NomFichier)
            _SAVE.WriteLine("## GROUPE = " & CL_Variables.Groupe_Chemin & CL_Variables.Groupe_NomFichier)
            _SAVE.WriteLine("## PROFIL = " & CL_Variables.Profil_Chemin & CL_Variables.Profil_NomFichier)
            ' Builds a comma-separated list of the session's tags; the check skips the separator
            ' before the first tag.
            Dim _ordre As String = ""
            For Each _ref As CL_QUIZ In CL_Questionnaire.Liste_Questions_Seance
                If Not _ordre = "" Then
                    _ordre &= ", "
                End If
                _ordre &= _ref.Tag
            Next
            _SAVE.WriteLine("## ORDRE = " & _ordre)
            ' The answers' shuffle of each question, "tag:OrdreReponses:OrdreBonneReponse", e.g. "Q7:2013:C".
            _SAVE.WriteLine("## MELANGE = " & String.Join(", ", CL_Questionnaire.Liste_Questions_Seance.Select(Function(_q) _q.Tag & ":" & String.Join("", _q.OrdreReponses) & ":" & _q.OrdreBonneReponse)))

            _SAVE.WriteLine("")
            _SAVE.WriteLine("")
            _SAVE.WriteLine("## ###################################################################################### ##")
            _SAVE.WriteLine(CL_LANGUAGE.MSG(0))
            _SAVE.WriteLine("## ###################################################################################### ##")

        Catch exp As Exception
            CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ERREUR /!\ " & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread started by Init and only returns once it sees the stop flag.
    ''' </summary>
    Private Sub _Thread_Loop()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Dim _dataRecieved As String
        While (1)
            Try
                ' ReadLine blocks on the port until a line arrives, so the stop flag below is
                ' reached only after a line is read or while the port is closed.
                If IsOpen Then
                    _dataRecieved = ReadLine()

                    ' Lines starting with '#' come from the receiver itself and were already
                    ' handled by ReadLine; only other lines are treated as presses. An empty line
                    ' also goes to _Action_Pression, which ignores it because it has fewer than
                    ' three fields.
                    If Not Mid(Trim(_dataRecieved), 1, 1) = "#" Then
                        _Action_Pression(_dataRecieved)
                    Else
                        CL_Outils.LOGS_ADD("[ DONNEES RECUES ] => " & _dataRecieved)
                    End If


                End If
                If _Application_En_Cours_De_Fermeture Then
                    CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ARRET /!\ " & "Application en cours de fermeture")
                    Exit While
                End If

                ' The 5 ms pause keeps the loop from spinning while the port is closed.
                System.Threading.Thread.Sleep(5)
            Catch exp As Exception
                ' Any exception is logged and the loop carries on, so one bad line does not stop
                ' the reader.
                CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Handles one receiver line "device button battery", e.g. "12 4 37": remote 12 pressed button
    ''' value 4 with battery 37. Button values are the bit flags that _RetourneTouche decodes: 1=A,
    ''' 2=B, 4=C, 8=D, 16=On/Off.
    ''' </summary>
    Public Sub _Action_Pression(ByVal _donneesRecues As String)
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Dim _recu As String()
        Dim numeroDevice As Integer
        Dim Bouton_Appuye As Integer
        Dim Sauvegarde_Bouton_Appuye As Integer
        Dim Batterie As Integer
        Dim CMD As String
        Dim _id As String
        Dim _piece As String
        Dim _ref As CL_QUIZ

        Try

            ' Defaults apply when a field is not numeric: device -1, button 0 and battery 0; a
            ' button of 0 later skips all participant handling.
            numeroDevice = -1
            Bouton_Appuye = 0
            Batterie = 0

            _recu = Split(_donneesRecues, " ")
            ' Lines with fewer than three fields are ignored.
            If _recu.Length > 2 Then

                If IsNumeric(_recu(0)) Then
                    numeroDevice = CInt(_recu(0))
                End If

                If IsNumeric(_recu(1)) Then
                    Bouton_Appuye = CInt(_recu(1))
                    Sauvegarde_Bouton_Appuye = Bouton_Appuye
                End If

                If IsNumeric(_recu(2)) Then
                    Batterie = CInt(_recu(2))
                End If


                Dim _p As _CL_PARTICIPANT

                ' An unknown remote number is added as a participant with the generic unknown name
                ' and a description ending in its number, then read back as the last item in the
                ' list.
                _p = CL_Groupe.Trouver_Participant_ID(numeroDevice)
                If _p Is Nothing Then
                    CL_Groupe.Liste_Participants.Add(New _CL_PARTICIPANT(numeroDevice,
                                                                         CL_Variables._INCONNU_NOM,
                                                                         CL_Variables._INCONNU_DESCRIPTION & " " & CStr(numeroDevice),
                                                                         0,
                                                                         "", False))
                    _p = CL_Groupe.Liste_Participants(CL_Groupe.Liste_Participants.Count - 1)
                End If

                ' The master remote, set in _CL_PARAMETRES, drives the session instead of voting.
                If Not _p.Numero_Telecommande = _CL_PARAMETRES.Telecommande_Maitre Then
                    If _MOTEUR.SEANCE.QUESTIONNAIRE.A_Démarré Then
                        ' A button of 0 or less, whether missing or non-numeric, is ignored; _p
                        ' cannot be Nothing here because of the add above.
                        If Not _p Is Nothing And Not Bouton_Appuye <= 0 Then   ' #TAG>VOTE - DOIT VOTER
                            Dim _Peut_Soumettre_Nouveau_Vote_Tentative As Boolean
                            Dim _reseau_Permet_Soumettre_Nouveau_Vote_Tentative As Boolean
                            Dim _Se_TrouveEn_phase_De_Vote As Boolean

                            ' Attempts are capped by the profile option: with a limit of 2, a
                            ' participant at Nb_Tentatives 1 may still reset a vote, and one at 2
                            ' may not.
                            _Peut_Soumettre_Nouveau_Vote_Tentative = _p.Nb_Tentatives < CL_SEANCE.PROFILS._PROFIL.OPTION_Annulation_Votes_NbTentatives
                            _Se_TrouveEn_phase_De_Vote = CL_SEANCE.Etape = CL_SEANCE.Phase.Question And Not CL_Questionnaire.QuestionCourante Is Nothing

                            ' #TAG>EQUIPEMENT / CONNEXION - UTILISATEUR ACTIF
                            If Bouton_Appuye = 16 Then
                                If _p.Vote = "" Then
                                    _p.Actif = True
                                End If

                                If _Peut_Soumettre_Nouveau_Vote_Tentative Then
                                    ' #TAG>VOTE - AUTORISE VOTE MULTIPLES
                                    If Not _p.Vote = "" And _p.Actif = True Then
                                        _p.Nb_Tentatives += 1
                                    End If
                                    _p.Vote = ""
                                    _p.DejaVoté = False
                                End If
                            End If
                            ' Battery is stored on every non-master press with a positive button
                            ' once the quiz has started.
                            _p.Batterie = Batterie

                            ' #TAG>PARTICIPANT ACTIF - UTILISATEUR DANS LA SALLE - ETAIT DEMARRE AVANT DEBUT QCM

                            If _p.DejaVoté = False Then
                                If _p.Actif = True And _p.MortSubite = False And _Se_TrouveEn_phase_De_Vote Then
                                    If CL_Questionnaire.QuestionCourante.Est_Une_Question Then
                                        ' Cleared first, so a button that maps to no answer (e.g.
                                        ' 3 or 16) leaves no vote.
                                        _p.Vote = ""
                                        Select Case Bouton_Appuye
                                            Case 1
                                                ' Each key counts only if that answer is shown; e.g.
                                                ' button 8 on a question that shows three answers
                                                ' leaves Vote empty.
                                                If CL_Questionnaire.QuestionCourante.Reponse_Doit_Etre_Affichee(0) Then
                                                    _p.Vote = "A"
                                                End If
                                            Case 2
                                                If CL_Questionnaire.QuestionCourante.Reponse_Doit_Etre_Affichee(1) Then
                                                    _p.Vote = "B"
                                                End If
                                            Case 4
                                                If CL_Questionnaire.QuestionCourante.Reponse_Doit_Etre_Affichee(2) Then
                                                    _p.Vote = "C"
                                                End If
                                            Case 8
                                                If CL_Questionnaire.QuestionCourante.Reponse_Doit_Etre_Affichee(3) Then
                                                    _p.Vote = "D"
                                                End If
                                            ' A two-key combination such as A+B (3) lands in this
                                            ' empty case and records nothing.
                                            Case 3  ' SUPPRESSION COMBINAISON REPONSES SI INSTABILITE TOUCHE DERANGEANTE 
                                        End Select

                                        ' Only a single-key vote locks the participant: DejaVoté
                                        ' becomes True, and Temps is the time elapsed since
                                        ' _MOTEUR.Vars_Temps_Timer.
                                        If Not Bouton_Appuye >= 16 And Not _p.Vote = "" Then
                                            _p.DejaVoté = True
                                            _p.Temps = CL_Outils.TIMER() - _MOTEUR.Vars_Temps_Timer
                                        End If
                                        Try
                                            If Not CL_Questionnaire.QuestionCourante Is Nothing Then
                                                ' A section header is written the first time a press
                                                ' arrives for a new question tag.
                                                If Not CL_Questionnaire.QuestionCourante.Tag = _SAVE_QUIZ Then
                                                    If Not _SAVE Is Nothing Then
                                                        _SAVE_QUIZ = CL_Questionnaire.QuestionCourante.Tag
                                                        _SAVE.WriteLine("")
                                                        _SAVE.WriteLine("################################### " & CL_LANGUAGE.MSG(102) & " " & _SAVE_QUIZ & "( " & CL_Questionnaire.QuestionCourante.Id & ") ###################################")
                                                    End If
                                                End If
                                                If Not _SAVE Is Nothing Then
                                                    ' One record per handled press, including presses
                                                    ' that set no vote: tag ; remote ; name ; vote ;
                                                    ' attempts ; answer time ; time since
                                                    ' Vars_Temps_Timer.
                                                    _SAVE.WriteLine(_SAVE_QUIZ & " ; " & _p.Numero_Telecommande & " ; " & _p.Nom & " ; " & _p.Vote & " ; " & _p.Nb_Tentatives & " ; " & _p.Temps & " ; " & CL_Outils.TIMER - _MOTEUR.Vars_Temps_Timer)
                                                End If
                                            End If
                                        Catch exp2 As Exception
                                            ' A write failure is shown in a message box as well as
                                            ' logged, and the list is still flagged as changed
                                            ' below.
                                            MsgBox(CL_LANGUAGE.MSG(22074) & exp2.Message, MsgBoxStyle.Critical, CL_Variables.Evvanex)
                                            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp2.Message)
                                        End Try

                                    End If
                                    ' Marks the participant list as changed for other code; this
                                    ' is reached only for active, non-MortSubite participants in
                                    ' the question phase.
                                    CL_Groupe.Mouvement_Participants = True
                                End If
                            End If
                        End If
                    End If
                Else
                    ' ACTION DEPUIS TELECOMMANDE MAITRE
                    Select Case Bouton_Appuye
                        Case 1
                            CL_Variables.VAR_ACTION_Interthread = "LECTURE"
                        Case 2
                            CL_Variables.VAR_ACTION_Interthread = "PRECEDENTE"
                        Case 4
                            CL_Variables.VAR_ACTION_Interthread = "SUIVANTE"
                        Case 16
                            Debug.Print("PRESSION MAITRE ON/OFF")
                            ' On/Off toggles the session: PAUSE while it is running, otherwise
                            ' DEMARRER.
                            If CL_SEANCE.Etat_Seance = CL_SEANCE.ENUM_PAUSE.Seance_En_Cours Then
                                CL_Variables.VAR_ACTION_Interthread = "PAUSE"
                            Else
                                CL_Variables.VAR_ACTION_Interthread = "DEMARRER"
                            End If
                            Bouton_Appuye = -1
                        Case 3
                    End Select
                End If
            End If
        Catch exp As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the shared port, opens it and starts the reader thread; each call makes a new port
    ''' and a new reader thread.
    ''' </summary>
    Public Sub Init()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        Try

            CL_Outils.LOGS_ADD(vbTab & " => Initialisation Port " & serialPortComName & " : " & serialPortComBaudRate)
            serialPort = New SerialPort(serialPortComName, serialPortComBaudRate)
            CL_Outils.LOGS_ADD(vbTab & " => Ouverture Port " & serialPortComName & " : " & serialPortComBaudRate)
            ' The thread is started whether or not Open succeeds; while the port is closed, the
            ' loop only sleeps and checks the stop flag.
            Open()
            PortActif = True

            CL_Outils.LOGS_ADD(vbTab & " => Initialisation Processus")

            _thread = New Thread(New ThreadStart(AddressOf _Thread_Loop))
            _thread.Name = "_Thread_Loop"
            _thread.Start()

        Catch exp As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the shared port, so Init must have created it first.
    ''' </summary>
    Public Shared ReadOnly Property IsOpen As Boolean
        Get
            Return serialPort.IsOpen
        End Get
    End Property

    ''' <summary>
    ''' Closes the port first if it is open, so calling this on an open port restarts the link.
    ''' </summary>
    Public Function Open() As Boolean
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name

        If serialPort.IsOpen Then
            serialPort.Close()
        End If

        Try
            serialPort.Open()
            ' Sends the line "&9" to the receiver right after opening; any failure returns False
            ' and is not logged.
            serialPort.WriteLine("&9")
            Return True
        Catch exp As Exception
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Turns a button bit mask into letters, highest bit first: 19 = 16+2+1 gives "(On/Off)BA", 12
    ''' gives "DC" and 0 gives "".
    ''' </summary>
    Function _RetourneTouche(ByVal _t As Integer) As String
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Dim chaine As String = ""
        Dim Val_T As Integer
        Val_T = _t
        Try


            If (Val_T - 16) >= 0 Then
                chaine &= "(On/Off)"
                Val_T = Val_T - 16
            End If
            If (Val_T - 8) >= 0 Then
                chaine &= "D"
                Val_T = Val_T - 8
            End If
            If (Val_T - 4) >= 0 Then
                chaine &= "C"
                Val_T = Val_T - 4
            End If
            If (Val_T - 2) >= 0 Then
                chaine &= "B"
                Val_T = Val_T - 2
            End If
            If (Val_T - 1) >= 0 Then
                chaine &= "A"
                Val_T = Val_T - 1
            End If
        Catch exp As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
        End Try
        Return chaine
    End Function

    Public Function ReadLine() As String
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Dim _dataRecieved As String = ""

        Try

            ' VB Trim removes only spaces, so carriage returns left by the port's line split are
            ' stripped separately.
            _dataRecieved = Replace(Trim(serialPort.ReadLine()), Chr(13), "")

            sizeReadsValue += _dataRecieved.Length
            Dim _txt As String()

            _txt = Split(_dataRecieved, " ")

            ' Data lines are logged in decoded form, with the battery field divided by ten and
            ' rounded by CInt: "5 1 37" logs remote 5, button A, 4V.
            If Not Mid(_dataRecieved, 1, 1) = "#" And Not Mid(_dataRecieved, 1, 1) = " " And _dataRecieved.Length > 0 Then
                Dim _chaine2 As String = "# RECEPTION >> " & _dataRecieved & "   " & _
                                         "=> " & _
                                         "Id Télécommande : " & _txt(0) & _
                                         ", Bouton(s) : " & _RetourneTouche(CInt(_txt(1))) & _
                                         ", Batterie : " & CInt(_txt(2) / 10) & "V."
                CL_Outils.LOGS_ADD(_chaine2)

                If _Transmission_Capture Then
                    _Transmission_Capture_Liste.Enqueue(_dataRecieved)

                End If
            Else
                ' Receiver status lines "## Canal Radio : ... --> n" and "## ID Boitier : ... -->
                ' n" store the number after the last " --> " in _CL_PARAMETRES; non-numeric values
                ' are ignored.
                If Mid(_dataRecieved, 1, 16) = "## Canal Radio :" Then

                    Dim tmp As String()
                    tmp = Split(_dataRecieved, " --> ")
                    If IsNumeric(tmp.Last) Then
                        _CL_PARAMETRES.CanalRadio = CInt(tmp.Last)
                    End If
                ElseIf Mid(_dataRecieved, 1, 15) = "## ID Boitier :" Then
                    Dim tmp As String()
                    tmp = Split(_dataRecieved, " --> ")
                    If IsNumeric(tmp.Last) Then
                        _CL_PARAMETRES.IdBoitier = CInt(tmp.Last)
                    End If
                End If
            End If

            Return _dataRecieved
        Catch exp As Exception
            Dim _dataHex As String = ""
            For i = 1 To _dataRecieved.Length
                _dataHex &= CStr(Asc(Mid(_dataRecieved, i, 1))) & " "
            Next
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Resets both traffic counters.
    ''' </summary>
    Public Sub SizeClear()
        sizeReadsValue = 0
        sizeSendsValue = 0
    End Sub

    Public Property ViewReads As New List(Of String)

    Public Property ViewReadsBufferMax As Integer = 40

    ''' <summary>
    ''' Keeps only the last ViewReadsBufferMax lines: with the default of 40, adding the 41st drops
    ''' the oldest. Only one entry is dropped per call.
    ''' </summary>
    Public Sub _Ajoute_Ligne(ByVal Valeur As String)
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name
        Try
            ViewReads.Add(Valeur)
            If ViewReads.Count > ViewReadsBufferMax Then
                ViewReads.RemoveAt(0)
            End If
        Catch exp As Exception
            CL_Outils.LOGS_ADD(Instance_methode_En_Cours & "/!\ ERREUR /!\ " & exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Searches Windows PnP devices whose caption contains a COM port and keeps the one whose name
    ''' contains the receiver's adapter text.
    ''' </summary>
    Private Sub _Trouver_Boitier_USB()
        Dim Instance_methode_En_Cours As String = (New StackFrame).GetMethod.Name


        Try
            Dim searcher As New ManagementObjectSearcher(
                "root\cimv2", "SELECT * FROM Win32_PnPEntity WHERE Caption like '%(COM%'")
            For Each queryObj As ManagementObject In searcher.Get()
                If queryObj("Name").ToString().Contains("USB-SERIAL CH340") Then
                    Dim p As String
                    ' Takes the text between the first "(" and the next ")", so a name ending in
                    ' "(COM5)" gives "COM5".
                    p = Trim(Split(Split(queryObj("Name").ToString(), "(")(1), ")")(0))
                    ' If several devices match, the last one found wins, and each match is also
                    ' saved to the INI file under USB/VAR_PortUSB; if none match, the
                    ' constructor's name is kept.
                    serialPortComName = p
                    CL_Outils.LOGS_ADD("Port trouvé sur : " & p)
                    CL_INI.ECRIRE("USB", "VAR_PortUSB", p)
                End If

            Next
        Catch exp As Exception
            CL_Outils.LOGS_ADD("[ ERREUR ] [ " & (New StackFrame).GetMethod.Name & " ] - " & exp.Message)
        End Try
    End Sub
#End Region

End Class
