''' <summary>Help > About: the companion's About dialog (linked into this project) and the update check.</summary>
Public Class AboutBox
    Inherits About

    ''' <summary>
    ''' Reads the newest version number from My.Settings.UpdateAddress (a web address, or a file
    ''' relative to the program's folder) and tells the user when it is newer than this program.
    ''' </summary>
    Public Shared Sub CheckForUpdates()
        Dim address As New Uri(New Uri(Application.StartupPath & IO.Path.DirectorySeparatorChar), My.Settings.UpdateAddress)
        Dim newest As New Version(New Net.WebClient().DownloadString(address).Trim())
        If newest > My.Application.Info.Version Then
            MsgBox("A new version of Sys Optimizer (" & newest.ToString & ") is available.", MsgBoxStyle.Information, "Update")
        End If
    End Sub
End Class
