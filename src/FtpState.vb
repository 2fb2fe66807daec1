' Bundles the state of one FTP operation (the request, the file name, any failure and the status
' text) with a ManualResetEvent that a caller can wait on through OperationComplete until other
' code signals it.
Imports System
Imports System.Threading
Imports System.Threading.Timer
Imports System.Threading.WaitHandle
Imports System.Security.Cryptography
Imports System.Net

Public Class FtpState
    Private wait As ManualResetEvent
    Private _request As FtpWebRequest
    Private _fileName As String
    ''' <summary>
    ''' Starts as Nothing, so a caller can treat Nothing as meaning no failure has been recorded.
    ''' </summary>
    Private _operationException As Exception = Nothing
    Private status As String

    Public Sub New()
        ' The event is created unsignaled (False), so waits on OperationComplete block until Set
        ' is called on it.
        wait = New ManualResetEvent(False)
    End Sub
    ''' <summary>
    ''' Returns the same event instance each time, so one Set call releases every waiter.
    ''' </summary>
    Public ReadOnly Property OperationComplete() As ManualResetEvent
        Get
            Return wait
        End Get
    End Property

    Public Property Request() As FtpWebRequest
        Get
            Return _request
        End Get
        Set(value As FtpWebRequest)
            _request = value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(value As String)
            _fileName = value
        End Set
    End Property
    Public Property OperationException() As Exception
        Get
            Return _operationException
        End Get
        Set(value As Exception)
            _operationException = value
        End Set
    End Property
    Public Property StatusDescription() As String
        Get
            Return status
        End Get
        Set(value As String)
            status = value
        End Set
    End Property
End Class
