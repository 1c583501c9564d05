Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every test starts from: a home folder, temp folder and Mono registry of the test host's
''' own (see tests.runsettings), seeded by stubs/seed-registry, and stubs/bin first on PATH.
''' </summary>
Friend Module Harness
    Friend ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    Friend ReadOnly Repo As String = FindRepo()
    Private mbReady As Boolean = False

    Private Function FindRepo() As String
        Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(sDir, "stubs/seed-registry"))
            sDir = Path.GetDirectoryName(sDir.TrimEnd("/"c))
        End While
        Return sDir
    End Function

    ''' <summary>Runs once, before the test host first reads the registry (Mono caches it).</summary>
    Friend Sub Prepare()
        If mbReady Then Return
        Assert.StartsWith("/tmp/moveuser-tests", Home)
        For Each sDir As String In {Home, Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")}
            If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
        Next
        Directory.CreateDirectory(Home)
        Directory.CreateDirectory(Environment.GetEnvironmentVariable("TEMP"))
        Run("python3", Path.Combine(Repo, "stubs/seed-registry"))
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Repo, "stubs/bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        mbReady = True
    End Sub

    Friend Sub Run(sProgram As String, sArguments As String)
        Using p As Process = Process.Start(New ProcessStartInfo(sProgram, sArguments) With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>The main form, made and shown as the application framework makes it.</summary>
    Friend Function CreateMainForm() As Global.MoveUser.frmMain
        Dim oApp As Object = Global.MoveUser.My.Application
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        oApp.GetType().GetMethod("OnCreateMainForm", flags).Invoke(oApp, Nothing)
        Dim oForm As Global.MoveUser.frmMain = oApp.GetType().GetProperty("MainForm", flags).GetValue(oApp)
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    Friend Function ErrorLog() As String
        Return If(File.Exists(sErrorLogFile), File.ReadAllText(sErrorLogFile), "")
    End Function

    Friend Sub ClearErrorLog()
        File.Delete(sErrorLogFile)
    End Sub

    ''' <summary>Pumps events until the condition holds, for at most the given seconds.</summary>
    Friend Function WaitFor(condition As Func(Of Boolean), Optional iSeconds As Integer = 15) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not condition()
            If sw.Elapsed.TotalSeconds > iSeconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    Friend Const ShellFolders As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders"
    Friend Const UserShellFolders As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders"

    Friend Function UserID() As String
        Using oKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList")
            Return oKey.GetSubKeyNames().Single()
        End Using
    End Function
End Module

''' <summary>Saves every value under a registry key and puts them back, as they were, on Dispose.</summary>
Friend Class RegistrySnapshot
    Implements IDisposable
    Private ReadOnly moRoot As RegistryKey
    Private ReadOnly msPath As String
    Private ReadOnly moValues As New List(Of Tuple(Of String, String, Object, RegistryValueKind))

    Friend Sub New(oRoot As RegistryKey, sPath As String)
        moRoot = oRoot
        msPath = sPath
        Save(sPath)
    End Sub

    Private Sub Save(sPath As String)
        Using oKey As RegistryKey = moRoot.OpenSubKey(sPath)
            If oKey Is Nothing Then Return
            For Each sName As String In oKey.GetValueNames()
                moValues.Add(Tuple.Create(sPath, sName, oKey.GetValue(sName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), oKey.GetValueKind(sName)))
            Next
            For Each sSub As String In oKey.GetSubKeyNames()
                Save(sPath & "\" & sSub)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        moRoot.DeleteSubKeyTree(msPath, False)
        For Each v In moValues
            Using oKey As RegistryKey = moRoot.CreateSubKey(v.Item1)
                oKey.SetValue(v.Item2, v.Item3, v.Item4)
            End Using
        Next
    End Sub
End Class

''' <summary>
''' Answers the program's dialogs during a test: each queued step acts on the next shown form of
''' its kind, from a timer that ticks inside the dialog's own message loop.
''' </summary>
Friend Module Ui
    <ThreadStatic> Private moTimer As Timer
    <ThreadStatic> Private moSteps As Queue(Of Tuple(Of String, Action(Of Form)))

    Friend Sub OnForm(Of T As Form)(act As Action(Of T))
        Enqueue(GetType(T).Name, Sub(f) act(CType(f, T)))
    End Sub

    ''' <summary>Clicks the named button ("OK", "Yes", "No") of the next message box.</summary>
    Friend Sub Answer(sButton As String)
        Enqueue("MessageBoxForm", Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick())
    End Sub

    Friend Function Pending() As Integer
        Return If(moSteps Is Nothing, 0, moSteps.Count)
    End Function

    Private Sub Enqueue(sType As String, act As Action(Of Form))
        If moSteps Is Nothing Then moSteps = New Queue(Of Tuple(Of String, Action(Of Form)))
        moSteps.Enqueue(Tuple.Create(sType, act))
        If moTimer Is Nothing Then
            moTimer = New Timer With {.Interval = 50}
            AddHandler moTimer.Tick, AddressOf Tick
            moTimer.Start()
        End If
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        If moSteps.Count = 0 Then Return
        Dim oStep = moSteps.Peek()
        Dim oForm As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = oStep.Item1 AndAlso f.Visible)
        If oForm Is Nothing Then Return
        moSteps.Dequeue()
        ' Run after this tick, so that a dialog the step opens gets ticks of its own.
        oForm.BeginInvoke(oStep.Item2, oForm)
    End Sub
End Module
