Imports System.Drawing
Imports Microsoft.Win32

''' <summary>The toolbar's desktop helpers.</summary>
Public Class ToolTests
    Implements IDisposable
    Private ReadOnly moForm As Global.MoveUser.frmMain
    ''' <summary>
    ''' PATH is saved before the wrapper folder is put in front of it, so Dispose can restore it;
    ''' the saved value already has stubs/bin first from Prepare.
    ''' </summary>
    Private ReadOnly msPath As String = Environment.GetEnvironmentVariable("PATH")
    ''' <summary>
    ''' The wrappers append the output of the programs the form starts to this file.
    ''' </summary>
    Private ReadOnly msStarted As String = Path.Combine(Home, "started.txt")

    Public Sub New()
        Prepare()
        ' Wrappers before stubs/bin on PATH keep what the stand-ins print.
        Dim sWrap As String = Path.Combine(Home, "wrap")
        Directory.CreateDirectory(sWrap)
        ' Lookups on PATH are case-sensitive here, so both spellings of control get a wrapper.
        For Each sName As String In {"control", "Control", "explorer"}
            ' Each wrapper runs the same-named program in stubs/bin with all its arguments and
            ' appends its output to msStarted.
            File.WriteAllText(Path.Combine(sWrap, sName), "#!/bin/sh" & vbLf & """" & Repo & "/stubs/bin/" & sName & """ ""$@"" >> """ & msStarted & """" & vbLf)
            ' The wrapper must be executable to be found on PATH.
            Run("chmod", "+x """ & Path.Combine(sWrap, sName) & """")
        Next
        Environment.SetEnvironmentVariable("PATH", sWrap & ":" & msPath)
        File.Delete(msStarted)
        ClearErrorLog()
        moForm = CreateMainForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        moForm.Dispose()
        Environment.SetEnvironmentVariable("PATH", msPath)
        Assert.Equal(0, Pending())
    End Sub

    Private Function Started(sLine As String) As Boolean
        ' The program is started without waiting for it, so this pumps events for up to 15 seconds
        ' until a whole line ending in LF appears.
        Return WaitFor(Function() File.Exists(msStarted) AndAlso File.ReadAllText(msStarted).Contains(sLine & vbLf))
    End Function

    <Fact>
    Public Sub DesktopIconsAndRegionalSettings_OpenControlPanel()
        moForm.cmdDesktopIcons.PerformClick()
        Assert.True(Started("Control Panel stand-in: desk.cpl,,0"))
        moForm.cmdRegional.PerformClick()
        Assert.True(Started("Control Panel stand-in: intl.cpl"))
    End Sub

    <Fact>
    Public Sub ExplorerStart_WritesLaunchToAndStartsExplorer()
        ' The Advanced key is snapshotted, so the LaunchTo value written by the dialog is undone
        ' when the Using block ends.
        Const sAdvanced As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
        Dim oSaved As New List(Of Object)
        Using New RegistrySnapshot(Registry.CurrentUser, sAdvanced)
            OnForm(Of Global.MoveUser.frmWindowsExplorer)(
                Sub(f)
                    Try
                        ' Each choice is saved in turn, and LaunchTo is read back after each save:
                        ' 1 for rbThisPC and 2 for rbQuickAccess, both as DWord.
                        For Each oChoice As RadioButton In {f.rbThisPC, f.rbQuickAccess}
                            oChoice.Checked = True
                            f.cmdSave.PerformClick()
                            Using oKey As RegistryKey = Registry.CurrentUser.OpenSubKey(sAdvanced)
                                oSaved.Add(oKey.GetValue("LaunchTo"))
                                oSaved.Add(oKey.GetValueKind("LaunchTo"))
                            End Using
                        Next
                    Finally
                        ' Closing in Finally ends the modal dialog even if a step throws;
                        ' otherwise the click on cmdExplorer would never return.
                        f.Close()
                    End Try
                End Sub)
            moForm.cmdExplorer.PerformClick()
        End Using
        Assert.Equal(New Object() {1, RegistryValueKind.DWord, 2, RegistryValueKind.DWord}, oSaved)
        ' Once the dialog closes, Explorer is started; any arguments are accepted.
        Assert.True(Started("Explorer stand-in: "))
    End Sub

    <Fact>
    Public Sub DeleteTeamsStartup_WritesBatch()
        ' Mono has no Internet cache folder: the batch goes to the root folder, and running it fails.
        Dim sBat As String = "/d.bat"
        ' A file left by an earlier run is removed, so the read below sees only this click's
        ' batch.
        File.Delete(sBat)
        moForm.cmdDeleteTeamsStartup.PerformClick()
        Dim sText As String = File.ReadAllText(sBat)
        File.Delete(sBat)
        ' The batch removes the Run value and then pauses.
        Assert.Contains("reg delete ""HKCU\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"" /v ""com.squirrel.Teams.Teams"" /f" & vbCrLf & "pause", sText)
        Assert.Contains("Routine: " & vbTab & "cmdDeleteTeamsStartup_Click", ErrorLog())
    End Sub

    <Fact>
    Public Sub TeamsCache_EmptiesTickedFoldersOnYesOnly()
        ' Files in both tmp and a nested GPUcache folder show that emptying reaches into
        ' subfolders.
        Dim sTeams As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft/teams")
        For Each sDir As String In {"tmp", "GPUcache/sub"}
            Directory.CreateDirectory(Path.Combine(sTeams, sDir))
            File.WriteAllText(Path.Combine(sTeams, sDir, "cached.dat"), "cache")
        Next
        Dim oSeen As New List(Of Object)
        OnForm(Of Global.MoveUser.frmTeamsClear)(
            Sub(f)
                Try
                    ' Records that CheckBox5 and CheckBox8 start ticked and enabled, and that
                    ' CheckBox2 starts unticked and disabled.
                    oSeen.AddRange({f.CheckBox5.Checked, f.CheckBox5.Enabled, f.CheckBox8.Checked, f.CheckBox8.Enabled, f.CheckBox2.Checked, f.CheckBox2.Enabled})
                    ' The form fills lblRunning and enables the button some time after it is
                    ' shown, so the step pumps events until both are true.
                    oSeen.Add(WaitFor(Function() f.lblRunning.Text = "No" AndAlso f.btnClearSelected.Enabled))
                    f.btnClearSelected.PerformClick()
                    ' The first clear was answered No, so the cached file must still be there.
                    oSeen.Add(File.Exists(Path.Combine(sTeams, "tmp/cached.dat")))
                    f.btnClearSelected.PerformClick()
                    ' After the second clear, which is answered Yes, both ticked boxes turn
                    ' LightGreen.
                    oSeen.AddRange({f.CheckBox5.BackColor, f.CheckBox8.BackColor})
                Finally
                    f.Close()
                End Try
            End Sub)
        ' The two answers are used in queue order by the two clicks on btnClearSelected: No first,
        ' then Yes.
        Answer("No")
        Answer("Yes")
        moForm.cmdClearTeamCache.PerformClick()
        Assert.Equal(New Object() {True, True, True, True, False, False, True, True, Color.LightGreen, Color.LightGreen}, oSeen)
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(sTeams, "tmp")))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(sTeams, "GPUcache")))
        ' TeamsIsRunning logs an error on this host while the form still reports No.
        Assert.Contains("Routine: " & vbTab & "TeamsIsRunning", ErrorLog())
    End Sub

    <Fact>
    Public Sub MakeOfficeIcons_TicksFoundAppsAndWritesShortcutScript()
        Const sAppPaths As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths"
        Dim oSeen As New List(Of Object)
        Using New RegistrySnapshot(Registry.LocalMachine, sAppPaths)
            ' Word is registered at an exe that does not exist, so it is found but left unticked
            ' and disabled; Excel and PowerPoint come from the seeded App Paths.
            Registry.SetValue("HKEY_LOCAL_MACHINE\" & sAppPaths & "\winword.exe", "", Path.Combine(Home, "Office/MISSING.EXE"))
            OnForm(Of Global.MoveUser.frmOfficeIcons)(
                Sub(f)
                    Try
                        ' chkExcel.Tag carries the full exe path found for Excel.
                        oSeen.AddRange({f.chkExcel.Checked, f.chkExcel.Enabled, f.chkExcel.Tag, f.chkPowerPoint.Checked, f.chkWord.Checked, f.chkWord.Enabled})
                        f.cmdCreateIcons.PerformClick()
                    Finally
                        f.Close()
                    End Try
                End Sub)
            moForm.cmdMakeOfficeIcons.PerformClick()
        End Using
        Assert.Equal(New Object() {True, True, Path.Combine(Home, "Office/EXCEL.EXE"), True, False, False}, oSeen)
        ' The script in the temp folder holds the Power Point link after the create step.
        Dim sScript As String = File.ReadAllText(Path.Combine(Path.GetTempPath(), "CreateMyIcon.vbs"))
        Assert.Contains("sLinkFile = """ & Path.Combine(Home, "Desktop") & "\Power Point.lnk""", sScript)
        Assert.Contains("oLink.TargetPath = """ & Path.Combine(Home, "Office/POWERPNT.EXE") & """", sScript)
        ' Running the shortcut script fails on this host, so CreateDesktopShortcut logs it; called
        ' directly, it returns False.
        Assert.Contains("Routine: " & vbTab & "CreateDesktopShortcut", ErrorLog())
        Assert.False(Global.MoveUser.modProgram.CreateDesktopShortcut(Path.Combine(Home, "Office/EXCEL.EXE"), "Desktop", "Excel"))
    End Sub
End Class
