' Stand-in for edtFTPnet's FTPConnection, which can't be had here: only the members that Form1
' uses, handing the work on to FluentFTP on the default FTP port.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports FluentFTP

Namespace EnterpriseDT.Net.Ftp
    ' A reply that refuses a command, with the server's reply code.
    Public Class FTPException
        Inherits Exception
        Public ReadOnly Property ReplyCode As Integer
        Public Sub New(ByVal message As String, ByVal replyCode As Integer)
            MyBase.New(message)
            Me.ReplyCode = replyCode
        End Sub
    End Class

    Public Class FTPConnection
        Inherits Component

        Private client As FtpClient

        Public Property EventsEnabled As Boolean
        Public Property ParentControl As Control
        Public Property Password As String
        Public Property ServerAddress As String
        Public Property TransferNotifyInterval As Long
        Public Property UseGuiThreadIfAvailable As Boolean
        Public Property UserName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Connect()
            Dim newClient As New FtpClient(ServerAddress, UserName, Password)
            newClient.Connect()
            client = newClient
        End Sub

        Public Property ServerDirectory As String
            Get
                Return ConnectedClient.GetWorkingDirectory()
            End Get
            Set(ByVal value As String)
                ChangeWorkingDirectory(value)
            End Set
        End Property

        Public Sub ChangeWorkingDirectory(ByVal directory As String)
            Execute("CWD " & directory)
        End Sub

        Public Sub CreateDirectory(ByVal directory As String)
            Execute("MKD " & directory)
        End Sub

        Public Sub UploadFile(ByVal localPath As String, ByVal remoteFile As String)
            ConnectedClient.UploadFile(localPath, remoteFile)
        End Sub

        Public Sub Close()
            ConnectedClient.Disconnect()
            client = Nothing
        End Sub

        ' FluentFTP would connect again by itself; edtFTPnet refuses a call made while not connected.
        Private ReadOnly Property ConnectedClient As FtpClient
            Get
                If client Is Nothing OrElse Not client.IsConnected Then Throw New FTPException("The FTP client has not yet been connected to the server.", 0)
                Return client
            End Get
        End Property

        Private Sub Execute(ByVal command As String)
            Dim reply As FtpReply = ConnectedClient.Execute(command)
            If Not reply.Success Then Throw New FTPException(reply.ErrorMessage, CInt(reply.Code))
        End Sub
    End Class
End Namespace
