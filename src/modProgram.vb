Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.IO
Imports System.Media

Module modProgram
    Enum FoldersEnum
        MyDocuments
        Desktop
        Favorites
        Downloads
        Recent
        SendTo
        MyPictures
        MyMusic
        MyVideos
    End Enum

    ''' <summary>
    ''' The log file sits beside the running executable, and WriteToErrorLog appends every entry
    ''' here.
    ''' </summary>
    Public sErrorLogFile As String = My.Application.Info.DirectoryPath & "\ErrorLog.txt"

    ''' <summary>
    ''' Shows the dialog seeded with StartFolder and returns its SelectedPath without checking the
    ''' dialog result, so cancelling returns the start folder unchanged; an empty path or any
    ''' exception yields an empty string.
    ''' </summary>
    Public Function BrowseForAFolder(ByRef MyDialog As FolderBrowserDialog, Optional ByRef StartFolder As String = "") As String
        Dim sFolder As String = ""
        Try
            MyDialog.SelectedPath = StartFolder
            MyDialog.ShowDialog()
            If MyDialog.SelectedPath <> "" Then
                sFolder = MyDialog.SelectedPath
            End If
        Catch ex As Exception

        End Try
        Return sFolder
    End Function


    ''' <summary>
    ''' Mid with a start of sPath.Length reads only the last character, so "C:\Temp" becomes
    ''' "C:\Temp\" while "C:\Temp\" is returned as is; an empty string makes Mid throw straight to
    ''' the caller, since there is no handler here.
    ''' </summary>
    Public Function BackSlashAPath(ByRef sPath As String) As String
        ' Add a backslash to the end of a path  ===========================================
        ' Input : Path without a backslash at the end
        ' Output: Path with a backslash at the end
        ' ==================================================================================
        If Mid(sPath, sPath.Length) = "\" Then
            BackSlashAPath = sPath
        Else
            BackSlashAPath = sPath + "\"
        End If
    End Function

    ''' <summary>
    ''' Builds one text block per error (timestamp, caller, routine, line, message, divider) and
    ''' appends it to sErrorLogFile, creating the file on first use; returns True on success, and on
    ''' any I/O failure prints to the debug output and returns False instead of throwing.
    ''' </summary>
    Public Function WriteToErrorLog(ByVal MyFormName As String, MyRoutine As String, ByVal sText As String, ByVal LineNumber As Integer) As Boolean
        ' Write error to an ASCII file ===================================================
        ' Input: Data to save to ASCII file including Carriage Returns
        ' ================================================================================
        WriteToErrorLog = False

        Try
            Dim sHeading As String
            sHeading = ""
            sHeading = sHeading + "Error Logged on " + Format(Now, "yyyy/MM/dd HH:mm:ss") + vbCrLf
            sHeading = sHeading + "From FORM:" + vbTab + MyFormName + vbCrLf
            sHeading = sHeading + "Routine: " + vbTab + MyRoutine + vbCrLf
            sHeading = sHeading + "Line Number: " + vbTab + CStr(LineNumber) + vbCrLf
            sHeading = sHeading + "Error: " + vbTab + sText + vbCrLf
            sHeading = sHeading + "===============================================================" + vbCrLf
            sHeading = sHeading + " " + vbCrLf

            Dim MyFileWriter As StreamWriter
            Dim MyInfoFile As New FileInfo(sErrorLogFile)
            If MyInfoFile.Exists = True Then
                MyFileWriter = File.AppendText(sErrorLogFile)
            Else
                MyFileWriter = File.CreateText(sErrorLogFile)
            End If
            MyFileWriter.Write(sHeading + vbCrLf)
            MyFileWriter.Flush()
            MyFileWriter.Close()
            MyFileWriter = Nothing
            WriteToErrorLog = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            WriteToErrorLog = False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites MyOutputFile with sText in ASCII encoding, so any non-ASCII character is written
    ''' as '?'; an empty file name skips writing and returns False, as does any exception, which is
    ''' logged.
    ''' </summary>
    Public Function WriteBatchFile(sText As String, MyOutputFile As String) As Boolean
        WriteBatchFile = False
        Try
            If MyOutputFile <> "" Then
                Dim MyWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(file:=MyOutputFile, append:=False, encoding:=System.Text.Encoding.ASCII)
                MyWriter.Write(sText)
                MyWriter.Close()
                WriteBatchFile = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WriteBatchFile", ex.Message, Erl)
        End Try

    End Function

    ''' <summary>
    ''' Reads the default (unnamed) value of the App Paths key for sEXE, e.g. "tool.exe"; returns
    ''' "N/A" when the key exists without that value, Nothing when the key itself is absent, and an
    ''' empty string after a logged error.
    ''' </summary>
    Public Function AppPathFromRegistry(ByVal sEXE As String) As String
        Dim sAnswer As String = ""
        Try
            sAnswer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sEXE, "", "N/A")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AppPathFromRegistry", ex.Message, Erl)
        End Try
        Return sAnswer
    End Function

    ''' <summary>
    ''' Each optional argument holds a marker string that is swapped for a computed value; the
    ''' shortcut is made by writing a VBScript to the temp folder and running it under cscript.
    ''' </summary>
    Public Function CreateDesktopShortcut(Optional ByVal sPathOfEXE As String = "ExtractFromRunningEXE",
                                      Optional ByVal sFolderToSaveShortCutIn As String = "Desktop",
                                      Optional ByVal sNameOfShortCut As String = "ExtractFromAssemblyName",
                                      Optional ByVal sDescription As String = "ExtractFromAssemblyName",
                                      Optional ByVal sArguments As String = "",
                                      Optional ByVal sHotKey As String = "") As Boolean
        CreateDesktopShortcut = False
        Try

            If sPathOfEXE = "ExtractFromRunningEXE" Then
                sPathOfEXE = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
            End If

            If sFolderToSaveShortCutIn = "Desktop" Then
                sFolderToSaveShortCutIn = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End If

            ' The name is resolved before the description because the default description copies
            ' the final shortcut name.
            If sNameOfShortCut = "ExtractFromAssemblyName" Then
                sNameOfShortCut = My.Application.Info.AssemblyName
            End If

            If sDescription = "ExtractFromAssemblyName" Then
                sDescription = sNameOfShortCut
            End If

            Dim sTempScript As String = ""
            sTempScript = sTempScript & "Set oWS = WScript.CreateObject(" & Chr(34) & "WScript.Shell" & Chr(34) & ")" & vbCrLf
            sTempScript = sTempScript & "sLinkFile = " & Chr(34) & sFolderToSaveShortCutIn & "\" & sNameOfShortCut & ".lnk" & Chr(34) & vbCrLf
            sTempScript = sTempScript & "Set oLink = oWS.CreateShortcut(sLinkFile)" & vbCrLf
            sTempScript = sTempScript & "oLink.TargetPath = " & Chr(34) & sPathOfEXE & Chr(34) & vbCrLf
            ' Quotes are doubled so they survive inside a VBScript string literal: an argument of
            ' -f "a b" is written as "-f ""a b""".
            sTempScript = sTempScript & "oLink.Arguments = " & Chr(34) & Replace(sArguments, Chr(34), Chr(34) & Chr(34)) & Chr(34) & vbCrLf
            sTempScript = sTempScript & "oLink.Description = " & Chr(34) & Replace(sDescription, Chr(34), Chr(34) & Chr(34)) & Chr(34) & vbCrLf
            If sHotKey <> "" Then
                sTempScript = sTempScript & "oLink.HotKey = " & Chr(34) & Replace(sHotKey, Chr(34), Chr(34) & Chr(34)) & Chr(34) & vbCrLf
            End If
            sTempScript = sTempScript & "oLink.Save()" & vbCrLf

            Dim sWSHVBS = BackSlashMyPath(System.IO.Path.GetTempPath) & "CreateMyIcon.vbs"
            ' DeleteMyFile returns True even when no earlier script exists, since File.Delete
            ' ignores missing files.
            DeleteMyFile(sWSHVBS)
            System.IO.File.WriteAllText(sWSHVBS, sTempScript)

            'not sure I need the wait?
            Wait(0)

            ' The hidden cscript call blocks until the script exits, and True is then returned
            ' without checking whether the link was saved.
            Shell(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\cscript.exe " & Chr(34) & sWSHVBS & Chr(34), vbHide, True)
            CreateDesktopShortcut = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateDesktopShortcut", ex.Message, Erl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the delete succeeds or the file was absent; on error it logs and leaves
    ''' the default False.
    ''' </summary>
    Public Function DeleteMyFile(sFile As String) As Boolean
        Try
            File.Delete(sFile)
            DeleteMyFile = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DeleteMyFile", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Gives the same result as BackSlashAPath, but an empty or Nothing path throws inside the Try,
    ''' is logged, and returns an empty string instead of propagating.
    ''' </summary>
    Public Function BackSlashMyPath(ByVal sPath As String) As String
        Dim sAnswer As String = ""
        Try
            Dim MyChar As String = Mid(sPath, sPath.Length)
            If MyChar = "\" Then
                sAnswer = sPath
            Else
                sAnswer = sPath & "\"
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BackSlashMyPath", ex.Message, Erl)
        End Try
        Return sAnswer
    End Function

    ''' <summary>
    ''' Busy-waits while pumping the message queue with DoEvents so the UI keeps repainting; an
    ''' argument of 0 returns at once, and a value above 2147483 overflows the multiplication and is
    ''' swallowed.
    ''' </summary>
    Public Sub Wait(ByVal WaitInSeconds As Integer)
        Try
            Dim s As New Stopwatch()
            s.Start()
            While (s.ElapsedMilliseconds < WaitInSeconds * 1000)
                Application.DoEvents()
            End While
            s.Stop()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passed as the form name to WriteToErrorLog so entries show they came from this module.
    ''' </summary>
    Private msModuleName As String = "modProgram"

End Module
