''' <summary>
''' Writes the user's Explorer start-page choice to the current user's registry and opens an
''' Explorer window; any failure is logged through the shared error log.
''' </summary>
Public Class frmWindowsExplorer
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' This PC being selected stores 1; otherwise 2 is stored.
            Dim iValue As Integer = IIf(rbThisPC.Checked, 1, 2)
            Dim sPath = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
            My.Computer.Registry.SetValue(sPath, "LaunchTo", iValue)
            'ensure sure it stay current, so changes can be reflect at stertup
            Shell("explorer", vbNormalFocus)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl)
        End Try
    End Sub

    Sub New()
        InitializeComponent()

    End Sub

    Private msModuleName As String = "frmWindowsExplorer"

End Class
