Imports System.Drawing
Imports Microsoft.Win32

''' <summary>The folder boxes, Reset to Default, Modify Location and Apply Changes.</summary>
Public Class FolderTests
    Implements IDisposable
    ''' <summary>
    ''' Both snapshots restore the Explorer keys on Dispose, so the registry writes Apply makes
    ''' cannot leak into the next test.
    ''' </summary>
    Private ReadOnly moUserKeys As RegistrySnapshot
    Private ReadOnly moUsersKeys As RegistrySnapshot
    Private ReadOnly moForm As Global.MoveUser.frmMain
    Private ReadOnly msBase As String
    ''' <summary>
    ''' The batch's path on the present Desktop, which is where it is written when nothing was moved
    ''' there.
    ''' </summary>
    Private ReadOnly msOldBatch As String = Path.Combine(Home, "Desktop/DeleteOldFolder.bat")

    Public Sub New()
        Prepare()
        moUserKeys = New RegistrySnapshot(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer")
        ' The per-user hive under HKEY_USERS is named by the single ProfileList subkey that UserID
        ' returns.
        moUsersKeys = New RegistrySnapshot(Registry.Users, UserID() & "\Software\Microsoft\Windows\CurrentVersion\Explorer")
        ' A GUID in "N" form, with no hyphens, gives each test a destination tree that never
        ' exists beforehand.
        msBase = Path.Combine(Home, "moved-" & Guid.NewGuid().ToString("N"))
        ' A batch left by an earlier test is removed, so each read sees only this test's output.
        File.Delete(msOldBatch)
        ' Emptied so that each Contains check on the log matches only entries from this test.
        ClearErrorLog()
        moForm = CreateMainForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed before the registry is restored, and Pending must be 0, proving that
        ' every queued dialog answer was used.
        moForm.Dispose()
        moUserKeys.Dispose()
        moUsersKeys.Dispose()
        File.Delete(msOldBatch)
        Assert.Equal(0, Pending())
    End Sub

    ''' <summary>Ticks only the given folders, gives them new locations under msBase and applies.</summary>
    Private Sub Apply(ParamArray oTicked As CheckBox())
        ' All nine boxes are set, not just the ticked ones, so ticks left over from the form's
        ' start cannot widen the move.
        For Each oCheck As CheckBox In {moForm.chkMyDocuments, moForm.chkDesktop, moForm.chkFavorite, moForm.chkDownload, moForm.chkRecent,
                                        moForm.chkSendTo, moForm.chkMyMusic, moForm.chkMyPictures, moForm.chkMyVideos}
            oCheck.Checked = oTicked.Contains(oCheck)
        Next
        moForm.txtNewMyDocuments.Text = msBase & "/Documents"
        moForm.txtNewDesktop.Text = msBase & "/Desktop"
        moForm.txtNewDownloads.Text = msBase & "/Downloads"
        ' Apply is enabled here directly, because these tests skip the location changes that would
        ' otherwise enable it.
        moForm.cmdApply.Enabled = True
        ' Queued before the click, because PerformClick blocks inside the modal message box; the
        ' Ui timer then clicks OK from within that box's loop.
        Answer("OK")
        moForm.cmdApply.PerformClick()
    End Sub

    ''' <summary>
    ''' Values are read unexpanded, so the text is compared exactly as written; a missing key makes
    ''' oKey Nothing and the call throws.
    ''' </summary>
    Private Function Value(oRoot As RegistryKey, sKey As String, sName As String) As Object
        Using oKey As RegistryKey = oRoot.OpenSubKey(sKey)
            Return oKey.GetValue(sName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
        End Using
    End Function

    ''' <summary>
    ''' Checks the stored text and also that the value kind is ExpandString.
    ''' </summary>
    Private Sub AssertExpand(oRoot As RegistryKey, sKey As String, sName As String, sExpected As String)
        Using oKey As RegistryKey = oRoot.OpenSubKey(sKey)
            Assert.Equal(sExpected, oKey.GetValue(sName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
            Assert.Equal(RegistryValueKind.ExpandString, oKey.GetValueKind(sName))
        End Using
    End Sub

    <Fact>
    Public Sub Apply_CopiesRegistersColoursAndWritesBatch()
        Dim sDocs As String = moForm.txtMyDocuments.Text, sDesk As String = moForm.txtDesktop.Text
        File.WriteAllText(Path.Combine(sDocs, "letter.txt"), "letter")
        ' A dot-file confirms that names starting with a dot are copied along with the rest.
        File.WriteAllText(Path.Combine(sDocs, ".hidden"), "hidden")
        Directory.CreateDirectory(Path.Combine(sDocs, "sub"))
        File.WriteAllText(Path.Combine(sDocs, "sub/inner.txt"), "inner")
        File.WriteAllText(Path.Combine(sDesk, "note.txt"), "note")

        Apply(moForm.chkMyDocuments, moForm.chkDesktop)

        Assert.Equal("letter", File.ReadAllText(Path.Combine(msBase, "Documents/letter.txt")))
        Assert.Equal("hidden", File.ReadAllText(Path.Combine(msBase, "Documents/.hidden")))
        Assert.Equal("inner", File.ReadAllText(Path.Combine(msBase, "Documents/sub/inner.txt")))
        Assert.Equal("note", File.ReadAllText(Path.Combine(msBase, "Desktop/note.txt")))
        ' Favorites was not ticked, so no folder is made for it.
        Assert.False(Directory.Exists(Path.Combine(msBase, "Favorites")))

        Dim sNewDocs As String = msBase & "/Documents", sNewDesk As String = msBase & "/Desktop"
        Dim sUsers As String = UserID() & "\"
        ' HKCU Shell Folders uses the names Personal and Desktop, while the HKEY_USERS User Shell
        ' Folders checks below use GUID-named values for the same two paths.
        Assert.Equal(sNewDocs, Value(Registry.CurrentUser, ShellFolders, "Personal"))
        Assert.Equal(sNewDesk, Value(Registry.CurrentUser, ShellFolders, "Desktop"))
        AssertExpand(Registry.CurrentUser, UserShellFolders, "Personal", sNewDocs)
        AssertExpand(Registry.CurrentUser, UserShellFolders, "Desktop", sNewDesk)
        Assert.Equal(sNewDocs, Value(Registry.Users, sUsers & ShellFolders, "Personal"))
        Assert.Equal(sNewDesk, Value(Registry.Users, sUsers & ShellFolders, "Desktop"))
        AssertExpand(Registry.Users, sUsers & UserShellFolders, "{F42EE2D3-909F-4907-8871-4C22FC0BF756}", sNewDocs)
        AssertExpand(Registry.Users, sUsers & UserShellFolders, "{754AC886-DF64-4CBA-86B5-F7FBF4FBCEF5}", sNewDesk)
        ' The unticked Favorites keeps its seeded path.
        Assert.Equal(Path.Combine(Home, "Favorites"), Value(Registry.CurrentUser, ShellFolders, "Favorites"))

        ' LightGreen marks a box whose folder was moved and registered.
        Assert.Equal(Color.LightGreen, moForm.txtNewMyDocuments.BackColor)
        Assert.Equal(Color.LightGreen, moForm.txtNewDesktop.BackColor)
        ' The batch is written to the new Desktop.
        Dim sBatch As String = File.ReadAllText(Path.Combine(msBase, "Desktop/DeleteOldFolder.bat"))
        ' Each moved folder gets one quoted rd line ending in CRLF.
        Assert.Contains("rd /s /q """ & sDocs & """" & vbCrLf, sBatch)
        Assert.Contains("rd /s /q """ & sDesk & """" & vbCrLf, sBatch)
        ' The batch ends by deleting itself from the new Desktop, with no line break after that
        ' last line.
        Assert.EndsWith(vbCrLf & "del " & sNewDesk & "\DeleteOldFolder.bat", sBatch)
        ' The log-off was offered; shutdown.exe is not here, so its failure is logged.
        Assert.Contains("Routine: " & vbTab & "cmdApply_Click", ErrorLog())
    End Sub

    <Fact>
    Public Sub Apply_MovedDownloads_ReadsBackAfterRestart()
        Apply(moForm.chkDownload)
        ' The form is disposed and remade so that the location must be read back from the
        ' registry, not from form state.
        moForm.Dispose()
        Dim oRestarted = CreateMainForm()
        Try
            Assert.Equal(msBase & "/Downloads", oRestarted.txtDownloads.Text)
        Finally
            oRestarted.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Apply_DontMoveFiles_CreatesFolderWithOnlyDesktopIni()
        Dim sDocs As String = moForm.txtMyDocuments.Text
        ' With chkDontMove set, only desktop.ini is carried into the new folder; kept.txt stays
        ' behind.
        File.WriteAllText(Path.Combine(sDocs, "desktop.ini"), "[.ShellClassInfo]")
        File.WriteAllText(Path.Combine(sDocs, "kept.txt"), "kept")
        moForm.chkDontMove.Checked = True
        ' A blank present folder is neither moved, registered nor queued for deletion.
        moForm.txtDownloads.Text = ""
        Apply(moForm.chkMyDocuments, moForm.chkDownload)
        Assert.True(File.Exists(Path.Combine(msBase, "Documents/desktop.ini")))
        Assert.False(File.Exists(Path.Combine(msBase, "Documents/kept.txt")))
        Assert.Equal(msBase & "/Documents", Value(Registry.CurrentUser, ShellFolders, "Personal"))
        Assert.False(Directory.Exists(Path.Combine(msBase, "Downloads")))
        ' The Downloads entry, stored under a GUID name, keeps its seeded path because its present
        ' box was blanked.
        Assert.Equal(Path.Combine(Home, "Downloads"), Value(Registry.CurrentUser, ShellFolders, "{374DE290-123F-4565-9164-39C4925E467B}"))
        ' An empty present path must not produce an rd line with empty quotes.
        Assert.DoesNotContain("rd /s /q """"", File.ReadAllText(msOldBatch))
    End Sub

    <Fact>
    Public Sub Apply_EmptyUserId_RegistersNothingAndWritesBatchToOldDesktop()
        ' A blank user ID leaves the per-user hive unnamed; nothing is registered, and the batch
        ' lands on the old Desktop holding only its del line.
        moForm.txtUserID.Text = ""
        Apply(moForm.chkMyDocuments, moForm.chkDesktop)
        Assert.Equal(Path.Combine(Home, "Documents"), Value(Registry.CurrentUser, ShellFolders, "Personal"))
        Assert.NotEqual(Color.LightGreen, moForm.txtNewDesktop.BackColor)
        Dim sBatch As String = File.ReadAllText(msOldBatch)
        Assert.DoesNotContain("rd ", sBatch)
        Assert.Contains("del ", sBatch)
    End Sub

    <Fact>
    Public Sub Apply_MissingSource_LeavesBoxUncolouredAndQueuesNothing()
        ' The source folder does not exist, so nothing is moved, registered or queued.
        moForm.txtMyDocuments.Text = Path.Combine(Home, "no-such-folder")
        Apply(moForm.chkMyDocuments)
        Assert.NotEqual(Color.LightGreen, moForm.txtNewMyDocuments.BackColor)
        Assert.Equal(Path.Combine(Home, "Documents"), Value(Registry.CurrentUser, ShellFolders, "Personal"))
        Assert.DoesNotContain("rd ", File.ReadAllText(msOldBatch))
    End Sub

    <Fact>
    Public Sub ResetToDefault_PutsNineLocationsUnderHome()
        ' Reset fills the nine new boxes. Note that the expected list puts Pictures before Music,
        ' and that paths are joined with backslashes.
        moForm.cmdDefault.PerformClick()
        Dim h As String = Home & "\"
        Assert.Equal({h & "Documents", h & "Desktop", h & "Favorites", h & "Downloads", h & "AppData\Roaming\Microsoft\Windows\Recent",
                      h & "AppData\Roaming\Microsoft\Windows\SendTo", h & "Pictures", h & "Music", h & "Videos"},
                     {moForm.txtNewMyDocuments.Text, moForm.txtNewDesktop.Text, moForm.txtNewFavorites.Text, moForm.txtNewDownloads.Text, moForm.txtNewRecent.Text,
                      moForm.txtNewSendTo.Text, moForm.txtNewMyPictures.Text, moForm.txtNewMyMusic.Text, moForm.txtNewMyVideos.Text})
        Assert.True(moForm.cmdApply.Enabled)
    End Sub

    <Fact>
    Public Sub ModifyLocation_CreatesFolderWithUserNameAndFillsLocations()
        ' Queued first, so the step acts on frmTarget once the click below shows it: it sets the
        ' path, adds the user name and presses OK.
        OnForm(Of Global.MoveUser.frmTarget)(Sub(f)
                                                  f.txtPath.Text = msBase
                                                  f.chkAddUser.Checked = True
                                                  f.cmdOk.PerformClick()
                                              End Sub)
        ' Steps run in queue order, each waiting until a visible form of its kind exists, so this
        ' Yes answers the message box that appears after the target dialog.
        Answer("Yes")
        moForm.cmdModifyLocation.PerformClick()
        Dim sTarget As String = msBase & "\" & Environment.UserName
        Assert.True(Directory.Exists(Path.Combine(msBase, Environment.UserName)))
        Assert.Equal(sTarget & "\Documents", moForm.txtNewMyDocuments.Text)
        Assert.Equal(sTarget & "\Videos", moForm.txtNewMyVideos.Text)
        Assert.True(moForm.cmdApply.Enabled)
    End Sub

    <Fact>
    Public Sub ModifyLocation_Cancel_ChangesNothing()
        Dim sShare As String = ""
        OnForm(Of Global.MoveUser.frmTarget)(Sub(f)
                                                  f.txtPath.Text = "\\server\share"
                                                  f.chkAddUser.Checked = True
                                                  ' lblFullPath is captured for the share path before
                                                  ' the path is changed back to msBase and the dialog
                                                  ' is cancelled.
                                                  sShare = f.lblFullPath.Text
                                                  f.txtPath.Text = msBase
                                                  ' Cancel is pressed while msBase is typed in, so the
                                                  ' check that msBase was not created shows that
                                                  ' Cancel makes nothing.
                                                  f.cmdCancel.PerformClick()
                                              End Sub)
        moForm.cmdModifyLocation.PerformClick()
        Assert.Equal("\\server\share\" & moForm.txtUserName.Text, sShare)
        Assert.False(Directory.Exists(msBase))
        Assert.Equal("", moForm.txtNewMyDocuments.Text)
        Assert.False(moForm.cmdApply.Enabled)
    End Sub

    <Fact>
    Public Sub FolderTick_EnablesAndWhitensOrDisablesAndGreys()
        ' Unticking disables the new-location box and turns it LightGray; ticking enables it again
        ' and turns it White.
        moForm.chkMyDocuments.Checked = False
        Assert.False(moForm.txtNewMyDocuments.Enabled)
        Assert.Equal(Color.LightGray, moForm.txtNewMyDocuments.BackColor)
        moForm.chkMyDocuments.Checked = True
        Assert.True(moForm.txtNewMyDocuments.Enabled)
        Assert.Equal(Color.White, moForm.txtNewMyDocuments.BackColor)
    End Sub
End Class
