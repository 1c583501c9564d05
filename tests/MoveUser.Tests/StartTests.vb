Imports Microsoft.Win32

''' <summary>The main window shows the user, the user ID and the nine present folders.</summary>
Public Class StartTests
    Public Sub New()
        ' Only Prepare is needed; the one test that changes the registry restores it through its
        ' own snapshot.
        Prepare()
    End Sub

    <Fact>
    Public Sub Start_ShowsUserIdAndPresentFolders()
        ' Each test makes and disposes its own form, so the class holds no shared form.
        Dim oForm = CreateMainForm()
        Try
            Assert.Equal(Environment.UserName, oForm.txtUserName.Text)
            Assert.Equal(UserID(), oForm.txtUserID.Text)
            ' The order matches the boxes below; Path.Combine joins with forward slashes on this
            ' host, while the expected paths keep their own separators.
            Dim sExpected As String() = {"Documents", "Desktop", "Favorites", "Downloads", "AppData/Roaming/Microsoft/Windows/Recent",
                                         "AppData/Roaming/Microsoft/Windows/SendTo", "Music", "Pictures", "Videos"}
            Dim oBoxes As TextBox() = {oForm.txtMyDocuments, oForm.txtDesktop, oForm.txtFavorites, oForm.txtDownloads, oForm.txtRecent,
                                       oForm.txtSendTo, oForm.txtMyMusic, oForm.txtMyPictures, oForm.txtMyVideos}
            Assert.Equal(sExpected.Select(Function(s) Path.Combine(Home, s)), oBoxes.Select(Function(b) b.Text))
        Finally
            oForm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Start_WithoutProfileList_LeavesFoldersEmptyAndLogs()
        Const sProfiles As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList"
        ' The snapshot puts ProfileList back when the Using block ends, even though the test
        ' deletes the key inside it.
        Using New RegistrySnapshot(Registry.LocalMachine, sProfiles)
            Registry.LocalMachine.DeleteSubKeyTree(sProfiles)
            ' Cleared after the deletion and before the form is made, so the LoadUserList entry
            ' can only come from this form's start.
            ClearErrorLog()
            Dim oForm = CreateMainForm()
            Try
                Assert.Equal("", oForm.txtMyDocuments.Text)
                Assert.Equal("", oForm.txtDownloads.Text)
                Assert.Equal("", oForm.txtMyVideos.Text)
                Assert.Contains("Routine: " & vbTab & "LoadUserList", ErrorLog())
            Finally
                oForm.Dispose()
            End Try
        End Using
    End Sub
End Class
