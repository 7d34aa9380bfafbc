Imports System.IO
Imports System.Net.Sockets
Imports NPOI.HSSF.UserModel
Imports Xunit

' Each test runs the built BelleVo.exe under Mono and Xvfb, against the SQL Server stand-in and
' Debian's pyftpdlib, started here on data written here and ended by their process ids.
Public Class NightlyRunTests
    Implements IDisposable

    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../../.."))
    Private Shared ReadOnly Captions As String() = {"WEST", "PR", "S", "P1", "HEAT_NO", "P2", "PH", "WELTERIX_MAT_CODE", "OUT_DATE", "VENDOR", "WELTERIX_CUST_CODE", "P3", "P4", "WT", "KG1", "P5", "GR_DATE", "THS", "PH2", "KG2", "PLANNING_NO", "PACK_NO", "P6", "P7", "P8", "P9", "X"}
    ' ftpuser and ftppass, encrypted with the README's openssl command.
    Private Const FtpRow As String = "INSERT INTO CS_FTP VALUES ('www.ftpvendor.example', 'zC/nTMJIFPCukDWIbWVUVA==', 'ixdsVOVjmA7bm79TngVRLA==', '127.0.0.1');"

    Private ReadOnly started As New List(Of Process)
    Private ReadOnly folder As String = Directory.CreateTempSubdirectory("bellevo").FullName
    Private ReadOnly yesterday As String = Date.Now.AddDays(-1).ToString("yyyy-MM-dd")
    Private ReadOnly month As String = yesterday.Substring(0, 7)
    Private ReadOnly ftpRoot As String = Path.Combine(folder, "ftp")
    Private ReadOnly workFolder As String = Path.Combine(folder, "work")
    Private ReadOnly logFile As String = Path.Combine(workFolder, "C:\WELTERIX_TEMP\ProcessLOG.txt")
    Private display As String
    Private exe As String = Path.Combine(Root, "src/bin/Debug/net48/BelleVo.exe")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(ftpRoot, "CALLANIX"))
        Directory.CreateDirectory(workFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each process As Process In started
            If Not process.HasExited Then process.Kill()
            process.WaitForExit()
        Next
        Directory.Delete(folder, True)
    End Sub

    Private Function Start(ByVal program As String, ByVal ParamArray arguments As String()) As Process
        Dim info As New ProcessStartInfo(program, arguments) With {.WorkingDirectory = workFolder, .RedirectStandardOutput = True}
        info.Environment("DISPLAY") = display
        Dim process As Process = Process.Start(info)
        started.Add(process)
        Return process
    End Function

    Private Shared Sub WaitForPort(ByVal port As Integer)
        For attempt As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
        Throw New TimeoutException("Nothing listens on port " & port)
    End Sub

    ' Starts the servers and the program, and gives back the program's process.
    Private Function StartProgram(ByVal data As String) As Process
        Dim dataFile As String = Path.Combine(folder, "data.sql")
        File.WriteAllText(dataFile, data)
        Start("dotnet", Path.Combine(Root, "stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"), Path.Combine(Root, "sql/AlviRex_WELLGROW.sql"), dataFile)
        Start("/usr/bin/python3", "-m", "pyftpdlib", "-i", "127.0.0.1", "-p", "21", "-w", "-d", ftpRoot, "-u", "ftpuser", "-P", "ftppass")
        ' With -noreset the display does not reset when a client leaves; Mono could not open it during a reset.
        display = ":" & Start("Xvfb", "-displayfd", "1", "-nolisten", "tcp", "-noreset").StandardOutput.ReadLine()
        WaitForPort(1433)
        WaitForPort(21)
        Return Start("mono", exe)
    End Function

    Private Function RunProgram(ByVal data As String) As String()
        Dim program As Process = StartProgram(data)
        Assert.True(program.WaitForExit(60000), "BelleVo did not quit")
        Return File.ReadAllLines(logFile)
    End Function

    Private Function CuttingRow(ByVal day As String, ByVal west As String) As String
        Return "INSERT INTO CUTTING_DATA ([CUT_DATE], [WEST], [S], [X], [M_MAT_NO]) VALUES ('" & day & "', '" & west & "', 'H', 'X-" & west & "', 'M-" & west & "');" & vbLf
    End Function

    Private Function Uploaded() As String
        Return Path.Combine(ftpRoot, "CALLANIX", month, "CALLANIX" & yesterday & ".xls")
    End Function

    <Fact>
    Public Sub UploadsYesterdaysRowsIntoANewMonthFolder()
        Dim log As String() = RunProgram(FtpRow & CuttingRow(yesterday, "W1") & CuttingRow("2001-01-01", "W9") & CuttingRow(yesterday, "W2"))

        Using stream As New FileStream(Uploaded(), FileMode.Open)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            Assert.Equal(Captions, sheet.GetRow(0).Cells.Select(Function(c) c.StringCellValue))
            Assert.Equal(2, sheet.LastRowNum)
            Dim rows = {sheet.GetRow(1), sheet.GetRow(2)}
            Assert.Equal({"W1", "W2"}, rows.Select(Function(r) r.GetCell(0).StringCellValue).OrderBy(Function(s) s))
            Assert.All(rows, Sub(r) Assert.Equal("X-" & r.GetCell(0).StringCellValue, r.GetCell(26).StringCellValue))
        End Using
        Assert.False(File.Exists(Path.Combine(workFolder, "C:\WELTERIX_TEMP\CALLANIX" & yesterday & ".xls")))
        Assert.Contains(log, Function(l) l.EndsWith(" - Start Process CSMW on Date " & yesterday))
        Assert.Contains(log, Function(l) l.EndsWith(" - Create New Directory = /CALLANIX/" & month))
        Assert.Contains(log, Function(l) l.EndsWith(" - Upload XLS Completed."))
        Assert.EndsWith(" - All Process Completed.", log.Last())
    End Sub

    <Fact>
    Public Sub UploadsIntoTheMonthFolderThatIsThere()
        Directory.CreateDirectory(Path.Combine(ftpRoot, "CALLANIX", month))

        Dim log As String() = RunProgram(FtpRow & CuttingRow(yesterday, "W1"))

        Assert.True(File.Exists(Uploaded()))
        Assert.DoesNotContain(log, Function(l) l.Contains("Create New Directory"))
        Assert.Contains(log, Function(l) l.EndsWith(" - Upload XLS Completed."))
    End Sub

    <Fact>
    Public Sub DecryptsTheFtpRowWithTheKeyAndVectorOfTheSettings()
        Dim bin As String = Path.Combine(folder, "bin")
        Directory.CreateDirectory(bin)
        For Each built As String In Directory.GetFiles(Path.GetDirectoryName(exe))
            File.Copy(built, Path.Combine(bin, Path.GetFileName(built)))
        Next
        exe = Path.Combine(bin, "BelleVo.exe")
        File.WriteAllText(exe & ".config", File.ReadAllText(exe & ".config").Replace("&lt;encryption-key&gt;", "site key").Replace("&lt;encryption-vector&gt;", "site vector"))

        ' ftpuser and ftppass, encrypted with the README's openssl command for that key and vector.
        Dim log As String() = RunProgram("INSERT INTO CS_FTP VALUES ('www.ftpvendor.example', 'xlIIphpD3oqhdfNXliVEfQ==', 'fdHpkytTrApKzZ7DSmm4DQ==', '127.0.0.1');" & CuttingRow(yesterday, "W1"))

        Assert.True(File.Exists(Uploaded()))
        Assert.Contains(log, Function(l) l.EndsWith(" - Upload XLS Completed."))
    End Sub

    <Fact>
    Public Sub WithoutAnFtpRowShowsTheFailureAndUploadsNothing()
        Dim program As Process = StartProgram(CuttingRow(yesterday, "W1"))

        ' The message box is BelleVo's window; the form is Form1. A user closes it with Enter.
        Assert.True(Start("xdotool", "search", "--sync", "--name", "^BelleVo$").WaitForExit(60000), "no message box")
        Start("xdotool", "key", "Return").WaitForExit()
        Assert.True(program.WaitForExit(60000), "BelleVo did not quit")
        Dim log As String() = File.ReadAllLines(logFile)
        Assert.DoesNotContain(log, Function(l) l.Contains("Upload XLS Completed."))
        Assert.EndsWith(" - All Process Completed.", log.Last())
        Assert.Empty(Directory.GetFiles(ftpRoot, "*", SearchOption.AllDirectories))
    End Sub
End Class
