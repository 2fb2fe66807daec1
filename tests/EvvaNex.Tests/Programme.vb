Imports System.Reflection
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the program once per test run as the compiler's Main does: FormPrincipal is built (which builds
' CL_MOTEUR) and shown, and its Shown handler runs Initialiser. The application folder is the test's output
' folder. The receiver stays on, but FormCOM is not offered (PORTCOM_Notification=1) and the cloud is off, so
' no modal window stops the start.
Public Module Programme
    Private _Fenetre As FormPrincipal

    Public ReadOnly Property Fenetre As FormPrincipal
        Get
            If _Fenetre Is Nothing Then Demarrer()
            Return _Fenetre
        End Get
    End Property

    Public ReadOnly Property MOTEUR As CL_MOTEUR
        Get
            Return CType(GetType(FormPrincipal).GetField("MOTEUR", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Fenetre), CL_MOTEUR)
        End Get
    End Property

    ' The test host is not the program's folder: the application folder becomes the tests' output folder.
    ' Every test class calls this first (in its constructor).
    Public Sub Preparer()
        CL_Variables.Chemin_Application = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "\"
        CL_Variables.Chemin_Temporaire = CL_Variables.Chemin_Application & "Tmp\"
        ' Mono's file dialogs open on the Desktop and refuse any file typed in while that folder is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
    End Sub

    Private Sub Demarrer()
        Preparer()
        CL_LANGUAGE._Charger()
        File.Delete(CL_Variables.Chemin_Temporaire & "Crash.tmp")
        CL_INI.ECRIRE("PROGRAMME", "PORTCOM_Notification", "1")
        CL_INI.ECRIRE("CLOUD", "ACTIF", "0")
        _Fenetre = New FormPrincipal()
        _Fenetre.Show()
        Attendre(Function() MOTEUR.COM IsNot Nothing)
    End Sub

    ' Pumps the window messages until the condition holds (10 s at most).
    Public Function Attendre(condition As Func(Of Boolean)) As Boolean
        Dim fin As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > fin
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Private ReadOnly Montree As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)

    ' Runs an action that opens modal windows (MsgBox, dialogs): each one that opens is handed to repondre
    ' (which may fill it and click a button) or else closed; returns the titles and texts seen, in order.
    ' A failure in repondre, or a window that will not close, closes it and fails here once action returns.
    Public Function Avec_Dialogues(action As Action, Optional repondre As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim vus As New List(Of String), erreur As Exception = Nothing
        Dim ouverts As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   ' Mono makes a window visible (pumping the messages) before its Shown has run: wait for it.
                                   If ouverts.Contains(f) OrElse Not f.Visible OrElse Not CBool(If(Montree?.GetValue(f), True)) Then Continue For
                                   ouverts.Add(f)
                                   vus.Add(f.Text & " | " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                                   Dim fermer As Boolean = True
                                   Try
                                       fermer = repondre Is Nothing OrElse Not repondre(f)
                                   Catch ex As Exception
                                       If erreur Is Nothing Then erreur = ex
                                   End Try
                                   If Not fermer OrElse Not f.Visible Then Continue For
                                   f.Close()
                                   If Not f.Visible Then Continue For
                                   ' Mono swallows an exception of FormClosing/FormClosed and leaves the window open.
                                   If erreur Is Nothing Then erreur = New Exception("La fenêtre « " & f.Text & " » ne se ferme pas.")
                                   f.Dispose()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Catch When erreur IsNot Nothing
        Finally
            t.Stop() : t.Dispose()
        End Try
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
        Return vus
    End Function
End Module
