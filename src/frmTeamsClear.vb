' Lets the current user empty chosen folders under the roaming application data folder, but only
' while no Teams.exe process runs under their account. On load, every checkbox in GroupBox1 is
' unchecked, then enabled and checked only if the folder named by its text exists. A timer runs a
' WMI process query on a worker thread that writes the shared bRunning flag, and the clear button
' is enabled only while that flag is false. After a Yes confirmation, each checked folder is
' emptied and its checkbox turns green on success or pink on failure.
Imports System.IO
Imports System.Management
Public Class frmTeamsClear
    ''''' Added 12/19/2022 _________________________________________________________________________________________
    Private Enum ToDo_e
        Clear = 1
        Check = 2
        VerifyPath = 3
        Flush = 4
    End Enum
    '+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+
    Private msModuleName As String = "frmTeamsClear"
    ''' <summary>
    ''' Written by TeamsIsRunning on a worker thread and read by Timer1_Tick only after that thread
    ''' has ended.
    ''' </summary>
    Private bRunning As Boolean
    '+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' The timer stays off during the check so a new tick cannot start a second query while
            ' DoEvents pumps messages.
            Timer1.Enabled = False
            Dim Looker = New Threading.Thread(AddressOf TeamsIsRunning)
            Looker.Start()

            ' Waits while pumping UI messages so the form stays responsive; bRunning is read only
            ' after the worker ends, so its value is final.
            While Looker.IsAlive
                My.Application.DoEvents()
            End While

            btnClearSelected.Enabled = Not bRunning
            lblRunning.Text = IIf(bRunning, "Yes", "No")
            Timer1.Enabled = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Timer1_Tick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub TeamsIsRunning()
        ' Reset first, so a failed query or no matching process reports not running.
        bRunning = False

        Try
            Using myQuery As New ManagementObjectSearcher("SELECT * FROM Win32_Process WHERE Caption = 'Teams.exe'")
                Using myQueryResults As ManagementObjectCollection = myQuery.Get
                    For Each myProcess As ManagementObject In myQueryResults
                        Using myProcess
                            Dim args As String() = {""}      ' Create the string array.
                            ' GetOwner puts the owner's user name in args(0) and returns 0 on
                            ' success; any other return value is skipped.
                            Dim OwnerInt As Integer = Convert.ToInt32(myProcess.InvokeMethod("GetOwner", args))
                            If OwnerInt = 0 Then
                                ' Only the user name is compared; the domain is not checked.
                                If args(0) = Environment.UserName Then
                                    bRunning = True
                                    ' Stops at the first match; the Using blocks still dispose the
                                    ' searcher, collection and process object on exit.
                                    Exit Sub
                                End If
                            End If
                        End Using
                    Next
                End Using
            End Using

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TeamsIsRunning", ex.Message, Erl)
        End Try
    End Sub

    Private Sub frmTeamsClear_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Order matters: boxes are cleared first, so VerifyMyPath leaves boxes for missing
            ' folders unchecked and disabled.
            DoSomethingToTheCheckBoxes(ToDo_e.Clear)
            DoSomethingToTheCheckBoxes(ToDo_e.VerifyPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmTeamsClear_Load", ex.Message, Erl)
        End Try
    End Sub

    Private Sub DoSomethingToTheCheckBoxes(WhatToDo As ToDo_e)
        Try
            For Each ctrl In GroupBox1.Controls
                ' The type is matched by name and ctrl is late-bound, so Checked and BackColor are
                ' resolved at run time.
                If TypeName(ctrl) = "CheckBox" Then
                    Select Case WhatToDo
                        Case ToDo_e.Clear
                            ctrl.Checked = False
                        Case ToDo_e.Check
                            ctrl.Checked = True
                        Case ToDo_e.VerifyPath
                            Dim MyCheckBox As CheckBox = CType(ctrl, CheckBox)
                            VerifyMyPath(MyCheckBox)
                        Case ToDo_e.Flush
                            If ctrl.Checked Then
                                Dim MyCheckBox As CheckBox = CType(ctrl, CheckBox)
                                Dim MyResult As Boolean = FlushMyFolder(MyCheckBox)
                                If MyResult Then
                                    ctrl.BackColor = Color.LightGreen
                                Else
                                    ctrl.BackColor = Color.LightPink
                                End If
                            Else
                                ' Unchecked boxes get the default color back, so colors from an
                                ' earlier run do not linger.
                                ctrl.BackColor = SystemColors.Control
                            End If
                    End Select
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DoSomethingToTheCheckBoxes", ex.Message, Erl)
        End Try
    End Sub

    Private Function FlushMyFolder(ByRef MyCheckBox As CheckBox) As Boolean
        Dim bResult As Boolean = False
        Try
            ' The checkbox text is appended with no separator, so it must begin with one, e.g.
            ' "\A\B" gives the path "...\AppData\Roaming\A\B".
            Dim MyFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & MyCheckBox.Text
            If Directory.Exists(MyFolder) Then
                Dim directoryPath As New DirectoryInfo(MyFolder)
                ' Subfolders are deleted recursively, then top-level files; the folder itself is
                ' kept.
                For Each dir As DirectoryInfo In directoryPath.GetDirectories()
                    dir.Delete(True)
                Next

                For Each file As FileInfo In directoryPath.GetFiles()
                    file.Delete()
                Next

                directoryPath = Nothing
                ' True only if the folder existed and every delete succeeded. If a delete throws,
                ' False is returned and the box turns pink, but items removed before the failure
                ' stay deleted.
                bResult = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FlushMyFolder", ex.Message, Erl)
        End Try
        Return bResult
    End Function

    Private Sub VerifyMyPath(ByRef MyCheckBox As CheckBox)
        Try
            Dim MyFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & MyCheckBox.Text
            ' Existing folders are enabled and pre-checked; missing ones are disabled, so a Flush
            ' run skips them.
            If Directory.Exists(MyFolder) Then
                MyCheckBox.Enabled = True
                MyCheckBox.Checked = True
            Else
                MyCheckBox.Enabled = False
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "VerifyMyPath", ex.Message, Erl)
        End Try
    End Sub

    Private Sub btnClearSelected_Click(sender As Object, e As EventArgs) Handles btnClearSelected.Click
        Try
            If MsgBox("Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DoSomethingToTheCheckBoxes(ToDo_e.Flush)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "btnClearSelected_Click", ex.Message, Erl)
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ' Source https://www.codeproject.com/Answers/854352/how-to-get-auser-name-of-auniqueprocessname
    Private Sub bntKillMyTeams_Click(sender As Object, e As EventArgs) Handles bntKillMyTeams.Click
        ' This is not called.
        Try
            ' Same query as TeamsIsRunning, but each Teams.exe process owned by the current user
            ' is ended rather than only detected.
            Dim myQuery As New ManagementObjectSearcher("SELECT * FROM Win32_Process WHERE Caption = 'Teams.exe'")
            Dim myQueryResults As ManagementObjectCollection = myQuery.Get
            For Each myProcess As ManagementObject In myQueryResults
                Dim args As String() = {""}      ' Create the string array.
                Dim OwnerInt As Integer = Convert.ToInt32(myProcess.InvokeMethod("GetOwner", args))
                If OwnerInt = 0 Then
                    If args(0) = Environment.UserName Then

                        For Each proppy In myProcess.Properties
                            ' Prints every WMI property of the process to the debug output before
                            ' it is ended.
                            Debug.Print(proppy.Name & " = " & proppy.Value)
                        Next
                        ' The WMI Handle property holds the process ID as a string, which is
                        ' converted implicitly for GetProcessById.
                        Dim target As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessById(myProcess.Properties("handle").Value)
                        target.Kill()
                    End If
                End If
            Next

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "bntKillMyTeams_Click", ex.Message, Erl)
        End Try
    End Sub
    '+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+-----+

End Class
