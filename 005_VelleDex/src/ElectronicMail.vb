' Sends a plain-text email through System.Net.Mail. The caller picks a constructor to set up the
' SmtpClient, fills FromAddr, ToAddr and Subject, then calls SendEmail with the body. SendEmail
' reads FromAddr, ToAddr and Subject from the backing fields. Server, port and credentials reach
' the client only through the four-argument constructor; setting those properties later does not
' change MailClient.
Imports System.Net.Mail
Imports System.Net

Public Class ElectronicMail
#Region "Public Properties"
    Private _SMTPServer As String
    Private _ToAddr As String
    Private _FromAddr As String
    Private _Subject As String
    Private _Msg As String
    Private _Port As Integer
    Private _CredentialUser As String
    Private _CredentialPW As String

    Public Property SMTPServer() As String
        Get
            Return _SMTPServer
        End Get
        Set(ByVal value As String)
            _SMTPServer = value
        End Set
    End Property

    Public Property ToAddr() As String
        Get
            Return _ToAddr
        End Get
        Set(ByVal value As String)
            _ToAddr = value
        End Set
    End Property

    Public Property FromAddr() As String
        Get
            Return _FromAddr
        End Get
        Set(ByVal value As String)
            _FromAddr = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal value As String)
            _Subject = value
        End Set
    End Property

    Public Property Msg() As String
        Get
            Return _Msg
        End Get
        Set(ByVal value As String)
            _Msg = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return _Port
        End Get
        Set(ByVal value As Integer)
            _Port = value
        End Set
    End Property

    Public Property CredentialUser() As String
        Get
            Return _CredentialUser
        End Get
        Set(ByVal value As String)
            _CredentialUser = value
        End Set
    End Property

    Public Property CredentialPW() As String
        Get
            Return _CredentialPW
        End Get
        Set(ByVal value As String)
            _CredentialPW = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Created by one of the constructors and reused by every SendEmail call on this instance.
    ''' </summary>
    Dim MailClient As SmtpClient
    Dim MailMsg As MailMessage
    Dim ClientCredential As NetworkCredential

    Public Sub New()

        'Only valid for unauthenticated SMTP servers
        MailClient = New SmtpClient

    End Sub

    Public Sub New(ByVal pServer As String, ByVal pCredUser As String, ByVal pCredPW As String, ByVal pPort As Integer)

        MailClient = New SmtpClient(pServer)
        ClientCredential = New NetworkCredential(pCredUser, pCredPW)

        MailClient.Host = pServer
        MailClient.Port = pPort
        ' SSL is always turned on for this constructor, so the server on pPort must accept a
        ' secure connection.
        MailClient.EnableSsl = True
        MailClient.Credentials = ClientCredential
    End Sub

    ''' <summary>
    ''' The body is pMsg, trimmed; the Msg property is not used. Empty entries in ToAddr, such as
    ''' after a trailing ";", are skipped. Every error is shown in a message box and returns
    ''' False.
    ''' </summary>
    Function SendEmail(ByVal pMsg As String) As Boolean

        Try
            ' A null or malformed FromAddr makes MailAddress throw, which reaches the general
            ' Catch and returns False.
            Dim FromAddress As New MailAddress(_FromAddr)
            Dim ToAddress() As String = ToAddr.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)

            Using msg As New MailMessage()
                For Each addr As String In ToAddress
                    ' Each entry is parsed as it is added; a malformed one throws a
                    ' FormatException, which ends in the general Catch, so no mail is sent.
                    msg.To.Add(addr)
                Next

                msg.From = FromAddress
                msg.Subject = _Subject
                ' A pMsg of Nothing throws on Trim and is reported through the general Catch.
                msg.Body = pMsg.Trim
                MailClient.Send(msg)
            End Using

        Catch ex As SmtpException
            MsgBox(ex.Message, , "SMTP Exception")
            Return False
        Catch ex As Exception
            MsgBox(ex.Message, , "Email Error")
            Return False
        End Try
        Return True

    End Function

End Class
