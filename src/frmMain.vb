''' <summary>
''' A Windows Forms tool that moves a user's nine shell folders by copying their contents and
''' repointing their registry entries. On load, GetUserID finds the user's HKEY_USERS key, cboUser
''' lists the profiles, and the current paths are read into the source boxes. cmdDefault_Click or
''' cmdModifyLocation_Click then fill the matching txtNew target boxes. cmdApply_Click sends each
''' checked folder through MoveMyFolder, which copies it, writes the registry, marks the target box
''' LightGreen and appends an rd line to a shared batch string. That batch is saved into the Desktop
''' folder and a logoff is offered. Other buttons launch control panel applets, helper dialogs and
''' an updater.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Combo box entry for cboUser. ToString returns text, so the list shows the profile folder
    ''' name, while value carries the key name that cboUser_SelectedIndexChanged passes to
    ''' LoadMyPaths.
    ''' </summary>
    Private Class vpair
        Public text As String
        Public value As String
        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

    Private Structure ComboBoxItem_s
        Public Text As String
        Public Value As String
    End Structure

    ''' <summary>
    ''' Module name passed as the first argument of every WriteToErrorLog call in this form, so log
    ''' entries can be traced back here.
    ''' </summary>
    Private msModuleName As String = "frmMain"
    ''' <summary>
    ''' Fills cboUser with one vpair for each subkey of the machine-wide ProfileList key. Returns
    ''' True only after the whole list is added. Any exception, such as the key failing to open, is
    ''' logged and gives False, and frmMain_Load then skips LoadMyPaths.
    ''' </summary>
    Private Function LoadUserList() As Boolean
        Try
            Dim oProfiles As Object
            ' Declared as Object, so the calls below are late-bound. A Nothing result from
            ' OpenSubKey surfaces as an exception on the next line and lands in the Catch.
            oProfiles = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList")

            For Each sName As String In oProfiles.GetSubKeyNames
                Using oKey As Object = oProfiles.OpenSubKey(sName)
                    Dim profilePath As String = oKey.GetValue("ProfileImagePath")
                    Dim o As New vpair
                    ' Display text is the last segment of the profile path, e.g.
                    ' C:\Windows\system32\config\systemprofile gives systemprofile.
                    ' GetFileNameWithoutExtension also strips anything after a final dot in that
                    ' segment.
                    o.text = IO.Path.GetFileNameWithoutExtension(profilePath)
                    ' RegistryKey.ToString yields the full key path, so Mid from just past the
                    ' last backslash leaves the subkey name: ...\ProfileList\S-1-5-18 gives
                    ' S-1-5-18. This is the HKEY_USERS subkey that LoadMyPaths later reads.
                    o.value = Mid(oKey.ToString, InStrRev(oKey.ToString, "\") + 1)
                    cboUser.Items.Add(o)
                End Using
            Next sName

            LoadUserList = True

        Catch ex As Exception
            ' Erl returns 0 here because no statement carries a line label, so the log entry
            ' relies on the module and method names.
            WriteToErrorLog(msModuleName, "LoadUserList", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Operation codes for wFunc in SHFILEOPSTRUCT; CopyMyFile2 uses only FO_COPY (2). The two FOF_
    ''' members are flag bits for fFlags rather than wFunc values.
    ''' </summary>
    Private Enum FO_Func As Short
        FO_MOVE = &H1S   ' Move the file(s)
        FO_COPY = &H2S   ' Copy a file or folder.
        FO_DELETE = &H3S ' Delete file(s)—use only for recycle bin delete
        FO_RENAME = &H4S ' Rename the file(s)
        'Less Common Options
        FOF_NOCONFIRMATION = &H10S '       Don't prompt the user.
        FOF_ALLOWUNDO = &H40S '            Save Undo information, if possible
    End Enum

    ''' <summary>
    ''' Bit flags for fFlags. Each member is a single bit, so they combine with Or. CopyMyFile2
    ''' joins NoErrorUI_nm (&amp;H400) and NoConfirmMakeDir_nm (&amp;H200) with NoConfirmation_f
    ''' (&amp;H10) from CopyFlags_enum, giving &amp;H610, which is 1552 and fits in the Short fFlags
    ''' field.
    ''' </summary>
    Public Enum NameMappings_Enum As Integer
        AllowUndo_nm = &H40
        FilesOnly_nm = &H80
        SimpleProgress_nm = &H100
        NoConfirmMakeDir_nm = &H200
        NoErrorUI_nm = &H400
        NoRecursion_nm = &H1000
        NoCopySecurityAttributes_nm = &H800
        NoConnectedElements_nm = &H2000
        ShowNukeWarning_nm = &H4000
    End Enum

    ''' <summary>
    ''' More fFlags bits, kept in a separate enum but ORed with NameMappings_Enum values into the
    ''' same field.
    ''' </summary>
    Public Enum CopyFlags_enum As Integer
        MultipleDestinationFiles_f = &H1
        ConfirmMouse_f = &H2
        Silent_f = &H4
        RenameCollision_f = &H8
        NoConfirmation_f = &H10
        ShowMappingHandle_f = &H20
        NoRecurseParse_f = &H8000
    End Enum

    ''' <summary>
    ''' Passed ByRef to SHFileOperation, so field order and types form the native layout. Reordering
    ''' or retyping a field changes what the shell reads. The 32-bit shell packs it to 1 byte.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Pack:=1)>
    Public Structure SHFILEOPSTRUCT
        ' handle of window to display UI to user
        ' required if you do not specify FOF_SILENT...zero if not
        Dim hwnd As Integer
        ' operation to perform...values described below
        Dim wFunc As Integer
        ' string pointer to list of files...when this API method is being
        ' called, pFrom must be terminated with two nulls or it will fail.
        Dim pFrom As String
        ' string pointer to destination file
        ' (this is only used with file copy operations)
        Dim pTo As String
        ' flags to describe special actions taken
        Dim fFlags As Short
        ' flag indicating user aborted operation...TRUE if aborted FALSE if not
        Dim fAnyOperationsAborted As Boolean
        ' not used, leaving here in case other people want to use it
        Dim hNameMaps As Integer
        ' not used, leaving here in case other people want to use it
        Dim lpszProgressTitle As String
    End Structure

    ''' <summary>
    ''' Calls the ANSI entry point, so the String fields of SHFILEOPSTRUCT are marshalled as ANSI
    ''' text. The structure goes ByRef so the shell's fAnyOperationsAborted result comes back into
    ''' the caller's variable, which CopyMyFile2 checks after the call. The Integer result is zero
    ''' on success.
    ''' </summary>
    Public Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
    ''' <summary>
    ''' Highlights one of the three option buttons. All three are reset to the Control colour first,
    ''' so at most one is LightGreen. 1 is OptionCopy, 2 is OptionMove and 3 is OptionDont; any
    ''' other value leaves all three plain.
    ''' </summary>
    Private Sub ChangeColorTo(ByVal i As Integer)
        OptionCopy.BackColor = System.Drawing.SystemColors.Control
        OptionMove.BackColor = System.Drawing.SystemColors.Control
        OptionDont.BackColor = System.Drawing.SystemColors.Control
        Select Case i
            Case 1
                OptionCopy.BackColor = System.Drawing.Color.LightGreen
            Case 2
                OptionMove.BackColor = System.Drawing.Color.LightGreen
            Case 3
                OptionDont.BackColor = System.Drawing.Color.LightGreen
        End Select
    End Sub

    ''' <summary>
    ''' Fills the nine source boxes. With no argument it reads the current user's HKCU Shell
    ''' Folders; with a key name from cboUser it reads HKEY_USERS\&lt;name&gt; instead. A missing
    ''' value yields the empty default and a missing key yields Nothing. Either way the box ends up
    ''' empty, which MoveMyFolder treats as nothing to move.
    ''' </summary>
    Private Function LoadMyPaths(Optional ByVal sUserID As String = "") As Boolean
        Try
            If sUserID = "" Then
                txtMyDocuments.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal", "")
                txtDesktop.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", "")
                txtFavorites.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", "")
                ' Downloads has no plain-name entry in this code. It is read from this GUID-named
                ' value, which is the same name SavePathToRegistry writes for Downloads.
                txtDownloads.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", "")
                txtRecent.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", "")
                txtSendTo.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Sendto", "")
                txtMyMusic.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", "")
                txtMyPictures.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", "")
                txtMyVideos.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", "")
            Else
                ' In this branch only Documents is read from User Shell Folders; the other eight
                ' come from Shell Folders, as in the HKCU branch.
                txtMyDocuments.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Personal", "")
                txtDesktop.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", "")
                txtFavorites.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", "")
                txtDownloads.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", "")
                txtRecent.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", "")
                txtSendTo.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Sendto", "")
                txtMyMusic.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", "")
                txtMyPictures.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", "")
                txtMyVideos.Text = My.Computer.Registry.GetValue("HKEY_USERS\" & sUserID & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", "")
            End If
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadMyPaths", ex.Message, Erl)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renames each source folder in place, in the same order as LoadMyPaths fills the boxes.
    ''' RenameMyFolder catches its own errors, so one failure does not stop the rest, and True is
    ''' returned whatever the individual results.
    ''' </summary>
    Private Function RenameMyFolders() As Boolean
        Try
            RenameMyFolder(txtMyDocuments)
            RenameMyFolder(txtDesktop)
            RenameMyFolder(txtFavorites)
            RenameMyFolder(txtDownloads)
            RenameMyFolder(txtRecent)
            RenameMyFolder(txtSendTo)
            RenameMyFolder(txtMyMusic)
            RenameMyFolder(txtMyPictures)
            RenameMyFolder(txtMyVideos)
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RenameMyFolders", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Renames the folder named in the box to Old_ plus its last segment, inside the same parent:
    ''' D:\Data\Desktop becomes D:\Data\Old_Desktop. Returns False without touching anything when
    ''' the folder does not exist. Returns False with a log entry when the rename throws, such as
    ''' when Old_Desktop already exists. The box text itself is not updated.
    ''' </summary>
    Private Function RenameMyFolder(ByVal oMyFolder As TextBox) As Boolean
        Try
            Dim di As System.IO.DirectoryInfo
            di = New IO.DirectoryInfo(oMyFolder.Text)
            If di.Exists Then
                FileIO.FileSystem.RenameDirectory(oMyFolder.Text, "Old_" & di.Name)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RenameMyFolder", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the HKEY_USERS subkey of the logged-on user by matching the USERNAME value in each
    ''' hive's Volatile Environment key against Environment.UserName. Returns the first match, or an
    ''' empty string when none matches. frmMain_Load puts the result in txtUserID, and an empty
    ''' txtUserID makes SavePathToRegistry return False.
    ''' </summary>
    Private Function GetUserID() As String
        ' Every failing statement is skipped and execution continues at the next line. So a hive
        ' without a Volatile Environment key, or a name shorter than seven characters, does not
        ' end the loop.
        On Error Resume Next
        Dim sUser As String = ""
        Dim sNames As String()
        Dim sNameEnd As String = ""
        Dim sReturnName As String = ""
        sNames = My.Computer.Registry.Users.GetSubKeyNames
        For Each sName As String In sNames
            sNameEnd = sName.Substring(sName.Length - 7, 7)
            ' Skips short names such as .DEFAULT and S-1-5-18, and any name ending in Classes such
            ' as an S-1-5-21-..._Classes hive, leaving full user SIDs. And evaluates both sides,
            ' so sNameEnd is computed for every name.
            If sName.Length > 15 And sNameEnd.ToUpper <> "CLASSES" Then
                Dim oKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.Users.OpenSubKey(sName & "\Volatile Environment")
                sUser = oKey.GetValue("USERNAME").ToString
                oKey.Close()
                If sUser = Environment.UserName Then
                    sReturnName = sName
                    Exit For
                End If
            End If
        Next
        GetUserID = sReturnName
    End Function
    ''' <summary>
    ''' Writes all nine new paths from the txtNew boxes into HKCU. Each path goes to Shell Folders
    ''' as a plain string and to User Shell Folders as ExpandString. Returns False before writing
    ''' anything when MyUserID is empty. cmdApply_Click uses the TextBox overload further down
    ''' instead, which handles one folder at a time.
    ''' </summary>
    Private Function SavePathToRegistry(ByVal MyUserID As String) As Boolean
        Try
            If MyUserID = "" Then Return False

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal", txtNewMyDocuments.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Personal", txtNewMyDocuments.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", txtNewDesktop.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Desktop", txtNewDesktop.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", txtNewFavorites.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Favorites", txtNewFavorites.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", txtNewDownloads.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", txtNewDownloads.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", txtNewRecent.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Recent", txtNewRecent.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            ' The value name here is Sendto, while the TextBox overload writes SendTo. Registry
            ' value names compare without regard to case, so both refer to the same entry.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Sendto", txtNewSendTo.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Sendto", txtNewSendTo.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", txtNewMyMusic.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Music", txtNewMyMusic.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", txtNewMyPictures.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Pictures", txtNewMyPictures.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", txtNewMyVideos.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Video", txtNewMyVideos.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SavePathToRegistry", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the folder already exists or was just created; DirectoryInfo.Create also
    ''' builds any missing parent folders. A failed create is logged and gives False. sPath is ByRef
    ''' but is not changed.
    ''' </summary>
    Public Function MakeSureToMakeThisFolder(ByRef sPath As String) As Boolean
        Dim di As System.IO.DirectoryInfo

        di = New IO.DirectoryInfo(sPath)
        If di.Exists = True Then
            Return True
        Else
            Try
                di.Create()
                Return True
            Catch ex As Exception
                WriteToErrorLog(msModuleName, "MakeSureToMakeThisFolder", ex.Message, Erl)
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Fills all nine target boxes as flat subfolders of one base path passed through
    ''' BackSlashAPath. Unlike cmdDefault_Click, Recent and SendTo go straight under the base.
    ''' cmdApply is enabled last, once every target box has a value.
    ''' </summary>
    Private Sub PutPathsInfo(ByRef sPath As String)
        txtNewMyDocuments.Text = BackSlashAPath(sPath) & "Documents"
        txtNewDesktop.Text = BackSlashAPath(sPath) & "Desktop"
        txtNewFavorites.Text = BackSlashAPath(sPath) & "Favorites"
        txtNewDownloads.Text = BackSlashAPath(sPath) & "Downloads"
        txtNewRecent.Text = BackSlashAPath(sPath) & "Recent"
        txtNewSendTo.Text = BackSlashAPath(sPath) & "SendTo"
        txtNewMyMusic.Text = BackSlashAPath(sPath) & "Music"
        txtNewMyPictures.Text = BackSlashAPath(sPath) & "Pictures"
        txtNewMyVideos.Text = BackSlashAPath(sPath) & "Videos"
        cmdApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Offers a new base folder, starting from the parent of the current new Documents path.
    ''' PutPathsInfo runs only when frmTarget.LoadTheForm returns True and sTest is not empty
    ''' afterwards.
    ''' </summary>
    Private Sub cmdModifyLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifyLocation.Click
        Try
            Dim sTest As String = ""
            ' The Substring length is one less than the 1-based position of the last backslash,
            ' which drops the final segment. D:\Data\Documents has its last backslash at position
            ' 8, so Substring(0, 7) gives D:\Data. A path with no backslash gives length -1, which
            ' throws and is logged by the Catch.
            If txtNewMyDocuments.Text.Trim <> "" Then sTest = txtNewMyDocuments.Text.Trim.Substring(0, InStrRev(txtNewMyDocuments.Text.Trim, "\") - 1)
            If frmTarget.LoadTheForm(sTest, Me) = True Then
                If sTest <> "" Then
                    PutPathsInfo(sTest)
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdModifyLocation_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the targets under the home folder built from HomeDrive and HomePath. Recent and
    ''' SendTo go under AppData\Roaming\Microsoft\Windows; the other seven are direct subfolders,
    ''' whereas PutPathsInfo puts all nine directly under its base.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
        Dim sTest As String = Environ("HomeDrive") & Environ("HomePath")
        txtNewMyDocuments.Text = BackSlashAPath(sTest) & "Documents"
        txtNewDesktop.Text = BackSlashAPath(sTest) & "Desktop"
        txtNewFavorites.Text = BackSlashAPath(sTest) & "Favorites"
        txtNewDownloads.Text = BackSlashAPath(sTest) & "Downloads"
        txtNewRecent.Text = BackSlashAPath(sTest) & "AppData\Roaming\Microsoft\Windows\Recent"
        txtNewSendTo.Text = BackSlashAPath(sTest) & "AppData\Roaming\Microsoft\Windows\SendTo"
        txtNewMyPictures.Text = BackSlashAPath(sTest) & "Pictures"
        txtNewMyMusic.Text = BackSlashAPath(sTest) & "Music"
        txtNewMyVideos.Text = BackSlashAPath(sTest) & "Videos"
        cmdApply.Enabled = True
    End Sub
    ''' <summary>
    ''' Start-up order matters: GetUserID fills txtUserID first, since SavePathToRegistry refuses to
    ''' write while it is empty. The source boxes are then filled from HKCU only if cboUser loaded,
    ''' and the title shows the assembly version. Any exception is logged and the form still opens.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sUser As String = ""
            sUser = My.User.Name
            ' InStr gives the 1-based position of the backslash, which used as a 0-based Substring
            ' start lands just after it. PC1\abc has the backslash at 4, and Substring(4) is abc.
            ' A name with no backslash gives 0 and keeps the whole string.
            sUser = sUser.Substring(InStr(sUser, "\"))
            lblUserName.Text = Environment.UserName
            txtUserName.Text = sUser

            txtUserID.Text = GetUserID
            If LoadUserList() = True Then

                If LoadMyPaths() = False Then
                    MsgBox("Error reading user folders")
                End If
            End If
            Me.Text = "Move User Folders v." & My.Application.Info.Version.ToString

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Load", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Appends sText to sFile, creating the file first when it does not exist. No newline is added.
    ''' Any exception is swallowed without logging and the result stays False.
    ''' </summary>
    Public Function WritetextToFile(ByVal sText As String, ByVal sFile As String) As Boolean
        Dim Result As Boolean = False
        Try
            Dim MySW As System.IO.StreamWriter
            Dim fi As System.IO.FileInfo
            fi = New IO.FileInfo(sFile)
            If fi.Exists = True Then
                MySW = IO.File.AppendText(sFile)
            Else
                MySW = System.IO.File.CreateText(sFile)
            End If
            MySW.Write(sText)
            MySW.Flush()
            MySW.Close()
            MySW = Nothing
            Result = True
        Catch ex As Exception
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Wraps the path in double quotes only when it holds a space: C:\My Data\a.bat comes back
    ''' quoted, while C:\Data\a.bat is returned as is. On a Nothing input, Contains throws, the
    ''' error is logged and Nothing comes back.
    ''' </summary>
    Public Function DoubleQuoteMyPath(ByVal sPath As String) As String
        Dim sReturn As String = sPath
        Try
            If sPath.Contains(" ") Then
                sReturn = Chr(34) & sPath & Chr(34)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DoubleQuoteMyPath", ex.Message, Erl)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Runs the move for each of the nine folders and builds one batch script from the lines
    ''' MoveMyFolder adds. An rd line is added only for a folder that was both copied and
    ''' registered, so a failed folder keeps its source. The script ends by deleting its own file.
    ''' After it is written the user is offered a logoff; this handler writes the script but does
    ''' not run it.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Try
            ' @Echo off plus a blank line. MoveMyFolder appends to this string through its ByRef
            ' parameter, so sBat collects one rd line per moved folder, in call order.
            Dim sBat As String = "@Echo off" & vbCrLf & vbCrLf
            MoveMyFolder(txtMyDocuments, txtNewMyDocuments, sBat, chkMyDocuments)
            MoveMyFolder(txtDesktop, txtNewDesktop, sBat, chkDesktop)
            MoveMyFolder(txtFavorites, txtNewFavorites, sBat, chkFavorite)
            MoveMyFolder(txtRecent, txtNewRecent, sBat, chkRecent)
            MoveMyFolder(txtSendTo, txtNewSendTo, sBat, chkSendTo)
            MoveMyFolder(txtMyMusic, txtNewMyMusic, sBat, chkMyMusic)
            MoveMyFolder(txtMyPictures, txtNewMyPictures, sBat, chkMyPictures)
            MoveMyFolder(txtMyVideos, txtNewMyVideos, sBat, chkMyVideos)
            MoveMyFolder(txtDownloads, txtNewDownloads, sBat, chkDownload)
            ' The script goes in the new Desktop folder when Desktop was moved, which MoveMyFolder
            ' marks by turning txtNewDesktop LightGreen, and in the old one otherwise, e.g.
            ' D:\Data\Desktop\DeleteOldFolder.bat. IIf evaluates both branches, but only the
            ' chosen text is used.
            Dim sBatch As String = IIf(txtNewDesktop.BackColor = Drawing.Color.LightGreen, txtNewDesktop.Text, txtDesktop.Text) & "\DeleteOldFolder.bat"
            ' The last line deletes the batch file itself; its path is quoted only when it
            ' contains a space.
            sBat &= vbCrLf & "del " & DoubleQuoteMyPath(sBatch)
            ' A True result from WriteBatchFile leads to the logoff prompt. False shows a generic
            ' message and leaves in place the registry changes already made.
            If WriteBatchFile(sBat, sBatch) = True Then
                If MsgBox("Click To Log Off") = MsgBoxResult.Ok Then
                    LogOff()
                End If
            Else
                MsgBox("Something went wrong.")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdApply_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Steps run in this order: checkbox, non-empty source and target, copy, registry. Only when all
    ''' pass does the target box turn LightGreen and an "rd /s /q" of the source get queued. Any failed
    ''' step falls through to the implicit return of False, and the source stays in place.
    ''' </summary>
    Private Function MoveMyFolder(ByRef oSource As TextBox, ByRef oTarget As TextBox, ByRef sFlushBatchFile As String, ByRef MyCheckBox As CheckBox) As Boolean
        ' sFlushBatchFile is ByRef, so the rd line added below reaches the string that
        ' cmdApply_Click is building.
        Try
            If MyCheckBox.Checked = True Then
                If oSource.Text <> "" And oTarget.Text <> "" Then
                    If CopyMyFolderWorked(oSource, oTarget) = True Then
                        ' Passing a TextBox selects the overload that writes one folder's entries
                        ' based on the box's Tag, not the String overload that writes all nine.
                        If SavePathToRegistry(oTarget) = True Then
                            oTarget.BackColor = System.Drawing.Color.LightGreen
                            ' The source path is always wrapped in quotes here, unlike
                            ' DoubleQuoteMyPath, giving e.g. rd /s /q "D:\Old\Music" followed by
                            ' CRLF.
                            sFlushBatchFile &= "rd /s /q " & Chr(34) & oSource.Text & Chr(34) & vbCrLf
                            Return True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

            WriteToErrorLog(msModuleName, "MoveMyFolder", ex.Message, Erl)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the target is ready. With chkDontMove checked, only the target folder is
    ''' created and the source's desktop.ini copied, so the folder's contents stay behind. Otherwise
    ''' the whole contents go through the shell copy in CopyMyFile2. Exceptions are logged and give
    ''' False, which stops MoveMyFolder before the registry step.
    ''' </summary>
    Private Function CopyMyFolderWorked(ByRef oSource As TextBox, ByRef oTarget As TextBox) As Boolean
        Dim Result As Boolean = False
        Try
            If chkDontMove.Checked = True Then
                If System.IO.Directory.Exists(oTarget.Text) Then
                Else
                    System.IO.Directory.CreateDirectory(oTarget.Text)
                End If
                ' File.Copy without overwrite throws when the target already has a desktop.ini.
                ' That lands in the Catch and makes this folder fail.
                If System.IO.File.Exists(oSource.Text & "\desktop.ini") = True Then System.IO.File.Copy(oSource.Text & "\desktop.ini", oTarget.Text & "\desktop.ini")
                Result = True
            ElseIf CopyMyFile2(oSource.Text & "\*.*", oTarget.Text, Me, "") = True Then
                Result = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyMyFolderWorked", ex.Message, Erl)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Shell starts xcopy and returns at once without waiting, so True means only that the process
    ''' was launched, not that the copy finished. /C continues past errors, /H includes hidden and
    ''' system files, /R overwrites read-only files, /S includes non-empty subfolders and /Y skips
    ''' overwrite prompts.
    ''' </summary>
    Public Function CopyWithXCopy(ByVal sSource As String, ByVal sTarget As String) As Boolean
        Dim Result As Boolean = False
        Try
            Dim sCommand As String = "xcopy /C/H/R/S/Y " & sSource & " " & sTarget
            Shell(sCommand)
            Result = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyWithXCopy", ex.Message, Erl)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Copies with the shell's file operation. Returns True only when the call returns zero and no
    ''' operation was aborted. On failure, sResult gets either the last Win32 error number as text
    ''' or a fixed message. The form handle parents any progress UI the shell shows.
    ''' </summary>
    Public Function CopyMyFile2(ByVal source As String, ByVal destination As String, ByRef MyForm As Form, ByRef sResult As String) As Boolean
        Dim Result As Boolean = False
        Try
            Dim iReturnCode As Integer
            ' Assigning Nothing gives a zeroed structure, so unset fields such as hNameMaps go to
            ' the shell as zero or null.
            Dim FileOperation As SHFILEOPSTRUCT = Nothing

            ' pFrom and pTo each get two trailing nulls, because the shell reads them as
            ' null-separated lists ending in an empty entry. fFlags ends up as &H610, which
            ' suppresses confirmation prompts, directory-creation prompts and error dialogs.
            With FileOperation
                ' The Window handle (form.hwnd)
                .hwnd = MyForm.Handle.ToInt32
                'The operation.(Copy)
                .wFunc = FO_Func.FO_COPY
                ' The file(s) to be moved 
                .pFrom = source & ControlChars.NullChar & ControlChars.NullChar
                ' The Target
                .pTo = destination & ControlChars.NullChar & ControlChars.NullChar
                ' Flags to operate
                .fFlags = NameMappings_Enum.NoErrorUI_nm Or NameMappings_Enum.NoConfirmMakeDir_nm Or _
                                        CopyFlags_enum.NoConfirmation_f
            End With
            'Perform the operation (returns return code which in turn tells you if the operation was successful

            iReturnCode = SHFileOperation(FileOperation)
            ' Starts as success and is downgraded by the two checks below. Any nonzero return code
            ' counts as failure, since VB treats a nonzero Integer as True in If.
            Result = True
            If iReturnCode Then
                'Did the operation fail???
                Result = False
                ' Err.LastDllError is converted to its decimal text when stored in the String
                ' sResult.
                sResult = Err.LastDllError

            ElseIf FileOperation.fAnyOperationsAborted Then
                ' A zero return can still mean the user cancelled part of the copy; the shell
                ' reports that through fAnyOperationsAborted.
                Result = False
                sResult = "Copy failed!!!"
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyMyFile2", ex.Message, Erl)
            Result = False
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Tag on the target box holds the folder's FoldersEnum value: 0 Documents, 1 Desktop,
    ''' 2 Favorites, 3 Downloads, 4 Recent, 5 SendTo, 6 Pictures, 7 Music, 8 Videos, as set in the
    ''' designer. CInt of an empty Tag is 0, so a box without a Tag rewrites the Documents entries. A
    ''' Tag outside 0 to 8 writes nothing and still returns True.
    ''' </summary>
    Private Function SavePathToRegistry(ByRef oMyTarget As TextBox) As Boolean
        ' Each Case writes the target path under HKCU and under HKEY_USERS\<txtUserID>. Shell
        ' Folders values are plain strings and User Shell Folders values are ExpandString.
        ' DoTheWork logs and swallows its own errors, so a failed write still ends in True. Only
        ' an empty txtUserID, or a Tag that CInt cannot convert, gives False.
        Try
            ' An empty ID, which GetUserID returns when no hive matched, stops every registry
            ' write and so every move.
            If txtUserID.Text = "" Then Return False
            Select Case CInt(oMyTarget.Tag)
                ' Documents, Desktop, Pictures, Music and Videos also get a GUID-named value in
                ' User Shell Folders next to the plain name. Under HKEY_USERS these five get their
                ' Shell Folders value and the GUID name, but not the plain User Shell Folders
                ' name.
                Case FoldersEnum.MyDocuments
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Personal", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{F42EE2D3-909F-4907-8871-4C22FC0BF756}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Personal", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{F42EE2D3-909F-4907-8871-4C22FC0BF756}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                Case FoldersEnum.Desktop
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Desktop", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{754AC886-DF64-4CBA-86B5-F7FBF4FBCEF5}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Desktop", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{754AC886-DF64-4CBA-86B5-F7FBF4FBCEF5}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                ' Favorites, Recent and SendTo have no GUID entry here, and under HKEY_USERS only
                ' their Shell Folders value is written.
                Case FoldersEnum.Favorites
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Favorites", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Favorites", oMyTarget.Text)
                ' Downloads writes two GUID names in both Shell Folders and User Shell Folders, in
                ' both hives, eight writes in all. The second name matches the one LoadMyPaths
                ' reads.
                Case FoldersEnum.Downloads
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{7D83EE9B-2244-4E70-B1F5-5393042AF1E4}", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{7D83EE9B-2244-4E70-B1F5-5393042AF1E4}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{7D83EE9B-2244-4E70-B1F5-5393042AF1E4}", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{7D83EE9B-2244-4E70-B1F5-5393042AF1E4}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{374DE290-123F-4565-9164-39C4925E467B}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                Case FoldersEnum.Recent
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "Recent", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", oMyTarget.Text)
                Case FoldersEnum.SendTo
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "SendTo", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "SendTo", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "SendTo", oMyTarget.Text)
                Case FoldersEnum.MyPictures
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Pictures", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{0DDD015D-B06C-45D5-8C4C-F59713854639}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Pictures", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{0DDD015D-B06C-45D5-8C4C-F59713854639}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                Case FoldersEnum.MyMusic
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Music", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{A0C69A99-21C8-4671-8703-7934162FCF1D}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Music", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{A0C69A99-21C8-4671-8703-7934162FCF1D}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                Case FoldersEnum.MyVideos
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", oMyTarget.Text)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "My Video", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
                    DoTheWork("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{35286A68-3C57-41A1-BBB1-0EAE73D76C95}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)

                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "My Video", oMyTarget.Text)
                    DoTheWork("HKEY_USERS\" & txtUserID.Text & "\Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders", "{35286A68-3C57-41A1-BBB1-0EAE73D76C95}", oMyTarget.Text, Microsoft.Win32.RegistryValueKind.ExpandString)
            End Select
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SavePathToRegistry", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A single registry write, used by the TextBox overload of SavePathToRegistry.
    ''' Registry.SetValue creates the key when it is missing, and the value kind defaults to String.
    ''' A failure is logged and not rethrown, so the caller cannot see it.
    ''' </summary>
    Private Sub DoTheWork(ByVal sPath As String, ByVal sName As String, ByVal sValue As String, Optional ByRef MyKind As Microsoft.Win32.RegistryValueKind = Microsoft.Win32.RegistryValueKind.String)
        Try
            My.Computer.Registry.SetValue(sPath, sName, sValue, MyKind)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DoTheWork", ex.Message, Erl)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the whole tree with the standard file-system dialogs and turns the target box
    ''' LightGreen when done. An empty source skips the copy and still returns True. A failure or a
    ''' cancelled dialog is logged and gives False.
    ''' </summary>
    Private Function CopyMyFolder(ByRef oSource As TextBox, ByRef oTarget As TextBox) As Boolean
        Try
            If oSource.Text <> "" Then
                My.Computer.FileSystem.CopyDirectory(oSource.Text, oTarget.Text, FileIO.UIOption.AllDialogs)
                oTarget.BackColor = System.Drawing.Color.LightGreen
            End If
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyMyFolder", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each of the three handlers highlights its own option. They do not test Checked, so they run
    ''' on both checking and unchecking.
    ''' </summary>
    Private Sub OptionCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCopy.CheckedChanged
        ChangeColorTo(1)
    End Sub

    Private Sub OptionMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionMove.CheckedChanged
        ChangeColorTo(2)
    End Sub

    Private Sub OptionDont_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionDont.CheckedChanged
        ChangeColorTo(3)
    End Sub

    ''' <summary>
    ''' shutdown.exe -l logs off the current session; Shell returns without waiting.
    ''' </summary>
    Private Sub LogOff()
        Shell("C:\Windows\System32\shutdown.exe -l")
    End Sub

    ''' <summary>
    ''' value is read late-bound from the selected vpair and holds the profile's key name, so
    ''' LoadMyPaths reads HKEY_USERS\&lt;name&gt;. A profile whose hive is not loaded there leaves
    ''' the boxes empty.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        LoadMyPaths(cboUser.Items(cboUser.SelectedIndex).value)
    End Sub
    'Get a new version of this program
    Private Sub cmdGetLatestVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetLatestVersion.Click
        ' Hands the form, the status label and the configured UpdateURL setting to
        ' UpdateMyProgram, with False as the last argument.
        UpdateMyProgram(Me, lblDownloadStatus, My.Settings.UpdateURL, False)
    End Sub

    ''' <summary>
    ''' Enabled boxes turn White and disabled ones LightGray. Either way, this replaces any
    ''' LightGreen mark left by a successful move.
    ''' </summary>
    Private Sub EnableMyTextBox(ByRef MyTextBox As TextBox, ByVal EnableIt As Boolean)
        MyTextBox.Enabled = EnableIt
        If EnableIt = True Then
            MyTextBox.BackColor = Color.White
        Else
            MyTextBox.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Each check box enables or disables its target box, and the same box's Checked state also
    ''' decides in MoveMyFolder whether that folder is moved. sender.Checked is read late-bound.
    ''' </summary>
    Private Sub chkMyDocuments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMyDocuments.CheckedChanged
        EnableMyTextBox(txtNewMyDocuments, sender.Checked)
    End Sub
    Private Sub chkDesktop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDesktop.CheckedChanged
        EnableMyTextBox(txtNewDesktop, sender.Checked)
    End Sub

    Private Sub chkFavorite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFavorite.CheckedChanged
        EnableMyTextBox(txtNewFavorites, sender.Checked)
    End Sub

    Private Sub chkDownload_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDownload.CheckedChanged
        EnableMyTextBox(txtNewDownloads, sender.Checked)
    End Sub
    Private Sub chkRecent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRecent.CheckedChanged
        EnableMyTextBox(txtNewRecent, sender.Checked)
    End Sub
    Private Sub chkSendTo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSendTo.CheckedChanged
        EnableMyTextBox(txtNewSendTo, sender.Checked)
    End Sub
    Private Sub chkMyPictures_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMyPictures.CheckedChanged
        EnableMyTextBox(txtNewMyPictures, sender.Checked)
    End Sub

    Private Sub MyMusic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMyMusic.CheckedChanged
        EnableMyTextBox(txtNewMyMusic, sender.Checked)
    End Sub

    Private Sub chkMyVideos_CheckedChanged(sender As Object, e As EventArgs) Handles chkMyVideos.CheckedChanged
        EnableMyTextBox(txtNewMyVideos, sender.Checked)
    End Sub

    ''' <summary>
    ''' Runs the desk.cpl control panel applet through control with tab index 0. Errors while
    ''' starting it are logged.
    ''' </summary>
    Private Sub cmdDesktopIcons_Click(sender As Object, e As EventArgs) Handles cmdDesktopIcons.Click
        Try
            Shell("Control desk.cpl,,0")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdDesktopIcons_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a three-line batch that deletes one named value from the current user's Run key
    ''' without prompting (/f), then pauses so the console stays open. The batch is saved as d.bat
    ''' in the InternetCache folder and started only when WriteBatchFile returns True; Shell does
    ''' not wait for it.
    ''' </summary>
    Private Sub cmdDeleteTeamsStartup_Click(sender As Object, e As EventArgs) Handles cmdDeleteTeamsStartup.Click
        Try
            Dim sContents As String = ""
            sContents &= "@echo off" & vbCrLf
            sContents &= "reg delete ""HKCU\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"" /v ""com.squirrel.Teams.Teams"" /f" & vbCrLf
            sContents &= "pause" & vbCrLf
            Dim sBat As String = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "\d.bat"
            If WriteBatchFile(sContents, sBat) = True Then
                Shell(sBat)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdDeleteTeamsStartup_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the default instance of frmOfficeIcons modally; nothing is passed in or read back.
    ''' </summary>
    Private Sub cmdMakeOfficeIcons_Click(sender As Object, e As EventArgs) Handles cmdMakeOfficeIcons.Click
        frmOfficeIcons.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the intl.cpl applet through control.
    ''' </summary>
    Private Sub cmdRegional_Click(sender As Object, e As EventArgs) Handles cmdRegional.Click
        Shell("control intl.cpl")
    End Sub

    ''' <summary>
    ''' Shown modally with this form as owner; Call discards the DialogResult.
    ''' </summary>
    Private Sub cmdExplorer_Click(sender As Object, e As EventArgs) Handles cmdExplorer.Click
        Call frmWindowsExplorer.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shown modally with this form as owner; any exception while showing it is logged.
    ''' </summary>
    Private Sub cmdClearTeamCache_Click(sender As Object, e As EventArgs) Handles cmdClearTeamCache.Click
        Try

            frmTeamsClear.ShowDialog(Me)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdClearTeamCache_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Built once when the form is created: update.exe in the application's folder, used by
    ''' btnUpdate_Click as the download target.
    ''' </summary>
    Private msTargetForDownloadUpdateFile As String = My.Application.Info.DirectoryPath & "\update.exe"
    ''' <summary>
    ''' Shows the download group and downloads the file at UpdateURL to update.exe through
    ''' Downloader_class, with ProgressBar1 and lblStatus showing progress, then closes this form.
    ''' Errors are logged under the name UpdateProgramToolStripMenuItem_Click_1, and the cursor is
    ''' reset in Finally either way.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            GroupBoxDownload.Visible = True
            Me.Cursor = Cursors.WaitCursor
            Dim oDownloader As Downloader_class
            Dim sDownloadThisFile As String = My.Settings.UpdateURL
            Dim sToThisTarget As String = msTargetForDownloadUpdateFile
            ' The downloader returns only when the download has ended, so Me.Close comes after it.
            oDownloader = New Downloader_class(sDownloadThisFile, sToThisTarget, ProgressBar1, lblStatus, True, True, False)
            oDownloader = Nothing
            Me.Close()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "UpdateProgramToolStripMenuItem_Click_1", ex.Message, Erl)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
