Imports System.Net
Imports System.Net.Sockets

''' <summary>Get Latest Version and the toolbar update, against the stand-in update site.</summary>
Public Class UpdateTests
    Implements IDisposable
    Private Const InstallerPath As String = "/zips/Tools/MoveUserFolders/MoveUser.install.exe"
    Private ReadOnly moServer As Process
    Private ReadOnly msSite As String
    ''' <summary>
    ''' FreePort releases its port before returning and nothing is started on it, so downloads from
    ''' this URL fail to connect.
    ''' </summary>
    Private ReadOnly msDeadSite As String = "http://127.0.0.1:" & FreePort() & InstallerPath
    ''' <summary>
    ''' The bytes the server returns for InstallerPath, compared byte for byte with what gets
    ''' downloaded.
    ''' </summary>
    Private ReadOnly mbServed As Byte() = File.ReadAllBytes(Path.Combine(Repo, "stubs/update-server" & InstallerPath))
    ''' <summary>
    ''' The program folder is taken from the error log path, with its backslashes turned into
    ''' slashes for this host.
    ''' </summary>
    Private ReadOnly msProgramDir As String = Path.GetDirectoryName(sErrorLogFile.Replace("\", "/"))
    Private ReadOnly msTemp As String = Environment.GetEnvironmentVariable("TEMP")

    Public Sub New()
        Prepare()
        Dim iPort As Integer = FreePort()
        ' Python's http.server serves stubs/update-server on loopback only; stderr is redirected
        ' so its request log stays out of test output.
        moServer = Process.Start(New ProcessStartInfo("python3", "-m http.server " & iPort & " --bind 127.0.0.1 --directory " & Path.Combine(Repo, "stubs/update-server")) With {.UseShellExecute = False, .RedirectStandardError = True})
        msSite = "http://127.0.0.1:" & iPort & InstallerPath
        ' The tests start only once the server accepts connections, or fail after 15 seconds.
        Assert.True(WaitFor(Function() Listening(iPort)))
        ' Files from earlier runs are removed, so the existence checks and InstallerRan see only
        ' this test's results.
        For Each sFile As String In {Path.Combine(msProgramDir, "update.exe"), Path.Combine(msProgramDir, "installer-ran.txt"),
                                     Path.Combine(msTemp, "MoveUser.install.exe"), Path.Combine(msTemp, "installer-ran.txt")}
            File.Delete(sFile)
        Next
        ClearErrorLog()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        moServer.Kill()
        moServer.Dispose()
        ' The UpdateURL setting is reset to its default, so a changed URL does not carry into
        ' later tests.
        Global.MoveUser.My.Settings("UpdateURL") = Global.MoveUser.My.Settings.Properties("UpdateURL").DefaultValue
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system choose a free loopback port, which is read back before the
        ' listener stops.
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        FreePort = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
    End Function

    Private Shared Function Listening(iPort As Integer) As Boolean
        Try
            Using New TcpClient("127.0.0.1", iPort)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Private Function InstallerRan(sDir As String, sExe As String) As Boolean
        Dim sLog As String = Path.Combine(sDir, "installer-ran.txt")
        ' The installer appends its own path to installer-ran.txt beside itself; this waits until
        ' that file names the expected exe.
        Return WaitFor(Function() File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains(sExe))
    End Function

    <Fact>
    Public Sub ToolbarUpdate_DownloadsBesideProgramRunsItAndCloses()
        Global.MoveUser.My.Settings("UpdateURL") = msSite
        Dim oForm = CreateMainForm()
        oForm.btnUpdate.PerformClick()
        ' The toolbar update saves the download as update.exe in the program folder.
        Assert.Equal(mbServed, File.ReadAllBytes(Path.Combine(msProgramDir, "update.exe")))
        ' The progress bar ends full after a successful download.
        Assert.Equal(oForm.ProgressBar1.Maximum, oForm.ProgressBar1.Value)
        Assert.True(InstallerRan(msProgramDir, "update.exe"))
        Assert.True(oForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub GetLatestVersion_DownloadsToTempRunsItAndCloses()
        Global.MoveUser.My.Settings("UpdateURL") = msSite
        Dim oForm = CreateMainForm()
        oForm.cmdGetLatestVersion.PerformClick()
        Assert.Equal(mbServed, File.ReadAllBytes(Path.Combine(msTemp, "MoveUser.install.exe")))
        ' The status label shows the executing text before the form closes.
        Assert.Equal("Download complete, executing ...", oForm.lblDownloadStatus.Text)
        Assert.True(InstallerRan(msTemp, "MoveUser.install.exe"))
        Assert.True(oForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub NothingListening_LeavesNoFileAndLogs()
        Dim oForm = CreateMainForm()
        Try
            ' Against the dead URL, UpdateMyProgram returns False, leaves no file behind and keeps
            ' the form open.
            Assert.False(Global.MoveUser.modWebUpdate.UpdateMyProgram(oForm, oForm.lblDownloadStatus, msDeadSite))
            Assert.False(File.Exists(Path.Combine(msTemp, "MoveUser.install.exe")))
            Assert.False(oForm.IsDisposed)

            Global.MoveUser.My.Settings("UpdateURL") = msDeadSite
            oForm.btnUpdate.PerformClick()
            Assert.False(File.Exists(Path.Combine(msProgramDir, "update.exe")))
            ' The toolbar path logs its failure under Downloader_class.
            Assert.Contains("From FORM:" & vbTab & "Downloader_class", ErrorLog())
        Finally
            oForm.Dispose()
        End Try
    End Sub
End Class
