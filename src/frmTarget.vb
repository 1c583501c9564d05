''' <summary>
''' A modal dialog that picks a target folder and returns it through LoadTheForm. It suggests a
''' per-user folder, and lets the user browse or type a path and optionally append the user name
''' from frmMain. Each edit to the path or checkbox rebuilds lblFullPath, which is what OK checks,
''' creates if asked, and hands back. The shared flag mbOk is set only by OK and decides whether the
''' caller gets the new path.
''' </summary>
Public Class frmTarget
    Private msModuleName As String = "frmTarget"
    Dim mbOk As Boolean = False

    Function LoadTheForm(ByRef sText As String, ByRef CallingForm As Form) As Boolean
        LoadTheForm = False
        Try
            mbOk = False
            Dim bFound As Boolean = False
            ' Strips any domain prefix: for "DOMAIN\bob", InStr gives 7 and Substring(7) gives
            ' "bob"; with no backslash InStr gives 0 and the whole name is kept.
            Dim sUserName As String = My.User.Name
            sUserName = sUserName.Substring(InStr(sUserName, "\"))

            ' Check #1
            If IO.Directory.Exists("d:\drive-x\" & sUserName) Then
                sText = "d:\drive-x\" & sUserName
                bFound = True
            End If

            ' Check #2
            If IO.Directory.Exists("d:\users\" & sUserName) Then
                sText = "d:\users\" & sUserName
                bFound = True
            End If

            ' Assigning the text raises TextChanged, which fills lblFullPath before the dialog
            ' appears.
            txtPath.Text = sText
            lblSuggestion.Visible = bFound

            ' Blocks until OK or Cancel closes the form; mbOk is only true if OK confirmed an
            ' existing folder.
            Me.ShowDialog(CallingForm)

            If mbOk Then
                sText = lblFullPath.Text
                LoadTheForm = True
            End If

        Catch ex As Exception
        End Try
    End Function


    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Try
            txtPath.Text = BrowseForAFolder(FolderBrowserDialog1, txtPath.Text)
            CompileFullPath()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CompileFullPath()
        Try
            Dim sPath As String = ""

            ' Do we have a Path
            If txtPath.Text <> "" Then
                ' Full or "short" path
                If chkAddUser.Checked Then
                    ' The user name comes from frmMain, not from the Windows login. The Replace
                    ' collapses every doubled backslash, including a share's leading "\\".
                    sPath = (BackSlashAPath(txtPath.Text) & frmMain.txtUserName.Text).Replace("\\", "\")
                    ' A network share keeps its leading double backslash.
                    If txtPath.Text.StartsWith("\\") Then sPath = "\" & sPath
                Else
                    sPath = txtPath.Text
                End If
            End If

            lblFullPath.Text = sPath

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CompileFullPath", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mbOk = False
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            ' Does it exists ?
            If lblFullPath.Text.Trim <> "N/A" Then
                If IO.Directory.Exists(lblFullPath.Text) Then
                    mbOk = True
                    Me.Close()
                Else
                    If MsgBox(lblFullPath.Text & " does not exist, do you want to create it?",
                               MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim oDir As IO.DirectoryInfo = IO.Directory.CreateDirectory(lblFullPath.Text)
                        If oDir.Exists Then
                            mbOk = True
                            Me.Close()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdOk_Click", ex.Message, Erl)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPath.TextChanged
        ' A blank path leaves nothing to confirm, so OK is disabled.
        cmdOk.Enabled = txtPath.Text.Trim <> ""
        CompileFullPath()
    End Sub

    Private Sub chkAddUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddUser.CheckedChanged
        CompileFullPath()
    End Sub

    Private Sub frmTarget_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
