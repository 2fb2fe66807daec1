Imports System
Imports System.Reflection
Imports System.Net
Imports System.Net.Mail
Imports System.Diagnostics

Module _MAILS
    Private GL_Module As String = "_MAILS"

    Public GL_Version_Module_Mails As String = "10/01/2012"

    Public GL_MAIL_COMPTE As String = "mailer@mail.example"
    Public GL_MAIL_CODE As String = "YOUR_SMTP_PASSWORD"
    ''' <summary>
    ''' After one failed send sets this to True, every later call to _EnvoiMail returns at once.
    ''' Nothing in this module sets it back.
    ''' </summary>
    Public GL_DESACTIVE_EMAIL_CAR_ERREUR As Boolean = False

    '''''''''''''''''''''''''
    '                       '
    ' ENVOI Email POUR GMAIL '
    '                       '
    '''''''''''''''''''''''''

    ' GMAIL => Serveur : smtp.gmail.com
    '          Port    : 25

    Public Config_FROM As String = ""
    Public Config_CC As String = ""
    Public Config_Subject As String = ""
    Public Config_To As String = ""

    ''' <summary>
    ''' Only errors from Send are caught. An empty or malformed Config_FROM, Config_CC or Config_To
    ''' throws from MailAddress before the Try and does not set the disable flag.
    ''' </summary>
    Public Sub _EnvoiMail(Sujet As String, Contenu As String)

        Dim GL_Procedure As String = New StackFrame().GetMethod().Name     ' Procedure du module

        ' Renvoie gestion de l'erreur
        If GL_DESACTIVE_EMAIL_CAR_ERREUR Then Exit Sub

        Dim mail As New System.Net.Mail.MailMessage() 'instanciation du message
        Dim smtp As New SmtpClient

        smtp.Host = "smtp.gmail.com" ' serveur SMTP gmail
        smtp.Port = 25           ' Port
        smtp.EnableSsl = True
        smtp.Credentials = New NetworkCredential(GL_MAIL_COMPTE, GL_MAIL_CODE)

        '1) Définition de l'expéditeur 
        mail.From = New System.Net.Mail.MailAddress(Config_FROM)
        mail.CC.Add(New System.Net.Mail.MailAddress(Config_CC))
        mail.Subject = Sujet
        '3) Définition du contenu du mail
        mail.Body = Contenu
        ' Contenu is sent as HTML, so plain text must be escaped by the caller.
        mail.IsBodyHtml = True
        '2*) Définition du ou des destinataires
        mail.To.Add(New System.Net.Mail.MailAddress(Config_To))

        Try        '4) Envoi du mail
            smtp.Send(mail)
        Catch ex As Exception
            GL_DESACTIVE_EMAIL_CAR_ERREUR = True
        Finally
            mail.Dispose()
            smtp.Dispose()
        End Try

    End Sub
End Module
