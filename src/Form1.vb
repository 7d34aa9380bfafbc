' On load, runs a stored procedure for the previous day, exports the resulting grid to an XLS file
' in a local temp folder and uploads it over FTP into a per-month server folder, then ends the
' program. FTP address and credentials come from a database table, with user name and password
' decrypted using a key and vector from app config. Each step is appended to a timestamped log
' file in the same temp folder.
Imports EnterpriseDT.Net.Ftp
Imports System.Data.SqlClient
Imports Encrpytion

Public Class Form1
    ''' <summary>
    ''' The trailing backslash is needed because file names are appended directly to this path.
    ''' </summary>
    Private Const TEMP_PATH As String = "C:\WELTERIX_TEMP\"

    Private CFUser As String = System.Configuration.ConfigurationManager.AppSettings("CFUser")
    Private CFPasswd As String = System.Configuration.ConfigurationManager.AppSettings("CFPasswd")

    ''' <summary>
    ''' Built at field initialization, so the config credentials are read before the form loads.
    ''' </summary>
    Private sqlconn_CSMW As New SqlConnection("packet size=4096;user id=" & CFUser & ";Password=" & CFPasswd & ";data source=sql-w.example;persist security info=False;initial catalog=AlviRex_WELLGROW")
    Private sqlconn_CSMI As New SqlConnection("packet size=4096;user id=" & CFUser & ";Password=" & CFPasswd & ";data source=sql-i.example;persist security info=False;initial catalog=AlviRex_BOI")
    Private sqlconn_CSMB As New SqlConnection("packet size=4096;user id=" & CFUser & ";Password=" & CFPasswd & ";data source=sql-b.example;persist security info=False;initial catalog=AlviRex_BLANKING")

    ''' <summary>
    ''' Needs TEMP_PATH to exist, so it is created in Form1_Load before the first log call.
    ''' </summary>
    Private Sub AddLog(ByVal msg As String)
        System.IO.File.AppendAllText(TEMP_PATH & "ProcessLOG.txt", Date.Now.ToString("dd/MM/yyyy HH:mm:ss - ") & msg & vbNewLine)
    End Sub

    ''' <summary>
    ''' Reads the first CS_FTP row for the fixed address and decrypts its user name and password. If
    ''' no row matches, the returned connection has no server or credentials set. On any error it
    ''' shows the message and returns Nothing. The SQL connection is closed in every case.
    ''' </summary>
    Private Function GetFTPConnection(ByVal sqlconn As SqlConnection) As FTPConnection


        Dim ftpconn As New FTPConnection
        Dim sKey As String = System.Configuration.ConfigurationManager.AppSettings("EncryptionKey")
        Dim sVector As String = System.Configuration.ConfigurationManager.AppSettings("EncryptionVector")

        Dim oRijndaelProvider As New RijndaelEnhanced(sKey, sVector)

        Try
            sqlconn.Open()
            Dim comm As SqlCommand = sqlconn.CreateCommand
            comm.CommandText = "select [ADDRESS], [USER_NAME], [PASSWORD], [IP] FROM CS_FTP WHERE [ADDRESS] = @ADDRESS"
            comm.Parameters.AddWithValue("@ADDRESS", "www.ftpvendor.example")
            Dim reader As SqlDataReader = comm.ExecuteReader
            If reader.Read Then
                ftpconn.ServerAddress = reader("IP").ToString
                ftpconn.UserName = oRijndaelProvider.Decrypt(reader("USER_NAME").ToString)
                ftpconn.Password = oRijndaelProvider.Decrypt(reader("PASSWORD").ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        Finally
            sqlconn.Close()
        End Try

        Return ftpconn

    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hide Window
        WindowState = FormWindowState.Minimized

        ' Change Culture Info to fr-FR like this
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("fr-FR")

        ' Check or Create Folder on Temp Directory
        If IO.Directory.Exists(TEMP_PATH) = False Then
            IO.Directory.CreateDirectory(TEMP_PATH)
        End If

        ' Formatted with en-US so the digits and separators do not follow the fr-FR thread
        ' culture. A run on the first of a month gives the previous month's last day and the
        ' previous month.
        Dim PROCESS_DATE As String = DateTime.Now.AddDays(-1).ToString("yyyy-MM-dd", New System.Globalization.CultureInfo("en-US"))
        Dim PROCESS_MONTH As String = DateTime.Now.AddDays(-1).ToString("yyyy-MM", New System.Globalization.CultureInfo("en-US"))
        Dim XLSFILENAME As String = "CALLANIX" & PROCESS_DATE & ".xls"

        AddLog("Start Process CSMW on Date " & PROCESS_DATE)
        Try
            ' Cleared first so that rows from an earlier fill are not kept.
            DataTable1.Clear()
            Dim myAdapter As New SqlDataAdapter()
            myAdapter.SelectCommand = sqlconn_CSMW.CreateCommand
            myAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            myAdapter.SelectCommand.CommandText = "[UP_CSR038_WELTERIX]"
            myAdapter.SelectCommand.Parameters.AddWithValue("@CUT_DATE", PROCESS_DATE)
            myAdapter.Fill(DataTable1)

            GridView1.ExportToXls(TEMP_PATH & XLSFILENAME)

            FtpConnection1 = GetFTPConnection(sqlconn_CSMW)

            ' Allows up to five connect attempts with no delay between them. After five failures
            ' the loop ends, and the next FTP call fails into the outer Catch.
            Dim iRetry As Integer = 5

            While iRetry > 0
                Try
                    FtpConnection1.Connect()
                    Exit While
                Catch ex As Exception
                    iRetry = iRetry - 1
                    Continue While
                End Try
            End While

            FtpConnection1.ServerDirectory = "/CALLANIX"

            ' If the month folder cannot be entered, a reply code of 550 leads to creating it.
            If FtpConnection1.ServerDirectory <> "/CALLANIX" & "/" & PROCESS_MONTH Then
                Try
                    FtpConnection1.ChangeWorkingDirectory("/CALLANIX" & "/" & PROCESS_MONTH)
                Catch ftpex As EnterpriseDT.Net.Ftp.FTPException
                    ' Reply 550 is taken to mean the month folder is missing, so it is created
                    ' under /CALLANIX and then entered.
                    If ftpex.ReplyCode = 550 Then
                        FtpConnection1.ChangeWorkingDirectory("/CALLANIX")
                        FtpConnection1.CreateDirectory(PROCESS_MONTH)
                        FtpConnection1.ChangeWorkingDirectory("/CALLANIX" & "/" & PROCESS_MONTH)
                        AddLog("Create New Directory = /CALLANIX" & "/" & PROCESS_MONTH)
                    Else
                        ' Any other FTP error is rethrown to the outer Catch, which skips the
                        ' upload.
                        Throw
                    End If
                End Try
            End If

            ' The local XLS file is deleted only after a successful upload, so a failed upload
            ' leaves it in the temp folder.
            FtpConnection1.UploadFile(TEMP_PATH & XLSFILENAME, XLSFILENAME)
            IO.File.Delete(TEMP_PATH & XLSFILENAME)

            FtpConnection1.Close()

            AddLog("Upload XLS Completed.")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Logged even when the outer Catch ran. The End that follows terminates the process at
        ' once, without a normal form close.
        AddLog("All Process Completed.")

        End

    End Sub
End Class
