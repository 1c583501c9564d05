' Offers desktop shortcuts for four Office programs. On load, each program's executable path is
' looked up through AppPathFromRegistry. If that file exists, its checkbox is enabled, checked and
' holds the path in Tag; otherwise it is disabled and cleared. The create button then passes each
' checked box's Tag path to CreateDesktopShortcut, so the click depends on the Tag values set at
' load.
Imports System.IO
Public Class frmOfficeIcons
    Private msModuleName As String = "frmOfficeIcons"
    Private Sub frmOfficeIcons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            EnableIfExists("excel.exe", chkExcel)
            EnableIfExists("outlook.exe", chkOutlook)
            EnableIfExists("powerpnt.exe", chkPowerPoint)
            EnableIfExists("winword.exe", chkWord)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmOfficeIcons_Load", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' A path that isn't found leaves the box disabled and unchecked with an empty Tag, so the
    ''' click handler skips that program.
    ''' </summary>
    Private Sub EnableIfExists(sEXE As String, ByRef MyCheck As CheckBox)
        Try
            Dim sEXE_Path As String = ""
            sEXE_Path = AppPathFromRegistry(sEXE)
            If File.Exists(sEXE_Path) Then
                MyCheck.Enabled = True
                MyCheck.Checked = True
                MyCheck.Tag = sEXE_Path
            Else
                MyCheck.Enabled = False
                MyCheck.Checked = False
                MyCheck.Tag = ""
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EnableIfExists", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdCreateIcons_Click(sender As Object, e As EventArgs) Handles cmdCreateIcons.Click
        Try
            ' Finally restores the cursor even when a shortcut call throws, and that exception
            ' stops any shortcuts still to come.
            Cursor = Cursors.WaitCursor
            If chkExcel.Checked Then CreateDesktopShortcut(CStr(chkExcel.Tag), "Desktop", "Excel", "Microsoft Excel", "", "")
            If chkOutlook.Checked Then CreateDesktopShortcut(CStr(chkOutlook.Tag), "Desktop", "Outlook", "Microsoft Outlook", "", "")
            If chkPowerPoint.Checked Then CreateDesktopShortcut(CStr(chkPowerPoint.Tag), "Desktop", "Power Point", "Microsoft Power Point", "", "")
            If chkWord.Checked Then CreateDesktopShortcut(CStr(chkWord.Tag), "Desktop", "Word", "Microsoft Word", "", "")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdCreateIcons_Click", ex.Message, Erl())
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
