Imports System.Net
Imports System.IO
Imports System.ComponentModel

''' <summary>
''' Downloads one file with progress shown in a bar and a label, then optionally starts it. The
''' constructor returns only when the download has ended.
''' </summary>
Public Class Downloader_class
    Private msModuleName As String = "Downloader_class"
    Private moProgressBar As ProgressBar
    Private moStatus As Label
    ''' <summary>
    ''' Set only by Download_Completed; the constructor's wait loop polls it to know when the
    ''' asynchronous download has ended, whether it succeeded or failed.
    ''' </summary>
    Private mbDone As Boolean = False
    ''' <summary>
    ''' Holds the completion's Error, which is Nothing on success; it is read only after the wait
    ''' loop has seen mbDone.
    ''' </summary>
    Private moError As Exception

    Public Sub New(ByVal sURL As String, ByVal sTarget As String, ByRef oProgressBar As ProgressBar, ByRef oStatus As Label, ByVal bDeleteOldFile As Boolean, ByVal bRunWhenDone As Boolean, ByVal bShowMessages As Boolean)
        moProgressBar = oProgressBar
        moStatus = oStatus
        Try
            If bDeleteOldFile = True AndAlso File.Exists(sTarget) Then File.Delete(sTarget)

            ShowStatus("Downloading ...")
            Dim myWebClient As New WebClient
            AddHandler myWebClient.DownloadProgressChanged, AddressOf Download_ProgressChanged
            AddHandler myWebClient.DownloadFileCompleted, AddressOf Download_Completed
            ' DownloadFileAsync returns at once, and WebClient raises its progress and completion
            ' events through the calling thread's message loop, which is why the loop below must
            ' pump events.
            myWebClient.DownloadFileAsync(New Uri(sURL), sTarget)

            ' Pump events until the download ends, so the caller goes on only after it.
            While Not mbDone
                ' DoEvents runs the queued progress and completion handlers; without it mbDone
                ' would never turn True on this thread, and the Sleep keeps the loop from spinning
                ' at full speed.
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            myWebClient.Dispose()

            If moError IsNot Nothing Then
                ' A failed download can leave a partial file behind, so it is removed; the target
                ' then exists only after a success.
                If File.Exists(sTarget) Then File.Delete(sTarget)
                ShowStatus("Download failed: " & moError.Message)
                WriteToErrorLog(msModuleName, "New", moError.Message, Erl)
                If bShowMessages Then MsgBox("Download failed: " & moError.Message)
            ElseIf File.Exists(sTarget) Then
                ' Fills the bar in case the last progress event stopped short of the bar's
                ' Maximum.
                moProgressBar.Value = moProgressBar.Maximum
                ShowStatus("Download complete")
                If bShowMessages Then MsgBox("Download complete")
                If bRunWhenDone Then Process.Start(sTarget)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl)
            If bShowMessages Then MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ShowStatus(ByVal sText As String)
        moStatus.Text = sText
        moStatus.Refresh()
    End Sub

    Private Sub Download_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' The percentage goes straight into Value, so the bar shows true proportion only when its
        ' range is 0 to 100.
        moProgressBar.Value = e.ProgressPercentage
    End Sub

    Private Sub Download_Completed(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        ' The error is stored before the flag is set, so the loop always finds it once it sees
        ' mbDone.
        moError = e.Error
        mbDone = True
    End Sub
End Class
