Imports System.Net
Imports System.IO
Imports System.Text

Module modWebUpdate
    ''' <summary>
    ''' Name written as the source in this module's error-log entries.
    ''' </summary>
    Private msModuleName As String = "modWebUpdate"
    'download program from site

    Public Function UpdateMyProgram(ByRef MyForm As Form, ByRef oStatusControl As Object, ByVal sSourceFileOnWeb As String, Optional ByVal bMakeRandomNameIntempFolder As Boolean = False) As Boolean
        UpdateMyProgram = False
        Try
            MyForm.Cursor = Cursors.WaitCursor
            oStatusControl.Text = "Downloading Program..."
            oStatusControl.Invalidate()
            MyForm.Refresh()

            ' Keeps the last four characters as the extension, e.g. ".exe", for the random local
            ' name.
            Dim sEXE = sSourceFileOnWeb.Substring(sSourceFileOnWeb.Length - 4)
            Dim sLocalEXE As String = Environment.GetEnvironmentVariable("TEMP") & "\" & RandomName() & sEXE

            If bMakeRandomNameIntempFolder = True Then

            Else
                ' InStrRev is 1-based, so Substring starts just after the last slash: for
                ' "a/b.exe" it returns 2 and the name becomes "b.exe".
                sLocalEXE = Environment.GetEnvironmentVariable("TEMP") & "\" & sSourceFileOnWeb.Substring(InStrRev(sSourceFileOnWeb, "/"))
            End If

            DeleteUpdateFile(sLocalEXE)

            'download the file; the web client is disposed even when the download fails
            Using myWebClient As WebClient = New WebClient
                myWebClient.DownloadFile(sSourceFileOnWeb, sLocalEXE)
            End Using

            'wait just a little bit
            Wait(1)

            Dim MyInfo As FileInfo = New FileInfo(sLocalEXE)
            If MyInfo.Exists = True Then
                oStatusControl.Text = "Download complete, executing ..."
                oStatusControl.Invalidate()

                System.Diagnostics.Process.Start(MyInfo.FullName)
                UpdateMyProgram = True
                MyForm.Close()
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "UpdateMyProgram", ex.Message, Erl)
        Finally
            ' Runs on every path, so the wait cursor set at entry is always reset.
            MyForm.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Removes a leftover copy before the download and waits a second after deleting; any error
    ''' here is ignored.
    ''' </summary>
    Private Sub DeleteUpdateFile(ByVal sFileToDelete As String)
        Try
            Dim TempFileNew As New FileInfo(sFileToDelete)
            If TempFileNew.Exists = True Then
                TempFileNew.Delete()
                Wait(1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This private Double overload allows fractional waits, and calls to Wait in this module
    ''' resolve here rather than to modProgram.Wait.
    ''' </summary>
    Private Sub Wait(ByVal WaitInSeconds As Double)
        'Wait for (x) seconds
        ' Examples: Wait(.250)
        '           Wait(1.5)
        '           Wait(2)

        Dim s As New Stopwatch()
        s.Start()
        While (s.ElapsedMilliseconds < WaitInSeconds * 1000)
            Application.DoEvents()
        End While
        s.Stop()
    End Sub

    ''' <summary>
    ''' Builds an eight-character name from uppercase letters and digits; Next(0, 36) excludes 36,
    ''' so every index is valid.
    ''' </summary>
    Private Function RandomName() As String
        Dim sAnswer As String = ""
        Try
            Dim sMyString As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
            Dim MyRand As New Random
            Dim sMyAnswer As New System.Text.StringBuilder
            For X As Integer = 1 To 8
                Dim iPos As Integer = MyRand.Next(0, sMyString.Length)
                sMyAnswer.Append(sMyString.Substring(iPos, 1))
            Next
            sAnswer = sMyAnswer.ToString
        Catch ex As Exception

        End Try
        Return sAnswer
    End Function

End Module
