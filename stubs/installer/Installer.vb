' Stand-in for the MoveUser installer: it installs nothing, it only notes beside itself that it ran.
Module Installer
    Sub Main()
        Dim sSelf As String = System.Reflection.Assembly.GetExecutingAssembly().Location
        System.IO.File.AppendAllText(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(sSelf), "installer-ran.txt"), "Installer stand-in ran: " & sSelf & Environment.NewLine)
    End Sub
End Module
